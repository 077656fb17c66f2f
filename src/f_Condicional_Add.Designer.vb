Partial Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents cmdClientesAdd As PN_BotaoFlat
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdTassociada As PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdProdutosAdd As PN_BotaoFlat
    Friend WithEvents lblDescontoItens As System.Windows.Forms.Label
    Friend WithEvents cmdProdutosFind As PN_BotaoFlat
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboHoraSaida As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDataSaida As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboFrete As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlaca As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTranspCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdAddTransp As PN_BotaoFlat
    Friend WithEvents cmdFindTransp As PN_BotaoFlat
    Friend WithEvents lblTransportadora As System.Windows.Forms.Label
    Friend WithEvents txtTransportadora As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFrete As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboReferente As System.Windows.Forms.ComboBox
    Friend WithEvents txtChaveRef As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblEditada As System.Windows.Forms.Label
    Friend WithEvents LblProximaNFe As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents vsNFe As System.Windows.Forms.VScrollBar
    Friend WithEvents LblNFeEmitida As System.Windows.Forms.Label
    Friend WithEvents vsNFCe As System.Windows.Forms.VScrollBar
    Friend WithEvents LblProximaNFCe As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tabNFe As PN_Tab
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label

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
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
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
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboPagamento = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboHoraSaida = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataSaida = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboFrete = New System.Windows.Forms.ComboBox()
        Me.txtPlaca = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTranspCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdAddTransp = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindTransp = New ZenteVio.PN_BotaoFlat()
        Me.lblTransportadora = New System.Windows.Forms.Label()
        Me.txtTransportadora = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtFrete = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboReferente = New System.Windows.Forms.ComboBox()
        Me.txtChaveRef = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblEditada = New System.Windows.Forms.Label()
        Me.LblProximaNFe = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.vsNFe = New System.Windows.Forms.VScrollBar()
        Me.LblNFeEmitida = New System.Windows.Forms.Label()
        Me.vsNFCe = New System.Windows.Forms.VScrollBar()
        Me.LblProximaNFCe = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tabNFe = New ZenteVio.PN_Tab()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.cmdFaturas = New ZenteVio.PN_BotaoFlat()
        Me.cmdTransportadora = New ZenteVio.PN_BotaoFlat()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fraBtX = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtRNTC = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtReboque = New System.Windows.Forms.TextBox()
        Me.lblTranspUF = New System.Windows.Forms.Label()
        Me.lblTranspMunicipio = New System.Windows.Forms.Label()
        Me.lblTranspEndereco = New System.Windows.Forms.Label()
        Me.cmdTXT = New ZenteVio.PN_BotaoFlat()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtPesoBruto = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPesoLiquido = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtEspecie = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtVolumes = New System.Windows.Forms.TextBox()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataPrev = New System.Windows.Forms.DateTimePicker()
        Me.cmdVender = New ZenteVio.PN_BotaoFlat()
        Me.lblQtdProdutos = New System.Windows.Forms.Label()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.lblCodVendedor = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.fraCC = New System.Windows.Forms.Panel()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entregue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Devolvido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblContasVencidas = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.fraBtX.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.fraCC.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tabNFe.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblCliente.AutoEllipsis = True
        Me.lblCliente.Location = New System.Drawing.Point(292, 67)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(250, 17)
        Me.lblCliente.TabIndex = 4
        Me.lblCliente.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(548, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(620, 67)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(124, 23)
        Me.txtCPF.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(506, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 17)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Devolução prevista"
        '
        'cmdDataPrev
        '
        Me.cmdDataPrev.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataPrev.Location = New System.Drawing.Point(653, 99)
        Me.cmdDataPrev.Name = "cmdDataPrev"
        Me.cmdDataPrev.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataPrev.TabIndex = 8
        '
        'LblVencidas
        '
        Me.LblVencidas.AutoSize = True
        Me.LblVencidas.Location = New System.Drawing.Point(759, 67)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(20, 17)
        Me.LblVencidas.TabIndex = 9
        Me.LblVencidas.Text = ""
        '
        'LblContasVencidas
        '
        Me.LblContasVencidas.AutoSize = True
        Me.LblContasVencidas.Location = New System.Drawing.Point(8, 99)
        Me.LblContasVencidas.Name = "LblContasVencidas"
        Me.LblContasVencidas.Size = New System.Drawing.Size(118, 17)
        Me.LblContasVencidas.TabIndex = 10
        Me.LblContasVencidas.Text = "Contas vencidas"
        Me.LblContasVencidas.Visible = False
        '
        'fraVendedor
        '
        Me.fraVendedor.Controls.Add(Me.Label38)
        Me.fraVendedor.Controls.Add(Me.cboVendedor)
        Me.fraVendedor.Controls.Add(Me.lblCodVendedor)
        Me.fraVendedor.Location = New System.Drawing.Point(8, 122)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(273, 33)
        Me.fraVendedor.TabIndex = 11
        Me.fraVendedor.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 17)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Vendedor"
        '
        'cboVendedor
        '
        Me.cboVendedor.Location = New System.Drawing.Point(75, 3)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(160, 23)
        Me.cboVendedor.TabIndex = 13
        '
        'lblCodVendedor
        '
        Me.lblCodVendedor.AutoSize = True
        Me.lblCodVendedor.Location = New System.Drawing.Point(241, 3)
        Me.lblCodVendedor.Name = "lblCodVendedor"
        Me.lblCodVendedor.Size = New System.Drawing.Size(20, 17)
        Me.lblCodVendedor.TabIndex = 14
        Me.lblCodVendedor.Text = ""
        '
        'fraCC
        '
        Me.fraCC.Controls.Add(Me.LblTitCentroCusto)
        Me.fraCC.Controls.Add(Me.txtCCusto)
        Me.fraCC.Controls.Add(Me.cmdCCFind)
        Me.fraCC.Controls.Add(Me.lblCentroCusto)
        Me.fraCC.Location = New System.Drawing.Point(287, 122)
        Me.fraCC.Name = "fraCC"
        Me.fraCC.Size = New System.Drawing.Size(550, 36)
        Me.fraCC.TabIndex = 15
        Me.fraCC.Visible = False
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.AutoSize = True
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(3, 3)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(118, 17)
        Me.LblTitCentroCusto.TabIndex = 16
        Me.LblTitCentroCusto.Text = "Centro de custo"
        '
        'txtCCusto
        '
        Me.txtCCusto.Location = New System.Drawing.Point(127, 3)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(120, 23)
        Me.txtCCusto.TabIndex = 17
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Image = My.Resources.Resources.procura
        Me.cmdCCFind.Location = New System.Drawing.Point(253, 3)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdCCFind.TabIndex = 18
        Me.cmdCCFind.UseVisualStyleBackColor = False
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoEllipsis = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(285, 3)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(260, 17)
        Me.lblCentroCusto.TabIndex = 19
        Me.lblCentroCusto.Text = ""
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 164)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 290)
        Me.tab1.TabIndex = 20
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage3.Controls.Add(Me.cmdProdutosAdd)
        Me.TabPage3.Controls.Add(Me.cmdTXT)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtDesconto)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblDescontoItens)
        Me.TabPage3.Controls.Add(Me.lblQtdProdutos)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtObservacao)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.lblTotalFinal)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 244)
        Me.TabPage3.TabIndex = 21
        Me.TabPage3.Text = "Produtos"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdProd
        '
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.CodigoProduto, Me.CodBarras, Me.Descricao, Me.ValorUnitario, Me.Desconto, Me.Estoque, Me.Entregue, Me.Unidade, Me.Total, Me.Devolvido, Me.Quantidade})
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Location = New System.Drawing.Point(6, 6)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.Size = New System.Drawing.Size(852, 150)
        Me.grdProd.TabIndex = 22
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
        Me.cmdProdutosFind.TabIndex = 23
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
        Me.cmdProdutosAdd.TabIndex = 24
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        '
        'cmdTXT
        '
        Me.cmdTXT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTXT.Location = New System.Drawing.Point(70, 162)
        Me.cmdTXT.Name = "cmdTXT"
        Me.cmdTXT.Size = New System.Drawing.Size(80, 30)
        Me.cmdTXT.TabIndex = 25
        Me.cmdTXT.Text = "Impostos"
        Me.cmdTXT.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(156, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Desconto"
        '
        'txtDesconto
        '
        Me.txtDesconto.Location = New System.Drawing.Point(228, 162)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(80, 23)
        Me.txtDesconto.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(314, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Desc. itens"
        '
        'lblDescontoItens
        '
        Me.lblDescontoItens.AutoSize = True
        Me.lblDescontoItens.Location = New System.Drawing.Point(408, 162)
        Me.lblDescontoItens.Name = "lblDescontoItens"
        Me.lblDescontoItens.Size = New System.Drawing.Size(36, 17)
        Me.lblDescontoItens.TabIndex = 29
        Me.lblDescontoItens.Text = "0,00"
        '
        'lblQtdProdutos
        '
        Me.lblQtdProdutos.AutoSize = True
        Me.lblQtdProdutos.Location = New System.Drawing.Point(488, 162)
        Me.lblQtdProdutos.Name = "lblQtdProdutos"
        Me.lblQtdProdutos.Size = New System.Drawing.Size(20, 17)
        Me.lblQtdProdutos.TabIndex = 30
        Me.lblQtdProdutos.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 198)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(420, 40)
        Me.txtObservacao.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(519, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Total"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.AutoSize = True
        Me.lblTotalFinal.Location = New System.Drawing.Point(568, 198)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(150, 32)
        Me.lblTotalFinal.TabIndex = 34
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.cboReferente)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.txtChaveRef)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.LblProximaNFe)
        Me.TabPage4.Controls.Add(Me.vsNFe)
        Me.TabPage4.Controls.Add(Me.LblNFeEmitida)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.LblProximaNFCe)
        Me.TabPage4.Controls.Add(Me.vsNFCe)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.cmdTransportadora)
        Me.TabPage4.Controls.Add(Me.cmdFaturas)
        Me.TabPage4.Controls.Add(Me.tabNFe)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 237)
        Me.TabPage4.TabIndex = 35
        Me.TabPage4.Text = "NF-e"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(171, 17)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Nota Fiscal Eletrônica"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(183, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 17)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Referente"
        '
        'cboReferente
        '
        Me.cboReferente.Items.AddRange(New Object() {"Nenhum", "Cupom Fiscal", "Nota Fiscal modelo 1", "NF-e"})
        Me.cboReferente.Location = New System.Drawing.Point(262, 6)
        Me.cboReferente.Name = "cboReferente"
        Me.cboReferente.Size = New System.Drawing.Size(160, 23)
        Me.cboReferente.TabIndex = 38
        Me.cboReferente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(428, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 17)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Número Documento"
        '
        'txtChaveRef
        '
        Me.txtChaveRef.Location = New System.Drawing.Point(560, 6)
        Me.txtChaveRef.Name = "txtChaveRef"
        Me.txtChaveRef.Size = New System.Drawing.Size(120, 23)
        Me.txtChaveRef.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 17)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Próxima NF-e"
        '
        'LblProximaNFe
        '
        Me.LblProximaNFe.AutoSize = True
        Me.LblProximaNFe.Location = New System.Drawing.Point(108, 35)
        Me.LblProximaNFe.Name = "LblProximaNFe"
        Me.LblProximaNFe.Size = New System.Drawing.Size(20, 17)
        Me.LblProximaNFe.TabIndex = 42
        Me.LblProximaNFe.Text = ""
        '
        'vsNFe
        '
        Me.vsNFe.Location = New System.Drawing.Point(134, 35)
        Me.vsNFe.Name = "vsNFe"
        Me.vsNFe.Size = New System.Drawing.Size(17, 40)
        Me.vsNFe.TabIndex = 43
        '
        'LblNFeEmitida
        '
        Me.LblNFeEmitida.AutoSize = True
        Me.LblNFeEmitida.Location = New System.Drawing.Point(157, 35)
        Me.LblNFeEmitida.Name = "LblNFeEmitida"
        Me.LblNFeEmitida.Size = New System.Drawing.Size(20, 17)
        Me.LblNFeEmitida.TabIndex = 44
        Me.LblNFeEmitida.Text = ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(183, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 17)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "Próxima NFC-e"
        '
        'LblProximaNFCe
        '
        Me.LblProximaNFCe.AutoSize = True
        Me.LblProximaNFCe.Location = New System.Drawing.Point(292, 35)
        Me.LblProximaNFCe.Name = "LblProximaNFCe"
        Me.LblProximaNFCe.Size = New System.Drawing.Size(20, 17)
        Me.LblProximaNFCe.TabIndex = 46
        Me.LblProximaNFCe.Text = ""
        '
        'vsNFCe
        '
        Me.vsNFCe.Location = New System.Drawing.Point(318, 35)
        Me.vsNFCe.Name = "vsNFCe"
        Me.vsNFCe.Size = New System.Drawing.Size(17, 40)
        Me.vsNFCe.TabIndex = 47
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(341, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 17)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = ""
        '
        'cmdTransportadora
        '
        Me.cmdTransportadora.BackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTransportadora.Location = New System.Drawing.Point(367, 35)
        Me.cmdTransportadora.Name = "cmdTransportadora"
        Me.cmdTransportadora.Size = New System.Drawing.Size(96, 30)
        Me.cmdTransportadora.TabIndex = 49
        Me.cmdTransportadora.Text = "Transporte"
        Me.cmdTransportadora.UseVisualStyleBackColor = False
        '
        'cmdFaturas
        '
        Me.cmdFaturas.BackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFaturas.Location = New System.Drawing.Point(469, 35)
        Me.cmdFaturas.Name = "cmdFaturas"
        Me.cmdFaturas.Size = New System.Drawing.Size(72, 30)
        Me.cmdFaturas.TabIndex = 50
        Me.cmdFaturas.Text = "Faturas"
        Me.cmdFaturas.UseVisualStyleBackColor = False
        '
        'tabNFe
        '
        Me.tabNFe.Controls.Add(Me.TabPage1)
        Me.tabNFe.Controls.Add(Me.TabPage5)
        Me.tabNFe.Controls.Add(Me.TabPage2)
        Me.tabNFe.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabNFe.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabNFe.Location = New System.Drawing.Point(6, 81)
        Me.tabNFe.Name = "tabNFe"
        Me.tabNFe.Size = New System.Drawing.Size(840, 150)
        Me.tabNFe.TabIndex = 51
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.cboPagamento)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.cboHoraSaida)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdDataSaida)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cboFrete)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtTranspCNPJ)
        Me.TabPage1.Controls.Add(Me.cmdFindTransp)
        Me.TabPage1.Controls.Add(Me.cmdAddTransp)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtTransportadora)
        Me.TabPage1.Controls.Add(Me.lblTransportadora)
        Me.TabPage1.Controls.Add(Me.lblTranspEndereco)
        Me.TabPage1.Controls.Add(Me.lblTranspMunicipio)
        Me.TabPage1.Controls.Add(Me.lblTranspUF)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txtPlaca)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.txtRNTC)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.txtReboque)
        Me.TabPage1.Controls.Add(Me.txtFrete)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(832, 125)
        Me.TabPage1.TabIndex = 52
        Me.TabPage1.Text = "Transporte"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 17)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Dados de transporte"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(160, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "Pagamento"
        '
        'cboPagamento
        '
        Me.cboPagamento.Items.AddRange(New Object() {"0 - À vista", "1 - A prazo", "2 - Outros"})
        Me.cboPagamento.Location = New System.Drawing.Point(239, 6)
        Me.cboPagamento.Name = "cboPagamento"
        Me.cboPagamento.Size = New System.Drawing.Size(160, 23)
        Me.cboPagamento.TabIndex = 55
        Me.cboPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(405, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "Hora saída"
        '
        'cboHoraSaida
        '
        Me.cboHoraSaida.Location = New System.Drawing.Point(492, 6)
        Me.cboHoraSaida.Name = "cboHoraSaida"
        Me.cboHoraSaida.Size = New System.Drawing.Size(160, 23)
        Me.cboHoraSaida.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(658, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Data saída"
        '
        'cmdDataSaida
        '
        Me.cmdDataSaida.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataSaida.Location = New System.Drawing.Point(6, 35)
        Me.cmdDataSaida.Name = "cmdDataSaida"
        Me.cmdDataSaida.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataSaida.TabIndex = 59
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(112, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 17)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Frete"
        '
        'cboFrete
        '
        Me.cboFrete.Items.AddRange(New Object() {"0 - Emitente", "1 - Destinatário", "2 - Terceiros", "9 - Sem frete"})
        Me.cboFrete.Location = New System.Drawing.Point(161, 35)
        Me.cboFrete.Name = "cboFrete"
        Me.cboFrete.Size = New System.Drawing.Size(160, 23)
        Me.cboFrete.TabIndex = 61
        Me.cboFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 17)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "CNPJ Transp."
        '
        'txtTranspCNPJ
        '
        Me.txtTranspCNPJ.Location = New System.Drawing.Point(108, 64)
        Me.txtTranspCNPJ.Name = "txtTranspCNPJ"
        Me.txtTranspCNPJ.Size = New System.Drawing.Size(120, 23)
        Me.txtTranspCNPJ.TabIndex = 63
        '
        'cmdFindTransp
        '
        Me.cmdFindTransp.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatAppearance.BorderSize = 0
        Me.cmdFindTransp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindTransp.Image = My.Resources.Resources.procura
        Me.cmdFindTransp.Location = New System.Drawing.Point(234, 64)
        Me.cmdFindTransp.Name = "cmdFindTransp"
        Me.cmdFindTransp.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindTransp.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindTransp.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindTransp.TabIndex = 64
        Me.cmdFindTransp.UseVisualStyleBackColor = False
        '
        'cmdAddTransp
        '
        Me.cmdAddTransp.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.BorderSize = 0
        Me.cmdAddTransp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddTransp.Image = My.Resources.Resources.Add
        Me.cmdAddTransp.Location = New System.Drawing.Point(266, 64)
        Me.cmdAddTransp.Name = "cmdAddTransp"
        Me.cmdAddTransp.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdAddTransp.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdAddTransp.Size = New System.Drawing.Size(26, 26)
        Me.cmdAddTransp.TabIndex = 65
        Me.cmdAddTransp.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(298, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 17)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Transportadora"
        '
        'txtTransportadora
        '
        Me.txtTransportadora.Location = New System.Drawing.Point(415, 64)
        Me.txtTransportadora.Name = "txtTransportadora"
        Me.txtTransportadora.Size = New System.Drawing.Size(120, 23)
        Me.txtTransportadora.TabIndex = 67
        '
        'lblTransportadora
        '
        Me.lblTransportadora.AutoEllipsis = True
        Me.lblTransportadora.Location = New System.Drawing.Point(541, 64)
        Me.lblTransportadora.Name = "lblTransportadora"
        Me.lblTransportadora.Size = New System.Drawing.Size(285, 17)
        Me.lblTransportadora.TabIndex = 68
        Me.lblTransportadora.Text = ""
        '
        'lblTranspEndereco
        '
        Me.lblTranspEndereco.AutoEllipsis = True
        Me.lblTranspEndereco.Location = New System.Drawing.Point(327, 35)
        Me.lblTranspEndereco.Name = "lblTranspEndereco"
        Me.lblTranspEndereco.Size = New System.Drawing.Size(280, 17)
        Me.lblTranspEndereco.TabIndex = 69
        Me.lblTranspEndereco.Text = ""
        '
        'lblTranspMunicipio
        '
        Me.lblTranspMunicipio.AutoEllipsis = True
        Me.lblTranspMunicipio.Location = New System.Drawing.Point(613, 35)
        Me.lblTranspMunicipio.Name = "lblTranspMunicipio"
        Me.lblTranspMunicipio.Size = New System.Drawing.Size(160, 17)
        Me.lblTranspMunicipio.TabIndex = 70
        Me.lblTranspMunicipio.Text = ""
        '
        'lblTranspUF
        '
        Me.lblTranspUF.AutoSize = True
        Me.lblTranspUF.Location = New System.Drawing.Point(779, 35)
        Me.lblTranspUF.Name = "lblTranspUF"
        Me.lblTranspUF.Size = New System.Drawing.Size(20, 17)
        Me.lblTranspUF.TabIndex = 71
        Me.lblTranspUF.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(84, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "Placa"
        '
        'txtPlaca
        '
        Me.txtPlaca.Location = New System.Drawing.Point(133, 96)
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.Size = New System.Drawing.Size(120, 23)
        Me.txtPlaca.TabIndex = 73
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(259, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 17)
        Me.Label27.TabIndex = 74
        Me.Label27.Text = "RNTC"
        '
        'txtRNTC
        '
        Me.txtRNTC.Location = New System.Drawing.Point(301, 96)
        Me.txtRNTC.Name = "txtRNTC"
        Me.txtRNTC.Size = New System.Drawing.Size(120, 23)
        Me.txtRNTC.TabIndex = 75
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(427, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 17)
        Me.Label26.TabIndex = 76
        Me.Label26.Text = "Reboque"
        '
        'txtReboque
        '
        Me.txtReboque.Location = New System.Drawing.Point(491, 96)
        Me.txtReboque.Name = "txtReboque"
        Me.txtReboque.Size = New System.Drawing.Size(120, 23)
        Me.txtReboque.TabIndex = 77
        '
        'txtFrete
        '
        Me.txtFrete.Location = New System.Drawing.Point(617, 96)
        Me.txtFrete.Name = "txtFrete"
        Me.txtFrete.Size = New System.Drawing.Size(120, 23)
        Me.txtFrete.TabIndex = 78
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.grdVencimentos)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(832, 125)
        Me.TabPage5.TabIndex = 79
        Me.TabPage5.Text = "Faturas"
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(163, 17)
        Me.Label22.TabIndex = 80
        Me.Label22.Text = "Faturas / vencimentos"
        '
        'grdVencimentos
        '
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Documento, Me.Vencimento, Me.Valor})
        Me.grdVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Location = New System.Drawing.Point(6, 29)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.Size = New System.Drawing.Size(820, 90)
        Me.grdVencimentos.TabIndex = 81
        Me.grdVencimentos.AllowUserToAddRows = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.txtVolumes)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.txtEspecie)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.txtPesoLiquido)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.txtPesoBruto)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(832, 35)
        Me.TabPage2.TabIndex = 82
        Me.TabPage2.Text = "Volumes"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 17)
        Me.Label28.TabIndex = 83
        Me.Label28.Text = "Volumes"
        '
        'txtVolumes
        '
        Me.txtVolumes.Location = New System.Drawing.Point(70, 6)
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(120, 23)
        Me.txtVolumes.TabIndex = 84
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(196, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 17)
        Me.Label29.TabIndex = 85
        Me.Label29.Text = "Espécie"
        '
        'txtEspecie
        '
        Me.txtEspecie.Location = New System.Drawing.Point(260, 6)
        Me.txtEspecie.Name = "txtEspecie"
        Me.txtEspecie.Size = New System.Drawing.Size(120, 23)
        Me.txtEspecie.TabIndex = 86
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(386, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 17)
        Me.Label30.TabIndex = 87
        Me.Label30.Text = "Peso líquido"
        '
        'txtPesoLiquido
        '
        Me.txtPesoLiquido.Location = New System.Drawing.Point(488, 6)
        Me.txtPesoLiquido.Name = "txtPesoLiquido"
        Me.txtPesoLiquido.Size = New System.Drawing.Size(120, 23)
        Me.txtPesoLiquido.TabIndex = 88
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(614, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(81, 17)
        Me.Label31.TabIndex = 89
        Me.Label31.Text = "Peso bruto"
        '
        'txtPesoBruto
        '
        Me.txtPesoBruto.Location = New System.Drawing.Point(701, 6)
        Me.txtPesoBruto.Name = "txtPesoBruto"
        Me.txtPesoBruto.Size = New System.Drawing.Size(120, 23)
        Me.txtPesoBruto.TabIndex = 90
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.cmdVender)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblEditada)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 91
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
        Me.cmdGravar.TabIndex = 92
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
        Me.cmdCancelar.TabIndex = 93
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
        Me.cmdImprimir.TabIndex = 94
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'cmdVender
        '
        Me.cmdVender.BackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVender.Location = New System.Drawing.Point(141, 3)
        Me.cmdVender.Name = "cmdVender"
        Me.cmdVender.Size = New System.Drawing.Size(64, 30)
        Me.cmdVender.TabIndex = 95
        Me.cmdVender.Text = "Vender"
        Me.cmdVender.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(211, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblStatus.TabIndex = 96
        Me.LblStatus.Text = ""
        '
        'LblEditada
        '
        Me.LblEditada.AutoSize = True
        Me.LblEditada.ForeColor = System.Drawing.Color.White
        Me.LblEditada.Location = New System.Drawing.Point(237, 3)
        Me.LblEditada.Name = "LblEditada"
        Me.LblEditada.Size = New System.Drawing.Size(58, 17)
        Me.LblEditada.TabIndex = 97
        Me.LblEditada.Text = "Editada"
        Me.LblEditada.Visible = False
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.fraBtX)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 98
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 99
        Me.picIcone.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(220, 50)
        Me.lblTitulo.TabIndex = 100
        Me.lblTitulo.Text = "Condicional"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(300, 21)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 17)
        Me.lblID.TabIndex = 101
        Me.lblID.Text = ""
        '
        'fraBtX
        '
        Me.fraBtX.Controls.Add(Me.cmdTassociada)
        Me.fraBtX.Controls.Add(Me.cmdMinimizar)
        Me.fraBtX.Controls.Add(Me.cmdSair)
        Me.fraBtX.Location = New System.Drawing.Point(731, 4)
        Me.fraBtX.Name = "fraBtX"
        Me.fraBtX.Size = New System.Drawing.Size(147, 50)
        Me.fraBtX.TabIndex = 102
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.BorderSize = 0
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Image = My.Resources.Resources.TelasAssociadas_B
        Me.cmdTassociada.Location = New System.Drawing.Point(3, 3)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.PN_ImageOff = My.Resources.Resources.TelasAssociadas_B
        Me.cmdTassociada.PN_ImageOn = My.Resources.Resources.TelasAssociadas_P
        Me.cmdTassociada.Size = New System.Drawing.Size(40, 40)
        Me.cmdTassociada.TabIndex = 103
        Me.cmdTassociada.UseVisualStyleBackColor = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.Location = New System.Drawing.Point(49, 3)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(40, 40)
        Me.cmdMinimizar.TabIndex = 104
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
        Me.cmdSair.Location = New System.Drawing.Point(95, 3)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(40, 40)
        Me.cmdSair.TabIndex = 105
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Parcela
        '
        Me.Parcela.HeaderText = "Parcela"
        Me.Parcela.Name = "Parcela"
        '
        'Documento
        '
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'IDChave
        '
        Me.IDChave.HeaderText = "ID"
        Me.IDChave.Name = "IDChave"
        Me.IDChave.Visible = False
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
        'Estoque
        '
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'Entregue
        '
        Me.Entregue.HeaderText = "Entregue"
        Me.Entregue.Name = "Entregue"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Un."
        Me.Unidade.Name = "Unidade"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'Devolvido
        '
        Me.Devolvido.HeaderText = "Devolvido"
        Me.Devolvido.Name = "Devolvido"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Qtd"
        Me.Quantidade.Name = "Quantidade"
        '
        'f_Condicional_Add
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
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdDataPrev)
        Me.Controls.Add(Me.LblVencidas)
        Me.Controls.Add(Me.LblContasVencidas)
        Me.Controls.Add(Me.fraVendedor)
        Me.Controls.Add(Me.fraCC)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Condicional_Add"
        Me.ShowInTaskbar = False
        Me.Text = "Condicional"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabNFe.ResumeLayout(False)
        Me.tabNFe.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.fraCC.ResumeLayout(False)
        Me.fraCC.PerformLayout()
        Me.fraVendedor.ResumeLayout(False)
        Me.fraVendedor.PerformLayout()
        Me.fraBtX.ResumeLayout(False)
        Me.fraBtX.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
