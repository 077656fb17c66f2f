Partial Class f_Troca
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
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdConsulta As PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdProdutosAdd As PN_BotaoFlat
    Friend WithEvents cmdProdutosFind As PN_BotaoFlat
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblMovimento As System.Windows.Forms.Label
    Friend WithEvents txtCreditoUt As System.Windows.Forms.TextBox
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
    Friend WithEvents txtObservacaoCons As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimirEstorno As PN_BotaoFlat
    Friend WithEvents cmdPagamento As PN_BotaoFlat
    Friend WithEvents grdProdEnt As System.Windows.Forms.DataGridView
    Friend WithEvents lblCredito As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTipoNF As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNS As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroIni As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblTemp As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdEntra As PN_BotaoFlat
    Friend WithEvents cmdSai As PN_BotaoFlat
    Friend WithEvents cmdImprimirVenda As PN_BotaoFlat
    Friend WithEvents cmdPesqVendaDoc As PN_BotaoFlat
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade As System.Windows.Forms.DataGridViewTextBoxColumn

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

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
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdConsulta = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdProdutosAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblMovimento = New System.Windows.Forms.Label()
        Me.txtCreditoUt = New System.Windows.Forms.TextBox()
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
        Me.txtObservacaoCons = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdImprimirEstorno = New ZenteVio.PN_BotaoFlat()
        Me.cmdPagamento = New ZenteVio.PN_BotaoFlat()
        Me.grdProdEnt = New System.Windows.Forms.DataGridView()
        Me.lblCredito = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboTipoNF = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboMotivo = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNS = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumeroIni = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblTemp = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.cmdEntra = New ZenteVio.PN_BotaoFlat()
        Me.cmdSai = New ZenteVio.PN_BotaoFlat()
        Me.cmdImprimirVenda = New ZenteVio.PN_BotaoFlat()
        Me.cmdPesqVendaDoc = New ZenteVio.PN_BotaoFlat()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.cmdSelDoc = New ZenteVio.PN_BotaoFlat()
        Me.lblCreditoGerar = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdVendas = New ZenteVio.PN_BotaoFlat()
        Me.txtCodigoBarras = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdFindProduto = New ZenteVio.PN_BotaoFlat()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProdutoEst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantidadeEntr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Div1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estornar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDias = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblDescontoItens = New System.Windows.Forms.Label()
        Me.picVenda = New System.Windows.Forms.PictureBox()
        Me.picCliente = New System.Windows.Forms.PictureBox()
        Me.barTitulo.SuspendLayout()
        Me.fraBtX.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProdEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picCliente
        '
        Me.picCliente.Location = New System.Drawing.Point(8, 67)
        Me.picCliente.Name = "picCliente"
        Me.picCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCliente.Size = New System.Drawing.Size(26, 26)
        Me.picCliente.TabIndex = 0
        Me.picCliente.TabStop = False
        '
        'picVenda
        '
        Me.picVenda.Location = New System.Drawing.Point(40, 67)
        Me.picVenda.Name = "picVenda"
        Me.picVenda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picVenda.Size = New System.Drawing.Size(26, 26)
        Me.picVenda.TabIndex = 1
        Me.picVenda.TabStop = False
        Me.picVenda.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(72, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(136, 67)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(150, 23)
        Me.txtCliente.TabIndex = 3
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = My.Resources.Resources.procura
        Me.cmdClientesFind.Location = New System.Drawing.Point(292, 67)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesFind.TabIndex = 4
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
        Me.cmdClientesAdd.Location = New System.Drawing.Point(324, 67)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdClientesAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesAdd.TabIndex = 5
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Location = New System.Drawing.Point(356, 67)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(20, 17)
        Me.lblCliente.TabIndex = 6
        Me.lblCliente.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(382, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(454, 67)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 8
        '
        'fraVendedor
        '
        Me.fraVendedor.Controls.Add(Me.Label38)
        Me.fraVendedor.Controls.Add(Me.cboVendedor)
        Me.fraVendedor.Location = New System.Drawing.Point(570, 67)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(247, 33)
        Me.fraVendedor.TabIndex = 9
        Me.fraVendedor.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 17)
        Me.Label38.TabIndex = 10
        Me.Label38.Text = "Vendedor"
        '
        'cboVendedor
        '
        Me.cboVendedor.Location = New System.Drawing.Point(75, 3)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(160, 23)
        Me.cboVendedor.TabIndex = 11
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 106)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 340)
        Me.tab1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cboTipoNF)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtNumeroIni)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtNS)
        Me.TabPage1.Controls.Add(Me.cmdPesqVendaDoc)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.cboMotivo)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.lblData)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.lblDias)
        Me.TabPage1.Controls.Add(Me.grdProdEnt)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.lblCreditoGerar)
        Me.TabPage1.Controls.Add(Me.cmdImprimirEstorno)
        Me.TabPage1.Controls.Add(Me.LblTemp)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(860, 323)
        Me.TabPage1.TabIndex = 13
        Me.TabPage1.Text = "Estorno"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Documento"
        '
        'cboTipoNF
        '
        Me.cboTipoNF.Items.AddRange(New Object() {"Cupom Fiscal", "Nota Fiscal"})
        Me.cboTipoNF.Location = New System.Drawing.Point(85, 6)
        Me.cboTipoNF.Name = "cboTipoNF"
        Me.cboTipoNF.Size = New System.Drawing.Size(120, 23)
        Me.cboTipoNF.TabIndex = 15
        Me.cboTipoNF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(211, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 17)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Número"
        '
        'txtNumeroIni
        '
        Me.txtNumeroIni.Location = New System.Drawing.Point(268, 6)
        Me.txtNumeroIni.Name = "txtNumeroIni"
        Me.txtNumeroIni.Size = New System.Drawing.Size(80, 23)
        Me.txtNumeroIni.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(354, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Série"
        '
        'txtNS
        '
        Me.txtNS.Location = New System.Drawing.Point(403, 6)
        Me.txtNS.Name = "txtNS"
        Me.txtNS.Size = New System.Drawing.Size(40, 23)
        Me.txtNS.TabIndex = 19
        '
        'cmdPesqVendaDoc
        '
        Me.cmdPesqVendaDoc.BackColor = System.Drawing.Color.Transparent
        Me.cmdPesqVendaDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPesqVendaDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPesqVendaDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesqVendaDoc.Location = New System.Drawing.Point(449, 6)
        Me.cmdPesqVendaDoc.Name = "cmdPesqVendaDoc"
        Me.cmdPesqVendaDoc.Size = New System.Drawing.Size(64, 30)
        Me.cmdPesqVendaDoc.TabIndex = 20
        Me.cmdPesqVendaDoc.Text = "Buscar"
        Me.cmdPesqVendaDoc.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(519, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 17)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Motivo"
        '
        'cboMotivo
        '
        Me.cboMotivo.Items.AddRange(New Object() {"Troca", "Devolução", "Defeito"})
        Me.cboMotivo.Location = New System.Drawing.Point(576, 6)
        Me.cboMotivo.Name = "cboMotivo"
        Me.cboMotivo.Size = New System.Drawing.Size(160, 23)
        Me.cboMotivo.TabIndex = 22
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(742, 6)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox2.TabIndex = 23
        Me.ComboBox2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(808, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 17)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Data"
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(6, 42)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(20, 17)
        Me.lblData.TabIndex = 25
        Me.lblData.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(32, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Dias"
        '
        'lblDias
        '
        Me.lblDias.AutoSize = True
        Me.lblDias.Location = New System.Drawing.Point(74, 42)
        Me.lblDias.Name = "lblDias"
        Me.lblDias.Size = New System.Drawing.Size(20, 17)
        Me.lblDias.TabIndex = 27
        Me.lblDias.Text = ""
        '
        'grdProdEnt
        '
        Me.grdProdEnt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.CodigoProdutoEst, Me.DataGridViewTextBoxColumn5, Me.QuantidadeEntr, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Subtotal, Me.Div1, Me.Estornar, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.grdProdEnt.BackgroundColor = System.Drawing.Color.White
        Me.grdProdEnt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProdEnt.RowHeadersWidth = 25
        Me.grdProdEnt.Location = New System.Drawing.Point(6, 65)
        Me.grdProdEnt.Name = "grdProdEnt"
        Me.grdProdEnt.Size = New System.Drawing.Size(852, 220)
        Me.grdProdEnt.TabIndex = 28
        Me.grdProdEnt.AllowUserToAddRows = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 291)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Crédito a gerar"
        '
        'lblCreditoGerar
        '
        Me.lblCreditoGerar.AutoSize = True
        Me.lblCreditoGerar.Location = New System.Drawing.Point(130, 291)
        Me.lblCreditoGerar.Name = "lblCreditoGerar"
        Me.lblCreditoGerar.Size = New System.Drawing.Size(36, 17)
        Me.lblCreditoGerar.TabIndex = 30
        Me.lblCreditoGerar.Text = "0,00"
        '
        'cmdImprimirEstorno
        '
        Me.cmdImprimirEstorno.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirEstorno.FlatAppearance.BorderSize = 0
        Me.cmdImprimirEstorno.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirEstorno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirEstorno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirEstorno.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimirEstorno.Location = New System.Drawing.Point(172, 291)
        Me.cmdImprimirEstorno.Name = "cmdImprimirEstorno"
        Me.cmdImprimirEstorno.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirEstorno.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirEstorno.Size = New System.Drawing.Size(26, 26)
        Me.cmdImprimirEstorno.TabIndex = 31
        Me.cmdImprimirEstorno.UseVisualStyleBackColor = False
        '
        'LblTemp
        '
        Me.LblTemp.AutoSize = True
        Me.LblTemp.Location = New System.Drawing.Point(204, 291)
        Me.LblTemp.Name = "LblTemp"
        Me.LblTemp.Size = New System.Drawing.Size(20, 17)
        Me.LblTemp.TabIndex = 32
        Me.LblTemp.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.cmdDataIni)
        Me.TabPage4.Controls.Add(Me.cmdDataFim)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.txtProduto)
        Me.TabPage4.Controls.Add(Me.cmdFindProduto)
        Me.TabPage4.Controls.Add(Me.lblProduto)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.txtCodigoBarras)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.txtObservacaoCons)
        Me.TabPage4.Controls.Add(Me.cmdSelDoc)
        Me.TabPage4.Controls.Add(Me.cmdImprimirVenda)
        Me.TabPage4.Controls.Add(Me.grdDet)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 330)
        Me.TabPage4.TabIndex = 33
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
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Período"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(70, 6)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 35
        Me.cmdDataIni.ShowCheckBox = True
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(176, 6)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 36
        Me.cmdDataFim.ShowCheckBox = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(282, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 17)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Produto"
        '
        'txtProduto
        '
        Me.txtProduto.Location = New System.Drawing.Point(346, 6)
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(120, 23)
        Me.txtProduto.TabIndex = 38
        '
        'cmdFindProduto
        '
        Me.cmdFindProduto.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindProduto.FlatAppearance.BorderSize = 0
        Me.cmdFindProduto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindProduto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindProduto.Image = My.Resources.Resources.procura
        Me.cmdFindProduto.Location = New System.Drawing.Point(472, 6)
        Me.cmdFindProduto.Name = "cmdFindProduto"
        Me.cmdFindProduto.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindProduto.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindProduto.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindProduto.TabIndex = 39
        Me.cmdFindProduto.UseVisualStyleBackColor = False
        '
        'lblProduto
        '
        Me.lblProduto.AutoSize = True
        Me.lblProduto.Location = New System.Drawing.Point(504, 6)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(20, 17)
        Me.lblProduto.TabIndex = 40
        Me.lblProduto.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(530, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Cód. barras"
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.Location = New System.Drawing.Point(624, 6)
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Size = New System.Drawing.Size(120, 23)
        Me.txtCodigoBarras.TabIndex = 42
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 17)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Observação"
        '
        'txtObservacaoCons
        '
        Me.txtObservacaoCons.Multiline = True
        Me.txtObservacaoCons.Location = New System.Drawing.Point(93, 38)
        Me.txtObservacaoCons.Name = "txtObservacaoCons"
        Me.txtObservacaoCons.Size = New System.Drawing.Size(420, 60)
        Me.txtObservacaoCons.TabIndex = 44
        '
        'cmdSelDoc
        '
        Me.cmdSelDoc.BackColor = System.Drawing.Color.Transparent
        Me.cmdSelDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSelDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSelDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelDoc.Location = New System.Drawing.Point(519, 38)
        Me.cmdSelDoc.Name = "cmdSelDoc"
        Me.cmdSelDoc.Size = New System.Drawing.Size(96, 30)
        Me.cmdSelDoc.TabIndex = 45
        Me.cmdSelDoc.Text = "Selecionar"
        Me.cmdSelDoc.UseVisualStyleBackColor = False
        '
        'cmdImprimirVenda
        '
        Me.cmdImprimirVenda.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirVenda.FlatAppearance.BorderSize = 0
        Me.cmdImprimirVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirVenda.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimirVenda.Location = New System.Drawing.Point(621, 38)
        Me.cmdImprimirVenda.Name = "cmdImprimirVenda"
        Me.cmdImprimirVenda.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirVenda.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirVenda.Size = New System.Drawing.Size(26, 26)
        Me.cmdImprimirVenda.TabIndex = 46
        Me.cmdImprimirVenda.UseVisualStyleBackColor = False
        '
        'grdDet
        '
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Data, Me.Hora, Me.Documento, Me.CodigoCliente, Me.Cliente, Me.TotalVenda, Me.CodigoVendedor, Me.Vendedor, Me.Situacao})
        Me.grdDet.BackgroundColor = System.Drawing.Color.White
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.RowHeadersWidth = 25
        Me.grdDet.Location = New System.Drawing.Point(6, 104)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.Size = New System.Drawing.Size(852, 220)
        Me.grdDet.TabIndex = 47
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.ReadOnly = True
        Me.grdDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage3.Controls.Add(Me.cmdProdutosAdd)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.lblCredito)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.txtCreditoUt)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblDescontoItens)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.lblTotalFinal)
        Me.TabPage3.Controls.Add(Me.cmdPagamento)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 326)
        Me.TabPage3.TabIndex = 48
        Me.TabPage3.Text = "Nova venda"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdProd
        '
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.CodigoProduto, Me.CodBarras, Me.Descricao, Me.Estoque, Me.Quantidade, Me.Unidade, Me.ValorUnitario, Me.Desconto, Me.Total, Me.Complemento, Me.TipoItem, Me.GrupoFiscal, Me.CST, Me.BaseICMS, Me.ICMS, Me.NCM})
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Location = New System.Drawing.Point(6, 6)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.Size = New System.Drawing.Size(852, 240)
        Me.grdProd.TabIndex = 49
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(6, 252)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 50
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
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(38, 252)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdProdutosAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosAdd.TabIndex = 51
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(70, 252)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Crédito"
        '
        'lblCredito
        '
        Me.lblCredito.AutoSize = True
        Me.lblCredito.Location = New System.Drawing.Point(134, 252)
        Me.lblCredito.Name = "lblCredito"
        Me.lblCredito.Size = New System.Drawing.Size(36, 17)
        Me.lblCredito.TabIndex = 53
        Me.lblCredito.Text = "0,00"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(176, 252)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 17)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "Crédito utilizado"
        '
        'txtCreditoUt
        '
        Me.txtCreditoUt.Location = New System.Drawing.Point(315, 252)
        Me.txtCreditoUt.Name = "txtCreditoUt"
        Me.txtCreditoUt.Size = New System.Drawing.Size(120, 23)
        Me.txtCreditoUt.TabIndex = 55
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(441, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Desc. itens"
        '
        'lblDescontoItens
        '
        Me.lblDescontoItens.AutoSize = True
        Me.lblDescontoItens.Location = New System.Drawing.Point(535, 252)
        Me.lblDescontoItens.Name = "lblDescontoItens"
        Me.lblDescontoItens.Size = New System.Drawing.Size(36, 17)
        Me.lblDescontoItens.TabIndex = 57
        Me.lblDescontoItens.Text = "0,00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(577, 252)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Total"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.AutoSize = True
        Me.lblTotalFinal.Location = New System.Drawing.Point(626, 252)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(150, 32)
        Me.lblTotalFinal.TabIndex = 59
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'cmdPagamento
        '
        Me.cmdPagamento.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamento.Location = New System.Drawing.Point(6, 290)
        Me.cmdPagamento.Name = "cmdPagamento"
        Me.cmdPagamento.Size = New System.Drawing.Size(88, 30)
        Me.cmdPagamento.TabIndex = 60
        Me.cmdPagamento.Text = "Pagamento"
        Me.cmdPagamento.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdEntra)
        Me.barRodape.Controls.Add(Me.cmdSai)
        Me.barRodape.Controls.Add(Me.cmdConsulta)
        Me.barRodape.Controls.Add(Me.cmdVendas)
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblProcessando)
        Me.barRodape.Controls.Add(Me.LblEditada)
        Me.barRodape.Controls.Add(Me.LblNFeEmitida)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 61
        '
        'cmdEntra
        '
        Me.cmdEntra.BackColor = System.Drawing.Color.Transparent
        Me.cmdEntra.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEntra.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEntra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEntra.Location = New System.Drawing.Point(3, 3)
        Me.cmdEntra.Name = "cmdEntra"
        Me.cmdEntra.Size = New System.Drawing.Size(72, 30)
        Me.cmdEntra.TabIndex = 62
        Me.cmdEntra.Text = "Entrada"
        Me.cmdEntra.UseVisualStyleBackColor = False
        '
        'cmdSai
        '
        Me.cmdSai.BackColor = System.Drawing.Color.Transparent
        Me.cmdSai.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSai.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSai.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSai.Location = New System.Drawing.Point(81, 3)
        Me.cmdSai.Name = "cmdSai"
        Me.cmdSai.Size = New System.Drawing.Size(60, 30)
        Me.cmdSai.TabIndex = 63
        Me.cmdSai.Text = "Saída"
        Me.cmdSai.UseVisualStyleBackColor = False
        '
        'cmdConsulta
        '
        Me.cmdConsulta.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsulta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsulta.Location = New System.Drawing.Point(147, 3)
        Me.cmdConsulta.Name = "cmdConsulta"
        Me.cmdConsulta.Size = New System.Drawing.Size(144, 30)
        Me.cmdConsulta.TabIndex = 64
        Me.cmdConsulta.Text = "Consultar vendas"
        Me.cmdConsulta.UseVisualStyleBackColor = False
        '
        'cmdVendas
        '
        Me.cmdVendas.BackColor = System.Drawing.Color.Transparent
        Me.cmdVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendas.Location = New System.Drawing.Point(297, 3)
        Me.cmdVendas.Name = "cmdVendas"
        Me.cmdVendas.Size = New System.Drawing.Size(64, 30)
        Me.cmdVendas.TabIndex = 65
        Me.cmdVendas.Text = "Vendas"
        Me.cmdVendas.UseVisualStyleBackColor = False
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = My.Resources.Resources.Save
        Me.cmdGravar.Location = New System.Drawing.Point(367, 3)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(40, 40)
        Me.cmdGravar.TabIndex = 66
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
        Me.cmdCancelar.Location = New System.Drawing.Point(413, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.cancel_p
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 67
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(459, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblStatus.TabIndex = 68
        Me.LblStatus.Text = ""
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(485, 3)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(111, 17)
        Me.LblProcessando.TabIndex = 69
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.Visible = False
        '
        'LblEditada
        '
        Me.LblEditada.AutoSize = True
        Me.LblEditada.ForeColor = System.Drawing.Color.White
        Me.LblEditada.Location = New System.Drawing.Point(602, 3)
        Me.LblEditada.Name = "LblEditada"
        Me.LblEditada.Size = New System.Drawing.Size(20, 17)
        Me.LblEditada.TabIndex = 70
        Me.LblEditada.Text = ""
        '
        'LblNFeEmitida
        '
        Me.LblNFeEmitida.AutoSize = True
        Me.LblNFeEmitida.ForeColor = System.Drawing.Color.White
        Me.LblNFeEmitida.Location = New System.Drawing.Point(628, 3)
        Me.LblNFeEmitida.Name = "LblNFeEmitida"
        Me.LblNFeEmitida.Size = New System.Drawing.Size(20, 17)
        Me.LblNFeEmitida.TabIndex = 71
        Me.LblNFeEmitida.Text = ""
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.LblMovimento)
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
        Me.lblTitulo.Size = New System.Drawing.Size(120, 50)
        Me.lblTitulo.TabIndex = 74
        Me.lblTitulo.Text = "Trocas"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(200, 21)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 17)
        Me.lblID.TabIndex = 75
        Me.lblID.Text = ""
        '
        'LblMovimento
        '
        Me.LblMovimento.AutoSize = True
        Me.LblMovimento.ForeColor = System.Drawing.Color.White
        Me.LblMovimento.Location = New System.Drawing.Point(226, 21)
        Me.LblMovimento.Name = "LblMovimento"
        Me.LblMovimento.Size = New System.Drawing.Size(223, 17)
        Me.LblMovimento.TabIndex = 76
        Me.LblMovimento.Text = "Estorno (entrada de produtos)"
        Me.LblMovimento.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        '
        'fraBtX
        '
        Me.fraBtX.Controls.Add(Me.cmdMinimizar)
        Me.fraBtX.Controls.Add(Me.cmdSair)
        Me.fraBtX.Location = New System.Drawing.Point(777, 4)
        Me.fraBtX.Name = "fraBtX"
        Me.fraBtX.Size = New System.Drawing.Size(101, 50)
        Me.fraBtX.TabIndex = 77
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
        Me.cmdMinimizar.TabIndex = 78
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
        Me.cmdSair.TabIndex = 79
        Me.cmdSair.UseVisualStyleBackColor = False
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
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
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
        'Documento
        '
        Me.Documento.DataPropertyName = "documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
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
        Me.Vendedor.DataPropertyName = "vendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Item"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'CodigoProdutoEst
        '
        Me.CodigoProdutoEst.DataPropertyName = "CodigoProduto"
        Me.CodigoProdutoEst.HeaderText = "Código"
        Me.CodigoProdutoEst.Name = "CodigoProdutoEst"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "descricao"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'QuantidadeEntr
        '
        Me.QuantidadeEntr.DataPropertyName = "Quantidade"
        Me.QuantidadeEntr.HeaderText = "Qtd"
        Me.QuantidadeEntr.Name = "QuantidadeEntr"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Unidade"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Un."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "ValorUnitario"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Valor Unit."
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Desconto"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Desconto"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'Subtotal
        '
        Me.Subtotal.DataPropertyName = "Subtotal"
        Me.Subtotal.HeaderText = "Subtotal"
        Me.Subtotal.Name = "Subtotal"
        '
        'Div1
        '
        Me.Div1.HeaderText = ""
        Me.Div1.Name = "Div1"
        '
        'Estornar
        '
        Me.Estornar.HeaderText = "Estornar"
        Me.Estornar.Name = "Estornar"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CFOP"
        Me.DataGridViewTextBoxColumn12.HeaderText = "CFOP"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "CST"
        Me.DataGridViewTextBoxColumn13.HeaderText = "CST"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "GrupoFiscal"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Grupo fiscal"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "ValorICMS"
        Me.DataGridViewTextBoxColumn15.HeaderText = "ICMS"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "ValorST"
        Me.DataGridViewTextBoxColumn16.HeaderText = "ST"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "ValorIPI"
        Me.DataGridViewTextBoxColumn17.HeaderText = "IPI"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Id_Referencia"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Referência"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'f_Troca
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.picCliente)
        Me.Controls.Add(Me.picVenda)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.fraVendedor)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Troca"
        Me.ShowInTaskbar = False
        Me.Text = "Trocas"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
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
        CType(Me.grdProdEnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
