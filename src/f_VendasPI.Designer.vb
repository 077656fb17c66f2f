Partial Class f_VendasPI
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdOperacaoFind As PN_BotaoFlat
    Friend WithEvents lblOperacao As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblCodigoOperacao As System.Windows.Forms.Label
    Friend WithEvents lblTotalServicos As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDescontoItens As System.Windows.Forms.Label
    Friend WithEvents cmdNFeMais As PN_BotaoFlat
    Friend WithEvents cboTipoNF As System.Windows.Forms.ComboBox
    Friend WithEvents LblNFeEmitida As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents fraPDV As System.Windows.Forms.Panel
    Friend WithEvents LblCaixa As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtOperacao As System.Windows.Forms.TextBox
    Friend WithEvents lblChave As System.Windows.Forms.Label
    Friend WithEvents lblICMSN As System.Windows.Forms.Label
    Friend WithEvents chkTributar As System.Windows.Forms.CheckBox
    Friend WithEvents fraVendedor As System.Windows.Forms.Panel
    Friend WithEvents lblCodVendedor As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboVendedor As System.Windows.Forms.ComboBox
    Friend WithEvents cmdContigencia As PN_BotaoFlat
    Friend WithEvents lblAcrescimo As System.Windows.Forms.Label
    Friend WithEvents LblVersaoCO As System.Windows.Forms.Label
    Friend WithEvents fraCC As System.Windows.Forms.Panel
    Friend WithEvents LblTitCentroCusto As System.Windows.Forms.Label
    Friend WithEvents cmdCCFind As PN_BotaoFlat
    Friend WithEvents txtCCusto As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroCusto As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblPreVenda As System.Windows.Forms.Label
    Friend WithEvents LblSituacaoNF As System.Windows.Forms.Label
    Friend WithEvents lblcNF As System.Windows.Forms.Label
    Friend WithEvents LblGravada As System.Windows.Forms.Label
    Friend WithEvents LblNumeroDoc As System.Windows.Forms.Label
    Friend WithEvents lblIDFiscalC As System.Windows.Forms.Label
    Friend WithEvents lblVendedor As System.Windows.Forms.Label
    Friend WithEvents picInternet As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents picAutorizada As System.Windows.Forms.PictureBox
    Friend WithEvents lblValorContraVale As System.Windows.Forms.Label
    Friend WithEvents lblCredDisponivel As System.Windows.Forms.Label
    Friend WithEvents lblCredUtilizado As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents picOffLine As System.Windows.Forms.PictureBox
    Friend WithEvents lblTotalPrazo As System.Windows.Forms.Label
    Friend WithEvents LblDescAuto As System.Windows.Forms.Label
    Friend WithEvents LblConector As System.Windows.Forms.Label
    Friend WithEvents lblTribAproximado As System.Windows.Forms.Label
    Friend WithEvents pnlObjetos As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents cboTabela As System.Windows.Forms.ComboBox
    Friend WithEvents LblTabela As System.Windows.Forms.Label
    Friend WithEvents txtNumeroPV As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroOrc As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmdPVenda As PN_BotaoFlat
    Friend WithEvents cmdFindOrc As PN_BotaoFlat
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkPDFCopia As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        'Página 1 (NF-e) fica vazia aqui: o código usa as páginas 0, 2 e 3
        Dim TabPageNFe As System.Windows.Forms.TabPage = New System.Windows.Forms.TabPage()
        TabPageNFe.Text = "NF-e"
        Me.components = New System.ComponentModel.Container()
        Me.chkOffLine = New System.Windows.Forms.CheckBox()
        Me.LblSerieNFCe = New System.Windows.Forms.Label()
        Me.cboImpNFCe = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LblProximaNFCe = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmdNFCePN = New ZenteVio.PN_BotaoFlat()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LblContasVencidas = New System.Windows.Forms.Label()
        Me.LblCredSusp = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblFTotalBruto = New System.Windows.Forms.Label()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.pgtoDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pgtoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fraDep = New System.Windows.Forms.Panel()
        Me.cboDependente = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LblTitLucro = New System.Windows.Forms.Label()
        Me.lblLucro = New System.Windows.Forms.Label()
        Me.LblTitCusto = New System.Windows.Forms.Label()
        Me.lblTotCusto = New System.Windows.Forms.Label()
        Me.fraEnd = New System.Windows.Forms.Panel()
        Me.cboEndereco = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmdAberto = New ZenteVio.PN_BotaoFlat()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.txtDescP = New System.Windows.Forms.TextBox()
        Me.grdProd = New System.Windows.Forms.DataGridView()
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
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdOperacaoFind = New ZenteVio.PN_BotaoFlat()
        Me.lblOperacao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblCodigoOperacao = New System.Windows.Forms.Label()
        Me.lblTotalServicos = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.lblDescontoItens = New System.Windows.Forms.Label()
        Me.cmdNFeMais = New ZenteVio.PN_BotaoFlat()
        Me.cboTipoNF = New System.Windows.Forms.ComboBox()
        Me.LblNFeEmitida = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.fraPDV = New System.Windows.Forms.Panel()
        Me.LblCaixa = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtOperacao = New System.Windows.Forms.TextBox()
        Me.lblChave = New System.Windows.Forms.Label()
        Me.lblICMSN = New System.Windows.Forms.Label()
        Me.chkTributar = New System.Windows.Forms.CheckBox()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.lblCodVendedor = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.cmdContigencia = New ZenteVio.PN_BotaoFlat()
        Me.lblAcrescimo = New System.Windows.Forms.Label()
        Me.LblVersaoCO = New System.Windows.Forms.Label()
        Me.fraCC = New System.Windows.Forms.Panel()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblPreVenda = New System.Windows.Forms.Label()
        Me.LblSituacaoNF = New System.Windows.Forms.Label()
        Me.lblcNF = New System.Windows.Forms.Label()
        Me.LblGravada = New System.Windows.Forms.Label()
        Me.LblNumeroDoc = New System.Windows.Forms.Label()
        Me.lblIDFiscalC = New System.Windows.Forms.Label()
        Me.lblVendedor = New System.Windows.Forms.Label()
        Me.picInternet = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picAutorizada = New System.Windows.Forms.PictureBox()
        Me.lblValorContraVale = New System.Windows.Forms.Label()
        Me.lblCredDisponivel = New System.Windows.Forms.Label()
        Me.lblCredUtilizado = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.picOffLine = New System.Windows.Forms.PictureBox()
        Me.lblTotalPrazo = New System.Windows.Forms.Label()
        Me.LblDescAuto = New System.Windows.Forms.Label()
        Me.LblConector = New System.Windows.Forms.Label()
        Me.lblTribAproximado = New System.Windows.Forms.Label()
        Me.pnlObjetos = New System.Windows.Forms.Panel()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cboTabela = New System.Windows.Forms.ComboBox()
        Me.LblTabela = New System.Windows.Forms.Label()
        Me.txtNumeroPV = New System.Windows.Forms.TextBox()
        Me.txtNumeroOrc = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmdPVenda = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindOrc = New ZenteVio.PN_BotaoFlat()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkPDFCopia = New System.Windows.Forms.CheckBox()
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
        Me.cmdProdutosAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdClientesAdd = New ZenteVio.PN_BotaoFlat()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.btnMenuH = New FontAwesome.Sharp.IconButton()
        Me.btnFlutuar = New FontAwesome.Sharp.IconButton()
        Me.btnMin = New FontAwesome.Sharp.IconButton()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnMax = New FontAwesome.Sharp.IconButton()
        Me.btnFechar = New FontAwesome.Sharp.IconButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.IconButton18 = New FontAwesome.Sharp.IconButton()
        Me.IconButton19 = New FontAwesome.Sharp.IconButton()
        Me.IconButton20 = New FontAwesome.Sharp.IconButton()
        Me.IconButton21 = New FontAwesome.Sharp.IconButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdFindVendas = New FontAwesome.Sharp.IconButton()
        Me.IconButton23 = New FontAwesome.Sharp.IconButton()
        Me.IconButton24 = New FontAwesome.Sharp.IconButton()
        Me.IconButton25 = New FontAwesome.Sharp.IconButton()
        Me.IconButton26 = New FontAwesome.Sharp.IconButton()
        Me.btnCancelar = New FontAwesome.Sharp.IconButton()
        Me.btnGravar = New FontAwesome.Sharp.IconButton()
        Me.btnCupomFiscal = New FontAwesome.Sharp.IconButton()
        Me.btnPagamento = New FontAwesome.Sharp.IconButton()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlObjetos.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.fraDep.SuspendLayout()
        Me.fraEnd.SuspendLayout()
        Me.fraCC.SuspendLayout()
        Me.fraPDV.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAutorizada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlObjetos
        '
        Me.pnlObjetos.Controls.Add(Me.Label7)
        Me.pnlObjetos.Controls.Add(Me.txtCliente)
        Me.pnlObjetos.Controls.Add(Me.cmdClientesFind)
        Me.pnlObjetos.Controls.Add(Me.cmdClientesAdd)
        Me.pnlObjetos.Controls.Add(Me.cmdAberto)
        Me.pnlObjetos.Controls.Add(Me.lblCliente)
        Me.pnlObjetos.Controls.Add(Me.txtCPF)
        Me.pnlObjetos.Controls.Add(Me.LblCredSusp)
        Me.pnlObjetos.Controls.Add(Me.LblContasVencidas)
        Me.pnlObjetos.Controls.Add(Me.lblCredDisponivel)
        Me.pnlObjetos.Controls.Add(Me.lblCredUtilizado)
        Me.pnlObjetos.Controls.Add(Me.Label14)
        Me.pnlObjetos.Controls.Add(Me.txtOperacao)
        Me.pnlObjetos.Controls.Add(Me.cmdOperacaoFind)
        Me.pnlObjetos.Controls.Add(Me.lblOperacao)
        Me.pnlObjetos.Controls.Add(Me.lblCodigoOperacao)
        Me.pnlObjetos.Controls.Add(Me.Label3)
        Me.pnlObjetos.Controls.Add(Me.fraVendedor)
        Me.pnlObjetos.Controls.Add(Me.LblTabela)
        Me.pnlObjetos.Controls.Add(Me.cboTabela)
        Me.pnlObjetos.Controls.Add(Me.fraDep)
        Me.pnlObjetos.Controls.Add(Me.fraEnd)
        Me.pnlObjetos.Controls.Add(Me.lblEndereco)
        Me.pnlObjetos.Controls.Add(Me.lblBairro)
        Me.pnlObjetos.Controls.Add(Me.lblMunicipio)
        Me.pnlObjetos.Controls.Add(Me.fraCC)
        Me.pnlObjetos.Location = New System.Drawing.Point(8, 48)
        Me.pnlObjetos.Name = "pnlObjetos"
        Me.pnlObjetos.Size = New System.Drawing.Size(868, 142)
        Me.pnlObjetos.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(67, 3)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(180, 23)
        Me.txtCliente.TabIndex = 2
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = My.Resources.Resources.procura
        Me.cmdClientesFind.Location = New System.Drawing.Point(253, 3)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesFind.TabIndex = 3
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
        Me.cmdClientesAdd.Location = New System.Drawing.Point(285, 3)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdClientesAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesAdd.TabIndex = 4
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        '
        'cmdAberto
        '
        Me.cmdAberto.BackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAberto.Location = New System.Drawing.Point(317, 3)
        Me.cmdAberto.Name = "cmdAberto"
        Me.cmdAberto.Size = New System.Drawing.Size(80, 26)
        Me.cmdAberto.TabIndex = 5
        Me.cmdAberto.Text = "Em aberto"
        Me.cmdAberto.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoEllipsis = True
        Me.lblCliente.Location = New System.Drawing.Point(403, 3)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(200, 17)
        Me.lblCliente.TabIndex = 6
        Me.lblCliente.Text = ""
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(609, 3)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(124, 23)
        Me.txtCPF.TabIndex = 7
        '
        'LblCredSusp
        '
        Me.LblCredSusp.AutoSize = True
        Me.LblCredSusp.Location = New System.Drawing.Point(739, 3)
        Me.LblCredSusp.Name = "LblCredSusp"
        Me.LblCredSusp.Size = New System.Drawing.Size(112, 17)
        Me.LblCredSusp.TabIndex = 8
        Me.LblCredSusp.Text = "Crédito suspenso"
        '
        'LblContasVencidas
        '
        Me.LblContasVencidas.AutoSize = True
        Me.LblContasVencidas.Location = New System.Drawing.Point(631, 66)
        Me.LblContasVencidas.Name = "LblContasVencidas"
        Me.LblContasVencidas.Size = New System.Drawing.Size(118, 17)
        Me.LblContasVencidas.TabIndex = 9
        Me.LblContasVencidas.Text = "Contas vencidas"
        '
        'lblCredDisponivel
        '
        Me.lblCredDisponivel.AutoSize = True
        Me.lblCredDisponivel.Location = New System.Drawing.Point(636, 88)
        Me.lblCredDisponivel.Name = "lblCredDisponivel"
        Me.lblCredDisponivel.Size = New System.Drawing.Size(36, 17)
        Me.lblCredDisponivel.TabIndex = 10
        Me.lblCredDisponivel.Text = "0,00"
        '
        'lblCredUtilizado
        '
        Me.lblCredUtilizado.AutoSize = True
        Me.lblCredUtilizado.Location = New System.Drawing.Point(701, 88)
        Me.lblCredUtilizado.Name = "lblCredUtilizado"
        Me.lblCredUtilizado.Size = New System.Drawing.Size(36, 17)
        Me.lblCredUtilizado.TabIndex = 11
        Me.lblCredUtilizado.Text = "0,00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Operação"
        '
        'txtOperacao
        '
        Me.txtOperacao.Location = New System.Drawing.Point(75, 35)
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
        Me.cmdOperacaoFind.Location = New System.Drawing.Point(141, 35)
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
        Me.lblOperacao.Location = New System.Drawing.Point(173, 35)
        Me.lblOperacao.Name = "lblOperacao"
        Me.lblOperacao.Size = New System.Drawing.Size(140, 17)
        Me.lblOperacao.TabIndex = 15
        Me.lblOperacao.Text = ""
        '
        'lblCodigoOperacao
        '
        Me.lblCodigoOperacao.AutoSize = True
        Me.lblCodigoOperacao.Location = New System.Drawing.Point(319, 35)
        Me.lblCodigoOperacao.Name = "lblCodigoOperacao"
        Me.lblCodigoOperacao.Size = New System.Drawing.Size(20, 17)
        Me.lblCodigoOperacao.TabIndex = 16
        Me.lblCodigoOperacao.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(346, 35)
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
        Me.fraVendedor.Location = New System.Drawing.Point(352, 35)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(490, 29)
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
        Me.LblTabela.Location = New System.Drawing.Point(647, 116)
        Me.LblTabela.Name = "LblTabela"
        Me.LblTabela.Size = New System.Drawing.Size(51, 17)
        Me.LblTabela.TabIndex = 23
        Me.LblTabela.Text = "Tabela"
        Me.LblTabela.Visible = False
        '
        'cboTabela
        '
        Me.cboTabela.Items.AddRange(New Object() {"Tabela 1", "Tabela 2"})
        Me.cboTabela.Location = New System.Drawing.Point(704, 116)
        Me.cboTabela.Name = "cboTabela"
        Me.cboTabela.Size = New System.Drawing.Size(160, 23)
        Me.cboTabela.TabIndex = 24
        Me.cboTabela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTabela.Visible = False
        '
        'fraDep
        '
        Me.fraDep.Controls.Add(Me.Label41)
        Me.fraDep.Controls.Add(Me.cboDependente)
        Me.fraDep.Location = New System.Drawing.Point(3, 85)
        Me.fraDep.Name = "fraDep"
        Me.fraDep.Size = New System.Drawing.Size(252, 28)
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
        Me.fraEnd.Location = New System.Drawing.Point(261, 85)
        Me.fraEnd.Name = "fraEnd"
        Me.fraEnd.Size = New System.Drawing.Size(369, 28)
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
        'lblEndereco
        '
        Me.lblEndereco.AutoEllipsis = True
        Me.lblEndereco.Location = New System.Drawing.Point(3, 66)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(360, 17)
        Me.lblEndereco.TabIndex = 31
        Me.lblEndereco.Text = ""
        '
        'lblBairro
        '
        Me.lblBairro.AutoEllipsis = True
        Me.lblBairro.Location = New System.Drawing.Point(369, 66)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(120, 17)
        Me.lblBairro.TabIndex = 32
        Me.lblBairro.Text = ""
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoEllipsis = True
        Me.lblMunicipio.Location = New System.Drawing.Point(495, 66)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(130, 17)
        Me.lblMunicipio.TabIndex = 33
        Me.lblMunicipio.Text = ""
        '
        'fraCC
        '
        Me.fraCC.Controls.Add(Me.LblTitCentroCusto)
        Me.fraCC.Controls.Add(Me.txtCCusto)
        Me.fraCC.Controls.Add(Me.cmdCCFind)
        Me.fraCC.Controls.Add(Me.lblCentroCusto)
        Me.fraCC.Location = New System.Drawing.Point(3, 113)
        Me.fraCC.Name = "fraCC"
        Me.fraCC.Size = New System.Drawing.Size(458, 29)
        Me.fraCC.TabIndex = 34
        Me.fraCC.Visible = False
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.AutoSize = True
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(3, 3)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(118, 17)
        Me.LblTitCentroCusto.TabIndex = 35
        Me.LblTitCentroCusto.Text = "Centro de custo"
        '
        'txtCCusto
        '
        Me.txtCCusto.Location = New System.Drawing.Point(127, 3)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(60, 23)
        Me.txtCCusto.TabIndex = 36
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
        Me.cmdCCFind.TabIndex = 37
        Me.cmdCCFind.UseVisualStyleBackColor = False
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoEllipsis = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(225, 3)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(230, 17)
        Me.lblCentroCusto.TabIndex = 38
        Me.lblCentroCusto.Text = ""
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(TabPageNFe)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage7)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 196)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 245)
        Me.tab1.TabIndex = 39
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
        Me.TabPage3.Controls.Add(Me.btnPagamento)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblDescontoItens)
        Me.TabPage3.Controls.Add(Me.lblAcrescimo)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.lblTotalServicos)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.lblFTotalBruto)
        Me.TabPage3.Controls.Add(Me.lblTotalPrazo)
        Me.TabPage3.Controls.Add(Me.LblTitCusto)
        Me.TabPage3.Controls.Add(Me.lblTotCusto)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.LblDescAuto)
        Me.TabPage3.Controls.Add(Me.lblValorContraVale)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtObservacao)
        Me.TabPage3.Controls.Add(Me.lblTribAproximado)
        Me.TabPage3.Controls.Add(Me.grdPgtos)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 244)
        Me.TabPage3.TabIndex = 40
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
        Me.grdProd.Size = New System.Drawing.Size(852, 105)
        Me.grdProd.TabIndex = 41
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(6, 117)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 42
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
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(38, 117)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdProdutosAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosAdd.TabIndex = 43
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 17)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Desconto (%/R$)"
        '
        'txtDescP
        '
        Me.txtDescP.Location = New System.Drawing.Point(194, 117)
        Me.txtDescP.Name = "txtDescP"
        Me.txtDescP.Size = New System.Drawing.Size(50, 23)
        Me.txtDescP.TabIndex = 45
        '
        'txtDesconto
        '
        Me.txtDesconto.Location = New System.Drawing.Point(250, 117)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(80, 23)
        Me.txtDesconto.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(336, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Total"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.AutoSize = True
        Me.lblTotalFinal.Location = New System.Drawing.Point(385, 117)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(150, 32)
        Me.lblTotalFinal.TabIndex = 48
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'btnPagamento
        '
        Me.btnPagamento.Location = New System.Drawing.Point(541, 117)
        Me.btnPagamento.Name = "btnPagamento"
        Me.btnPagamento.Size = New System.Drawing.Size(88, 30)
        Me.btnPagamento.TabIndex = 49
        Me.btnPagamento.Text = "Pagamento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Desc. itens"
        '
        'lblDescontoItens
        '
        Me.lblDescontoItens.AutoSize = True
        Me.lblDescontoItens.Location = New System.Drawing.Point(100, 155)
        Me.lblDescontoItens.Name = "lblDescontoItens"
        Me.lblDescontoItens.Size = New System.Drawing.Size(36, 17)
        Me.lblDescontoItens.TabIndex = 51
        Me.lblDescontoItens.Text = "0,00"
        '
        'lblAcrescimo
        '
        Me.lblAcrescimo.AutoSize = True
        Me.lblAcrescimo.Location = New System.Drawing.Point(160, 155)
        Me.lblAcrescimo.Name = "lblAcrescimo"
        Me.lblAcrescimo.Size = New System.Drawing.Size(36, 17)
        Me.lblAcrescimo.TabIndex = 52
        Me.lblAcrescimo.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Serviços"
        '
        'lblTotalServicos
        '
        Me.lblTotalServicos.AutoSize = True
        Me.lblTotalServicos.Location = New System.Drawing.Point(274, 155)
        Me.lblTotalServicos.Name = "lblTotalServicos"
        Me.lblTotalServicos.Size = New System.Drawing.Size(36, 17)
        Me.lblTotalServicos.TabIndex = 54
        Me.lblTotalServicos.Text = "0,00"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(334, 155)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(88, 17)
        Me.Label50.TabIndex = 55
        Me.Label50.Text = "Total bruto"
        '
        'lblFTotalBruto
        '
        Me.lblFTotalBruto.AutoSize = True
        Me.lblFTotalBruto.Location = New System.Drawing.Point(428, 155)
        Me.lblFTotalBruto.Name = "lblFTotalBruto"
        Me.lblFTotalBruto.Size = New System.Drawing.Size(36, 17)
        Me.lblFTotalBruto.TabIndex = 56
        Me.lblFTotalBruto.Text = "0,00"
        '
        'lblTotalPrazo
        '
        Me.lblTotalPrazo.AutoSize = True
        Me.lblTotalPrazo.Location = New System.Drawing.Point(470, 155)
        Me.lblTotalPrazo.Name = "lblTotalPrazo"
        Me.lblTotalPrazo.Size = New System.Drawing.Size(36, 17)
        Me.lblTotalPrazo.TabIndex = 57
        Me.lblTotalPrazo.Text = "0,00"
        '
        'LblTitCusto
        '
        Me.LblTitCusto.AutoSize = True
        Me.LblTitCusto.Location = New System.Drawing.Point(512, 155)
        Me.LblTitCusto.Name = "LblTitCusto"
        Me.LblTitCusto.Size = New System.Drawing.Size(43, 17)
        Me.LblTitCusto.TabIndex = 58
        Me.LblTitCusto.Text = "Custo"
        Me.LblTitCusto.Visible = False
        '
        'lblTotCusto
        '
        Me.lblTotCusto.AutoSize = True
        Me.lblTotCusto.Location = New System.Drawing.Point(561, 155)
        Me.lblTotCusto.Name = "lblTotCusto"
        Me.lblTotCusto.Size = New System.Drawing.Size(36, 17)
        Me.lblTotCusto.TabIndex = 59
        Me.lblTotCusto.Text = "0,00"
        Me.lblTotCusto.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblTitLucro)
        Me.Panel1.Controls.Add(Me.lblLucro)
        Me.Panel1.Location = New System.Drawing.Point(621, 155)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(115, 27)
        Me.Panel1.TabIndex = 60
        '
        'LblTitLucro
        '
        Me.LblTitLucro.AutoSize = True
        Me.LblTitLucro.Location = New System.Drawing.Point(3, 3)
        Me.LblTitLucro.Name = "LblTitLucro"
        Me.LblTitLucro.Size = New System.Drawing.Size(43, 17)
        Me.LblTitLucro.TabIndex = 61
        Me.LblTitLucro.Text = "Lucro"
        Me.LblTitLucro.Visible = False
        '
        'lblLucro
        '
        Me.lblLucro.AutoSize = True
        Me.lblLucro.Location = New System.Drawing.Point(52, 3)
        Me.lblLucro.Name = "lblLucro"
        Me.lblLucro.Size = New System.Drawing.Size(36, 17)
        Me.lblLucro.TabIndex = 62
        Me.lblLucro.Text = "0,00"
        Me.lblLucro.Visible = False
        '
        'LblDescAuto
        '
        Me.LblDescAuto.AutoSize = True
        Me.LblDescAuto.Location = New System.Drawing.Point(742, 155)
        Me.LblDescAuto.Name = "LblDescAuto"
        Me.LblDescAuto.Size = New System.Drawing.Size(20, 17)
        Me.LblDescAuto.TabIndex = 63
        Me.LblDescAuto.Text = ""
        '
        'lblValorContraVale
        '
        Me.lblValorContraVale.AutoSize = True
        Me.lblValorContraVale.Location = New System.Drawing.Point(768, 155)
        Me.lblValorContraVale.Name = "lblValorContraVale"
        Me.lblValorContraVale.Size = New System.Drawing.Size(36, 17)
        Me.lblValorContraVale.TabIndex = 64
        Me.lblValorContraVale.Text = "0,00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 188)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(380, 40)
        Me.txtObservacao.TabIndex = 66
        '
        'lblTribAproximado
        '
        Me.lblTribAproximado.AutoSize = True
        Me.lblTribAproximado.Location = New System.Drawing.Point(479, 188)
        Me.lblTribAproximado.Name = "lblTribAproximado"
        Me.lblTribAproximado.Size = New System.Drawing.Size(20, 17)
        Me.lblTribAproximado.TabIndex = 67
        Me.lblTribAproximado.Text = ""
        '
        'grdPgtos
        '
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pgtoDescricao, Me.pgtoValor})
        Me.grdPgtos.BackgroundColor = System.Drawing.Color.White
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgtos.RowHeadersWidth = 25
        Me.grdPgtos.Location = New System.Drawing.Point(545, 188)
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.Size = New System.Drawing.Size(300, 50)
        Me.grdPgtos.TabIndex = 68
        Me.grdPgtos.AllowUserToAddRows = False
        Me.grdPgtos.ReadOnly = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.LblProximaNFCe)
        Me.TabPage1.Controls.Add(Me.LblSerieNFCe)
        Me.TabPage1.Controls.Add(Me.cmdNFCePN)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.lblcNF)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.cboImpNFCe)
        Me.TabPage1.Controls.Add(Me.chkOffLine)
        Me.TabPage1.Controls.Add(Me.cmdContigencia)
        Me.TabPage1.Controls.Add(Me.lblChave)
        Me.TabPage1.Controls.Add(Me.chkPDFCopia)
        Me.TabPage1.Controls.Add(Me.chkTributar)
        Me.TabPage1.Controls.Add(Me.lblICMSN)
        Me.TabPage1.Controls.Add(Me.LblConector)
        Me.TabPage1.Controls.Add(Me.lblIDFiscalC)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(860, 105)
        Me.TabPage1.TabIndex = 69
        Me.TabPage1.Text = "NFC-e"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 17)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Próxima NFC-e"
        '
        'LblProximaNFCe
        '
        Me.LblProximaNFCe.AutoSize = True
        Me.LblProximaNFCe.Location = New System.Drawing.Point(115, 6)
        Me.LblProximaNFCe.Name = "LblProximaNFCe"
        Me.LblProximaNFCe.Size = New System.Drawing.Size(20, 17)
        Me.LblProximaNFCe.TabIndex = 71
        Me.LblProximaNFCe.Text = ""
        '
        'LblSerieNFCe
        '
        Me.LblSerieNFCe.AutoSize = True
        Me.LblSerieNFCe.Location = New System.Drawing.Point(185, 6)
        Me.LblSerieNFCe.Name = "LblSerieNFCe"
        Me.LblSerieNFCe.Size = New System.Drawing.Size(20, 17)
        Me.LblSerieNFCe.TabIndex = 72
        Me.LblSerieNFCe.Text = ""
        '
        'cmdNFCePN
        '
        Me.cmdNFCePN.BackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCePN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFCePN.Location = New System.Drawing.Point(211, 6)
        Me.cmdNFCePN.Name = "cmdNFCePN"
        Me.cmdNFCePN.Size = New System.Drawing.Size(112, 30)
        Me.cmdNFCePN.TabIndex = 73
        Me.cmdNFCePN.Text = "Atualizar nº"
        Me.cmdNFCePN.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(329, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 17)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Série"
        '
        'lblcNF
        '
        Me.lblcNF.AutoSize = True
        Me.lblcNF.Location = New System.Drawing.Point(378, 6)
        Me.lblcNF.Name = "lblcNF"
        Me.lblcNF.Size = New System.Drawing.Size(20, 17)
        Me.lblcNF.TabIndex = 75
        Me.lblcNF.Text = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 17)
        Me.Label34.TabIndex = 76
        Me.Label34.Text = "Impressora NFC-e"
        '
        'cboImpNFCe
        '
        Me.cboImpNFCe.Location = New System.Drawing.Point(138, 42)
        Me.cboImpNFCe.Name = "cboImpNFCe"
        Me.cboImpNFCe.Size = New System.Drawing.Size(160, 23)
        Me.cboImpNFCe.TabIndex = 77
        '
        'chkOffLine
        '
        Me.chkOffLine.AutoSize = True
        Me.chkOffLine.Location = New System.Drawing.Point(304, 42)
        Me.chkOffLine.Name = "chkOffLine"
        Me.chkOffLine.Size = New System.Drawing.Size(80, 21)
        Me.chkOffLine.TabIndex = 78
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
        Me.cmdContigencia.TabIndex = 79
        Me.cmdContigencia.Text = "Contingência"
        Me.cmdContigencia.UseVisualStyleBackColor = False
        '
        'lblChave
        '
        Me.lblChave.AutoSize = True
        Me.lblChave.Location = New System.Drawing.Point(508, 42)
        Me.lblChave.Name = "lblChave"
        Me.lblChave.Size = New System.Drawing.Size(20, 17)
        Me.lblChave.TabIndex = 80
        Me.lblChave.Text = ""
        '
        'chkPDFCopia
        '
        Me.chkPDFCopia.AutoSize = True
        Me.chkPDFCopia.Location = New System.Drawing.Point(6, 78)
        Me.chkPDFCopia.Name = "chkPDFCopia"
        Me.chkPDFCopia.Size = New System.Drawing.Size(108, 21)
        Me.chkPDFCopia.TabIndex = 81
        Me.chkPDFCopia.Text = "Cópia em PDF"
        '
        'chkTributar
        '
        Me.chkTributar.AutoSize = True
        Me.chkTributar.Location = New System.Drawing.Point(120, 78)
        Me.chkTributar.Name = "chkTributar"
        Me.chkTributar.Size = New System.Drawing.Size(80, 21)
        Me.chkTributar.TabIndex = 82
        Me.chkTributar.Text = "Tributar"
        '
        'lblICMSN
        '
        Me.lblICMSN.AutoSize = True
        Me.lblICMSN.Location = New System.Drawing.Point(206, 78)
        Me.lblICMSN.Name = "lblICMSN"
        Me.lblICMSN.Size = New System.Drawing.Size(20, 17)
        Me.lblICMSN.TabIndex = 83
        Me.lblICMSN.Text = ""
        '
        'LblConector
        '
        Me.LblConector.AutoSize = True
        Me.LblConector.Location = New System.Drawing.Point(232, 78)
        Me.LblConector.Name = "LblConector"
        Me.LblConector.Size = New System.Drawing.Size(20, 17)
        Me.LblConector.TabIndex = 84
        Me.LblConector.Text = ""
        '
        'lblIDFiscalC
        '
        Me.lblIDFiscalC.AutoSize = True
        Me.lblIDFiscalC.Location = New System.Drawing.Point(313, 78)
        Me.lblIDFiscalC.Name = "lblIDFiscalC"
        Me.lblIDFiscalC.Size = New System.Drawing.Size(20, 17)
        Me.lblIDFiscalC.TabIndex = 85
        Me.lblIDFiscalC.Text = ""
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
        Me.TabPage7.TabIndex = 86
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
        Me.Label43.TabIndex = 87
        Me.Label43.Text = "Orçamento"
        '
        'txtNumeroOrc
        '
        Me.txtNumeroOrc.Location = New System.Drawing.Point(85, 6)
        Me.txtNumeroOrc.Name = "txtNumeroOrc"
        Me.txtNumeroOrc.Size = New System.Drawing.Size(120, 23)
        Me.txtNumeroOrc.TabIndex = 88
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
        Me.cmdFindOrc.TabIndex = 89
        Me.cmdFindOrc.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 38)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(73, 17)
        Me.Label44.TabIndex = 90
        Me.Label44.Text = "Pré-venda"
        '
        'txtNumeroPV
        '
        Me.txtNumeroPV.Location = New System.Drawing.Point(85, 38)
        Me.txtNumeroPV.Name = "txtNumeroPV"
        Me.txtNumeroPV.Size = New System.Drawing.Size(120, 23)
        Me.txtNumeroPV.TabIndex = 91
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
        Me.cmdPVenda.TabIndex = 92
        Me.cmdPVenda.Text = "Buscar"
        Me.cmdPVenda.UseVisualStyleBackColor = False
        '
        'fraPDV
        '
        Me.fraPDV.Controls.Add(Me.Label25)
        Me.fraPDV.Controls.Add(Me.LblCaixa)
        Me.fraPDV.Controls.Add(Me.lblUsuario)
        Me.fraPDV.Controls.Add(Me.LblVersaoCO)
        Me.fraPDV.Location = New System.Drawing.Point(900, 400)
        Me.fraPDV.Name = "fraPDV"
        Me.fraPDV.Size = New System.Drawing.Size(420, 80)
        Me.fraPDV.TabIndex = 93
        Me.fraPDV.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 17)
        Me.Label25.TabIndex = 94
        Me.Label25.Text = "Caixa"
        '
        'LblCaixa
        '
        Me.LblCaixa.AutoSize = True
        Me.LblCaixa.Location = New System.Drawing.Point(52, 3)
        Me.LblCaixa.Name = "LblCaixa"
        Me.LblCaixa.Size = New System.Drawing.Size(20, 17)
        Me.LblCaixa.TabIndex = 95
        Me.LblCaixa.Text = ""
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(78, 3)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(20, 17)
        Me.lblUsuario.TabIndex = 96
        Me.lblUsuario.Text = ""
        '
        'LblVersaoCO
        '
        Me.LblVersaoCO.AutoSize = True
        Me.LblVersaoCO.Location = New System.Drawing.Point(104, 3)
        Me.LblVersaoCO.Name = "LblVersaoCO"
        Me.LblVersaoCO.Size = New System.Drawing.Size(20, 17)
        Me.LblVersaoCO.TabIndex = 97
        Me.LblVersaoCO.Text = ""
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(900, 80)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.Size = New System.Drawing.Size(400, 300)
        Me.picLogo.TabIndex = 98
        Me.picLogo.TabStop = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cboTipoNF)
        Me.barRodape.Controls.Add(Me.cmdNFeMais)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblPreVenda)
        Me.barRodape.Controls.Add(Me.LblSituacaoNF)
        Me.barRodape.Controls.Add(Me.LblNumeroDoc)
        Me.barRodape.Controls.Add(Me.LblGravada)
        Me.barRodape.Controls.Add(Me.LblNFeEmitida)
        Me.barRodape.Controls.Add(Me.picAutorizada)
        Me.barRodape.Controls.Add(Me.picInternet)
        Me.barRodape.Controls.Add(Me.picOffLine)
        Me.barRodape.Controls.Add(Me.lblID)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 465)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 40)
        Me.barRodape.TabIndex = 99
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        '
        'cboTipoNF
        '
        Me.cboTipoNF.Items.AddRange(New Object() {"Cupom Fiscal", "Nota Fiscal", "N.F. Serviços", "Talão Manual"})
        Me.cboTipoNF.Location = New System.Drawing.Point(3, 3)
        Me.cboTipoNF.Name = "cboTipoNF"
        Me.cboTipoNF.Size = New System.Drawing.Size(130, 23)
        Me.cboTipoNF.TabIndex = 100
        Me.cboTipoNF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoNF.ForeColor = System.Drawing.Color.White
        '
        'cmdNFeMais
        '
        Me.cmdNFeMais.BackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNFeMais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFeMais.Location = New System.Drawing.Point(139, 3)
        Me.cmdNFeMais.Name = "cmdNFeMais"
        Me.cmdNFeMais.Size = New System.Drawing.Size(88, 30)
        Me.cmdNFeMais.TabIndex = 101
        Me.cmdNFeMais.Text = "Documento"
        Me.cmdNFeMais.UseVisualStyleBackColor = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.Location = New System.Drawing.Point(233, 3)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(40, 40)
        Me.cmdImprimir.TabIndex = 102
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoEllipsis = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(279, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(140, 17)
        Me.LblStatus.TabIndex = 103
        Me.LblStatus.Text = ""
        '
        'LblPreVenda
        '
        Me.LblPreVenda.AutoSize = True
        Me.LblPreVenda.ForeColor = System.Drawing.Color.White
        Me.LblPreVenda.Location = New System.Drawing.Point(425, 3)
        Me.LblPreVenda.Name = "LblPreVenda"
        Me.LblPreVenda.Size = New System.Drawing.Size(20, 17)
        Me.LblPreVenda.TabIndex = 104
        Me.LblPreVenda.Text = ""
        '
        'LblSituacaoNF
        '
        Me.LblSituacaoNF.AutoSize = True
        Me.LblSituacaoNF.ForeColor = System.Drawing.Color.White
        Me.LblSituacaoNF.Location = New System.Drawing.Point(431, 3)
        Me.LblSituacaoNF.Name = "LblSituacaoNF"
        Me.LblSituacaoNF.Size = New System.Drawing.Size(20, 17)
        Me.LblSituacaoNF.TabIndex = 105
        Me.LblSituacaoNF.Text = ""
        '
        'LblNumeroDoc
        '
        Me.LblNumeroDoc.AutoSize = True
        Me.LblNumeroDoc.ForeColor = System.Drawing.Color.White
        Me.LblNumeroDoc.Location = New System.Drawing.Point(457, 3)
        Me.LblNumeroDoc.Name = "LblNumeroDoc"
        Me.LblNumeroDoc.Size = New System.Drawing.Size(20, 17)
        Me.LblNumeroDoc.TabIndex = 106
        Me.LblNumeroDoc.Text = ""
        '
        'LblGravada
        '
        Me.LblGravada.AutoSize = True
        Me.LblGravada.ForeColor = System.Drawing.Color.White
        Me.LblGravada.Location = New System.Drawing.Point(521, 3)
        Me.LblGravada.Name = "LblGravada"
        Me.LblGravada.Size = New System.Drawing.Size(20, 17)
        Me.LblGravada.TabIndex = 107
        Me.LblGravada.Text = ""
        '
        'LblNFeEmitida
        '
        Me.LblNFeEmitida.AutoSize = True
        Me.LblNFeEmitida.ForeColor = System.Drawing.Color.White
        Me.LblNFeEmitida.Location = New System.Drawing.Point(527, 3)
        Me.LblNFeEmitida.Name = "LblNFeEmitida"
        Me.LblNFeEmitida.Size = New System.Drawing.Size(20, 17)
        Me.LblNFeEmitida.TabIndex = 108
        Me.LblNFeEmitida.Text = ""
        '
        'picAutorizada
        '
        Me.picAutorizada.Location = New System.Drawing.Point(693, 3)
        Me.picAutorizada.Name = "picAutorizada"
        Me.picAutorizada.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAutorizada.Size = New System.Drawing.Size(32, 32)
        Me.picAutorizada.TabIndex = 109
        Me.picAutorizada.TabStop = False
        '
        'picInternet
        '
        Me.picInternet.Location = New System.Drawing.Point(731, 3)
        Me.picInternet.Name = "picInternet"
        Me.picInternet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInternet.Size = New System.Drawing.Size(32, 32)
        Me.picInternet.TabIndex = 110
        Me.picInternet.TabStop = False
        '
        'picOffLine
        '
        Me.picOffLine.Location = New System.Drawing.Point(769, 3)
        Me.picOffLine.Name = "picOffLine"
        Me.picOffLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOffLine.Size = New System.Drawing.Size(32, 32)
        Me.picOffLine.TabIndex = 111
        Me.picOffLine.TabStop = False
        Me.picOffLine.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.ForeColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(807, 3)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 17)
        Me.lblID.TabIndex = 112
        Me.lblID.Text = ""
        '
        'pnlTitulo
        '
        Me.pnlTitulo.Controls.Add(Me.picIcon)
        Me.pnlTitulo.Controls.Add(Me.LblTitulo)
        Me.pnlTitulo.Controls.Add(Me.btnMenuH)
        Me.pnlTitulo.Controls.Add(Me.btnFlutuar)
        Me.pnlTitulo.Controls.Add(Me.btnMin)
        Me.pnlTitulo.Controls.Add(Me.btnMax)
        Me.pnlTitulo.Controls.Add(Me.btnFechar)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(884, 40)
        Me.pnlTitulo.TabIndex = 113
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(3, 3)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(30, 30)
        Me.picIcon.TabIndex = 114
        Me.picIcon.Text = ""
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.Location = New System.Drawing.Point(39, 3)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(200, 30)
        Me.LblTitulo.TabIndex = 115
        Me.LblTitulo.Text = "Vendas"
        Me.LblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.LblTitulo.ForeColor = System.Drawing.Color.White
        '
        'btnMenuH
        '
        Me.btnMenuH.Location = New System.Drawing.Point(245, 3)
        Me.btnMenuH.Name = "btnMenuH"
        Me.btnMenuH.Size = New System.Drawing.Size(60, 30)
        Me.btnMenuH.TabIndex = 116
        Me.btnMenuH.Text = "Menu"
        '
        'btnFlutuar
        '
        Me.btnFlutuar.Location = New System.Drawing.Point(311, 3)
        Me.btnFlutuar.Name = "btnFlutuar"
        Me.btnFlutuar.Size = New System.Drawing.Size(70, 30)
        Me.btnFlutuar.TabIndex = 117
        Me.btnFlutuar.Text = "Flutuar"
        '
        'btnMin
        '
        Me.btnMin.Location = New System.Drawing.Point(387, 3)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(30, 30)
        Me.btnMin.TabIndex = 118
        Me.btnMin.Text = "_"
        '
        'btnMax
        '
        Me.btnMax.Location = New System.Drawing.Point(423, 3)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Size = New System.Drawing.Size(30, 30)
        Me.btnMax.TabIndex = 119
        Me.btnMax.Text = "[ ]"
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(459, 3)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(30, 30)
        Me.btnFechar.TabIndex = 120
        Me.btnFechar.Text = "X"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnGravar)
        Me.Panel5.Controls.Add(Me.btnCancelar)
        Me.Panel5.Controls.Add(Me.btnCupomFiscal)
        Me.Panel5.Controls.Add(Me.cmdFindVendas)
        Me.Panel5.Controls.Add(Me.IconButton23)
        Me.Panel5.Controls.Add(Me.IconButton24)
        Me.Panel5.Controls.Add(Me.IconButton25)
        Me.Panel5.Controls.Add(Me.IconButton26)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 465)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(884, 40)
        Me.Panel5.TabIndex = 121
        '
        'btnGravar
        '
        Me.btnGravar.Location = New System.Drawing.Point(3, 3)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(64, 30)
        Me.btnGravar.TabIndex = 122
        Me.btnGravar.Text = "Gravar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(73, 3)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(80, 30)
        Me.btnCancelar.TabIndex = 123
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnCupomFiscal
        '
        Me.btnCupomFiscal.Location = New System.Drawing.Point(159, 3)
        Me.btnCupomFiscal.Name = "btnCupomFiscal"
        Me.btnCupomFiscal.Size = New System.Drawing.Size(112, 30)
        Me.btnCupomFiscal.TabIndex = 124
        Me.btnCupomFiscal.Text = "Cupom fiscal"
        '
        'cmdFindVendas
        '
        Me.cmdFindVendas.Location = New System.Drawing.Point(277, 3)
        Me.cmdFindVendas.Name = "cmdFindVendas"
        Me.cmdFindVendas.Size = New System.Drawing.Size(88, 30)
        Me.cmdFindVendas.TabIndex = 125
        Me.cmdFindVendas.Text = "Pesquisar"
        Me.cmdFindVendas.Visible = False
        '
        'IconButton23
        '
        Me.IconButton23.Location = New System.Drawing.Point(371, 3)
        Me.IconButton23.Name = "IconButton23"
        Me.IconButton23.Size = New System.Drawing.Size(30, 30)
        Me.IconButton23.TabIndex = 126
        Me.IconButton23.Text = ""
        '
        'IconButton24
        '
        Me.IconButton24.Location = New System.Drawing.Point(407, 3)
        Me.IconButton24.Name = "IconButton24"
        Me.IconButton24.Size = New System.Drawing.Size(30, 30)
        Me.IconButton24.TabIndex = 127
        Me.IconButton24.Text = ""
        '
        'IconButton25
        '
        Me.IconButton25.Location = New System.Drawing.Point(443, 3)
        Me.IconButton25.Name = "IconButton25"
        Me.IconButton25.Size = New System.Drawing.Size(30, 30)
        Me.IconButton25.TabIndex = 128
        Me.IconButton25.Text = ""
        '
        'IconButton26
        '
        Me.IconButton26.Location = New System.Drawing.Point(479, 3)
        Me.IconButton26.Name = "IconButton26"
        Me.IconButton26.Size = New System.Drawing.Size(30, 30)
        Me.IconButton26.TabIndex = 129
        Me.IconButton26.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.IconButton18)
        Me.Panel3.Controls.Add(Me.IconButton19)
        Me.Panel3.Location = New System.Drawing.Point(515, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(74, 36)
        Me.Panel3.TabIndex = 130
        '
        'IconButton18
        '
        Me.IconButton18.Location = New System.Drawing.Point(3, 3)
        Me.IconButton18.Name = "IconButton18"
        Me.IconButton18.Size = New System.Drawing.Size(30, 30)
        Me.IconButton18.TabIndex = 131
        Me.IconButton18.Text = ""
        '
        'IconButton19
        '
        Me.IconButton19.Location = New System.Drawing.Point(39, 3)
        Me.IconButton19.Name = "IconButton19"
        Me.IconButton19.Size = New System.Drawing.Size(30, 30)
        Me.IconButton19.TabIndex = 132
        Me.IconButton19.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.IconButton20)
        Me.Panel4.Controls.Add(Me.IconButton21)
        Me.Panel4.Location = New System.Drawing.Point(595, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(74, 36)
        Me.Panel4.TabIndex = 133
        '
        'IconButton20
        '
        Me.IconButton20.Location = New System.Drawing.Point(3, 3)
        Me.IconButton20.Name = "IconButton20"
        Me.IconButton20.Size = New System.Drawing.Size(30, 30)
        Me.IconButton20.TabIndex = 134
        Me.IconButton20.Text = ""
        '
        'IconButton21
        '
        Me.IconButton21.Location = New System.Drawing.Point(39, 3)
        Me.IconButton21.Name = "IconButton21"
        Me.IconButton21.Size = New System.Drawing.Size(30, 30)
        Me.IconButton21.TabIndex = 135
        Me.IconButton21.Text = ""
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
        Me.UCusto.Visible = False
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
        '
        'ICMS
        '
        Me.ICMS.HeaderText = "ICMS"
        Me.ICMS.Name = "ICMS"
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
        'fbd
        '
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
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
        'f_VendasPI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.pnlObjetos)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.fraPDV)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.pnlTitulo)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_VendasPI"
        Me.ShowInTaskbar = False
        Me.Text = "Vendas"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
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
        Me.fraEnd.ResumeLayout(False)
        Me.fraEnd.PerformLayout()
        Me.fraDep.ResumeLayout(False)
        Me.fraDep.PerformLayout()
        Me.fraVendedor.ResumeLayout(False)
        Me.fraVendedor.PerformLayout()
        Me.pnlObjetos.ResumeLayout(False)
        Me.pnlObjetos.PerformLayout()
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlTitulo.PerformLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAutorizada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
