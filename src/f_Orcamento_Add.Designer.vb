Partial Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmdClientesFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdClientesAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdConsulta As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblTotalServicos As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdProdutosAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblDescontoItens As System.Windows.Forms.Label
    Friend WithEvents cmdProdutosFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LblEditada As System.Windows.Forms.Label
    Friend WithEvents LblNFeEmitida As System.Windows.Forms.Label
    Friend WithEvents fraBtX As System.Windows.Forms.Panel
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents grdDet As System.Windows.Forms.DataGridView
    Friend WithEvents cmdEditar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdDuplicar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdVender As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtObservacaoCons As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimirA4 As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdPagamento As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents fraVendedor As System.Windows.Forms.Panel
    Friend WithEvents cboVendedor As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodVendedor As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblTotalOrc As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdClientesAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdConsulta = New ZenteVio.PN_BotaoFlat()
        Me.lblTotalServicos = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdProdutosAdd = New ZenteVio.PN_BotaoFlat()
        Me.lblDescontoItens = New System.Windows.Forms.Label()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblEditada = New System.Windows.Forms.Label()
        Me.LblNFeEmitida = New System.Windows.Forms.Label()
        Me.fraBtX = New System.Windows.Forms.Panel()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.cmdEditar = New ZenteVio.PN_BotaoFlat()
        Me.cmdDuplicar = New ZenteVio.PN_BotaoFlat()
        Me.cmdVender = New ZenteVio.PN_BotaoFlat()
        Me.txtObservacaoCons = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdImprimirA4 = New ZenteVio.PN_BotaoFlat()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdPagamento = New ZenteVio.PN_BotaoFlat()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.lblCodVendedor = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTotalOrc = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdDataValidade = New System.Windows.Forms.DateTimePicker()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblGravada = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.chkFechados = New System.Windows.Forms.CheckBox()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.cboTabela = New System.Windows.Forms.ComboBox()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblFTotalBruto = New System.Windows.Forms.Label()
        Me.cmdExcel = New ZenteVio.PN_BotaoFlat()
        Me.btnAtualizar = New FontAwesome.Sharp.IconButton()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Promocao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValorAtual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.cmdConfig = New ZenteVio.PN_BotaoFlat()
        Me.txtDias = New System.Windows.Forms.TextBox()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblContasVencidas = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.fraBtX.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(72, 67)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(150, 23)
        Me.txtCliente.TabIndex = 1
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = My.Resources.Resources.procura
        Me.cmdClientesFind.Location = New System.Drawing.Point(228, 67)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesFind.TabIndex = 2
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        '
        'cmdClientesAdd
        '
        Me.cmdClientesAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.BorderSize = 0
        Me.cmdClientesAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesAdd.Image = My.Resources.Resources.Add
        Me.cmdClientesAdd.Location = New System.Drawing.Point(260, 67)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdClientesAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesAdd.TabIndex = 3
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Location = New System.Drawing.Point(292, 67)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(20, 17)
        Me.lblCliente.TabIndex = 4
        Me.lblCliente.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(318, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(390, 67)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(506, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Validade"
        '
        'cmdDataValidade
        '
        Me.cmdDataValidade.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataValidade.Location = New System.Drawing.Point(578, 67)
        Me.cmdDataValidade.Name = "cmdDataValidade"
        Me.cmdDataValidade.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataValidade.TabIndex = 8
        '
        'cboTabela
        '
        Me.cboTabela.Items.AddRange(New Object() {"Preço Venda", "Preço Custo"})
        Me.cboTabela.Location = New System.Drawing.Point(684, 67)
        Me.cboTabela.Name = "cboTabela"
        Me.cboTabela.Size = New System.Drawing.Size(110, 23)
        Me.cboTabela.TabIndex = 9
        Me.cboTabela.Visible = False
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoEllipsis = True
        Me.lblEndereco.Location = New System.Drawing.Point(515, 99)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(361, 17)
        Me.lblEndereco.TabIndex = 10
        Me.lblEndereco.Text = ""
        '
        'lblBairro
        '
        Me.lblBairro.AutoEllipsis = True
        Me.lblBairro.Location = New System.Drawing.Point(515, 118)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(125, 17)
        Me.lblBairro.TabIndex = 11
        Me.lblBairro.Text = ""
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoEllipsis = True
        Me.lblMunicipio.Location = New System.Drawing.Point(646, 118)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(125, 17)
        Me.lblMunicipio.TabIndex = 12
        Me.lblMunicipio.Text = ""
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoEllipsis = True
        Me.lblTelefone.Location = New System.Drawing.Point(8, 118)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(222, 17)
        Me.lblTelefone.TabIndex = 13
        Me.lblTelefone.Text = ""
        '
        'LblContasVencidas
        '
        Me.LblContasVencidas.AutoEllipsis = True
        Me.LblContasVencidas.Location = New System.Drawing.Point(8, 99)
        Me.LblContasVencidas.Name = "LblContasVencidas"
        Me.LblContasVencidas.Size = New System.Drawing.Size(222, 17)
        Me.LblContasVencidas.TabIndex = 14
        Me.LblContasVencidas.Text = "Contas vencidas"
        Me.LblContasVencidas.Visible = False
        '
        'fraVendedor
        '
        Me.fraVendedor.Controls.Add(Me.Label38)
        Me.fraVendedor.Controls.Add(Me.cboVendedor)
        Me.fraVendedor.Controls.Add(Me.lblCodVendedor)
        Me.fraVendedor.Location = New System.Drawing.Point(236, 99)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(273, 33)
        Me.fraVendedor.TabIndex = 15
        Me.fraVendedor.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 17)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "Vendedor"
        '
        'cboVendedor
        '
        Me.cboVendedor.Location = New System.Drawing.Point(75, 3)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(160, 23)
        Me.cboVendedor.TabIndex = 17
        '
        'lblCodVendedor
        '
        Me.lblCodVendedor.AutoSize = True
        Me.lblCodVendedor.Location = New System.Drawing.Point(241, 3)
        Me.lblCodVendedor.Name = "lblCodVendedor"
        Me.lblCodVendedor.Size = New System.Drawing.Size(20, 17)
        Me.lblCodVendedor.TabIndex = 18
        Me.lblCodVendedor.Text = ""
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 138)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 290)
        Me.tab1.TabIndex = 19
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage3.Controls.Add(Me.cmdProdutosAdd)
        Me.TabPage3.Controls.Add(Me.btnAtualizar)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtDesconto)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblDescontoItens)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.lblTotalServicos)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.lblFTotalBruto)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtObservacao)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.lblTotalFinal)
        Me.TabPage3.Controls.Add(Me.cmdPagamento)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 244)
        Me.TabPage3.TabIndex = 20
        Me.TabPage3.Text = "Orçamento"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdProd
        '
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.Item, Me.CodigoProduto, Me.CodBarras, Me.Descricao, Me.Estoque, Me.Quantidade, Me.Unidade, Me.ValorUnitario, Me.Desconto, Me.Total, Me.Complemento, Me.TipoItem, Me.GrupoFiscal, Me.CST, Me.BaseICMS, Me.ICMS, Me.NCM, Me.Promocao, Me.colValorAtual})
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Location = New System.Drawing.Point(6, 6)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.Size = New System.Drawing.Size(852, 150)
        Me.grdProd.TabIndex = 21
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(6, 162)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 22
        Me.cmdProdutosFind.UseVisualStyleBackColor = False
        '
        'cmdProdutosAdd
        '
        Me.cmdProdutosAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.BorderSize = 0
        Me.cmdProdutosAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosAdd.Image = My.Resources.Resources.Add
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(38, 162)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdProdutosAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosAdd.TabIndex = 23
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Location = New System.Drawing.Point(70, 162)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(144, 30)
        Me.btnAtualizar.TabIndex = 24
        Me.btnAtualizar.Text = "Atualizar preços"
        Me.btnAtualizar.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Desconto"
        '
        'txtDesconto
        '
        Me.txtDesconto.Location = New System.Drawing.Point(292, 162)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(80, 23)
        Me.txtDesconto.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(378, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Desc. itens"
        '
        'lblDescontoItens
        '
        Me.lblDescontoItens.AutoSize = True
        Me.lblDescontoItens.Location = New System.Drawing.Point(472, 162)
        Me.lblDescontoItens.Name = "lblDescontoItens"
        Me.lblDescontoItens.Size = New System.Drawing.Size(36, 17)
        Me.lblDescontoItens.TabIndex = 28
        Me.lblDescontoItens.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(552, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Serviços"
        '
        'lblTotalServicos
        '
        Me.lblTotalServicos.AutoSize = True
        Me.lblTotalServicos.Location = New System.Drawing.Point(624, 162)
        Me.lblTotalServicos.Name = "lblTotalServicos"
        Me.lblTotalServicos.Size = New System.Drawing.Size(36, 17)
        Me.lblTotalServicos.TabIndex = 30
        Me.lblTotalServicos.Text = "0,00"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(704, 162)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(88, 17)
        Me.Label50.TabIndex = 31
        Me.Label50.Text = "Total bruto"
        Me.Label50.Visible = False
        '
        'lblFTotalBruto
        '
        Me.lblFTotalBruto.AutoSize = True
        Me.lblFTotalBruto.Location = New System.Drawing.Point(798, 162)
        Me.lblFTotalBruto.Name = "lblFTotalBruto"
        Me.lblFTotalBruto.Size = New System.Drawing.Size(36, 17)
        Me.lblFTotalBruto.TabIndex = 32
        Me.lblFTotalBruto.Text = "0,00"
        Me.lblFTotalBruto.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 198)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(420, 40)
        Me.txtObservacao.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(519, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Total"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.AutoSize = True
        Me.lblTotalFinal.Location = New System.Drawing.Point(568, 198)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(150, 32)
        Me.lblTotalFinal.TabIndex = 36
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'cmdPagamento
        '
        Me.cmdPagamento.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamento.Location = New System.Drawing.Point(724, 198)
        Me.cmdPagamento.Name = "cmdPagamento"
        Me.cmdPagamento.Size = New System.Drawing.Size(88, 30)
        Me.cmdPagamento.TabIndex = 37
        Me.cmdPagamento.Text = "Pagamento"
        Me.cmdPagamento.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.cmdDataIni)
        Me.TabPage4.Controls.Add(Me.cmdDataFim)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.txtNome)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.txtObservacaoCons)
        Me.TabPage4.Controls.Add(Me.chkFechados)
        Me.TabPage4.Controls.Add(Me.grdDet)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.LblTotalOrc)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 330)
        Me.TabPage4.TabIndex = 38
        Me.TabPage4.Text = "Consulta"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Período"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(70, 6)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 40
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(176, 6)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(282, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 17)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Nome"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(324, 6)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(120, 23)
        Me.txtNome.TabIndex = 43
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(450, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(60, 23)
        Me.TextBox1.TabIndex = 44
        Me.TextBox1.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(516, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 17)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Observação"
        '
        'txtObservacaoCons
        '
        Me.txtObservacaoCons.Multiline = True
        Me.txtObservacaoCons.Location = New System.Drawing.Point(6, 35)
        Me.txtObservacaoCons.Name = "txtObservacaoCons"
        Me.txtObservacaoCons.Size = New System.Drawing.Size(420, 60)
        Me.txtObservacaoCons.TabIndex = 46
        '
        'chkFechados
        '
        Me.chkFechados.AutoSize = True
        Me.chkFechados.Location = New System.Drawing.Point(432, 35)
        Me.chkFechados.Name = "chkFechados"
        Me.chkFechados.Size = New System.Drawing.Size(136, 21)
        Me.chkFechados.TabIndex = 47
        Me.chkFechados.Text = "Mostrar fechados"
        '
        'grdDet
        '
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Data, Me.Hora, Me.CodigoCliente, Me.Cliente, Me.DataGridViewTextBoxColumn1, Me.TotalVenda, Me.CodigoVendedor, Me.Vendedor, Me.Situacao})
        Me.grdDet.BackgroundColor = System.Drawing.Color.White
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.RowHeadersWidth = 25
        Me.grdDet.Location = New System.Drawing.Point(6, 101)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.Size = New System.Drawing.Size(852, 200)
        Me.grdDet.TabIndex = 48
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.ReadOnly = True
        Me.grdDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 307)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 17)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Total"
        '
        'LblTotalOrc
        '
        Me.LblTotalOrc.AutoSize = True
        Me.LblTotalOrc.Location = New System.Drawing.Point(55, 307)
        Me.LblTotalOrc.Name = "LblTotalOrc"
        Me.LblTotalOrc.Size = New System.Drawing.Size(36, 17)
        Me.LblTotalOrc.TabIndex = 50
        Me.LblTotalOrc.Text = "0,00"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtDias)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(860, 42)
        Me.TabPage1.TabIndex = 51
        Me.TabPage1.Text = "Configurações"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 17)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Validade (dias)"
        '
        'txtDias
        '
        Me.txtDias.Location = New System.Drawing.Point(130, 6)
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(120, 23)
        Me.txtDias.TabIndex = 53
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(256, 6)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(64, 30)
        Me.PN_BotaoFlat1.TabIndex = 54
        Me.PN_BotaoFlat1.Text = "Gravar"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.cmdImprimirA4)
        Me.barRodape.Controls.Add(Me.cmdConsulta)
        Me.barRodape.Controls.Add(Me.cmdEditar)
        Me.barRodape.Controls.Add(Me.cmdDuplicar)
        Me.barRodape.Controls.Add(Me.cmdVender)
        Me.barRodape.Controls.Add(Me.cmdExcluir)
        Me.barRodape.Controls.Add(Me.cmdExcel)
        Me.barRodape.Controls.Add(Me.cmdConfig)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblProcessando)
        Me.barRodape.Controls.Add(Me.LblGravada)
        Me.barRodape.Controls.Add(Me.LblEditada)
        Me.barRodape.Controls.Add(Me.LblNFeEmitida)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 55
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = My.Resources.Resources.Save
        Me.cmdGravar.Location = New System.Drawing.Point(3, 3)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(40, 40)
        Me.cmdGravar.TabIndex = 56
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Cancelar
        Me.cmdCancelar.Location = New System.Drawing.Point(49, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.cancel_p
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 57
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.Location = New System.Drawing.Point(95, 3)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(40, 40)
        Me.cmdImprimir.TabIndex = 58
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'cmdImprimirA4
        '
        Me.cmdImprimirA4.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirA4.FlatAppearance.BorderSize = 0
        Me.cmdImprimirA4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirA4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirA4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirA4.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimirA4.Location = New System.Drawing.Point(141, 3)
        Me.cmdImprimirA4.Name = "cmdImprimirA4"
        Me.cmdImprimirA4.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirA4.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirA4.Size = New System.Drawing.Size(40, 40)
        Me.cmdImprimirA4.TabIndex = 59
        Me.cmdImprimirA4.UseVisualStyleBackColor = False
        '
        'cmdConsulta
        '
        Me.cmdConsulta.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsulta.Location = New System.Drawing.Point(187, 3)
        Me.cmdConsulta.Name = "cmdConsulta"
        Me.cmdConsulta.Size = New System.Drawing.Size(88, 30)
        Me.cmdConsulta.TabIndex = 60
        Me.cmdConsulta.Text = "Consultar"
        Me.cmdConsulta.UseVisualStyleBackColor = False
        '
        'cmdEditar
        '
        Me.cmdEditar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEditar.Location = New System.Drawing.Point(281, 3)
        Me.cmdEditar.Name = "cmdEditar"
        Me.cmdEditar.Size = New System.Drawing.Size(64, 30)
        Me.cmdEditar.TabIndex = 61
        Me.cmdEditar.Text = "Editar"
        Me.cmdEditar.UseVisualStyleBackColor = False
        Me.cmdEditar.Visible = False
        '
        'cmdDuplicar
        '
        Me.cmdDuplicar.BackColor = System.Drawing.Color.Transparent
        Me.cmdDuplicar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDuplicar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDuplicar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDuplicar.Location = New System.Drawing.Point(351, 3)
        Me.cmdDuplicar.Name = "cmdDuplicar"
        Me.cmdDuplicar.Size = New System.Drawing.Size(80, 30)
        Me.cmdDuplicar.TabIndex = 62
        Me.cmdDuplicar.Text = "Duplicar"
        Me.cmdDuplicar.UseVisualStyleBackColor = False
        Me.cmdDuplicar.Visible = False
        '
        'cmdVender
        '
        Me.cmdVender.BackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVender.Location = New System.Drawing.Point(437, 3)
        Me.cmdVender.Name = "cmdVender"
        Me.cmdVender.Size = New System.Drawing.Size(64, 30)
        Me.cmdVender.TabIndex = 63
        Me.cmdVender.Text = "Vender"
        Me.cmdVender.UseVisualStyleBackColor = False
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = My.Resources.Resources.Excluir
        Me.cmdExcluir.Location = New System.Drawing.Point(507, 3)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(40, 40)
        Me.cmdExcluir.TabIndex = 64
        Me.cmdExcluir.UseVisualStyleBackColor = False
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcel.Location = New System.Drawing.Point(553, 3)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(60, 30)
        Me.cmdExcel.TabIndex = 65
        Me.cmdExcel.Text = "Excel"
        Me.cmdExcel.UseVisualStyleBackColor = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.BorderSize = 0
        Me.cmdConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Image = My.Resources.Resources.Config_b
        Me.cmdConfig.Location = New System.Drawing.Point(619, 3)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.PN_ImageOff = My.Resources.Resources.Config_b
        Me.cmdConfig.PN_ImageOn = My.Resources.Resources.Config_p
        Me.cmdConfig.Size = New System.Drawing.Size(40, 40)
        Me.cmdConfig.TabIndex = 66
        Me.cmdConfig.UseVisualStyleBackColor = False
        Me.cmdConfig.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(665, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblStatus.TabIndex = 67
        Me.LblStatus.Text = ""
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(691, 3)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(111, 17)
        Me.LblProcessando.TabIndex = 68
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.Visible = False
        '
        'LblGravada
        '
        Me.LblGravada.AutoSize = True
        Me.LblGravada.ForeColor = System.Drawing.Color.White
        Me.LblGravada.Location = New System.Drawing.Point(808, 3)
        Me.LblGravada.Name = "LblGravada"
        Me.LblGravada.Size = New System.Drawing.Size(20, 17)
        Me.LblGravada.TabIndex = 69
        Me.LblGravada.Text = ""
        '
        'LblEditada
        '
        Me.LblEditada.AutoSize = True
        Me.LblEditada.ForeColor = System.Drawing.Color.White
        Me.LblEditada.Location = New System.Drawing.Point(187, 35)
        Me.LblEditada.Name = "LblEditada"
        Me.LblEditada.Size = New System.Drawing.Size(58, 17)
        Me.LblEditada.TabIndex = 70
        Me.LblEditada.Text = "Editada"
        Me.LblEditada.Visible = False
        '
        'LblNFeEmitida
        '
        Me.LblNFeEmitida.AutoSize = True
        Me.LblNFeEmitida.ForeColor = System.Drawing.Color.White
        Me.LblNFeEmitida.Location = New System.Drawing.Point(67, 49)
        Me.LblNFeEmitida.Name = "LblNFeEmitida"
        Me.LblNFeEmitida.Size = New System.Drawing.Size(20, 17)
        Me.LblNFeEmitida.TabIndex = 71
        Me.LblNFeEmitida.Text = ""
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.fraBtX)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 72
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 73
        Me.picIcone.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(200, 50)
        Me.lblTitulo.TabIndex = 74
        Me.lblTitulo.Text = "Orçamentos"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(280, 21)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 17)
        Me.lblID.TabIndex = 75
        Me.lblID.Text = ""
        '
        'fraBtX
        '
        Me.fraBtX.Controls.Add(Me.cmdMinimizar)
        Me.fraBtX.Controls.Add(Me.cmdSair)
        Me.fraBtX.Location = New System.Drawing.Point(777, 4)
        Me.fraBtX.Name = "fraBtX"
        Me.fraBtX.Size = New System.Drawing.Size(101, 50)
        Me.fraBtX.TabIndex = 76
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.Location = New System.Drawing.Point(3, 3)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(40, 40)
        Me.cmdMinimizar.TabIndex = 77
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(49, 3)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(40, 40)
        Me.cmdSair.TabIndex = 78
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Nº"
        Me.Id.Name = "Id"
        '
        'Data
        '
        Me.Data.DataPropertyName = "Data"
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "HoraTXT"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "Cód."
        Me.CodigoCliente.Name = "CodigoCliente"
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Observacao"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Observação"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'TotalVenda
        '
        Me.TotalVenda.DataPropertyName = "TotalVenda"
        Me.TotalVenda.HeaderText = "Total"
        Me.TotalVenda.Name = "TotalVenda"
        '
        'CodigoVendedor
        '
        Me.CodigoVendedor.DataPropertyName = "CodigoVendedor"
        Me.CodigoVendedor.HeaderText = "Cód. Vend."
        Me.CodigoVendedor.Name = "CodigoVendedor"
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "Vendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        '
        'IDChave
        '
        Me.IDChave.HeaderText = "ID"
        Me.IDChave.Name = "IDChave"
        Me.IDChave.Visible = False
        '
        'Item
        '
        Me.Item.HeaderText = "Item"
        Me.Item.Name = "Item"
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "Código"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'CodBarras
        '
        Me.CodBarras.HeaderText = "Cód. Barras"
        Me.CodBarras.Name = "CodBarras"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'Estoque
        '
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Qtd"
        Me.Quantidade.Name = "Quantidade"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Un."
        Me.Unidade.Name = "Unidade"
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "Valor Unit."
        Me.ValorUnitario.Name = "ValorUnitario"
        '
        'Desconto
        '
        Me.Desconto.HeaderText = "Desconto"
        Me.Desconto.Name = "Desconto"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'Complemento
        '
        Me.Complemento.HeaderText = "Complemento"
        Me.Complemento.Name = "Complemento"
        '
        'TipoItem
        '
        Me.TipoItem.HeaderText = "Tipo Item"
        Me.TipoItem.Name = "TipoItem"
        '
        'GrupoFiscal
        '
        Me.GrupoFiscal.HeaderText = "Grupo Fiscal"
        Me.GrupoFiscal.Name = "GrupoFiscal"
        '
        'CST
        '
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        '
        'BaseICMS
        '
        Me.BaseICMS.HeaderText = "Base ICMS"
        Me.BaseICMS.Name = "BaseICMS"
        '
        'ICMS
        '
        Me.ICMS.HeaderText = "ICMS"
        Me.ICMS.Name = "ICMS"
        '
        'NCM
        '
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        '
        'Promocao
        '
        Me.Promocao.HeaderText = "Promoção"
        Me.Promocao.Name = "Promocao"
        '
        'colValorAtual
        '
        Me.colValorAtual.HeaderText = "Valor atual"
        Me.colValorAtual.Name = "colValorAtual"
        '
        'f_Orcamento_Add
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdDataValidade)
        Me.Controls.Add(Me.cboTabela)
        Me.Controls.Add(Me.lblEndereco)
        Me.Controls.Add(Me.lblBairro)
        Me.Controls.Add(Me.lblMunicipio)
        Me.Controls.Add(Me.lblTelefone)
        Me.Controls.Add(Me.LblContasVencidas)
        Me.Controls.Add(Me.fraVendedor)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Orcamento_Add"
        Me.ShowInTaskbar = False
        Me.Text = "Orçamentos"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.fraVendedor.ResumeLayout(False)
        Me.fraVendedor.PerformLayout()
        Me.fraBtX.ResumeLayout(False)
        Me.fraBtX.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
