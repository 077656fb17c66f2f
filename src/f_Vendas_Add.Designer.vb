Partial Class f_Vendas_Add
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
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdOperacaoFind As PN_BotaoFlat
    Friend WithEvents lblOperacao As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblCodigoOperacao As System.Windows.Forms.Label
    Friend WithEvents cmdTassociada As PN_BotaoFlat
    Friend WithEvents lblTotalServicos As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdProdutosAdd As PN_BotaoFlat
    Friend WithEvents lblDescontoItens As System.Windows.Forms.Label
    Friend WithEvents cmdProdutosFind As PN_BotaoFlat
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdPagamento As PN_BotaoFlat
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboReferente = New System.Windows.Forms.ComboBox()
        Me.txtChaveRef = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdNFeMais = New ZenteVio.PN_BotaoFlat()
        Me.cboTipoNF = New System.Windows.Forms.ComboBox()
        Me.LblProximaNFe = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.vsNFe = New System.Windows.Forms.VScrollBar()
        Me.LblNFeEmitida = New System.Windows.Forms.Label()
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
        Me.fraBtX = New System.Windows.Forms.Panel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.fraPDV = New System.Windows.Forms.Panel()
        Me.LblCaixa = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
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
        Me.cmdConfig = New ZenteVio.PN_BotaoFlat()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cmdFindFolder = New ZenteVio.PN_BotaoFlat()
        Me.LblCaminhoNFe = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtOperacao = New System.Windows.Forms.TextBox()
        Me.cboImpNFCe = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblChave = New System.Windows.Forms.Label()
        Me.lblICMSN = New System.Windows.Forms.Label()
        Me.chkTributar = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdChaveAcesso = New ZenteVio.PN_BotaoFlat()
        Me.cboImpNFe = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.lblCodVendedor = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.cmdContigencia = New ZenteVio.PN_BotaoFlat()
        Me.lblAcrescimo = New System.Windows.Forms.Label()
        Me.txtOutrasDespesas = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.fraEnd = New System.Windows.Forms.Panel()
        Me.cboEndereco = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtInscEstadual = New System.Windows.Forms.TextBox()
        Me.grdVolumes = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volumes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Especie = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PesoL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesoB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAberto = New ZenteVio.PN_BotaoFlat()
        Me.LblVersaoCO = New System.Windows.Forms.Label()
        Me.fraCC = New System.Windows.Forms.Panel()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.LblTitCusto = New System.Windows.Forms.Label()
        Me.lblTotCusto = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblLucro = New System.Windows.Forms.Label()
        Me.LblTitLucro = New System.Windows.Forms.Label()
        Me.fraDep = New System.Windows.Forms.Panel()
        Me.cboDependente = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtObsNFe = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmdGravaObsFixa = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindVendas = New ZenteVio.PN_BotaoFlat()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtNumeroOrc = New System.Windows.Forms.TextBox()
        Me.cmdFindOrc = New ZenteVio.PN_BotaoFlat()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtNumeroPV = New System.Windows.Forms.TextBox()
        Me.cmdPVenda = New ZenteVio.PN_BotaoFlat()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LblPreVenda = New System.Windows.Forms.Label()
        Me.LblSituacaoNF = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lblcNF = New System.Windows.Forms.Label()
        Me.LblGravada = New System.Windows.Forms.Label()
        Me.LblNumeroDoc = New System.Windows.Forms.Label()
        Me.lblIDFiscalC = New System.Windows.Forms.Label()
        Me.cmdNFCePN = New ZenteVio.PN_BotaoFlat()
        Me.LblSerieNFCe = New System.Windows.Forms.Label()
        Me.cmdCancelaPath = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.pgtoDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pgtoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblVendedor = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.picInternet = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picAutorizada = New System.Windows.Forms.PictureBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.lblTituloNFCe = New System.Windows.Forms.Label()
        Me.lblTituloNFCe2 = New System.Windows.Forms.Label()
        Me.lblValorContraVale = New System.Windows.Forms.Label()
        Me.lblCredDisponivel = New System.Windows.Forms.Label()
        Me.lblCredUtilizado = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.LblValorExtenso = New System.Windows.Forms.Label()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataInc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VencDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkOffLine = New System.Windows.Forms.CheckBox()
        Me.picOffLine = New System.Windows.Forms.PictureBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblFTotalBruto = New System.Windows.Forms.Label()
        Me.lblTotalPrazo = New System.Windows.Forms.Label()
        Me.chkPDFCopia = New System.Windows.Forms.CheckBox()
        Me.LblDescAuto = New System.Windows.Forms.Label()
        Me.LblConector = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cboConector = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cboXML = New System.Windows.Forms.ComboBox()
        Me.lblTribAproximado = New System.Windows.Forms.Label()
        Me.LblCredSusp = New System.Windows.Forms.Label()
        Me.LblContasVencidas = New System.Windows.Forms.Label()
        Me.cboTabela = New System.Windows.Forms.ComboBox()
        Me.LblTabela = New System.Windows.Forms.Label()
        Me.txtDescP = New System.Windows.Forms.TextBox()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Presente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdEmbal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Promocao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCadastro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acrescimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMSValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCMDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNAE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoServico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST_PIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TributacaoMedia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkManter = New System.Windows.Forms.CheckBox()
        Me.txtProxNFCe = New System.Windows.Forms.TextBox()
        Me.LblIdCliente = New System.Windows.Forms.Label()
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
        Me.cmdOperacaoFind = New ZenteVio.PN_BotaoFlat()
        Me.lblOperacao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblCodigoOperacao = New System.Windows.Forms.Label()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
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
        Me.cmdPagamento = New ZenteVio.PN_BotaoFlat()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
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
        Me.barTitulo.SuspendLayout()
        Me.fraBtX.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.fraDep.SuspendLayout()
        Me.fraEnd.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.fraCC.SuspendLayout()
        Me.fraPDV.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tabNFe.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVolumes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAutorizada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtCliente.Size = New System.Drawing.Size(180, 23)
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
        Me.cmdClientesFind.Location = New System.Drawing.Point(258, 67)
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
        Me.cmdClientesAdd.Location = New System.Drawing.Point(290, 67)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdClientesAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesAdd.TabIndex = 3
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        '
        'cmdAberto
        '
        Me.cmdAberto.BackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAberto.Location = New System.Drawing.Point(322, 67)
        Me.cmdAberto.Name = "cmdAberto"
        Me.cmdAberto.Size = New System.Drawing.Size(80, 26)
        Me.cmdAberto.TabIndex = 4
        Me.cmdAberto.Text = "Em aberto"
        Me.cmdAberto.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoEllipsis = True
        Me.lblCliente.Location = New System.Drawing.Point(408, 67)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(200, 17)
        Me.lblCliente.TabIndex = 5
        Me.lblCliente.Text = ""
        '
        'LblIdCliente
        '
        Me.LblIdCliente.AutoSize = True
        Me.LblIdCliente.Location = New System.Drawing.Point(614, 67)
        Me.LblIdCliente.Name = "LblIdCliente"
        Me.LblIdCliente.Size = New System.Drawing.Size(20, 17)
        Me.LblIdCliente.TabIndex = 6
        Me.LblIdCliente.Text = ""
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(658, 67)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(124, 23)
        Me.txtCPF.TabIndex = 7
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(371, 164)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(111, 17)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Insc. Estadual"
        '
        'txtInscEstadual
        '
        Me.txtInscEstadual.Location = New System.Drawing.Point(488, 164)
        Me.txtInscEstadual.Name = "txtInscEstadual"
        Me.txtInscEstadual.Size = New System.Drawing.Size(100, 23)
        Me.txtInscEstadual.TabIndex = 9
        '
        'LblCredSusp
        '
        Me.LblCredSusp.AutoEllipsis = True
        Me.LblCredSusp.Location = New System.Drawing.Point(788, 67)
        Me.LblCredSusp.Name = "LblCredSusp"
        Me.LblCredSusp.Size = New System.Drawing.Size(88, 30)
        Me.LblCredSusp.TabIndex = 10
        Me.LblCredSusp.Text = "Crédito suspenso"
        '
        'LblContasVencidas
        '
        Me.LblContasVencidas.AutoSize = True
        Me.LblContasVencidas.Location = New System.Drawing.Point(8, 164)
        Me.LblContasVencidas.Name = "LblContasVencidas"
        Me.LblContasVencidas.Size = New System.Drawing.Size(20, 17)
        Me.LblContasVencidas.TabIndex = 11
        Me.LblContasVencidas.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Operação"
        '
        'txtOperacao
        '
        Me.txtOperacao.Location = New System.Drawing.Point(80, 99)
        Me.txtOperacao.Name = "txtOperacao"
        Me.txtOperacao.Size = New System.Drawing.Size(60, 23)
        Me.txtOperacao.TabIndex = 13
        '
        'cmdOperacaoFind
        '
        Me.cmdOperacaoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.BorderSize = 0
        Me.cmdOperacaoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOperacaoFind.Image = My.Resources.Resources.procura
        Me.cmdOperacaoFind.Location = New System.Drawing.Point(146, 99)
        Me.cmdOperacaoFind.Name = "cmdOperacaoFind"
        Me.cmdOperacaoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdOperacaoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdOperacaoFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdOperacaoFind.TabIndex = 14
        Me.cmdOperacaoFind.UseVisualStyleBackColor = False
        '
        'lblOperacao
        '
        Me.lblOperacao.AutoEllipsis = True
        Me.lblOperacao.Location = New System.Drawing.Point(178, 99)
        Me.lblOperacao.Name = "lblOperacao"
        Me.lblOperacao.Size = New System.Drawing.Size(150, 17)
        Me.lblOperacao.TabIndex = 15
        Me.lblOperacao.Text = ""
        '
        'lblCodigoOperacao
        '
        Me.lblCodigoOperacao.AutoSize = True
        Me.lblCodigoOperacao.Location = New System.Drawing.Point(334, 99)
        Me.lblCodigoOperacao.Name = "lblCodigoOperacao"
        Me.lblCodigoOperacao.Size = New System.Drawing.Size(20, 17)
        Me.lblCodigoOperacao.TabIndex = 16
        Me.lblCodigoOperacao.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ""
        '
        'fraVendedor
        '
        Me.fraVendedor.Controls.Add(Me.Label38)
        Me.fraVendedor.Controls.Add(Me.cboVendedor)
        Me.fraVendedor.Controls.Add(Me.lblCodVendedor)
        Me.fraVendedor.Controls.Add(Me.lblVendedor)
        Me.fraVendedor.Location = New System.Drawing.Point(360, 99)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(490, 33)
        Me.fraVendedor.TabIndex = 18
        Me.fraVendedor.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 17)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Vendedor"
        '
        'cboVendedor
        '
        Me.cboVendedor.Location = New System.Drawing.Point(75, 3)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(150, 23)
        Me.cboVendedor.TabIndex = 20
        '
        'lblCodVendedor
        '
        Me.lblCodVendedor.AutoSize = True
        Me.lblCodVendedor.Location = New System.Drawing.Point(231, 3)
        Me.lblCodVendedor.Name = "lblCodVendedor"
        Me.lblCodVendedor.Size = New System.Drawing.Size(20, 17)
        Me.lblCodVendedor.TabIndex = 21
        Me.lblCodVendedor.Text = ""
        '
        'lblVendedor
        '
        Me.lblVendedor.AutoEllipsis = True
        Me.lblVendedor.Location = New System.Drawing.Point(257, 3)
        Me.lblVendedor.Name = "lblVendedor"
        Me.lblVendedor.Size = New System.Drawing.Size(230, 17)
        Me.lblVendedor.TabIndex = 22
        Me.lblVendedor.Text = ""
        '
        'LblTabela
        '
        Me.LblTabela.AutoSize = True
        Me.LblTabela.Location = New System.Drawing.Point(472, 189)
        Me.LblTabela.Name = "LblTabela"
        Me.LblTabela.Size = New System.Drawing.Size(51, 17)
        Me.LblTabela.TabIndex = 23
        Me.LblTabela.Text = "Tabela"
        Me.LblTabela.Visible = False
        '
        'cboTabela
        '
        Me.cboTabela.Items.AddRange(New Object() {"Tabela 1", "Tabela 2"})
        Me.cboTabela.Location = New System.Drawing.Point(529, 189)
        Me.cboTabela.Name = "cboTabela"
        Me.cboTabela.Size = New System.Drawing.Size(100, 23)
        Me.cboTabela.TabIndex = 24
        Me.cboTabela.Visible = False
        '
        'fraDep
        '
        Me.fraDep.Controls.Add(Me.Label41)
        Me.fraDep.Controls.Add(Me.cboDependente)
        Me.fraDep.Location = New System.Drawing.Point(8, 133)
        Me.fraDep.Name = "fraDep"
        Me.fraDep.Size = New System.Drawing.Size(252, 29)
        Me.fraDep.TabIndex = 25
        Me.fraDep.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(81, 17)
        Me.Label41.TabIndex = 26
        Me.Label41.Text = "Dependente"
        '
        'cboDependente
        '
        Me.cboDependente.Location = New System.Drawing.Point(90, 3)
        Me.cboDependente.Name = "cboDependente"
        Me.cboDependente.Size = New System.Drawing.Size(150, 23)
        Me.cboDependente.TabIndex = 27
        '
        'fraEnd
        '
        Me.fraEnd.Controls.Add(Me.Label40)
        Me.fraEnd.Controls.Add(Me.cboEndereco)
        Me.fraEnd.Location = New System.Drawing.Point(266, 133)
        Me.fraEnd.Name = "fraEnd"
        Me.fraEnd.Size = New System.Drawing.Size(369, 29)
        Me.fraEnd.TabIndex = 28
        Me.fraEnd.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(148, 17)
        Me.Label40.TabIndex = 29
        Me.Label40.Text = "Endereço de entrega"
        '
        'cboEndereco
        '
        Me.cboEndereco.Location = New System.Drawing.Point(157, 3)
        Me.cboEndereco.Name = "cboEndereco"
        Me.cboEndereco.Size = New System.Drawing.Size(200, 23)
        Me.cboEndereco.TabIndex = 30
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblEndereco)
        Me.Panel2.Controls.Add(Me.lblBairro)
        Me.Panel2.Controls.Add(Me.lblMunicipio)
        Me.Panel2.Location = New System.Drawing.Point(641, 138)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 74)
        Me.Panel2.TabIndex = 31
        '
        'lblEndereco
        '
        Me.lblEndereco.Location = New System.Drawing.Point(3, 3)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(229, 34)
        Me.lblEndereco.TabIndex = 32
        Me.lblEndereco.Text = ""
        '
        'lblBairro
        '
        Me.lblBairro.AutoSize = True
        Me.lblBairro.Location = New System.Drawing.Point(3, 37)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(20, 17)
        Me.lblBairro.TabIndex = 33
        Me.lblBairro.Text = ""
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoSize = True
        Me.lblMunicipio.Location = New System.Drawing.Point(3, 54)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(20, 17)
        Me.lblMunicipio.TabIndex = 34
        Me.lblMunicipio.Text = ""
        '
        'fraCC
        '
        Me.fraCC.Controls.Add(Me.LblTitCentroCusto)
        Me.fraCC.Controls.Add(Me.txtCCusto)
        Me.fraCC.Controls.Add(Me.cmdCCFind)
        Me.fraCC.Controls.Add(Me.lblCentroCusto)
        Me.fraCC.Location = New System.Drawing.Point(8, 189)
        Me.fraCC.Name = "fraCC"
        Me.fraCC.Size = New System.Drawing.Size(458, 29)
        Me.fraCC.TabIndex = 35
        Me.fraCC.Visible = False
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.AutoSize = True
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(3, 3)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(118, 17)
        Me.LblTitCentroCusto.TabIndex = 36
        Me.LblTitCentroCusto.Text = "Centro de custo"
        '
        'txtCCusto
        '
        Me.txtCCusto.Location = New System.Drawing.Point(127, 3)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(60, 23)
        Me.txtCCusto.TabIndex = 37
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Image = My.Resources.Resources.procura
        Me.cmdCCFind.Location = New System.Drawing.Point(193, 3)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdCCFind.TabIndex = 38
        Me.cmdCCFind.UseVisualStyleBackColor = False
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoEllipsis = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(225, 3)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(230, 17)
        Me.lblCentroCusto.TabIndex = 39
        Me.lblCentroCusto.Text = "0,00"
        '
        'lblCredDisponivel
        '
        Me.lblCredDisponivel.AutoSize = True
        Me.lblCredDisponivel.Location = New System.Drawing.Point(287, 164)
        Me.lblCredDisponivel.Name = "lblCredDisponivel"
        Me.lblCredDisponivel.Size = New System.Drawing.Size(36, 17)
        Me.lblCredDisponivel.TabIndex = 40
        Me.lblCredDisponivel.Text = "0,00"
        '
        'lblCredUtilizado
        '
        Me.lblCredUtilizado.AutoSize = True
        Me.lblCredUtilizado.Location = New System.Drawing.Point(329, 164)
        Me.lblCredUtilizado.Name = "lblCredUtilizado"
        Me.lblCredUtilizado.Size = New System.Drawing.Size(36, 17)
        Me.lblCredUtilizado.TabIndex = 41
        Me.lblCredUtilizado.Text = "0,00"
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage7)
        Me.tab1.Controls.Add(Me.TabPage8)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 219)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 255)
        Me.tab1.TabIndex = 42
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage3.Controls.Add(Me.cmdProdutosAdd)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtDescP)
        Me.TabPage3.Controls.Add(Me.txtDesconto)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.lblTotalFinal)
        Me.TabPage3.Controls.Add(Me.cmdPagamento)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblDescontoItens)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.lblAcrescimo)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.txtOutrasDespesas)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.lblTotalServicos)
        Me.TabPage3.Controls.Add(Me.cmdTXT)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.lblFTotalBruto)
        Me.TabPage3.Controls.Add(Me.lblTotalPrazo)
        Me.TabPage3.Controls.Add(Me.LblTitCusto)
        Me.TabPage3.Controls.Add(Me.lblTotCusto)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.LblDescAuto)
        Me.TabPage3.Controls.Add(Me.lblValorContraVale)
        Me.TabPage3.Controls.Add(Me.chkManter)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtObservacao)
        Me.TabPage3.Controls.Add(Me.LblValorExtenso)
        Me.TabPage3.Controls.Add(Me.lblTribAproximado)
        Me.TabPage3.Controls.Add(Me.grdPgtos)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 341)
        Me.TabPage3.TabIndex = 43
        Me.TabPage3.Text = "Venda"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdProd
        '
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.Item, Me.CodigoProduto, Me.CodBarras, Me.Presente, Me.Descricao, Me.Estoque, Me.UCusto, Me.Quantidade, Me.QtdEmbal, Me.Unidade, Me.Promocao, Me.ValorUnitario, Me.ValorCadastro, Me.Desconto, Me.Acrescimo, Me.Total, Me.TipoItem, Me.GrupoFiscal, Me.CFOP, Me.CST, Me.BaseICMS, Me.BaseICMSValor, Me.ICMS, Me.ValorICMSN, Me.NCM, Me.NCMDesc, Me.CNAE, Me.CEST, Me.CodigoServico, Me.MVA, Me.BaseST, Me.ICMSST, Me.ValorICMSST, Me.PercIPI, Me.ValorIPI, Me.CST_PIS, Me.Complemento, Me.Pedido, Me.TributacaoMedia})
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Location = New System.Drawing.Point(6, 6)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.Size = New System.Drawing.Size(852, 110)
        Me.grdProd.TabIndex = 44
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(6, 122)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 45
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
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(38, 122)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdProdutosAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosAdd.TabIndex = 46
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 17)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Desconto (%/R$)"
        '
        'txtDescP
        '
        Me.txtDescP.Location = New System.Drawing.Point(194, 122)
        Me.txtDescP.Name = "txtDescP"
        Me.txtDescP.Size = New System.Drawing.Size(50, 23)
        Me.txtDescP.TabIndex = 48
        '
        'txtDesconto
        '
        Me.txtDesconto.Location = New System.Drawing.Point(250, 122)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(80, 23)
        Me.txtDesconto.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(336, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Total"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.AutoSize = True
        Me.lblTotalFinal.Location = New System.Drawing.Point(385, 122)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(150, 32)
        Me.lblTotalFinal.TabIndex = 51
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'cmdPagamento
        '
        Me.cmdPagamento.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamento.Location = New System.Drawing.Point(541, 122)
        Me.cmdPagamento.Name = "cmdPagamento"
        Me.cmdPagamento.Size = New System.Drawing.Size(88, 30)
        Me.cmdPagamento.TabIndex = 52
        Me.cmdPagamento.Text = "Pagamento"
        Me.cmdPagamento.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Desc. itens"
        '
        'lblDescontoItens
        '
        Me.lblDescontoItens.AutoSize = True
        Me.lblDescontoItens.Location = New System.Drawing.Point(100, 160)
        Me.lblDescontoItens.Name = "lblDescontoItens"
        Me.lblDescontoItens.Size = New System.Drawing.Size(36, 17)
        Me.lblDescontoItens.TabIndex = 54
        Me.lblDescontoItens.Text = "0,00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(170, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Acréscimo"
        '
        'lblAcrescimo
        '
        Me.lblAcrescimo.AutoSize = True
        Me.lblAcrescimo.Location = New System.Drawing.Point(249, 160)
        Me.lblAcrescimo.Name = "lblAcrescimo"
        Me.lblAcrescimo.Size = New System.Drawing.Size(36, 17)
        Me.lblAcrescimo.TabIndex = 56
        Me.lblAcrescimo.Text = "0,00"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(319, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(118, 17)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "Outras despesas"
        '
        'txtOutrasDespesas
        '
        Me.txtOutrasDespesas.Location = New System.Drawing.Point(443, 160)
        Me.txtOutrasDespesas.Name = "txtOutrasDespesas"
        Me.txtOutrasDespesas.Size = New System.Drawing.Size(120, 23)
        Me.txtOutrasDespesas.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(569, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Serviços"
        '
        'lblTotalServicos
        '
        Me.lblTotalServicos.AutoSize = True
        Me.lblTotalServicos.Location = New System.Drawing.Point(641, 160)
        Me.lblTotalServicos.Name = "lblTotalServicos"
        Me.lblTotalServicos.Size = New System.Drawing.Size(36, 17)
        Me.lblTotalServicos.TabIndex = 60
        Me.lblTotalServicos.Text = "0,00"
        '
        'cmdTXT
        '
        Me.cmdTXT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTXT.Location = New System.Drawing.Point(711, 160)
        Me.cmdTXT.Name = "cmdTXT"
        Me.cmdTXT.Size = New System.Drawing.Size(80, 30)
        Me.cmdTXT.TabIndex = 61
        Me.cmdTXT.Text = "Impostos"
        Me.cmdTXT.UseVisualStyleBackColor = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 196)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(88, 17)
        Me.Label50.TabIndex = 62
        Me.Label50.Text = "Total bruto"
        '
        'lblFTotalBruto
        '
        Me.lblFTotalBruto.AutoSize = True
        Me.lblFTotalBruto.Location = New System.Drawing.Point(100, 196)
        Me.lblFTotalBruto.Name = "lblFTotalBruto"
        Me.lblFTotalBruto.Size = New System.Drawing.Size(36, 17)
        Me.lblFTotalBruto.TabIndex = 63
        Me.lblFTotalBruto.Text = "0,00"
        '
        'lblTotalPrazo
        '
        Me.lblTotalPrazo.AutoSize = True
        Me.lblTotalPrazo.Location = New System.Drawing.Point(170, 196)
        Me.lblTotalPrazo.Name = "lblTotalPrazo"
        Me.lblTotalPrazo.Size = New System.Drawing.Size(36, 17)
        Me.lblTotalPrazo.TabIndex = 64
        Me.lblTotalPrazo.Text = "0,00"
        '
        'LblTitCusto
        '
        Me.LblTitCusto.AutoSize = True
        Me.LblTitCusto.Location = New System.Drawing.Point(240, 196)
        Me.LblTitCusto.Name = "LblTitCusto"
        Me.LblTitCusto.Size = New System.Drawing.Size(43, 17)
        Me.LblTitCusto.TabIndex = 65
        Me.LblTitCusto.Text = "Custo"
        '
        'lblTotCusto
        '
        Me.lblTotCusto.AutoSize = True
        Me.lblTotCusto.Location = New System.Drawing.Point(289, 196)
        Me.lblTotCusto.Name = "lblTotCusto"
        Me.lblTotCusto.Size = New System.Drawing.Size(36, 17)
        Me.lblTotCusto.TabIndex = 66
        Me.lblTotCusto.Text = "0,00"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblTitLucro)
        Me.Panel1.Controls.Add(Me.lblLucro)
        Me.Panel1.Location = New System.Drawing.Point(359, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(122, 27)
        Me.Panel1.TabIndex = 67
        '
        'LblTitLucro
        '
        Me.LblTitLucro.AutoSize = True
        Me.LblTitLucro.Location = New System.Drawing.Point(3, 3)
        Me.LblTitLucro.Name = "LblTitLucro"
        Me.LblTitLucro.Size = New System.Drawing.Size(43, 17)
        Me.LblTitLucro.TabIndex = 68
        Me.LblTitLucro.Text = "Lucro"
        '
        'lblLucro
        '
        Me.lblLucro.AutoSize = True
        Me.lblLucro.Location = New System.Drawing.Point(52, 3)
        Me.lblLucro.Name = "lblLucro"
        Me.lblLucro.Size = New System.Drawing.Size(36, 17)
        Me.lblLucro.TabIndex = 69
        Me.lblLucro.Text = "0,00"
        '
        'LblDescAuto
        '
        Me.LblDescAuto.AutoSize = True
        Me.LblDescAuto.Location = New System.Drawing.Point(487, 196)
        Me.LblDescAuto.Name = "LblDescAuto"
        Me.LblDescAuto.Size = New System.Drawing.Size(20, 17)
        Me.LblDescAuto.TabIndex = 70
        Me.LblDescAuto.Text = ""
        '
        'lblValorContraVale
        '
        Me.lblValorContraVale.AutoSize = True
        Me.lblValorContraVale.Location = New System.Drawing.Point(513, 196)
        Me.lblValorContraVale.Name = "lblValorContraVale"
        Me.lblValorContraVale.Size = New System.Drawing.Size(36, 17)
        Me.lblValorContraVale.TabIndex = 71
        Me.lblValorContraVale.Text = "0,00"
        '
        'chkManter
        '
        Me.chkManter.AutoSize = True
        Me.chkManter.Location = New System.Drawing.Point(555, 196)
        Me.chkManter.Name = "chkManter"
        Me.chkManter.Size = New System.Drawing.Size(66, 21)
        Me.chkManter.TabIndex = 72
        Me.chkManter.Text = "Manter"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 229)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 229)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(420, 40)
        Me.txtObservacao.TabIndex = 74
        '
        'LblValorExtenso
        '
        Me.LblValorExtenso.AutoEllipsis = True
        Me.LblValorExtenso.Location = New System.Drawing.Point(519, 229)
        Me.LblValorExtenso.Name = "LblValorExtenso"
        Me.LblValorExtenso.Size = New System.Drawing.Size(264, 40)
        Me.LblValorExtenso.TabIndex = 75
        Me.LblValorExtenso.Text = ""
        '
        'lblTribAproximado
        '
        Me.lblTribAproximado.AutoSize = True
        Me.lblTribAproximado.Location = New System.Drawing.Point(789, 229)
        Me.lblTribAproximado.Name = "lblTribAproximado"
        Me.lblTribAproximado.Size = New System.Drawing.Size(20, 17)
        Me.lblTribAproximado.TabIndex = 76
        Me.lblTribAproximado.Text = ""
        '
        'grdPgtos
        '
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pgtoDescricao, Me.pgtoValor})
        Me.grdPgtos.BackgroundColor = System.Drawing.Color.White
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgtos.RowHeadersWidth = 25
        Me.grdPgtos.Location = New System.Drawing.Point(6, 275)
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.Size = New System.Drawing.Size(300, 60)
        Me.grdPgtos.TabIndex = 77
        Me.grdPgtos.AllowUserToAddRows = False
        Me.grdPgtos.ReadOnly = True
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
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage4.Controls.Add(Me.LblNFeEmitida)
        Me.TabPage4.Controls.Add(Me.cmdTransportadora)
        Me.TabPage4.Controls.Add(Me.cmdFaturas)
        Me.TabPage4.Controls.Add(Me.cmdConfig)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.txtObsNFe)
        Me.TabPage4.Controls.Add(Me.cmdGravaObsFixa)
        Me.TabPage4.Controls.Add(Me.tabNFe)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 303)
        Me.TabPage4.TabIndex = 78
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
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Nota Fiscal Eletrônica"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(183, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 17)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "Referente"
        '
        'cboReferente
        '
        Me.cboReferente.Items.AddRange(New Object() {"Nenhum", "Cupom Fiscal", "Nota Fiscal modelo 1", "NF-e"})
        Me.cboReferente.Location = New System.Drawing.Point(262, 6)
        Me.cboReferente.Name = "cboReferente"
        Me.cboReferente.Size = New System.Drawing.Size(160, 23)
        Me.cboReferente.TabIndex = 81
        Me.cboReferente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(428, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 17)
        Me.Label19.TabIndex = 82
        Me.Label19.Text = "Número Documento"
        '
        'txtChaveRef
        '
        Me.txtChaveRef.Location = New System.Drawing.Point(560, 6)
        Me.txtChaveRef.Name = "txtChaveRef"
        Me.txtChaveRef.Size = New System.Drawing.Size(140, 23)
        Me.txtChaveRef.TabIndex = 83
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 17)
        Me.Label21.TabIndex = 84
        Me.Label21.Text = "Próxima NF-e"
        '
        'LblProximaNFe
        '
        Me.LblProximaNFe.AutoSize = True
        Me.LblProximaNFe.Location = New System.Drawing.Point(108, 35)
        Me.LblProximaNFe.Name = "LblProximaNFe"
        Me.LblProximaNFe.Size = New System.Drawing.Size(20, 17)
        Me.LblProximaNFe.TabIndex = 85
        Me.LblProximaNFe.Text = ""
        '
        'vsNFe
        '
        Me.vsNFe.Location = New System.Drawing.Point(165, 35)
        Me.vsNFe.Name = "vsNFe"
        Me.vsNFe.Size = New System.Drawing.Size(17, 40)
        Me.vsNFe.TabIndex = 86
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(188, 35)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(112, 30)
        Me.PN_BotaoFlat1.TabIndex = 87
        Me.PN_BotaoFlat1.Text = "Atualizar nº"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'LblNFeEmitida
        '
        Me.LblNFeEmitida.AutoSize = True
        Me.LblNFeEmitida.Location = New System.Drawing.Point(306, 35)
        Me.LblNFeEmitida.Name = "LblNFeEmitida"
        Me.LblNFeEmitida.Size = New System.Drawing.Size(20, 17)
        Me.LblNFeEmitida.TabIndex = 88
        Me.LblNFeEmitida.Text = ""
        '
        'cmdTransportadora
        '
        Me.cmdTransportadora.BackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTransportadora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTransportadora.Location = New System.Drawing.Point(476, 35)
        Me.cmdTransportadora.Name = "cmdTransportadora"
        Me.cmdTransportadora.Size = New System.Drawing.Size(96, 30)
        Me.cmdTransportadora.TabIndex = 89
        Me.cmdTransportadora.Text = "Transporte"
        Me.cmdTransportadora.UseVisualStyleBackColor = False
        '
        'cmdFaturas
        '
        Me.cmdFaturas.BackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFaturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFaturas.Location = New System.Drawing.Point(578, 35)
        Me.cmdFaturas.Name = "cmdFaturas"
        Me.cmdFaturas.Size = New System.Drawing.Size(72, 30)
        Me.cmdFaturas.TabIndex = 90
        Me.cmdFaturas.Text = "Faturas"
        Me.cmdFaturas.UseVisualStyleBackColor = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.BorderSize = 0
        Me.cmdConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Image = My.Resources.Resources.Config_b
        Me.cmdConfig.Location = New System.Drawing.Point(656, 35)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.PN_ImageOff = My.Resources.Resources.Config_b
        Me.cmdConfig.PN_ImageOn = My.Resources.Resources.Config_p
        Me.cmdConfig.Size = New System.Drawing.Size(26, 26)
        Me.cmdConfig.TabIndex = 91
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 81)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(73, 17)
        Me.Label42.TabIndex = 92
        Me.Label42.Text = "Obs. NF-e"
        '
        'txtObsNFe
        '
        Me.txtObsNFe.Location = New System.Drawing.Point(85, 81)
        Me.txtObsNFe.Name = "txtObsNFe"
        Me.txtObsNFe.Size = New System.Drawing.Size(420, 40)
        Me.txtObsNFe.TabIndex = 93
        '
        'cmdGravaObsFixa
        '
        Me.cmdGravaObsFixa.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravaObsFixa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravaObsFixa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravaObsFixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravaObsFixa.Location = New System.Drawing.Point(511, 81)
        Me.cmdGravaObsFixa.Name = "cmdGravaObsFixa"
        Me.cmdGravaObsFixa.Size = New System.Drawing.Size(104, 30)
        Me.cmdGravaObsFixa.TabIndex = 94
        Me.cmdGravaObsFixa.Text = "Gravar obs."
        Me.cmdGravaObsFixa.UseVisualStyleBackColor = False
        '
        'tabNFe
        '
        Me.tabNFe.Controls.Add(Me.TabPage1)
        Me.tabNFe.Controls.Add(Me.TabPage5)
        Me.tabNFe.Controls.Add(Me.TabPage6)
        Me.tabNFe.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabNFe.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabNFe.Location = New System.Drawing.Point(6, 127)
        Me.tabNFe.Name = "tabNFe"
        Me.tabNFe.Size = New System.Drawing.Size(840, 170)
        Me.tabNFe.TabIndex = 95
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
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.txtFrete)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtVolumes)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtEspecie)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.txtPesoLiquido)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.txtPesoBruto)
        Me.TabPage1.Controls.Add(Me.grdVolumes)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(832, 273)
        Me.TabPage1.TabIndex = 96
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
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Dados de transporte"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(160, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Pagamento"
        '
        'cboPagamento
        '
        Me.cboPagamento.Items.AddRange(New Object() {"0 - À vista", "1 - A prazo", "2 - Outros"})
        Me.cboPagamento.Location = New System.Drawing.Point(239, 6)
        Me.cboPagamento.Name = "cboPagamento"
        Me.cboPagamento.Size = New System.Drawing.Size(160, 23)
        Me.cboPagamento.TabIndex = 99
        Me.cboPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(405, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "Hora saída"
        '
        'cboHoraSaida
        '
        Me.cboHoraSaida.Location = New System.Drawing.Point(492, 6)
        Me.cboHoraSaida.Name = "cboHoraSaida"
        Me.cboHoraSaida.Size = New System.Drawing.Size(160, 23)
        Me.cboHoraSaida.TabIndex = 101
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(658, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Data saída"
        '
        'cmdDataSaida
        '
        Me.cmdDataSaida.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataSaida.Location = New System.Drawing.Point(6, 35)
        Me.cmdDataSaida.Name = "cmdDataSaida"
        Me.cmdDataSaida.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataSaida.TabIndex = 103
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(112, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 17)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "Frete"
        '
        'cboFrete
        '
        Me.cboFrete.Items.AddRange(New Object() {"0 - Emitente", "1 - Destinatário", "2 - Terceiros", "9 - Sem frete"})
        Me.cboFrete.Location = New System.Drawing.Point(161, 35)
        Me.cboFrete.Name = "cboFrete"
        Me.cboFrete.Size = New System.Drawing.Size(160, 23)
        Me.cboFrete.TabIndex = 105
        Me.cboFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 17)
        Me.Label10.TabIndex = 106
        Me.Label10.Text = "CNPJ Transp."
        '
        'txtTranspCNPJ
        '
        Me.txtTranspCNPJ.Location = New System.Drawing.Point(108, 64)
        Me.txtTranspCNPJ.Name = "txtTranspCNPJ"
        Me.txtTranspCNPJ.Size = New System.Drawing.Size(120, 23)
        Me.txtTranspCNPJ.TabIndex = 107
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
        Me.cmdFindTransp.TabIndex = 108
        Me.cmdFindTransp.UseVisualStyleBackColor = False
        '
        'cmdAddTransp
        '
        Me.cmdAddTransp.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddTransp.Location = New System.Drawing.Point(266, 64)
        Me.cmdAddTransp.Name = "cmdAddTransp"
        Me.cmdAddTransp.Size = New System.Drawing.Size(96, 30)
        Me.cmdAddTransp.TabIndex = 109
        Me.cmdAddTransp.Text = "Add Transp"
        Me.cmdAddTransp.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(368, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 17)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = "Transportadora"
        '
        'txtTransportadora
        '
        Me.txtTransportadora.Location = New System.Drawing.Point(485, 64)
        Me.txtTransportadora.Name = "txtTransportadora"
        Me.txtTransportadora.Size = New System.Drawing.Size(120, 23)
        Me.txtTransportadora.TabIndex = 111
        '
        'lblTransportadora
        '
        Me.lblTransportadora.AutoEllipsis = True
        Me.lblTransportadora.Location = New System.Drawing.Point(611, 64)
        Me.lblTransportadora.Name = "lblTransportadora"
        Me.lblTransportadora.Size = New System.Drawing.Size(207, 17)
        Me.lblTransportadora.TabIndex = 112
        Me.lblTransportadora.Text = ""
        '
        'lblTranspEndereco
        '
        Me.lblTranspEndereco.AutoEllipsis = True
        Me.lblTranspEndereco.Location = New System.Drawing.Point(132, 129)
        Me.lblTranspEndereco.Name = "lblTranspEndereco"
        Me.lblTranspEndereco.Size = New System.Drawing.Size(380, 17)
        Me.lblTranspEndereco.TabIndex = 113
        Me.lblTranspEndereco.Text = ""
        '
        'lblTranspMunicipio
        '
        Me.lblTranspMunicipio.AutoEllipsis = True
        Me.lblTranspMunicipio.Location = New System.Drawing.Point(518, 129)
        Me.lblTranspMunicipio.Name = "lblTranspMunicipio"
        Me.lblTranspMunicipio.Size = New System.Drawing.Size(240, 17)
        Me.lblTranspMunicipio.TabIndex = 114
        Me.lblTranspMunicipio.Text = ""
        '
        'lblTranspUF
        '
        Me.lblTranspUF.AutoSize = True
        Me.lblTranspUF.Location = New System.Drawing.Point(764, 129)
        Me.lblTranspUF.Name = "lblTranspUF"
        Me.lblTranspUF.Size = New System.Drawing.Size(20, 17)
        Me.lblTranspUF.TabIndex = 115
        Me.lblTranspUF.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(84, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "Placa"
        '
        'txtPlaca
        '
        Me.txtPlaca.Location = New System.Drawing.Point(133, 100)
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.Size = New System.Drawing.Size(120, 23)
        Me.txtPlaca.TabIndex = 117
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(259, 100)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 17)
        Me.Label27.TabIndex = 118
        Me.Label27.Text = "RNTC"
        '
        'txtRNTC
        '
        Me.txtRNTC.Location = New System.Drawing.Point(301, 100)
        Me.txtRNTC.Name = "txtRNTC"
        Me.txtRNTC.Size = New System.Drawing.Size(120, 23)
        Me.txtRNTC.TabIndex = 119
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(427, 100)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 17)
        Me.Label26.TabIndex = 120
        Me.Label26.Text = "Reboque"
        '
        'txtReboque
        '
        Me.txtReboque.Location = New System.Drawing.Point(491, 100)
        Me.txtReboque.Name = "txtReboque"
        Me.txtReboque.Size = New System.Drawing.Size(120, 23)
        Me.txtReboque.TabIndex = 121
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(617, 100)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 17)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "Valor frete"
        '
        'txtFrete
        '
        Me.txtFrete.Location = New System.Drawing.Point(6, 129)
        Me.txtFrete.Name = "txtFrete"
        Me.txtFrete.Size = New System.Drawing.Size(120, 23)
        Me.txtFrete.TabIndex = 123
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 17)
        Me.Label28.TabIndex = 124
        Me.Label28.Text = "Volumes"
        '
        'txtVolumes
        '
        Me.txtVolumes.Location = New System.Drawing.Point(70, 158)
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(120, 23)
        Me.txtVolumes.TabIndex = 125
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(196, 158)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 17)
        Me.Label29.TabIndex = 126
        Me.Label29.Text = "Espécie"
        '
        'txtEspecie
        '
        Me.txtEspecie.Location = New System.Drawing.Point(260, 158)
        Me.txtEspecie.Name = "txtEspecie"
        Me.txtEspecie.Size = New System.Drawing.Size(120, 23)
        Me.txtEspecie.TabIndex = 127
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(386, 158)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 17)
        Me.Label30.TabIndex = 128
        Me.Label30.Text = "Peso líquido"
        '
        'txtPesoLiquido
        '
        Me.txtPesoLiquido.Location = New System.Drawing.Point(488, 158)
        Me.txtPesoLiquido.Name = "txtPesoLiquido"
        Me.txtPesoLiquido.Size = New System.Drawing.Size(120, 23)
        Me.txtPesoLiquido.TabIndex = 129
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(614, 158)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(81, 17)
        Me.Label31.TabIndex = 130
        Me.Label31.Text = "Peso bruto"
        '
        'txtPesoBruto
        '
        Me.txtPesoBruto.Location = New System.Drawing.Point(701, 158)
        Me.txtPesoBruto.Name = "txtPesoBruto"
        Me.txtPesoBruto.Size = New System.Drawing.Size(120, 23)
        Me.txtPesoBruto.TabIndex = 131
        '
        'grdVolumes
        '
        Me.grdVolumes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Volumes, Me.Especie, Me.PesoL, Me.PesoB})
        Me.grdVolumes.BackgroundColor = System.Drawing.Color.White
        Me.grdVolumes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVolumes.RowHeadersWidth = 25
        Me.grdVolumes.Location = New System.Drawing.Point(6, 187)
        Me.grdVolumes.Name = "grdVolumes"
        Me.grdVolumes.Size = New System.Drawing.Size(820, 80)
        Me.grdVolumes.TabIndex = 132
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.grdVencimentos)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(832, 135)
        Me.TabPage5.TabIndex = 133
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
        Me.Label22.TabIndex = 134
        Me.Label22.Text = "Faturas / vencimentos"
        '
        'grdVencimentos
        '
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Documento, Me.Vencimento, Me.Valor, Me.DataInc, Me.VencDocumento})
        Me.grdVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Location = New System.Drawing.Point(6, 29)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.Size = New System.Drawing.Size(820, 100)
        Me.grdVencimentos.TabIndex = 135
        Me.grdVencimentos.AllowUserToAddRows = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.LblCaminhoNFe)
        Me.TabPage6.Controls.Add(Me.cmdFindFolder)
        Me.TabPage6.Controls.Add(Me.cmdCancelaPath)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.cboImpNFe)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.cboConector)
        Me.TabPage6.Controls.Add(Me.LblConector)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.cboXML)
        Me.TabPage6.Controls.Add(Me.chkPDFCopia)
        Me.TabPage6.Controls.Add(Me.Label35)
        Me.TabPage6.Controls.Add(Me.chkTributar)
        Me.TabPage6.Controls.Add(Me.lblICMSN)
        Me.TabPage6.Controls.Add(Me.cmdChaveAcesso)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(832, 107)
        Me.TabPage6.TabIndex = 136
        Me.TabPage6.Text = "Configurações"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(111, 17)
        Me.Label33.TabIndex = 137
        Me.Label33.Text = "Pasta das NF-e"
        '
        'LblCaminhoNFe
        '
        Me.LblCaminhoNFe.AutoEllipsis = True
        Me.LblCaminhoNFe.Location = New System.Drawing.Point(123, 6)
        Me.LblCaminhoNFe.Name = "LblCaminhoNFe"
        Me.LblCaminhoNFe.Size = New System.Drawing.Size(360, 17)
        Me.LblCaminhoNFe.TabIndex = 138
        Me.LblCaminhoNFe.Text = ""
        '
        'cmdFindFolder
        '
        Me.cmdFindFolder.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.BorderSize = 0
        Me.cmdFindFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindFolder.Image = My.Resources.Resources.procura
        Me.cmdFindFolder.Location = New System.Drawing.Point(489, 6)
        Me.cmdFindFolder.Name = "cmdFindFolder"
        Me.cmdFindFolder.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindFolder.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindFolder.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindFolder.TabIndex = 139
        Me.cmdFindFolder.UseVisualStyleBackColor = False
        '
        'cmdCancelaPath
        '
        Me.cmdCancelaPath.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelaPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelaPath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelaPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelaPath.Location = New System.Drawing.Point(521, 6)
        Me.cmdCancelaPath.Name = "cmdCancelaPath"
        Me.cmdCancelaPath.Size = New System.Drawing.Size(64, 30)
        Me.cmdCancelaPath.TabIndex = 140
        Me.cmdCancelaPath.Text = "Limpar"
        Me.cmdCancelaPath.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(118, 17)
        Me.Label36.TabIndex = 141
        Me.Label36.Text = "Impressora NF-e"
        '
        'cboImpNFe
        '
        Me.cboImpNFe.Location = New System.Drawing.Point(130, 42)
        Me.cboImpNFe.Name = "cboImpNFe"
        Me.cboImpNFe.Size = New System.Drawing.Size(160, 23)
        Me.cboImpNFe.TabIndex = 142
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(296, 42)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 17)
        Me.Label46.TabIndex = 143
        Me.Label46.Text = "Conector"
        '
        'cboConector
        '
        Me.cboConector.Items.AddRange(New Object() {"Versão PN"})
        Me.cboConector.Location = New System.Drawing.Point(368, 42)
        Me.cboConector.Name = "cboConector"
        Me.cboConector.Size = New System.Drawing.Size(160, 23)
        Me.cboConector.TabIndex = 144
        '
        'LblConector
        '
        Me.LblConector.AutoSize = True
        Me.LblConector.Location = New System.Drawing.Point(534, 42)
        Me.LblConector.Name = "LblConector"
        Me.LblConector.Size = New System.Drawing.Size(20, 17)
        Me.LblConector.TabIndex = 145
        Me.LblConector.Text = ""
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(634, 42)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(81, 17)
        Me.Label47.TabIndex = 146
        Me.Label47.Text = "Versão XML"
        '
        'cboXML
        '
        Me.cboXML.Items.AddRange(New Object() {"4.00"})
        Me.cboXML.Location = New System.Drawing.Point(721, 42)
        Me.cboXML.Name = "cboXML"
        Me.cboXML.Size = New System.Drawing.Size(100, 23)
        Me.cboXML.TabIndex = 147
        '
        'chkPDFCopia
        '
        Me.chkPDFCopia.AutoSize = True
        Me.chkPDFCopia.Location = New System.Drawing.Point(6, 71)
        Me.chkPDFCopia.Name = "chkPDFCopia"
        Me.chkPDFCopia.Size = New System.Drawing.Size(108, 21)
        Me.chkPDFCopia.TabIndex = 148
        Me.chkPDFCopia.Text = "Cópia em PDF"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(120, 71)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(36, 17)
        Me.Label35.TabIndex = 149
        Me.Label35.Text = "ICMS"
        '
        'chkTributar
        '
        Me.chkTributar.AutoSize = True
        Me.chkTributar.Location = New System.Drawing.Point(162, 71)
        Me.chkTributar.Name = "chkTributar"
        Me.chkTributar.Size = New System.Drawing.Size(80, 21)
        Me.chkTributar.TabIndex = 150
        Me.chkTributar.Text = "Tributar"
        '
        'lblICMSN
        '
        Me.lblICMSN.AutoSize = True
        Me.lblICMSN.Location = New System.Drawing.Point(248, 71)
        Me.lblICMSN.Name = "lblICMSN"
        Me.lblICMSN.Size = New System.Drawing.Size(20, 17)
        Me.lblICMSN.TabIndex = 151
        Me.lblICMSN.Text = ""
        '
        'cmdChaveAcesso
        '
        Me.cmdChaveAcesso.BackColor = System.Drawing.Color.Transparent
        Me.cmdChaveAcesso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdChaveAcesso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdChaveAcesso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChaveAcesso.Location = New System.Drawing.Point(274, 71)
        Me.cmdChaveAcesso.Name = "cmdChaveAcesso"
        Me.cmdChaveAcesso.Size = New System.Drawing.Size(136, 30)
        Me.cmdChaveAcesso.TabIndex = 152
        Me.cmdChaveAcesso.Text = "Chave de acesso"
        Me.cmdChaveAcesso.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.LblProximaNFCe)
        Me.TabPage2.Controls.Add(Me.txtProxNFCe)
        Me.TabPage2.Controls.Add(Me.LblSerieNFCe)
        Me.TabPage2.Controls.Add(Me.cmdNFCePN)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.lblcNF)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.cboImpNFCe)
        Me.TabPage2.Controls.Add(Me.chkOffLine)
        Me.TabPage2.Controls.Add(Me.cmdContigencia)
        Me.TabPage2.Controls.Add(Me.lblChave)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(860, 78)
        Me.TabPage2.TabIndex = 153
        Me.TabPage2.Text = "NFC-e"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 17)
        Me.Label23.TabIndex = 154
        Me.Label23.Text = "Próxima NFC-e"
        '
        'LblProximaNFCe
        '
        Me.LblProximaNFCe.AutoSize = True
        Me.LblProximaNFCe.Location = New System.Drawing.Point(115, 6)
        Me.LblProximaNFCe.Name = "LblProximaNFCe"
        Me.LblProximaNFCe.Size = New System.Drawing.Size(20, 17)
        Me.LblProximaNFCe.TabIndex = 155
        Me.LblProximaNFCe.Text = ""
        '
        'txtProxNFCe
        '
        Me.txtProxNFCe.Location = New System.Drawing.Point(172, 6)
        Me.txtProxNFCe.Name = "txtProxNFCe"
        Me.txtProxNFCe.Size = New System.Drawing.Size(120, 23)
        Me.txtProxNFCe.TabIndex = 156
        Me.txtProxNFCe.Visible = False
        '
        'LblSerieNFCe
        '
        Me.LblSerieNFCe.AutoSize = True
        Me.LblSerieNFCe.Location = New System.Drawing.Point(298, 6)
        Me.LblSerieNFCe.Name = "LblSerieNFCe"
        Me.LblSerieNFCe.Size = New System.Drawing.Size(20, 17)
        Me.LblSerieNFCe.TabIndex = 157
        Me.LblSerieNFCe.Text = ""
        '
        'cmdNFCePN
        '
        Me.cmdNFCePN.BackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFCePN.Location = New System.Drawing.Point(324, 6)
        Me.cmdNFCePN.Name = "cmdNFCePN"
        Me.cmdNFCePN.Size = New System.Drawing.Size(112, 30)
        Me.cmdNFCePN.TabIndex = 158
        Me.cmdNFCePN.Text = "Atualizar nº"
        Me.cmdNFCePN.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(442, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 17)
        Me.Label24.TabIndex = 159
        Me.Label24.Text = "Série"
        '
        'lblcNF
        '
        Me.lblcNF.AutoSize = True
        Me.lblcNF.Location = New System.Drawing.Point(491, 6)
        Me.lblcNF.Name = "lblcNF"
        Me.lblcNF.Size = New System.Drawing.Size(20, 17)
        Me.lblcNF.TabIndex = 160
        Me.lblcNF.Text = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 17)
        Me.Label34.TabIndex = 161
        Me.Label34.Text = "Impressora NFC-e"
        '
        'cboImpNFCe
        '
        Me.cboImpNFCe.Location = New System.Drawing.Point(138, 42)
        Me.cboImpNFCe.Name = "cboImpNFCe"
        Me.cboImpNFCe.Size = New System.Drawing.Size(160, 23)
        Me.cboImpNFCe.TabIndex = 162
        '
        'chkOffLine
        '
        Me.chkOffLine.AutoSize = True
        Me.chkOffLine.Location = New System.Drawing.Point(304, 42)
        Me.chkOffLine.Name = "chkOffLine"
        Me.chkOffLine.Size = New System.Drawing.Size(80, 21)
        Me.chkOffLine.TabIndex = 163
        Me.chkOffLine.Text = "Off-line"
        '
        'cmdContigencia
        '
        Me.cmdContigencia.BackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContigencia.Location = New System.Drawing.Point(390, 42)
        Me.cmdContigencia.Name = "cmdContigencia"
        Me.cmdContigencia.Size = New System.Drawing.Size(112, 30)
        Me.cmdContigencia.TabIndex = 164
        Me.cmdContigencia.Text = "Contingência"
        Me.cmdContigencia.UseVisualStyleBackColor = False
        '
        'lblChave
        '
        Me.lblChave.AutoSize = True
        Me.lblChave.Location = New System.Drawing.Point(508, 42)
        Me.lblChave.Name = "lblChave"
        Me.lblChave.Size = New System.Drawing.Size(20, 17)
        Me.lblChave.TabIndex = 165
        Me.lblChave.Text = ""
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.txtNumeroOrc)
        Me.TabPage7.Controls.Add(Me.cmdFindOrc)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.txtNumeroPV)
        Me.TabPage7.Controls.Add(Me.cmdPVenda)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(860, 74)
        Me.TabPage7.TabIndex = 166
        Me.TabPage7.Text = "Pesquisa"
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(73, 17)
        Me.Label43.TabIndex = 167
        Me.Label43.Text = "Orçamento"
        '
        'txtNumeroOrc
        '
        Me.txtNumeroOrc.Location = New System.Drawing.Point(85, 6)
        Me.txtNumeroOrc.Name = "txtNumeroOrc"
        Me.txtNumeroOrc.Size = New System.Drawing.Size(120, 23)
        Me.txtNumeroOrc.TabIndex = 168
        '
        'cmdFindOrc
        '
        Me.cmdFindOrc.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindOrc.FlatAppearance.BorderSize = 0
        Me.cmdFindOrc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindOrc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindOrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindOrc.Image = My.Resources.Resources.procura
        Me.cmdFindOrc.Location = New System.Drawing.Point(211, 6)
        Me.cmdFindOrc.Name = "cmdFindOrc"
        Me.cmdFindOrc.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindOrc.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindOrc.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindOrc.TabIndex = 169
        Me.cmdFindOrc.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 38)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(73, 17)
        Me.Label44.TabIndex = 170
        Me.Label44.Text = "Pré-venda"
        '
        'txtNumeroPV
        '
        Me.txtNumeroPV.Location = New System.Drawing.Point(85, 38)
        Me.txtNumeroPV.Name = "txtNumeroPV"
        Me.txtNumeroPV.Size = New System.Drawing.Size(120, 23)
        Me.txtNumeroPV.TabIndex = 171
        '
        'cmdPVenda
        '
        Me.cmdPVenda.BackColor = System.Drawing.Color.Transparent
        Me.cmdPVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPVenda.Location = New System.Drawing.Point(211, 38)
        Me.cmdPVenda.Name = "cmdPVenda"
        Me.cmdPVenda.Size = New System.Drawing.Size(64, 30)
        Me.cmdPVenda.TabIndex = 172
        Me.cmdPVenda.Text = "Buscar"
        Me.cmdPVenda.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lblTituloNFCe)
        Me.TabPage8.Controls.Add(Me.lblTituloNFCe2)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(860, 52)
        Me.TabPage8.TabIndex = 173
        Me.TabPage8.Text = "DANFE"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'lblTituloNFCe
        '
        Me.lblTituloNFCe.AutoSize = True
        Me.lblTituloNFCe.Location = New System.Drawing.Point(6, 6)
        Me.lblTituloNFCe.Name = "lblTituloNFCe"
        Me.lblTituloNFCe.Size = New System.Drawing.Size(343, 17)
        Me.lblTituloNFCe.TabIndex = 174
        Me.lblTituloNFCe.Text = "DANFE NFC-e Documento Auxiliar da Nota Fiscal"
        '
        'lblTituloNFCe2
        '
        Me.lblTituloNFCe2.AutoSize = True
        Me.lblTituloNFCe2.Location = New System.Drawing.Point(6, 29)
        Me.lblTituloNFCe2.Name = "lblTituloNFCe2"
        Me.lblTituloNFCe2.Size = New System.Drawing.Size(313, 17)
        Me.lblTituloNFCe2.TabIndex = 175
        Me.lblTituloNFCe2.Text = "de Consumidor Eletrônica - Via Consumidor"
        '
        'fraPDV
        '
        Me.fraPDV.Controls.Add(Me.Label25)
        Me.fraPDV.Controls.Add(Me.lblUsuario)
        Me.fraPDV.Controls.Add(Me.LblVersaoCO)
        Me.fraPDV.Location = New System.Drawing.Point(900, 400)
        Me.fraPDV.Name = "fraPDV"
        Me.fraPDV.Size = New System.Drawing.Size(420, 80)
        Me.fraPDV.TabIndex = 176
        Me.fraPDV.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 17)
        Me.Label25.TabIndex = 177
        Me.Label25.Text = "Caixa"
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(52, 3)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(20, 17)
        Me.lblUsuario.TabIndex = 178
        Me.lblUsuario.Text = ""
        '
        'LblVersaoCO
        '
        Me.LblVersaoCO.AutoSize = True
        Me.LblVersaoCO.Location = New System.Drawing.Point(78, 3)
        Me.LblVersaoCO.Name = "LblVersaoCO"
        Me.LblVersaoCO.Size = New System.Drawing.Size(20, 17)
        Me.LblVersaoCO.TabIndex = 179
        Me.LblVersaoCO.Text = ""
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(900, 80)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.Size = New System.Drawing.Size(400, 300)
        Me.picLogo.TabIndex = 180
        Me.picLogo.TabStop = False
        '
        'lblIDFiscalC
        '
        Me.lblIDFiscalC.AutoSize = True
        Me.lblIDFiscalC.Location = New System.Drawing.Point(8, 480)
        Me.lblIDFiscalC.Name = "lblIDFiscalC"
        Me.lblIDFiscalC.Size = New System.Drawing.Size(20, 17)
        Me.lblIDFiscalC.TabIndex = 181
        Me.lblIDFiscalC.Text = ""
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.cboTipoNF)
        Me.barRodape.Controls.Add(Me.cmdNFeMais)
        Me.barRodape.Controls.Add(Me.cmdFindVendas)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblPreVenda)
        Me.barRodape.Controls.Add(Me.LblSituacaoNF)
        Me.barRodape.Controls.Add(Me.Label45)
        Me.barRodape.Controls.Add(Me.LblNumeroDoc)
        Me.barRodape.Controls.Add(Me.LblGravada)
        Me.barRodape.Controls.Add(Me.picAutorizada)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 182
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
        Me.cmdGravar.TabIndex = 183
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
        Me.cmdCancelar.TabIndex = 184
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
        Me.cmdImprimir.TabIndex = 185
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'cboTipoNF
        '
        Me.cboTipoNF.Items.AddRange(New Object() {"Cupom Fiscal", "Nota Fiscal", "N.F. Serviços", "Talão Manual"})
        Me.cboTipoNF.Location = New System.Drawing.Point(141, 3)
        Me.cboTipoNF.Name = "cboTipoNF"
        Me.cboTipoNF.Size = New System.Drawing.Size(130, 23)
        Me.cboTipoNF.TabIndex = 186
        Me.cboTipoNF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoNF.ForeColor = System.Drawing.Color.White
        '
        'cmdNFeMais
        '
        Me.cmdNFeMais.BackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFeMais.Location = New System.Drawing.Point(277, 3)
        Me.cmdNFeMais.Name = "cmdNFeMais"
        Me.cmdNFeMais.Size = New System.Drawing.Size(88, 30)
        Me.cmdNFeMais.TabIndex = 187
        Me.cmdNFeMais.Text = "Documento"
        Me.cmdNFeMais.UseVisualStyleBackColor = False
        '
        'cmdFindVendas
        '
        Me.cmdFindVendas.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatAppearance.BorderSize = 0
        Me.cmdFindVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindVendas.Image = My.Resources.Resources.procura
        Me.cmdFindVendas.Location = New System.Drawing.Point(371, 3)
        Me.cmdFindVendas.Name = "cmdFindVendas"
        Me.cmdFindVendas.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindVendas.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindVendas.Size = New System.Drawing.Size(40, 40)
        Me.cmdFindVendas.TabIndex = 188
        Me.cmdFindVendas.UseVisualStyleBackColor = False
        Me.cmdFindVendas.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoEllipsis = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(644, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(234, 46)
        Me.LblStatus.TabIndex = 189
        Me.LblStatus.Text = ""
        '
        'LblPreVenda
        '
        Me.LblPreVenda.AutoSize = True
        Me.LblPreVenda.ForeColor = System.Drawing.Color.White
        Me.LblPreVenda.Location = New System.Drawing.Point(443, 3)
        Me.LblPreVenda.Name = "LblPreVenda"
        Me.LblPreVenda.Size = New System.Drawing.Size(20, 17)
        Me.LblPreVenda.TabIndex = 190
        Me.LblPreVenda.Text = ""
        '
        'LblSituacaoNF
        '
        Me.LblSituacaoNF.AutoSize = True
        Me.LblSituacaoNF.ForeColor = System.Drawing.Color.White
        Me.LblSituacaoNF.Location = New System.Drawing.Point(469, 3)
        Me.LblSituacaoNF.Name = "LblSituacaoNF"
        Me.LblSituacaoNF.Size = New System.Drawing.Size(20, 17)
        Me.LblSituacaoNF.TabIndex = 191
        Me.LblSituacaoNF.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(495, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(21, 17)
        Me.Label45.TabIndex = 192
        Me.Label45.Text = "Nº"
        '
        'LblNumeroDoc
        '
        Me.LblNumeroDoc.AutoSize = True
        Me.LblNumeroDoc.ForeColor = System.Drawing.Color.White
        Me.LblNumeroDoc.Location = New System.Drawing.Point(522, 3)
        Me.LblNumeroDoc.Name = "LblNumeroDoc"
        Me.LblNumeroDoc.Size = New System.Drawing.Size(20, 17)
        Me.LblNumeroDoc.TabIndex = 193
        Me.LblNumeroDoc.Text = ""
        '
        'LblGravada
        '
        Me.LblGravada.AutoSize = True
        Me.LblGravada.ForeColor = System.Drawing.Color.White
        Me.LblGravada.Location = New System.Drawing.Point(580, 3)
        Me.LblGravada.Name = "LblGravada"
        Me.LblGravada.Size = New System.Drawing.Size(20, 17)
        Me.LblGravada.TabIndex = 194
        Me.LblGravada.Text = ""
        '
        'picAutorizada
        '
        Me.picAutorizada.Location = New System.Drawing.Point(606, 3)
        Me.picAutorizada.Name = "picAutorizada"
        Me.picAutorizada.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAutorizada.Size = New System.Drawing.Size(32, 32)
        Me.picAutorizada.TabIndex = 195
        Me.picAutorizada.TabStop = False
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.LblCaixa)
        Me.barTitulo.Controls.Add(Me.picInternet)
        Me.barTitulo.Controls.Add(Me.picOffLine)
        Me.barTitulo.Controls.Add(Me.fraBtX)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 196
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 197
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
        Me.lblTitulo.TabIndex = 198
        Me.lblTitulo.Text = "Vendas"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(212, 21)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 17)
        Me.lblID.TabIndex = 199
        Me.lblID.Text = ""
        '
        'LblCaixa
        '
        Me.LblCaixa.AutoSize = True
        Me.LblCaixa.ForeColor = System.Drawing.Color.White
        Me.LblCaixa.Location = New System.Drawing.Point(629, 21)
        Me.LblCaixa.Name = "LblCaixa"
        Me.LblCaixa.Size = New System.Drawing.Size(20, 17)
        Me.LblCaixa.TabIndex = 200
        Me.LblCaixa.Text = ""
        '
        'picInternet
        '
        Me.picInternet.Location = New System.Drawing.Point(655, 13)
        Me.picInternet.Name = "picInternet"
        Me.picInternet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInternet.Size = New System.Drawing.Size(32, 32)
        Me.picInternet.TabIndex = 201
        Me.picInternet.TabStop = False
        '
        'picOffLine
        '
        Me.picOffLine.Location = New System.Drawing.Point(693, 13)
        Me.picOffLine.Name = "picOffLine"
        Me.picOffLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOffLine.Size = New System.Drawing.Size(32, 32)
        Me.picOffLine.TabIndex = 202
        Me.picOffLine.TabStop = False
        Me.picOffLine.Visible = False
        '
        'fraBtX
        '
        Me.fraBtX.Controls.Add(Me.cmdTassociada)
        Me.fraBtX.Controls.Add(Me.cmdMinimizar)
        Me.fraBtX.Controls.Add(Me.cmdSair)
        Me.fraBtX.Location = New System.Drawing.Point(731, 4)
        Me.fraBtX.Name = "fraBtX"
        Me.fraBtX.Size = New System.Drawing.Size(147, 50)
        Me.fraBtX.TabIndex = 203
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
        Me.cmdTassociada.TabIndex = 204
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
        Me.cmdMinimizar.TabIndex = 205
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
        Me.cmdSair.TabIndex = 206
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'fbd
        '
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'Volumes
        '
        Me.Volumes.HeaderText = "Volumes"
        Me.Volumes.Name = "Volumes"
        '
        'Especie
        '
        Me.Especie.HeaderText = "Espécie"
        Me.Especie.Name = "Especie"
        Me.Especie.Items.AddRange(New Object() {"Volumes", "Caixas", "Pacotes", "Fardos"})
        '
        'PesoL
        '
        Me.PesoL.HeaderText = "Peso Líquido"
        Me.PesoL.Name = "PesoL"
        '
        'PesoB
        '
        Me.PesoB.HeaderText = "Peso Bruto"
        Me.PesoB.Name = "PesoB"
        '
        'pgtoDescricao
        '
        Me.pgtoDescricao.HeaderText = "Pagamento"
        Me.pgtoDescricao.Name = "pgtoDescricao"
        '
        'pgtoValor
        '
        Me.pgtoValor.HeaderText = "Valor"
        Me.pgtoValor.Name = "pgtoValor"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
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
        'DataInc
        '
        Me.DataInc.HeaderText = "Data"
        Me.DataInc.Name = "DataInc"
        '
        'VencDocumento
        '
        Me.VencDocumento.HeaderText = "Documento"
        Me.VencDocumento.Name = "VencDocumento"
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
        'Presente
        '
        Me.Presente.HeaderText = "Presente"
        Me.Presente.Name = "Presente"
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
        'UCusto
        '
        Me.UCusto.HeaderText = "Custo"
        Me.UCusto.Name = "UCusto"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Qtd"
        Me.Quantidade.Name = "Quantidade"
        '
        'QtdEmbal
        '
        Me.QtdEmbal.HeaderText = "Qtd Emb."
        Me.QtdEmbal.Name = "QtdEmbal"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Un."
        Me.Unidade.Name = "Unidade"
        '
        'Promocao
        '
        Me.Promocao.HeaderText = "Promoção"
        Me.Promocao.Name = "Promocao"
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "Valor Unit."
        Me.ValorUnitario.Name = "ValorUnitario"
        '
        'ValorCadastro
        '
        Me.ValorCadastro.HeaderText = "Valor Cad."
        Me.ValorCadastro.Name = "ValorCadastro"
        '
        'Desconto
        '
        Me.Desconto.HeaderText = "Desconto"
        Me.Desconto.Name = "Desconto"
        '
        'Acrescimo
        '
        Me.Acrescimo.HeaderText = "Acréscimo"
        Me.Acrescimo.Name = "Acrescimo"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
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
        'CFOP
        '
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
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
        'BaseICMSValor
        '
        Me.BaseICMSValor.HeaderText = "Base ICMS Valor"
        Me.BaseICMSValor.Name = "BaseICMSValor"
        Me.BaseICMSValor.Visible = False
        '
        'ICMS
        '
        Me.ICMS.HeaderText = "ICMS"
        Me.ICMS.Name = "ICMS"
        Me.ICMS.Visible = False
        '
        'ValorICMSN
        '
        Me.ValorICMSN.HeaderText = "Valor ICMSN"
        Me.ValorICMSN.Name = "ValorICMSN"
        '
        'NCM
        '
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        '
        'NCMDesc
        '
        Me.NCMDesc.HeaderText = "NCM Desc"
        Me.NCMDesc.Name = "NCMDesc"
        '
        'CNAE
        '
        Me.CNAE.HeaderText = "CNAE"
        Me.CNAE.Name = "CNAE"
        '
        'CEST
        '
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        '
        'CodigoServico
        '
        Me.CodigoServico.HeaderText = "Codigo Servico"
        Me.CodigoServico.Name = "CodigoServico"
        '
        'MVA
        '
        Me.MVA.HeaderText = "MVA"
        Me.MVA.Name = "MVA"
        '
        'BaseST
        '
        Me.BaseST.HeaderText = "Base ST"
        Me.BaseST.Name = "BaseST"
        Me.BaseST.Visible = False
        '
        'ICMSST
        '
        Me.ICMSST.HeaderText = "ICMSST"
        Me.ICMSST.Name = "ICMSST"
        '
        'ValorICMSST
        '
        Me.ValorICMSST.HeaderText = "Valor ICMSST"
        Me.ValorICMSST.Name = "ValorICMSST"
        Me.ValorICMSST.Visible = False
        '
        'PercIPI
        '
        Me.PercIPI.HeaderText = "Perc IPI"
        Me.PercIPI.Name = "PercIPI"
        '
        'ValorIPI
        '
        Me.ValorIPI.HeaderText = "Valor IPI"
        Me.ValorIPI.Name = "ValorIPI"
        Me.ValorIPI.Visible = False
        '
        'CST_PIS
        '
        Me.CST_PIS.HeaderText = "CST PIS"
        Me.CST_PIS.Name = "CST_PIS"
        '
        'Complemento
        '
        Me.Complemento.HeaderText = "Complemento"
        Me.Complemento.Name = "Complemento"
        '
        'Pedido
        '
        Me.Pedido.HeaderText = "Pedido"
        Me.Pedido.Name = "Pedido"
        '
        'TributacaoMedia
        '
        Me.TributacaoMedia.HeaderText = "Tributacao Media"
        Me.TributacaoMedia.Name = "TributacaoMedia"
        '
        'f_Vendas_Add
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.cmdAberto)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.LblIdCliente)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtInscEstadual)
        Me.Controls.Add(Me.LblCredSusp)
        Me.Controls.Add(Me.LblContasVencidas)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtOperacao)
        Me.Controls.Add(Me.cmdOperacaoFind)
        Me.Controls.Add(Me.lblOperacao)
        Me.Controls.Add(Me.lblCodigoOperacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fraVendedor)
        Me.Controls.Add(Me.LblTabela)
        Me.Controls.Add(Me.cboTabela)
        Me.Controls.Add(Me.fraDep)
        Me.Controls.Add(Me.fraEnd)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.fraCC)
        Me.Controls.Add(Me.lblCredDisponivel)
        Me.Controls.Add(Me.lblCredUtilizado)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.fraPDV)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblIDFiscalC)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Vendas_Add"
        Me.ShowInTaskbar = False
        Me.Text = "Vendas"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabNFe.ResumeLayout(False)
        Me.tabNFe.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.fraPDV.ResumeLayout(False)
        Me.fraPDV.PerformLayout()
        Me.fraCC.ResumeLayout(False)
        Me.fraCC.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.fraEnd.ResumeLayout(False)
        Me.fraEnd.PerformLayout()
        Me.fraDep.ResumeLayout(False)
        Me.fraDep.PerformLayout()
        Me.fraVendedor.ResumeLayout(False)
        Me.fraVendedor.PerformLayout()
        Me.fraBtX.ResumeLayout(False)
        Me.fraBtX.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVolumes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAutorizada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
