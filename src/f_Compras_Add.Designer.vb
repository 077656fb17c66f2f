Partial Class f_Compras_Add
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
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdTassociada As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdProdutosAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdProdutosFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat2 As ZenteVio.PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat3 As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtChaveRef As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboTipoNF As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotaFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDataEmissao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdDataEntrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents LblEditada As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat4 As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdTotais As ZenteVio.PN_BotaoFlat
    Friend WithEvents fraXML As System.Windows.Forms.Panel
    Friend WithEvents cmdXML As ZenteVio.PN_BotaoFlat
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents fraTotais As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblFrete As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblTotIPI As System.Windows.Forms.Label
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
        Me.components = New System.ComponentModel.Container()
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
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdProdutosAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtChaveRef = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboTipoNF = New System.Windows.Forms.ComboBox()
        Me.txtNotaFiscal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDataEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdDataEntrada = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.LblEditada = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.cmdTotais = New ZenteVio.PN_BotaoFlat()
        Me.fraXML = New System.Windows.Forms.Panel()
        Me.cmdXML = New ZenteVio.PN_BotaoFlat()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.fraTotais = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblFrete = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblTotIPI = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTotST = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTotalProdutos = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTotICMS = New System.Windows.Forms.Label()
        Me.lblBaseST = New System.Windows.Forms.Label()
        Me.lblBaseICMS = New System.Windows.Forms.Label()
        Me.LblChaveNFe = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblDespesas = New System.Windows.Forms.Label()
        Me.lblDescontos = New System.Windows.Forms.Label()
        Me.cmdVoltarS = New ZenteVio.PN_BotaoFlat()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdCalcS = New ZenteVio.PN_BotaoFlat()
        Me.chkDespesaS = New System.Windows.Forms.CheckBox()
        Me.txtDespesasS = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblCofins = New System.Windows.Forms.Label()
        Me.lblPIS = New System.Windows.Forms.Label()
        Me.LblAutoForn = New System.Windows.Forms.Label()
        Me.cmdCadAuto = New ZenteVio.PN_BotaoFlat()
        Me.cmdTXT = New ZenteVio.PN_BotaoFlat()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.txtDescontos = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmdCalcICMS = New ZenteVio.PN_BotaoFlat()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdVencimentos = New ZenteVio.PN_BotaoFlat()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkMaos = New System.Windows.Forms.CheckBox()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescricaoXML = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdVolume = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdEmbalagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustoMedio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Despesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DespesaCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Divisor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Margem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sugestao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PGravar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCMProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM_XML = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCadProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST_ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTICMSDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiferencaICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST_PIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PISCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkDifEstatual = New System.Windows.Forms.CheckBox()
        Me.btnMeuXML = New ZenteVio.PN_Picture()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraXML.SuspendLayout()
        Me.fraTotais.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(984, 59)
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(468, 50)
        Me.lblTitulo.Text = "Entrada de Notas (Compras)"
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Location = New System.Drawing.Point(935, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(43, 43)
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.produto
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcone.TabStop = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Location = New System.Drawing.Point(884, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Location = New System.Drawing.Point(714, 30)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(38, 20)
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 618)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(984, 22)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 18)
        Me.Label7.Text = "Fornecedor"
        Me.Label7.TabIndex = 1
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCliente.Location = New System.Drawing.Point(10, 88)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 23)
        Me.txtCliente.TabIndex = 3
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Location = New System.Drawing.Point(110, 88)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        Me.cmdClientesFind.TabIndex = 5
        '
        'cmdClientesAdd
        '
        Me.cmdClientesAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.BorderSize = 0
        Me.cmdClientesAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesAdd.Location = New System.Drawing.Point(148, 88)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdClientesAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        Me.cmdClientesAdd.TabIndex = 7
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(186, 88)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(300, 20)
        Me.lblCliente.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(496, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 18)
        Me.Label14.Text = "CPF / CNPJ"
        Me.Label14.TabIndex = 11
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPF.Location = New System.Drawing.Point(496, 88)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 13
        Me.txtCPF.Mask = "00.000.000/0000-00"
        '
        'lblUF
        '
        Me.lblUF.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblUF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblUF.ForeColor = System.Drawing.Color.Black
        Me.lblUF.Location = New System.Drawing.Point(616, 88)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(30, 20)
        Me.lblUF.Text = ""
        Me.lblUF.TabIndex = 15
        '
        'LblAutoForn
        '
        Me.LblAutoForn.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblAutoForn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblAutoForn.ForeColor = System.Drawing.Color.Black
        Me.LblAutoForn.Location = New System.Drawing.Point(656, 88)
        Me.LblAutoForn.Name = "LblAutoForn"
        Me.LblAutoForn.Size = New System.Drawing.Size(180, 20)
        Me.LblAutoForn.Text = "Fornecedor cadastrado automaticamente"
        Me.LblAutoForn.TabIndex = 17
        Me.LblAutoForn.Visible = False
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTassociada.ForeColor = System.Drawing.Color.White
        Me.cmdTassociada.Location = New System.Drawing.Point(846, 82)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.Size = New System.Drawing.Size(128, 30)
        Me.cmdTassociada.Text = "Tab. associada"
        Me.cmdTassociada.UseVisualStyleBackColor = False
        Me.cmdTassociada.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(10, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(170, 18)
        Me.Label19.Text = "Pagamento"
        Me.Label19.TabIndex = 21
        '
        'cboTipoNF
        '
        Me.cboTipoNF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipoNF.Items.AddRange(New Object() {"0 - Pagamento à vista", "1 - Pagamento a prazo", "2 - Outros"})
        Me.cboTipoNF.Location = New System.Drawing.Point(10, 138)
        Me.cboTipoNF.Name = "cboTipoNF"
        Me.cboTipoNF.Size = New System.Drawing.Size(170, 23)
        Me.cboTipoNF.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(190, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.Text = "Nota fiscal"
        Me.Label2.TabIndex = 25
        '
        'txtNotaFiscal
        '
        Me.txtNotaFiscal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNotaFiscal.Location = New System.Drawing.Point(190, 138)
        Me.txtNotaFiscal.Name = "txtNotaFiscal"
        Me.txtNotaFiscal.Size = New System.Drawing.Size(110, 23)
        Me.txtNotaFiscal.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(310, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.Text = "Emissão"
        Me.Label3.TabIndex = 29
        '
        'cmdDataEmissao
        '
        Me.cmdDataEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataEmissao.Location = New System.Drawing.Point(310, 138)
        Me.cmdDataEmissao.Name = "cmdDataEmissao"
        Me.cmdDataEmissao.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataEmissao.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(420, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 18)
        Me.Label5.Text = "Entrada"
        Me.Label5.TabIndex = 33
        '
        'cmdDataEntrada
        '
        Me.cmdDataEntrada.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataEntrada.Location = New System.Drawing.Point(420, 138)
        Me.cmdDataEntrada.Name = "cmdDataEntrada"
        Me.cmdDataEntrada.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataEntrada.TabIndex = 35
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(530, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(330, 18)
        Me.Label9.Text = "Chave da NF-e"
        Me.Label9.TabIndex = 37
        '
        'LblChaveNFe
        '
        Me.LblChaveNFe.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblChaveNFe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblChaveNFe.ForeColor = System.Drawing.Color.Black
        Me.LblChaveNFe.Location = New System.Drawing.Point(530, 138)
        Me.LblChaveNFe.Name = "LblChaveNFe"
        Me.LblChaveNFe.Size = New System.Drawing.Size(330, 20)
        Me.LblChaveNFe.Text = ""
        Me.LblChaveNFe.TabIndex = 39
        '
        'LblEditada
        '
        Me.LblEditada.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblEditada.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblEditada.ForeColor = System.Drawing.Color.Black
        Me.LblEditada.Location = New System.Drawing.Point(870, 136)
        Me.LblEditada.Name = "LblEditada"
        Me.LblEditada.Size = New System.Drawing.Size(100, 20)
        Me.LblEditada.Text = "Nota editada"
        Me.LblEditada.TabIndex = 41
        Me.LblEditada.Visible = False
        '
        'fraXML
        '
        Me.fraXML.Controls.Add(Me.cmdXML)
        Me.fraXML.Controls.Add(Me.btnMeuXML)
        Me.fraXML.Controls.Add(Me.cmdTXT)
        Me.fraXML.Controls.Add(Me.cmdCadAuto)
        Me.fraXML.Location = New System.Drawing.Point(10, 160)
        Me.fraXML.Name = "fraXML"
        Me.fraXML.Size = New System.Drawing.Size(500, 46)
        Me.fraXML.TabIndex = 42
        '
        'cmdXML
        '
        Me.cmdXML.BackColor = System.Drawing.Color.Transparent
        Me.cmdXML.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdXML.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdXML.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdXML.ForeColor = System.Drawing.Color.White
        Me.cmdXML.Location = New System.Drawing.Point(10, 10)
        Me.cmdXML.Name = "cmdXML"
        Me.cmdXML.Size = New System.Drawing.Size(112, 30)
        Me.cmdXML.Text = "Importar XML"
        Me.cmdXML.UseVisualStyleBackColor = False
        Me.cmdXML.TabIndex = 44
        '
        'btnMeuXML
        '
        Me.btnMeuXML.Location = New System.Drawing.Point(132, 10)
        Me.btnMeuXML.Name = "btnMeuXML"
        Me.btnMeuXML.Size = New System.Drawing.Size(32, 32)
        Me.btnMeuXML.TabIndex = 46
        Me.btnMeuXML.PN_Text = "Meus XML"
        '
        'cmdTXT
        '
        Me.cmdTXT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTXT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTXT.ForeColor = System.Drawing.Color.White
        Me.cmdTXT.Location = New System.Drawing.Point(174, 10)
        Me.cmdTXT.Name = "cmdTXT"
        Me.cmdTXT.Size = New System.Drawing.Size(120, 30)
        Me.cmdTXT.Text = "Edição manual"
        Me.cmdTXT.UseVisualStyleBackColor = False
        Me.cmdTXT.TabIndex = 48
        '
        'cmdCadAuto
        '
        Me.cmdCadAuto.BackColor = System.Drawing.Color.Transparent
        Me.cmdCadAuto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCadAuto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCadAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCadAuto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCadAuto.ForeColor = System.Drawing.Color.White
        Me.cmdCadAuto.Location = New System.Drawing.Point(304, 10)
        Me.cmdCadAuto.Name = "cmdCadAuto"
        Me.cmdCadAuto.Size = New System.Drawing.Size(160, 30)
        Me.cmdCadAuto.Text = "Cadastrar produtos"
        Me.cmdCadAuto.UseVisualStyleBackColor = False
        Me.cmdCadAuto.TabIndex = 50
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Location = New System.Drawing.Point(10, 202)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 372)
        Me.tab1.TabIndex = 51
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage3.Controls.Add(Me.cmdProdutosAdd)
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.fraTotais)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 364)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 18)
        Me.Label4.Text = "Produtos"
        Me.Label4.TabIndex = 54
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Location = New System.Drawing.Point(82, 10)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdProdutosFind.UseVisualStyleBackColor = False
        Me.cmdProdutosFind.TabIndex = 56
        '
        'cmdProdutosAdd
        '
        Me.cmdProdutosAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.BorderSize = 0
        Me.cmdProdutosAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(120, 10)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdProdutosAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        Me.cmdProdutosAdd.TabIndex = 58
        '
        'grdProd
        '
        Me.grdProd.AllowUserToResizeRows = False
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoProduto, Me.CodBarras, Me.CodigoFornecedor, Me.Descricao, Me.DescricaoXML, Me.QtdVolume, Me.QtdEmbalagem, Me.Quantidade, Me.Estoque, Me.CustoMedio, Me.Unidade, Me.ValorUnitario, Me.Total, Me.Desconto, Me.Despesa, Me.DespesaCC, Me.Frete, Me.Divisor1, Me.Custo, Me.Margem, Me.Venda, Me.Sugestao, Me.PGravar, Me.NCMProd, Me.NCM_XML, Me.CSTCadProd, Me.CST_ICMS, Me.CSTICMSDesc, Me.BaseICMSNormal, Me.PercICMSNormal, Me.ValorICMSNormal, Me.DiferencaICMS, Me.BaseICMSST, Me.PercICMSST, Me.ValorICMSST, Me.PercIPI, Me.ValorIPI, Me.CST_PIS, Me.PISCofins, Me.ValorPIS, Me.ValorCofins, Me.CFOP, Me.Operacao})
        Me.grdProd.Location = New System.Drawing.Point(10, 42)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Size = New System.Drawing.Size(944, 200)
        Me.grdProd.TabIndex = 59
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "Código"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'CodBarras
        '
        Me.CodBarras.HeaderText = "Cód. barras"
        Me.CodBarras.Name = "CodBarras"
        '
        'CodigoFornecedor
        '
        Me.CodigoFornecedor.HeaderText = "Cód. fornecedor"
        Me.CodigoFornecedor.Name = "CodigoFornecedor"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'DescricaoXML
        '
        Me.DescricaoXML.HeaderText = "Descrição (XML)"
        Me.DescricaoXML.Name = "DescricaoXML"
        '
        'QtdVolume
        '
        Me.QtdVolume.HeaderText = "Volumes"
        Me.QtdVolume.Name = "QtdVolume"
        '
        'QtdEmbalagem
        '
        Me.QtdEmbalagem.HeaderText = "Qtd. embalagem"
        Me.QtdEmbalagem.Name = "QtdEmbalagem"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Quantidade"
        Me.Quantidade.Name = "Quantidade"
        '
        'Estoque
        '
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'CustoMedio
        '
        Me.CustoMedio.HeaderText = "Custo médio"
        Me.CustoMedio.Name = "CustoMedio"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "UN"
        Me.Unidade.Name = "Unidade"
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "Vl. unit."
        Me.ValorUnitario.Name = "ValorUnitario"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'Desconto
        '
        Me.Desconto.HeaderText = "Desconto"
        Me.Desconto.Name = "Desconto"
        '
        'Despesa
        '
        Me.Despesa.HeaderText = "Despesa"
        Me.Despesa.Name = "Despesa"
        '
        'DespesaCC
        '
        Me.DespesaCC.HeaderText = "Despesa CC"
        Me.DespesaCC.Name = "DespesaCC"
        '
        'Frete
        '
        Me.Frete.HeaderText = "Frete"
        Me.Frete.Name = "Frete"
        '
        'Divisor1
        '
        Me.Divisor1.HeaderText = ""
        Me.Divisor1.Name = "Divisor1"
        '
        'Custo
        '
        Me.Custo.HeaderText = "Custo"
        Me.Custo.Name = "Custo"
        '
        'Margem
        '
        Me.Margem.HeaderText = "Margem"
        Me.Margem.Name = "Margem"
        '
        'Venda
        '
        Me.Venda.HeaderText = "Venda"
        Me.Venda.Name = "Venda"
        '
        'Sugestao
        '
        Me.Sugestao.HeaderText = "Sugestão"
        Me.Sugestao.Name = "Sugestao"
        '
        'PGravar
        '
        Me.PGravar.HeaderText = "Gravar"
        Me.PGravar.Name = "PGravar"
        '
        'NCMProd
        '
        Me.NCMProd.HeaderText = "NCM (cad.)"
        Me.NCMProd.Name = "NCMProd"
        '
        'NCM_XML
        '
        Me.NCM_XML.HeaderText = "NCM (XML)"
        Me.NCM_XML.Name = "NCM_XML"
        '
        'CSTCadProd
        '
        Me.CSTCadProd.HeaderText = "CST (cad.)"
        Me.CSTCadProd.Name = "CSTCadProd"
        '
        'CST_ICMS
        '
        Me.CST_ICMS.HeaderText = "CST ICMS"
        Me.CST_ICMS.Name = "CST_ICMS"
        '
        'CSTICMSDesc
        '
        Me.CSTICMSDesc.HeaderText = "CST (descr.)"
        Me.CSTICMSDesc.Name = "CSTICMSDesc"
        '
        'BaseICMSNormal
        '
        Me.BaseICMSNormal.HeaderText = "Base ICMS"
        Me.BaseICMSNormal.Name = "BaseICMSNormal"
        '
        'PercICMSNormal
        '
        Me.PercICMSNormal.HeaderText = "% ICMS"
        Me.PercICMSNormal.Name = "PercICMSNormal"
        '
        'ValorICMSNormal
        '
        Me.ValorICMSNormal.HeaderText = "ICMS"
        Me.ValorICMSNormal.Name = "ValorICMSNormal"
        '
        'DiferencaICMS
        '
        Me.DiferencaICMS.HeaderText = "Dif. ICMS"
        Me.DiferencaICMS.Name = "DiferencaICMS"
        '
        'BaseICMSST
        '
        Me.BaseICMSST.HeaderText = "Base ST"
        Me.BaseICMSST.Name = "BaseICMSST"
        '
        'PercICMSST
        '
        Me.PercICMSST.HeaderText = "% ST"
        Me.PercICMSST.Name = "PercICMSST"
        '
        'ValorICMSST
        '
        Me.ValorICMSST.HeaderText = "ICMS ST"
        Me.ValorICMSST.Name = "ValorICMSST"
        '
        'PercIPI
        '
        Me.PercIPI.HeaderText = "% IPI"
        Me.PercIPI.Name = "PercIPI"
        '
        'ValorIPI
        '
        Me.ValorIPI.HeaderText = "IPI"
        Me.ValorIPI.Name = "ValorIPI"
        '
        'CST_PIS
        '
        Me.CST_PIS.HeaderText = "CST PIS"
        Me.CST_PIS.Name = "CST_PIS"
        '
        'PISCofins
        '
        Me.PISCofins.HeaderText = "PIS/Cofins"
        Me.PISCofins.Name = "PISCofins"
        '
        'ValorPIS
        '
        Me.ValorPIS.HeaderText = "PIS"
        Me.ValorPIS.Name = "ValorPIS"
        '
        'ValorCofins
        '
        Me.ValorCofins.HeaderText = "Cofins"
        Me.ValorCofins.Name = "ValorCofins"
        '
        'CFOP
        '
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        '
        'Operacao
        '
        Me.Operacao.HeaderText = "Operação"
        Me.Operacao.Name = "Operacao"
        '
        'fraTotais
        '
        Me.fraTotais.Controls.Add(Me.Label6)
        Me.fraTotais.Controls.Add(Me.lblTotalProdutos)
        Me.fraTotais.Controls.Add(Me.Label15)
        Me.fraTotais.Controls.Add(Me.lblBaseICMS)
        Me.fraTotais.Controls.Add(Me.Label16)
        Me.fraTotais.Controls.Add(Me.lblTotICMS)
        Me.fraTotais.Controls.Add(Me.Label17)
        Me.fraTotais.Controls.Add(Me.lblBaseST)
        Me.fraTotais.Controls.Add(Me.Label20)
        Me.fraTotais.Controls.Add(Me.lblTotST)
        Me.fraTotais.Controls.Add(Me.Label21)
        Me.fraTotais.Controls.Add(Me.lblTotIPI)
        Me.fraTotais.Controls.Add(Me.Label23)
        Me.fraTotais.Controls.Add(Me.lblFrete)
        Me.fraTotais.Controls.Add(Me.Label27)
        Me.fraTotais.Controls.Add(Me.lblDespesas)
        Me.fraTotais.Controls.Add(Me.Label11)
        Me.fraTotais.Controls.Add(Me.lblDescontos)
        Me.fraTotais.Controls.Add(Me.Label24)
        Me.fraTotais.Controls.Add(Me.lblPIS)
        Me.fraTotais.Controls.Add(Me.Label26)
        Me.fraTotais.Controls.Add(Me.lblCofins)
        Me.fraTotais.Location = New System.Drawing.Point(10, 247)
        Me.fraTotais.Name = "fraTotais"
        Me.fraTotais.Size = New System.Drawing.Size(944, 100)
        Me.fraTotais.TabIndex = 60
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.Text = "Total produtos"
        Me.Label6.TabIndex = 62
        '
        'lblTotalProdutos
        '
        Me.lblTotalProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalProdutos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotalProdutos.ForeColor = System.Drawing.Color.Black
        Me.lblTotalProdutos.Location = New System.Drawing.Point(10, 28)
        Me.lblTotalProdutos.Name = "lblTotalProdutos"
        Me.lblTotalProdutos.Size = New System.Drawing.Size(110, 20)
        Me.lblTotalProdutos.TabIndex = 64
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(130, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 18)
        Me.Label15.Text = "Base ICMS"
        Me.Label15.TabIndex = 66
        '
        'lblBaseICMS
        '
        Me.lblBaseICMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblBaseICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblBaseICMS.ForeColor = System.Drawing.Color.Black
        Me.lblBaseICMS.Location = New System.Drawing.Point(130, 28)
        Me.lblBaseICMS.Name = "lblBaseICMS"
        Me.lblBaseICMS.Size = New System.Drawing.Size(110, 20)
        Me.lblBaseICMS.TabIndex = 68
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(250, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 18)
        Me.Label16.Text = "ICMS"
        Me.Label16.TabIndex = 70
        '
        'lblTotICMS
        '
        Me.lblTotICMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotICMS.ForeColor = System.Drawing.Color.Black
        Me.lblTotICMS.Location = New System.Drawing.Point(250, 28)
        Me.lblTotICMS.Name = "lblTotICMS"
        Me.lblTotICMS.Size = New System.Drawing.Size(110, 20)
        Me.lblTotICMS.TabIndex = 72
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(370, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 18)
        Me.Label17.Text = "Base ST"
        Me.Label17.TabIndex = 74
        '
        'lblBaseST
        '
        Me.lblBaseST.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblBaseST.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblBaseST.ForeColor = System.Drawing.Color.Black
        Me.lblBaseST.Location = New System.Drawing.Point(370, 28)
        Me.lblBaseST.Name = "lblBaseST"
        Me.lblBaseST.Size = New System.Drawing.Size(110, 20)
        Me.lblBaseST.TabIndex = 76
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(490, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 18)
        Me.Label20.Text = "ICMS ST"
        Me.Label20.TabIndex = 78
        '
        'lblTotST
        '
        Me.lblTotST.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotST.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotST.ForeColor = System.Drawing.Color.Black
        Me.lblTotST.Location = New System.Drawing.Point(490, 28)
        Me.lblTotST.Name = "lblTotST"
        Me.lblTotST.Size = New System.Drawing.Size(110, 20)
        Me.lblTotST.TabIndex = 80
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(610, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 18)
        Me.Label21.Text = "IPI"
        Me.Label21.TabIndex = 82
        '
        'lblTotIPI
        '
        Me.lblTotIPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotIPI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotIPI.ForeColor = System.Drawing.Color.Black
        Me.lblTotIPI.Location = New System.Drawing.Point(610, 28)
        Me.lblTotIPI.Name = "lblTotIPI"
        Me.lblTotIPI.Size = New System.Drawing.Size(110, 20)
        Me.lblTotIPI.TabIndex = 84
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(730, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 18)
        Me.Label23.Text = "Frete"
        Me.Label23.TabIndex = 86
        '
        'lblFrete
        '
        Me.lblFrete.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblFrete.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblFrete.ForeColor = System.Drawing.Color.Black
        Me.lblFrete.Location = New System.Drawing.Point(730, 28)
        Me.lblFrete.Name = "lblFrete"
        Me.lblFrete.Size = New System.Drawing.Size(110, 20)
        Me.lblFrete.TabIndex = 88
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(10, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 18)
        Me.Label27.Text = "Despesas"
        Me.Label27.TabIndex = 90
        '
        'lblDespesas
        '
        Me.lblDespesas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDespesas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblDespesas.ForeColor = System.Drawing.Color.Black
        Me.lblDespesas.Location = New System.Drawing.Point(10, 71)
        Me.lblDespesas.Name = "lblDespesas"
        Me.lblDespesas.Size = New System.Drawing.Size(110, 20)
        Me.lblDespesas.TabIndex = 92
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(130, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 18)
        Me.Label11.Text = "Descontos"
        Me.Label11.TabIndex = 94
        '
        'lblDescontos
        '
        Me.lblDescontos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDescontos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblDescontos.ForeColor = System.Drawing.Color.Black
        Me.lblDescontos.Location = New System.Drawing.Point(130, 71)
        Me.lblDescontos.Name = "lblDescontos"
        Me.lblDescontos.Size = New System.Drawing.Size(110, 20)
        Me.lblDescontos.TabIndex = 96
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(250, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 18)
        Me.Label24.Text = "PIS"
        Me.Label24.TabIndex = 98
        '
        'lblPIS
        '
        Me.lblPIS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPIS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPIS.ForeColor = System.Drawing.Color.Black
        Me.lblPIS.Location = New System.Drawing.Point(250, 71)
        Me.lblPIS.Name = "lblPIS"
        Me.lblPIS.Size = New System.Drawing.Size(110, 20)
        Me.lblPIS.TabIndex = 100
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(370, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 18)
        Me.Label26.Text = "Cofins"
        Me.Label26.TabIndex = 102
        '
        'lblCofins
        '
        Me.lblCofins.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCofins.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCofins.ForeColor = System.Drawing.Color.Black
        Me.lblCofins.Location = New System.Drawing.Point(370, 71)
        Me.lblCofins.Name = "lblCofins"
        Me.lblCofins.Size = New System.Drawing.Size(110, 20)
        Me.lblCofins.TabIndex = 104
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.txtChaveRef)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.TextBox3)
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Controls.Add(Me.CheckBox2)
        Me.TabPage4.Controls.Add(Me.CheckBox3)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 364)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 105
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(330, 18)
        Me.Label18.Text = "Chave referenciada"
        Me.Label18.TabIndex = 107
        '
        'txtChaveRef
        '
        Me.txtChaveRef.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtChaveRef.Location = New System.Drawing.Point(10, 28)
        Me.txtChaveRef.Name = "txtChaveRef"
        Me.txtChaveRef.Size = New System.Drawing.Size(330, 23)
        Me.txtChaveRef.TabIndex = 109
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(350, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Text = ""
        Me.Label13.TabIndex = 111
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(350, 28)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(110, 23)
        Me.TextBox1.TabIndex = 113
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox4.Location = New System.Drawing.Point(470, 28)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(110, 23)
        Me.TextBox4.TabIndex = 115
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(590, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.Text = ""
        Me.Label1.TabIndex = 117
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox2.Location = New System.Drawing.Point(590, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(110, 23)
        Me.TextBox2.TabIndex = 119
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(710, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 18)
        Me.Label10.Text = ""
        Me.Label10.TabIndex = 121
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox3.Location = New System.Drawing.Point(710, 28)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(110, 23)
        Me.TextBox3.TabIndex = 123
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(830, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox1.Text = ""
        Me.CheckBox1.TabIndex = 125
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(10, 56)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox2.Text = ""
        Me.CheckBox2.TabIndex = 127
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(110, 56)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox3.Text = ""
        Me.CheckBox3.TabIndex = 129
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(210, 56)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat2.Text = ""
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 131
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat3.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(310, 56)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat3.Text = ""
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat3.TabIndex = 133
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat4.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(410, 56)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat4.Text = ""
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat4.TabIndex = 135
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.cmdVoltarS)
        Me.TabPage1.Controls.Add(Me.cmdCalcS)
        Me.TabPage1.Controls.Add(Me.chkDespesaS)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtDespesasS)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtDescontos)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.cmdCalcICMS)
        Me.TabPage1.Controls.Add(Me.chkDifEstatual)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(956, 364)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 136
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(10, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 18)
        Me.Label22.Text = "Totais da nota"
        Me.Label22.TabIndex = 138
        '
        'cmdVoltarS
        '
        Me.cmdVoltarS.BackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVoltarS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdVoltarS.ForeColor = System.Drawing.Color.White
        Me.cmdVoltarS.Location = New System.Drawing.Point(124, 10)
        Me.cmdVoltarS.Name = "cmdVoltarS"
        Me.cmdVoltarS.Size = New System.Drawing.Size(90, 30)
        Me.cmdVoltarS.Text = "Voltar"
        Me.cmdVoltarS.UseVisualStyleBackColor = False
        Me.cmdVoltarS.TabIndex = 140
        '
        'cmdCalcS
        '
        Me.cmdCalcS.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalcS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalcS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCalcS.ForeColor = System.Drawing.Color.White
        Me.cmdCalcS.Location = New System.Drawing.Point(224, 10)
        Me.cmdCalcS.Name = "cmdCalcS"
        Me.cmdCalcS.Size = New System.Drawing.Size(90, 30)
        Me.cmdCalcS.Text = "Calcular"
        Me.cmdCalcS.UseVisualStyleBackColor = False
        Me.cmdCalcS.TabIndex = 142
        '
        'chkDespesaS
        '
        Me.chkDespesaS.AutoSize = True
        Me.chkDespesaS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDespesaS.ForeColor = System.Drawing.Color.White
        Me.chkDespesaS.Location = New System.Drawing.Point(324, 10)
        Me.chkDespesaS.Name = "chkDespesaS"
        Me.chkDespesaS.Size = New System.Drawing.Size(193, 20)
        Me.chkDespesaS.Text = "Ratear despesas no custo"
        Me.chkDespesaS.TabIndex = 144
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(527, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(139, 18)
        Me.Label25.Text = "Despesas acessórias"
        Me.Label25.TabIndex = 146
        '
        'txtDespesasS
        '
        Me.txtDespesasS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDespesasS.Location = New System.Drawing.Point(527, 28)
        Me.txtDespesasS.Name = "txtDespesasS"
        Me.txtDespesasS.Size = New System.Drawing.Size(110, 23)
        Me.txtDespesasS.TabIndex = 148
        Me.txtDespesasS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(676, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.Text = "Descontos"
        Me.Label12.TabIndex = 150
        '
        'txtDescontos
        '
        Me.txtDescontos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDescontos.Location = New System.Drawing.Point(676, 28)
        Me.txtDescontos.Name = "txtDescontos"
        Me.txtDescontos.Size = New System.Drawing.Size(110, 23)
        Me.txtDescontos.TabIndex = 152
        Me.txtDescontos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(796, 10)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox4.Text = ""
        Me.CheckBox4.TabIndex = 154
        '
        'cmdCalcICMS
        '
        Me.cmdCalcICMS.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalcICMS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcICMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcICMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalcICMS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCalcICMS.ForeColor = System.Drawing.Color.White
        Me.cmdCalcICMS.Location = New System.Drawing.Point(10, 56)
        Me.cmdCalcICMS.Name = "cmdCalcICMS"
        Me.cmdCalcICMS.Size = New System.Drawing.Size(90, 30)
        Me.cmdCalcICMS.Text = "Dif. ICMS"
        Me.cmdCalcICMS.UseVisualStyleBackColor = False
        Me.cmdCalcICMS.TabIndex = 156
        '
        'chkDifEstatual
        '
        Me.chkDifEstatual.AutoSize = True
        Me.chkDifEstatual.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDifEstatual.ForeColor = System.Drawing.Color.White
        Me.chkDifEstatual.Location = New System.Drawing.Point(110, 56)
        Me.chkDifEstatual.Name = "chkDifEstatual"
        Me.chkDifEstatual.Size = New System.Drawing.Size(249, 20)
        Me.chkDifEstatual.Text = "Diferencial de alíquota estadual"
        Me.chkDifEstatual.TabIndex = 158
        Me.chkDifEstatual.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.cboTipo)
        Me.TabPage2.Controls.Add(Me.LblTitPlanoContas)
        Me.TabPage2.Controls.Add(Me.txtPContas)
        Me.TabPage2.Controls.Add(Me.lblPlanoContas)
        Me.TabPage2.Controls.Add(Me.LblTitCentroCusto)
        Me.TabPage2.Controls.Add(Me.txtCCusto)
        Me.TabPage2.Controls.Add(Me.cmdCCFind)
        Me.TabPage2.Controls.Add(Me.lblCentroCusto)
        Me.TabPage2.Controls.Add(Me.chkMaos)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.grdVencimentos)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(956, 364)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 159
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(10, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(200, 18)
        Me.Label29.Text = "Tipo de cobrança"
        Me.Label29.TabIndex = 161
        '
        'cboTipo
        '
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipo.Items.AddRange(New Object() {"A Vista (pago)", "Boletos", "Carnê", "Cheque", "Crédito concedido", "Débito automático", "Depósito Banc.", "Duplicata", "Nota promissória", "Outros"})
        Me.cboTipo.Location = New System.Drawing.Point(10, 28)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(200, 23)
        Me.cboTipo.TabIndex = 163
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(220, 10)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(111, 18)
        Me.LblTitPlanoContas.Text = "Plano de contas"
        Me.LblTitPlanoContas.TabIndex = 165
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(220, 28)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 167
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(341, 28)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(220, 20)
        Me.lblPlanoContas.Text = ""
        Me.lblPlanoContas.TabIndex = 169
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(571, 10)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(111, 18)
        Me.LblTitCentroCusto.Text = "Centro de custo"
        Me.LblTitCentroCusto.TabIndex = 171
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(571, 28)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 173
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Location = New System.Drawing.Point(692, 28)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind.UseVisualStyleBackColor = False
        Me.cmdCCFind.TabIndex = 175
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(10, 78)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(220, 20)
        Me.lblCentroCusto.Text = ""
        Me.lblCentroCusto.TabIndex = 177
        '
        'chkMaos
        '
        Me.chkMaos.AutoSize = True
        Me.chkMaos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkMaos.ForeColor = System.Drawing.Color.White
        Me.chkMaos.Location = New System.Drawing.Point(240, 60)
        Me.chkMaos.Name = "chkMaos"
        Me.chkMaos.Size = New System.Drawing.Size(123, 20)
        Me.chkMaos.Text = "Boleto em mãos"
        Me.chkMaos.TabIndex = 179
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(373, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 18)
        Me.Label30.Text = ""
        Me.Label30.TabIndex = 181
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(393, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(500, 18)
        Me.Label28.Text = "Vencimentos"
        Me.Label28.TabIndex = 183
        '
        'grdVencimentos
        '
        Me.grdVencimentos.AllowUserToResizeRows = False
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Documento, Me.Vencimento, Me.Valor})
        Me.grdVencimentos.Location = New System.Drawing.Point(393, 78)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Size = New System.Drawing.Size(500, 250)
        Me.grdVencimentos.TabIndex = 184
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
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(10, 582)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 186
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(110, 582)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 188
        '
        'cmdTotais
        '
        Me.cmdTotais.BackColor = System.Drawing.Color.Transparent
        Me.cmdTotais.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTotais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTotais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTotais.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTotais.ForeColor = System.Drawing.Color.White
        Me.cmdTotais.Location = New System.Drawing.Point(210, 582)
        Me.cmdTotais.Name = "cmdTotais"
        Me.cmdTotais.Size = New System.Drawing.Size(90, 30)
        Me.cmdTotais.Text = "Totais"
        Me.cmdTotais.UseVisualStyleBackColor = False
        Me.cmdTotais.TabIndex = 190
        '
        'cmdVencimentos
        '
        Me.cmdVencimentos.BackColor = System.Drawing.Color.Transparent
        Me.cmdVencimentos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVencimentos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVencimentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVencimentos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdVencimentos.ForeColor = System.Drawing.Color.White
        Me.cmdVencimentos.Location = New System.Drawing.Point(310, 582)
        Me.cmdVencimentos.Name = "cmdVencimentos"
        Me.cmdVencimentos.Size = New System.Drawing.Size(104, 30)
        Me.cmdVencimentos.Text = "Vencimentos"
        Me.cmdVencimentos.UseVisualStyleBackColor = False
        Me.cmdVencimentos.TabIndex = 192
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(420, 587)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(110, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 194
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(850, 564)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 18)
        Me.Label8.Text = "Total da nota"
        Me.Label8.TabIndex = 196
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotalFinal.ForeColor = System.Drawing.Color.Black
        Me.lblTotalFinal.Location = New System.Drawing.Point(850, 582)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(120, 24)
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.TabIndex = 198
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ofd1
        '
        Me.ofd1.FileName = ""
        Me.ofd1.Filter = "Arquivos XML (*.xml)|*.xml"
        '
        'f_Compras_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.lblTotalFinal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.cmdVencimentos)
        Me.Controls.Add(Me.cmdTotais)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.fraXML)
        Me.Controls.Add(Me.LblEditada)
        Me.Controls.Add(Me.LblChaveNFe)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdDataEntrada)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdDataEmissao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNotaFiscal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboTipoNF)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmdTassociada)
        Me.Controls.Add(Me.LblAutoForn)
        Me.Controls.Add(Me.lblUF)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Compras_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entrada de Notas (Compras)"
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.fraTotais.ResumeLayout(False)
        Me.fraTotais.PerformLayout()
        Me.fraXML.ResumeLayout(False)
        Me.fraXML.PerformLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
