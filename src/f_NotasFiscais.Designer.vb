Partial Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'NÃO o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_NotasFiscais))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdResumo = New ZenteVio.PN_BotaoFlat()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmdContigencias = New ZenteVio.PN_BotaoFlat()
        Me.cmdImprimirG = New ZenteVio.PN_BotaoFlat()
        Me.cmdContabilidade = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.cmdTabCancelar = New ZenteVio.PN_BotaoFlat()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.cmdTabBaixar = New ZenteVio.PN_BotaoFlat()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAbrir = New ZenteVio.PN_BotaoFlat()
        Me.cmdEditar = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.picPN = New System.Windows.Forms.PictureBox()
        Me.lblSPED = New System.Windows.Forms.Label()
        Me.cmdCancelExtra = New ZenteVio.PN_BotaoFlat()
        Me.LblCancelLocal = New System.Windows.Forms.Label()
        Me.lblChave = New System.Windows.Forms.Label()
        Me.cmdAtualizaSefaz = New ZenteVio.PN_BotaoFlat()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboSerie = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboTipoNF = New System.Windows.Forms.ComboBox()
        Me.lblCodigoOperacao = New System.Windows.Forms.Label()
        Me.cmdEmail = New ZenteVio.PN_BotaoFlat()
        Me.cmdOperacaoFind = New ZenteVio.PN_BotaoFlat()
        Me.lblOperacao = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picXML = New System.Windows.Forms.PictureBox()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelarNFe = New ZenteVio.PN_BotaoFlat()
        Me.picPDF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblTAnulados = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblAnulados = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.LblTotalDia = New System.Windows.Forms.Label()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFSe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CupomFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Serie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSite = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PDF = New System.Windows.Forms.DataGridViewImageColumn()
        Me.XML = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RetornoSefaz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocProtocolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataRetornoSefaz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RetMensagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocCodigoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdDtSped = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdImportaNFCe = New ZenteVio.PN_BotaoFlat()
        Me.cmdImportarSPED = New ZenteVio.PN_BotaoFlat()
        Me.tabBaixar = New System.Windows.Forms.TabPage()
        Me.fraConfereNFe = New System.Windows.Forms.Panel()
        Me.cmdNuvemPN = New ZenteVio.PN_BotaoFlat()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdConfereNFe = New ZenteVio.PN_BotaoFlat()
        Me.tabTipoConsulta = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumeroIni = New System.Windows.Forms.TextBox()
        Me.txtNumeroFim = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LblMes = New System.Windows.Forms.Label()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.cboTipoB = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdBaixar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.tabIC = New ZenteVio.PN_Tab()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdEnviar = New ZenteVio.PN_BotaoFlat()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkNFeEmitidas = New System.Windows.Forms.CheckBox()
        Me.chkNFCeEmitidas = New System.Windows.Forms.CheckBox()
        Me.cmdDataIC = New System.Windows.Forms.DateTimePicker()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.txtEmailEC = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LblCaminhoNFe = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmdFindFolder = New ZenteVio.PN_BotaoFlat()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmdConfig = New ZenteVio.PN_BotaoFlat()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtChaveNFe = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNFe = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdManifestoNFe = New ZenteVio.PN_BotaoFlat()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.cmdNFCeExcel = New ZenteVio.PN_BotaoFlat()
        Me.LblProximos = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboFracao = New System.Windows.Forms.ComboBox()
        Me.cmdDataZFim = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkZNFe = New System.Windows.Forms.CheckBox()
        Me.chkZNFCe = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdDataZ = New System.Windows.Forms.DateTimePicker()
        Me.cmdPararZ = New ZenteVio.PN_BotaoFlat()
        Me.cmdZ = New ZenteVio.PN_BotaoFlat()
        Me.cmdImprimirZ = New ZenteVio.PN_BotaoFlat()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.grdCFOPDet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotaFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOPCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorContabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOPValorICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.grdCFOP = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.chkContAutorizadas = New System.Windows.Forms.CheckBox()
        Me.cmdContDataFIM = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdContDataINI = New System.Windows.Forms.DateTimePicker()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblLoteStatus = New System.Windows.Forms.Label()
        Me.grdContig = New System.Windows.Forms.DataGridView()
        Me.LoteId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N_CupomFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retorno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtMensagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAtualizaGeral = New ZenteVio.PN_BotaoFlat()
        Me.cmdNotasLote50 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.lblGrupoFiscal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGrupoFiscal = New System.Windows.Forms.TextBox()
        Me.optTipoC = New System.Windows.Forms.RadioButton()
        Me.optTipoV = New System.Windows.Forms.RadioButton()
        Me.chkPC = New System.Windows.Forms.CheckBox()
        Me.grdProd2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoBarras2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtotal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsentoPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdDataPC = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmdFindGF = New ZenteVio.PN_BotaoFlat()
        Me.cmdProcessaPC = New ZenteVio.PN_BotaoFlat()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.grdResDoc = New System.Windows.Forms.DataGridView()
        Me.ResCodSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResQtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResMensagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdFiltrarSPED = New ZenteVio.PN_BotaoFlat()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboCaixa = New System.Windows.Forms.ComboBox()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barRodape.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.picPN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.tabBaixar.SuspendLayout()
        Me.fraConfereNFe.SuspendLayout()
        Me.tabTipoConsulta.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tabIC.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.grdCFOPDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCFOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        CType(Me.grdContig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.grdResDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(63, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(345, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Documentos Fiscais"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.NFe_B
        Me.picIcone.Location = New System.Drawing.Point(12, 4)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(39, 48)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 175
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
        Me.cmdMinimizar.Image = CType(resources.GetObject("cmdMinimizar.Image"), System.Drawing.Image)
        Me.cmdMinimizar.Location = New System.Drawing.Point(786, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.TabIndex = 171
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(835, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.cmdResumo)
        Me.barRodape.Controls.Add(Me.Label37)
        Me.barRodape.Controls.Add(Me.cmdContigencias)
        Me.barRodape.Controls.Add(Me.cmdImprimirG)
        Me.barRodape.Controls.Add(Me.cmdContabilidade)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.cmdTabCancelar)
        Me.barRodape.Controls.Add(Me.LblProcessando)
        Me.barRodape.Controls.Add(Me.cmdTabBaixar)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 52)
        Me.barRodape.TabIndex = 214
        '
        'cmdResumo
        '
        Me.cmdResumo.BackColor = System.Drawing.Color.Transparent
        Me.cmdResumo.FlatAppearance.BorderSize = 0
        Me.cmdResumo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdResumo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdResumo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdResumo.Image = CType(resources.GetObject("cmdResumo.Image"), System.Drawing.Image)
        Me.cmdResumo.Location = New System.Drawing.Point(198, 11)
        Me.cmdResumo.Name = "cmdResumo"
        Me.cmdResumo.PN_ImageOff = My.Resources.Resources.grade_b
        Me.cmdResumo.PN_ImageOn = My.Resources.Resources.grade_a
        Me.cmdResumo.Size = New System.Drawing.Size(30, 32)
        Me.cmdResumo.TabIndex = 333
        Me.ToolTip1.SetToolTip(Me.cmdResumo, "Transmissão de contigências em lote")
        Me.cmdResumo.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Yellow
        Me.Label37.Location = New System.Drawing.Point(625, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(203, 21)
        Me.Label37.TabIndex = 323
        Me.Label37.Text = "link para consultar no sefaz "
        Me.Label37.Visible = False
        '
        'cmdContigencias
        '
        Me.cmdContigencias.BackColor = System.Drawing.Color.Transparent
        Me.cmdContigencias.FlatAppearance.BorderSize = 0
        Me.cmdContigencias.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencias.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContigencias.Image = CType(resources.GetObject("cmdContigencias.Image"), System.Drawing.Image)
        Me.cmdContigencias.Location = New System.Drawing.Point(137, 9)
        Me.cmdContigencias.Name = "cmdContigencias"
        Me.cmdContigencias.PN_ImageOff = My.Resources.Resources.Notas_b
        Me.cmdContigencias.PN_ImageOn = My.Resources.Resources.Notas_p
        Me.cmdContigencias.Size = New System.Drawing.Size(31, 37)
        Me.cmdContigencias.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.cmdContigencias, "Transmissão de contigências em lote")
        Me.cmdContigencias.UseVisualStyleBackColor = False
        '
        'cmdImprimirG
        '
        Me.cmdImprimirG.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirG.FlatAppearance.BorderSize = 0
        Me.cmdImprimirG.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirG.Image = CType(resources.GetObject("cmdImprimirG.Image"), System.Drawing.Image)
        Me.cmdImprimirG.Location = New System.Drawing.Point(407, 4)
        Me.cmdImprimirG.Name = "cmdImprimirG"
        Me.cmdImprimirG.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirG.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirG.Size = New System.Drawing.Size(39, 39)
        Me.cmdImprimirG.TabIndex = 248
        Me.cmdImprimirG.UseVisualStyleBackColor = False
        '
        'cmdContabilidade
        '
        Me.cmdContabilidade.BackColor = System.Drawing.Color.Transparent
        Me.cmdContabilidade.FlatAppearance.BorderSize = 0
        Me.cmdContabilidade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdContabilidade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdContabilidade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContabilidade.Image = CType(resources.GetObject("cmdContabilidade.Image"), System.Drawing.Image)
        Me.cmdContabilidade.Location = New System.Drawing.Point(335, 4)
        Me.cmdContabilidade.Name = "cmdContabilidade"
        Me.cmdContabilidade.PN_ImageOff = My.Resources.Resources.Contabilidade_b
        Me.cmdContabilidade.PN_ImageOn = My.Resources.Resources.Contabilidade_p
        Me.cmdContabilidade.Size = New System.Drawing.Size(56, 40)
        Me.cmdContabilidade.TabIndex = 247
        Me.cmdContabilidade.UseVisualStyleBackColor = False
        Me.cmdContabilidade.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(462, 23)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(15, 19)
        Me.LblStatus.TabIndex = 244
        Me.LblStatus.Text = "-"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdTabCancelar
        '
        Me.cmdTabCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdTabCancelar.FlatAppearance.BorderSize = 0
        Me.cmdTabCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTabCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTabCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTabCancelar.Image = CType(resources.GetObject("cmdTabCancelar.Image"), System.Drawing.Image)
        Me.cmdTabCancelar.Location = New System.Drawing.Point(20, 6)
        Me.cmdTabCancelar.Name = "cmdTabCancelar"
        Me.cmdTabCancelar.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdTabCancelar.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdTabCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdTabCancelar.TabIndex = 236
        Me.ToolTip1.SetToolTip(Me.cmdTabCancelar, "Pesquisa documentos fiscais")
        Me.cmdTabCancelar.UseVisualStyleBackColor = False
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(462, 4)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(99, 19)
        Me.LblProcessando.TabIndex = 206
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'cmdTabBaixar
        '
        Me.cmdTabBaixar.BackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatAppearance.BorderSize = 0
        Me.cmdTabBaixar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTabBaixar.Image = CType(resources.GetObject("cmdTabBaixar.Image"), System.Drawing.Image)
        Me.cmdTabBaixar.Location = New System.Drawing.Point(74, 6)
        Me.cmdTabBaixar.Name = "cmdTabBaixar"
        Me.cmdTabBaixar.PN_ImageOff = My.Resources.Resources.Down_b
        Me.cmdTabBaixar.PN_ImageOn = My.Resources.Resources.Down_p
        Me.cmdTabBaixar.Size = New System.Drawing.Size(41, 41)
        Me.cmdTabBaixar.TabIndex = 235
        Me.ToolTip1.SetToolTip(Me.cmdTabBaixar, "Baixa de documento fiscal individual")
        Me.cmdTabBaixar.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 800
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 800
        Me.ToolTip1.ReshowDelay = 150
        '
        'cmdAbrir
        '
        Me.cmdAbrir.BackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.BorderSize = 0
        Me.cmdAbrir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrir.Image = CType(resources.GetObject("cmdAbrir.Image"), System.Drawing.Image)
        Me.cmdAbrir.Location = New System.Drawing.Point(393, 341)
        Me.cmdAbrir.Name = "cmdAbrir"
        Me.cmdAbrir.PN_ImageOff = My.Resources.Resources.Folder_B
        Me.cmdAbrir.PN_ImageOn = My.Resources.Resources.Folder_P
        Me.cmdAbrir.Size = New System.Drawing.Size(42, 39)
        Me.cmdAbrir.TabIndex = 327
        Me.ToolTip1.SetToolTip(Me.cmdAbrir, "Abrir esta operação para re-transmissão")
        Me.cmdAbrir.UseVisualStyleBackColor = False
        '
        'cmdEditar
        '
        Me.cmdEditar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatAppearance.BorderSize = 0
        Me.cmdEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEditar.Image = CType(resources.GetObject("cmdEditar.Image"), System.Drawing.Image)
        Me.cmdEditar.Location = New System.Drawing.Point(447, 342)
        Me.cmdEditar.Name = "cmdEditar"
        Me.cmdEditar.PN_ImageOff = My.Resources.Resources.duplicar_b
        Me.cmdEditar.PN_ImageOn = My.Resources.Resources.duplicar_p
        Me.cmdEditar.Size = New System.Drawing.Size(34, 37)
        Me.cmdEditar.TabIndex = 324
        Me.ToolTip1.SetToolTip(Me.cmdEditar, "Duplicar/editar para uma NOVA operação")
        Me.cmdEditar.UseVisualStyleBackColor = False
        '
        'tab1
        '
        Me.tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.tabBaixar)
        Me.tab1.Controls.Add(Me.TabPage5)
        Me.tab1.Controls.Add(Me.TabPage8)
        Me.tab1.Controls.Add(Me.TabPage9)
        Me.tab1.Controls.Add(Me.TabPage10)
        Me.tab1.Controls.Add(Me.TabPage11)
        Me.tab1.Controls.Add(Me.TabPage12)
        Me.tab1.Controls.Add(Me.TabPage13)
        Me.tab1.Controls.Add(Me.TabPage14)
        Me.tab1.ItemSize = New System.Drawing.Size(62, 12)
        Me.tab1.Location = New System.Drawing.Point(11, 64)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(861, 382)
        Me.tab1.TabIndex = 196
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.cboCaixa)
        Me.TabPage3.Controls.Add(Me.picPN)
        Me.TabPage3.Controls.Add(Me.lblSPED)
        Me.TabPage3.Controls.Add(Me.cmdCancelExtra)
        Me.TabPage3.Controls.Add(Me.LblCancelLocal)
        Me.TabPage3.Controls.Add(Me.cmdAbrir)
        Me.TabPage3.Controls.Add(Me.cmdEditar)
        Me.TabPage3.Controls.Add(Me.lblChave)
        Me.TabPage3.Controls.Add(Me.cmdAtualizaSefaz)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.cboSerie)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.cboTipoNF)
        Me.TabPage3.Controls.Add(Me.lblCodigoOperacao)
        Me.TabPage3.Controls.Add(Me.cmdEmail)
        Me.TabPage3.Controls.Add(Me.cmdOperacaoFind)
        Me.TabPage3.Controls.Add(Me.lblOperacao)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtMotivo)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.picXML)
        Me.TabPage3.Controls.Add(Me.cmdImprimir)
        Me.TabPage3.Controls.Add(Me.cmdCancelarNFe)
        Me.TabPage3.Controls.Add(Me.picPDF)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.LblTAnulados)
        Me.TabPage3.Controls.Add(Me.cmdDataFim)
        Me.TabPage3.Controls.Add(Me.LblAnulados)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.LblVencidas)
        Me.TabPage3.Controls.Add(Me.cmdDataIni)
        Me.TabPage3.Controls.Add(Me.LblTotalDia)
        Me.TabPage3.Controls.Add(Me.grdDet)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(861, 375)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Geral"
        '
        'picPN
        '
        Me.picPN.Image = My.Resources.Resources.PNIcon
        Me.picPN.Location = New System.Drawing.Point(534, 325)
        Me.picPN.Name = "picPN"
        Me.picPN.Size = New System.Drawing.Size(92, 29)
        Me.picPN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPN.TabIndex = 331
        Me.picPN.TabStop = False
        Me.picPN.Visible = False
        '
        'lblSPED
        '
        Me.lblSPED.BackColor = System.Drawing.Color.Transparent
        Me.lblSPED.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPED.ForeColor = System.Drawing.Color.Gold
        Me.lblSPED.Location = New System.Drawing.Point(10, 9)
        Me.lblSPED.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSPED.Name = "lblSPED"
        Me.lblSPED.Size = New System.Drawing.Size(342, 53)
        Me.lblSPED.TabIndex = 330
        Me.lblSPED.Text = "Atualização Situação SeFaz"
        Me.lblSPED.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSPED.Visible = False
        '
        'cmdCancelExtra
        '
        Me.cmdCancelExtra.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelExtra.FlatAppearance.BorderSize = 0
        Me.cmdCancelExtra.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelExtra.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelExtra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelExtra.Image = CType(resources.GetObject("cmdCancelExtra.Image"), System.Drawing.Image)
        Me.cmdCancelExtra.Location = New System.Drawing.Point(219, 339)
        Me.cmdCancelExtra.Name = "cmdCancelExtra"
        Me.cmdCancelExtra.PN_ImageOff = My.Resources.Resources.nfe_cancel_b
        Me.cmdCancelExtra.PN_ImageOn = My.Resources.Resources.nfe_cancel_p
        Me.cmdCancelExtra.Size = New System.Drawing.Size(32, 40)
        Me.cmdCancelExtra.TabIndex = 328
        Me.cmdCancelExtra.UseVisualStyleBackColor = False
        Me.cmdCancelExtra.Visible = False
        '
        'LblCancelLocal
        '
        Me.LblCancelLocal.BackColor = System.Drawing.Color.Transparent
        Me.LblCancelLocal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCancelLocal.ForeColor = System.Drawing.Color.Gold
        Me.LblCancelLocal.Location = New System.Drawing.Point(7, 327)
        Me.LblCancelLocal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblCancelLocal.Name = "LblCancelLocal"
        Me.LblCancelLocal.Size = New System.Drawing.Size(243, 53)
        Me.LblCancelLocal.TabIndex = 329
        Me.LblCancelLocal.Text = "Cancelamento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "INTERNO"
        Me.LblCancelLocal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblCancelLocal.Visible = False
        '
        'lblChave
        '
        Me.lblChave.AutoSize = True
        Me.lblChave.BackColor = System.Drawing.Color.Transparent
        Me.lblChave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChave.ForeColor = System.Drawing.Color.White
        Me.lblChave.Location = New System.Drawing.Point(364, 85)
        Me.lblChave.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblChave.Name = "lblChave"
        Me.lblChave.Size = New System.Drawing.Size(67, 13)
        Me.lblChave.TabIndex = 326
        Me.lblChave.Text = "0000000000"
        Me.lblChave.Visible = False
        '
        'cmdAtualizaSefaz
        '
        Me.cmdAtualizaSefaz.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaSefaz.FlatAppearance.BorderSize = 0
        Me.cmdAtualizaSefaz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaSefaz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaSefaz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizaSefaz.Image = CType(resources.GetObject("cmdAtualizaSefaz.Image"), System.Drawing.Image)
        Me.cmdAtualizaSefaz.Location = New System.Drawing.Point(498, 343)
        Me.cmdAtualizaSefaz.Name = "cmdAtualizaSefaz"
        Me.cmdAtualizaSefaz.PN_ImageOff = My.Resources.Resources.NFe_B
        Me.cmdAtualizaSefaz.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.cmdAtualizaSefaz.Size = New System.Drawing.Size(30, 34)
        Me.cmdAtualizaSefaz.TabIndex = 325
        Me.cmdAtualizaSefaz.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(496, 14)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 252
        Me.Label36.Text = "Série"
        Me.Label36.Visible = False
        '
        'cboSerie
        '
        Me.cboSerie.BackColor = System.Drawing.Color.White
        Me.cboSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSerie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSerie.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSerie.ForeColor = System.Drawing.Color.Black
        Me.cboSerie.FormattingEnabled = True
        Me.cboSerie.Location = New System.Drawing.Point(499, 31)
        Me.cboSerie.Margin = New System.Windows.Forms.Padding(2)
        Me.cboSerie.Name = "cboSerie"
        Me.cboSerie.Size = New System.Drawing.Size(60, 25)
        Me.cboSerie.TabIndex = 251
        Me.cboSerie.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(364, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 15)
        Me.Label8.TabIndex = 250
        Me.Label8.Text = "Tipo de Documento"
        '
        'cboTipoNF
        '
        Me.cboTipoNF.BackColor = System.Drawing.Color.White
        Me.cboTipoNF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoNF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTipoNF.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoNF.ForeColor = System.Drawing.Color.Black
        Me.cboTipoNF.FormattingEnabled = True
        Me.cboTipoNF.Items.AddRange(New Object() {"Cupom Fiscal", "Nota Fiscal", "N.F. Serviço", "Talão Manual"})
        Me.cboTipoNF.Location = New System.Drawing.Point(367, 31)
        Me.cboTipoNF.Margin = New System.Windows.Forms.Padding(2)
        Me.cboTipoNF.Name = "cboTipoNF"
        Me.cboTipoNF.Size = New System.Drawing.Size(118, 25)
        Me.cboTipoNF.TabIndex = 249
        '
        'lblCodigoOperacao
        '
        Me.lblCodigoOperacao.AutoSize = True
        Me.lblCodigoOperacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblCodigoOperacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCodigoOperacao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoOperacao.ForeColor = System.Drawing.Color.Black
        Me.lblCodigoOperacao.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCodigoOperacao.Location = New System.Drawing.Point(73, 9)
        Me.lblCodigoOperacao.Name = "lblCodigoOperacao"
        Me.lblCodigoOperacao.Size = New System.Drawing.Size(30, 17)
        Me.lblCodigoOperacao.TabIndex = 248
        Me.lblCodigoOperacao.Text = "000"
        Me.lblCodigoOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCodigoOperacao.Visible = False
        '
        'cmdEmail
        '
        Me.cmdEmail.BackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatAppearance.BorderSize = 0
        Me.cmdEmail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEmail.Image = CType(resources.GetObject("cmdEmail.Image"), System.Drawing.Image)
        Me.cmdEmail.Location = New System.Drawing.Point(311, 344)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.PN_ImageOff = My.Resources.Resources.email_b
        Me.cmdEmail.PN_ImageOn = My.Resources.Resources.email_p
        Me.cmdEmail.Size = New System.Drawing.Size(57, 30)
        Me.cmdEmail.TabIndex = 245
        Me.cmdEmail.UseVisualStyleBackColor = False
        Me.cmdEmail.Visible = False
        '
        'cmdOperacaoFind
        '
        Me.cmdOperacaoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.BorderSize = 0
        Me.cmdOperacaoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOperacaoFind.Image = CType(resources.GetObject("cmdOperacaoFind.Image"), System.Drawing.Image)
        Me.cmdOperacaoFind.Location = New System.Drawing.Point(324, 28)
        Me.cmdOperacaoFind.Name = "cmdOperacaoFind"
        Me.cmdOperacaoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdOperacaoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdOperacaoFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdOperacaoFind.TabIndex = 247
        Me.cmdOperacaoFind.UseVisualStyleBackColor = False
        '
        'lblOperacao
        '
        Me.lblOperacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblOperacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOperacao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblOperacao.ForeColor = System.Drawing.Color.Black
        Me.lblOperacao.Location = New System.Drawing.Point(9, 30)
        Me.lblOperacao.Name = "lblOperacao"
        Me.lblOperacao.Size = New System.Drawing.Size(309, 27)
        Me.lblOperacao.TabIndex = 246
        Me.lblOperacao.Text = "--"
        Me.lblOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(6, 14)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 245
        Me.Label7.Text = "Operação"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(9, 340)
        Me.txtMotivo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMotivo.Size = New System.Drawing.Size(239, 40)
        Me.txtMotivo.TabIndex = 244
        Me.txtMotivo.Text = "Estou cancelando por motivo de erros de dados da nota fiscal."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(6, 325)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 15)
        Me.Label9.TabIndex = 243
        Me.Label9.Text = "Motivo do cancelamento"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.null
        Me.PictureBox1.Location = New System.Drawing.Point(798, 324)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(19, 33)
        Me.PictureBox1.TabIndex = 242
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picXML
        '
        Me.picXML.Image = My.Resources.Resources.arquivo_xml
        Me.picXML.Location = New System.Drawing.Point(764, 324)
        Me.picXML.Name = "picXML"
        Me.picXML.Size = New System.Drawing.Size(23, 33)
        Me.picXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXML.TabIndex = 241
        Me.picXML.TabStop = False
        Me.picXML.Visible = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(262, 73)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(24, 25)
        Me.cmdImprimir.TabIndex = 239
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.Visible = False
        '
        'cmdCancelarNFe
        '
        Me.cmdCancelarNFe.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelarNFe.FlatAppearance.BorderSize = 0
        Me.cmdCancelarNFe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelarNFe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelarNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelarNFe.Image = CType(resources.GetObject("cmdCancelarNFe.Image"), System.Drawing.Image)
        Me.cmdCancelarNFe.Location = New System.Drawing.Point(257, 339)
        Me.cmdCancelarNFe.Name = "cmdCancelarNFe"
        Me.cmdCancelarNFe.PN_ImageOff = My.Resources.Resources.nfe_cancel_b
        Me.cmdCancelarNFe.PN_ImageOn = My.Resources.Resources.nfe_cancel_p
        Me.cmdCancelarNFe.Size = New System.Drawing.Size(34, 41)
        Me.cmdCancelarNFe.TabIndex = 237
        Me.cmdCancelarNFe.UseVisualStyleBackColor = False
        '
        'picPDF
        '
        Me.picPDF.Image = My.Resources.Resources.arquivo_pdf
        Me.picPDF.Location = New System.Drawing.Point(735, 321)
        Me.picPDF.Name = "picPDF"
        Me.picPDF.Size = New System.Drawing.Size(23, 33)
        Me.picPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPDF.TabIndex = 240
        Me.picPDF.TabStop = False
        Me.picPDF.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 76)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 25)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Notas Fiscais Eletrônicas"
        '
        'LblTAnulados
        '
        Me.LblTAnulados.AutoSize = True
        Me.LblTAnulados.BackColor = System.Drawing.Color.Transparent
        Me.LblTAnulados.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTAnulados.ForeColor = System.Drawing.Color.White
        Me.LblTAnulados.Location = New System.Drawing.Point(649, 333)
        Me.LblTAnulados.Name = "LblTAnulados"
        Me.LblTAnulados.Size = New System.Drawing.Size(86, 21)
        Me.LblTAnulados.TabIndex = 220
        Me.LblTAnulados.Text = "Anulados : "
        Me.LblTAnulados.Visible = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(691, 57)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Size = New System.Drawing.Size(112, 20)
        Me.cmdDataFim.TabIndex = 235
        '
        'LblAnulados
        '
        Me.LblAnulados.BackColor = System.Drawing.Color.Transparent
        Me.LblAnulados.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblAnulados.ForeColor = System.Drawing.Color.White
        Me.LblAnulados.Location = New System.Drawing.Point(731, 333)
        Me.LblAnulados.Name = "LblAnulados"
        Me.LblAnulados.Size = New System.Drawing.Size(109, 21)
        Me.LblAnulados.TabIndex = 219
        Me.LblAnulados.Text = "R$ 9.999,99"
        Me.LblAnulados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblAnulados.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(546, 360)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 21)
        Me.Label2.TabIndex = 218
        Me.Label2.Text = "Total do dia (válidas) : "
        '
        'LblVencidas
        '
        Me.LblVencidas.AutoSize = True
        Me.LblVencidas.BackColor = System.Drawing.Color.Transparent
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVencidas.ForeColor = System.Drawing.Color.White
        Me.LblVencidas.Location = New System.Drawing.Point(688, 14)
        Me.LblVencidas.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(88, 15)
        Me.LblVencidas.TabIndex = 234
        Me.LblVencidas.Text = "Emitidas entre :"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(691, 31)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.ShowCheckBox = True
        Me.cmdDataIni.Size = New System.Drawing.Size(112, 20)
        Me.cmdDataIni.TabIndex = 233
        '
        'LblTotalDia
        '
        Me.LblTotalDia.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalDia.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalDia.ForeColor = System.Drawing.Color.White
        Me.LblTotalDia.Location = New System.Drawing.Point(691, 359)
        Me.LblTotalDia.Name = "LblTotalDia"
        Me.LblTotalDia.Size = New System.Drawing.Size(152, 21)
        Me.LblTotalDia.TabIndex = 217
        Me.LblTotalDia.Text = "R$ 9.999,99"
        Me.LblTotalDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdDet
        '
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.AllowUserToDeleteRows = False
        Me.grdDet.AllowUserToOrderColumns = True
        Me.grdDet.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdDet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDet.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Data, Me.Hora, Me.NFe, Me.RPS, Me.NFSe, Me.CupomFiscal, Me.Serie, Me.TipoES, Me.Operacao, Me.CodigoCliente, Me.Cliente, Me.TotalVenda, Me.colSite, Me.PDF, Me.XML, Me.Email, Me.Situacao, Me.SituacaoNF, Me.RetornoSefaz, Me.DocChave, Me.DocProtocolo, Me.DataRetornoSefaz, Me.RetMensagem, Me.DocCodigoNF})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdDet.DefaultCellStyle = DataGridViewCellStyle13
        Me.grdDet.EnableHeadersVisualStyles = False
        Me.grdDet.Location = New System.Drawing.Point(8, 102)
        Me.grdDet.MultiSelect = False
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.RowHeadersVisible = False
        Me.grdDet.RowTemplate.Height = 24
        Me.grdDet.Size = New System.Drawing.Size(835, 217)
        Me.grdDet.TabIndex = 216
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id_Chave"
        Me.Id.Frozen = True
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'Data
        '
        Me.Data.DataPropertyName = "DataE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Data.DefaultCellStyle = DataGridViewCellStyle14
        Me.Data.HeaderText = "Emissão"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "HoraTXT"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.Width = 80
        '
        'NFe
        '
        Me.NFe.DataPropertyName = "N_NFe"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NFe.DefaultCellStyle = DataGridViewCellStyle15
        Me.NFe.HeaderText = "NFe"
        Me.NFe.Name = "NFe"
        Me.NFe.ReadOnly = True
        Me.NFe.Width = 75
        '
        'RPS
        '
        Me.RPS.DataPropertyName = "N_RPS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RPS.DefaultCellStyle = DataGridViewCellStyle16
        Me.RPS.HeaderText = "RPS"
        Me.RPS.Name = "RPS"
        Me.RPS.ReadOnly = True
        Me.RPS.Width = 75
        '
        'NFSe
        '
        Me.NFSe.DataPropertyName = "N_NFServico"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NFSe.DefaultCellStyle = DataGridViewCellStyle17
        Me.NFSe.HeaderText = "NFSe"
        Me.NFSe.Name = "NFSe"
        Me.NFSe.ReadOnly = True
        Me.NFSe.Width = 140
        '
        'CupomFiscal
        '
        Me.CupomFiscal.DataPropertyName = "N_CupomFiscal"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CupomFiscal.DefaultCellStyle = DataGridViewCellStyle3
        Me.CupomFiscal.HeaderText = "NFCe"
        Me.CupomFiscal.Name = "CupomFiscal"
        Me.CupomFiscal.ReadOnly = True
        Me.CupomFiscal.Width = 75
        '
        'Serie
        '
        Me.Serie.DataPropertyName = "NumeroSerie"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Serie.DefaultCellStyle = DataGridViewCellStyle4
        Me.Serie.HeaderText = "Sér."
        Me.Serie.Name = "Serie"
        Me.Serie.ReadOnly = True
        Me.Serie.Width = 30
        '
        'TipoES
        '
        Me.TipoES.DataPropertyName = "tipoes"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TipoES.DefaultCellStyle = DataGridViewCellStyle5
        Me.TipoES.HeaderText = "E/S"
        Me.TipoES.Name = "TipoES"
        Me.TipoES.ReadOnly = True
        Me.TipoES.Width = 35
        '
        'Operacao
        '
        Me.Operacao.DataPropertyName = "operacao"
        Me.Operacao.HeaderText = "Operação"
        Me.Operacao.Name = "Operacao"
        Me.Operacao.ReadOnly = True
        Me.Operacao.Width = 140
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "CodCliente"
        Me.CodigoCliente.Name = "CodigoCliente"
        Me.CodigoCliente.ReadOnly = True
        Me.CodigoCliente.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "NomeCliente"
        Me.Cliente.HeaderText = "Destinatário"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Width = 200
        '
        'TotalVenda
        '
        Me.TotalVenda.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.TotalVenda.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalVenda.HeaderText = "Total Final"
        Me.TotalVenda.Name = "TotalVenda"
        Me.TotalVenda.ReadOnly = True
        '
        'colSite
        '
        Me.colSite.HeaderText = "2ª via"
        Me.colSite.Name = "colSite"
        Me.colSite.ReadOnly = True
        '
        'PDF
        '
        Me.PDF.HeaderText = "PDF"
        Me.PDF.Name = "PDF"
        Me.PDF.ReadOnly = True
        Me.PDF.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PDF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PDF.Width = 40
        '
        'XML
        '
        Me.XML.HeaderText = "XML"
        Me.XML.Name = "XML"
        Me.XML.ReadOnly = True
        Me.XML.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.XML.Width = 40
        '
        'Email
        '
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Visible = False
        '
        'SituacaoNF
        '
        Me.SituacaoNF.DataPropertyName = "SituacaoNF"
        Me.SituacaoNF.HeaderText = "SituacaoNF"
        Me.SituacaoNF.Name = "SituacaoNF"
        Me.SituacaoNF.ReadOnly = True
        Me.SituacaoNF.Visible = False
        '
        'RetornoSefaz
        '
        Me.RetornoSefaz.DataPropertyName = "CodigoRetornoSefaz"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RetornoSefaz.DefaultCellStyle = DataGridViewCellStyle18
        Me.RetornoSefaz.HeaderText = "Retorno"
        Me.RetornoSefaz.Name = "RetornoSefaz"
        Me.RetornoSefaz.ReadOnly = True
        Me.RetornoSefaz.Width = 50
        '
        'DocChave
        '
        Me.DocChave.DataPropertyName = "DocChave"
        Me.DocChave.HeaderText = "DocChave"
        Me.DocChave.Name = "DocChave"
        Me.DocChave.ReadOnly = True
        '
        'DocProtocolo
        '
        Me.DocProtocolo.DataPropertyName = "NProtocoloSEFAZ"
        Me.DocProtocolo.HeaderText = "DocProtocolo"
        Me.DocProtocolo.Name = "DocProtocolo"
        Me.DocProtocolo.ReadOnly = True
        Me.DocProtocolo.Visible = False
        '
        'DataRetornoSefaz
        '
        Me.DataRetornoSefaz.DataPropertyName = "DataRetornoSefaz"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataRetornoSefaz.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataRetornoSefaz.HeaderText = "Data Retorno"
        Me.DataRetornoSefaz.Name = "DataRetornoSefaz"
        Me.DataRetornoSefaz.ReadOnly = True
        Me.DataRetornoSefaz.Width = 150
        '
        'RetMensagem
        '
        Me.RetMensagem.DataPropertyName = "MotivoCancelamento"
        Me.RetMensagem.HeaderText = "Mensagem"
        Me.RetMensagem.Name = "RetMensagem"
        Me.RetMensagem.ReadOnly = True
        Me.RetMensagem.Width = 400
        '
        'DocCodigoNF
        '
        Me.DocCodigoNF.DataPropertyName = "CodigoNF"
        Me.DocCodigoNF.HeaderText = "DocCodigoNF"
        Me.DocCodigoNF.Name = "DocCodigoNF"
        Me.DocCodigoNF.ReadOnly = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.cmdDtSped)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.cmdImportaNFCe)
        Me.TabPage4.Controls.Add(Me.cmdImportarSPED)
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(861, 375)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "SPED"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(373, 98)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 15)
        Me.Label21.TabIndex = 271
        Me.Label21.Text = "Mês de referência"
        '
        'cmdDtSped
        '
        Me.cmdDtSped.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDtSped.Checked = False
        Me.cmdDtSped.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdDtSped.Location = New System.Drawing.Point(377, 113)
        Me.cmdDtSped.Name = "cmdDtSped"
        Me.cmdDtSped.Size = New System.Drawing.Size(107, 20)
        Me.cmdDtSped.TabIndex = 270
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(56, 145)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 25)
        Me.Label11.TabIndex = 257
        Me.Label11.Text = "Importar NFC-e"
        Me.Label11.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(286, 145)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(286, 25)
        Me.Label5.TabIndex = 255
        Me.Label5.Text = "Importar informações para SPED"
        '
        'cmdImportaNFCe
        '
        Me.cmdImportaNFCe.BackColor = System.Drawing.Color.Transparent
        Me.cmdImportaNFCe.FlatAppearance.BorderSize = 0
        Me.cmdImportaNFCe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImportaNFCe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImportaNFCe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImportaNFCe.Image = CType(resources.GetObject("cmdImportaNFCe.Image"), System.Drawing.Image)
        Me.cmdImportaNFCe.Location = New System.Drawing.Point(100, 178)
        Me.cmdImportaNFCe.Name = "cmdImportaNFCe"
        Me.cmdImportaNFCe.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdImportaNFCe.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdImportaNFCe.Size = New System.Drawing.Size(44, 45)
        Me.cmdImportaNFCe.TabIndex = 256
        Me.cmdImportaNFCe.UseVisualStyleBackColor = False
        Me.cmdImportaNFCe.Visible = False
        '
        'cmdImportarSPED
        '
        Me.cmdImportarSPED.BackColor = System.Drawing.Color.Transparent
        Me.cmdImportarSPED.FlatAppearance.BorderSize = 0
        Me.cmdImportarSPED.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImportarSPED.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImportarSPED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImportarSPED.Image = CType(resources.GetObject("cmdImportarSPED.Image"), System.Drawing.Image)
        Me.cmdImportarSPED.Location = New System.Drawing.Point(405, 178)
        Me.cmdImportarSPED.Name = "cmdImportarSPED"
        Me.cmdImportarSPED.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdImportarSPED.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdImportarSPED.Size = New System.Drawing.Size(44, 45)
        Me.cmdImportarSPED.TabIndex = 254
        Me.cmdImportarSPED.UseVisualStyleBackColor = False
        '
        'tabBaixar
        '
        Me.tabBaixar.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabBaixar.Controls.Add(Me.fraConfereNFe)
        Me.tabBaixar.Controls.Add(Me.tabTipoConsulta)
        Me.tabBaixar.Controls.Add(Me.cboTipoB)
        Me.tabBaixar.Controls.Add(Me.Label6)
        Me.tabBaixar.Controls.Add(Me.cmdBaixar)
        Me.tabBaixar.Location = New System.Drawing.Point(0, -4)
        Me.tabBaixar.Name = "tabBaixar"
        Me.tabBaixar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBaixar.Size = New System.Drawing.Size(861, 375)
        Me.tabBaixar.TabIndex = 2
        Me.tabBaixar.Text = "Baixar"
        '
        'fraConfereNFe
        '
        Me.fraConfereNFe.Controls.Add(Me.cmdNuvemPN)
        Me.fraConfereNFe.Controls.Add(Me.Label4)
        Me.fraConfereNFe.Controls.Add(Me.cmdConfereNFe)
        Me.fraConfereNFe.Location = New System.Drawing.Point(9, 290)
        Me.fraConfereNFe.Name = "fraConfereNFe"
        Me.fraConfereNFe.Size = New System.Drawing.Size(208, 60)
        Me.fraConfereNFe.TabIndex = 264
        Me.fraConfereNFe.Visible = False
        '
        'cmdNuvemPN
        '
        Me.cmdNuvemPN.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuvemPN.FlatAppearance.BorderSize = 0
        Me.cmdNuvemPN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNuvemPN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNuvemPN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuvemPN.Image = CType(resources.GetObject("cmdNuvemPN.Image"), System.Drawing.Image)
        Me.cmdNuvemPN.Location = New System.Drawing.Point(243, 30)
        Me.cmdNuvemPN.Name = "cmdNuvemPN"
        Me.cmdNuvemPN.PN_ImageOff = My.Resources.Resources.Down_b
        Me.cmdNuvemPN.PN_ImageOn = My.Resources.Resources.Down_p
        Me.cmdNuvemPN.Size = New System.Drawing.Size(16, 17)
        Me.cmdNuvemPN.TabIndex = 265
        Me.cmdNuvemPN.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(20, 32)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 19)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "Conferir NF-e / NFC-e"
        '
        'cmdConfereNFe
        '
        Me.cmdConfereNFe.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfereNFe.FlatAppearance.BorderSize = 0
        Me.cmdConfereNFe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfereNFe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfereNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfereNFe.Image = CType(resources.GetObject("cmdConfereNFe.Image"), System.Drawing.Image)
        Me.cmdConfereNFe.Location = New System.Drawing.Point(169, 25)
        Me.cmdConfereNFe.Name = "cmdConfereNFe"
        Me.cmdConfereNFe.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfereNFe.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfereNFe.Size = New System.Drawing.Size(27, 26)
        Me.cmdConfereNFe.TabIndex = 262
        Me.cmdConfereNFe.UseVisualStyleBackColor = False
        '
        'tabTipoConsulta
        '
        Me.tabTipoConsulta.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabTipoConsulta.Controls.Add(Me.TabPage1)
        Me.tabTipoConsulta.Controls.Add(Me.TabPage2)
        Me.tabTipoConsulta.Location = New System.Drawing.Point(373, 81)
        Me.tabTipoConsulta.Name = "tabTipoConsulta"
        Me.tabTipoConsulta.SelectedIndex = 0
        Me.tabTipoConsulta.Size = New System.Drawing.Size(187, 103)
        Me.tabTipoConsulta.TabIndex = 257
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtNumeroIni)
        Me.TabPage1.Controls.Add(Me.txtNumeroFim)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(187, 90)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(2, 6)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 15)
        Me.Label10.TabIndex = 253
        Me.Label10.Text = "Numeração :"
        '
        'txtNumeroIni
        '
        Me.txtNumeroIni.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroIni.Location = New System.Drawing.Point(5, 23)
        Me.txtNumeroIni.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumeroIni.Name = "txtNumeroIni"
        Me.txtNumeroIni.Size = New System.Drawing.Size(99, 27)
        Me.txtNumeroIni.TabIndex = 254
        '
        'txtNumeroFim
        '
        Me.txtNumeroFim.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroFim.Location = New System.Drawing.Point(5, 54)
        Me.txtNumeroFim.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumeroFim.Name = "txtNumeroFim"
        Me.txtNumeroFim.Size = New System.Drawing.Size(99, 27)
        Me.txtNumeroFim.TabIndex = 255
        Me.txtNumeroFim.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.LblMes)
        Me.TabPage2.Controls.Add(Me.cmdMesAno)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(187, 90)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'LblMes
        '
        Me.LblMes.AutoSize = True
        Me.LblMes.BackColor = System.Drawing.Color.Transparent
        Me.LblMes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMes.ForeColor = System.Drawing.Color.White
        Me.LblMes.Location = New System.Drawing.Point(2, 8)
        Me.LblMes.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblMes.Name = "LblMes"
        Me.LblMes.Size = New System.Drawing.Size(100, 15)
        Me.LblMes.TabIndex = 239
        Me.LblMes.Text = "Mês de referência"
        '
        'cmdMesAno
        '
        Me.cmdMesAno.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdMesAno.Checked = False
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdMesAno.Location = New System.Drawing.Point(6, 23)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(107, 20)
        Me.cmdMesAno.TabIndex = 238
        '
        'cboTipoB
        '
        Me.cboTipoB.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cboTipoB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTipoB.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoB.ForeColor = System.Drawing.Color.White
        Me.cboTipoB.FormattingEnabled = True
        Me.cboTipoB.Items.AddRange(New Object() {"por Nota Fiscal", "por Cupom Fiscal", "por NF Serviços"})
        Me.cboTipoB.Location = New System.Drawing.Point(206, 100)
        Me.cboTipoB.Margin = New System.Windows.Forms.Padding(2)
        Me.cboTipoB.Name = "cboTipoB"
        Me.cboTipoB.Size = New System.Drawing.Size(129, 25)
        Me.cboTipoB.TabIndex = 256
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(303, 187)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(257, 25)
        Me.Label6.TabIndex = 237
        Me.Label6.Text = "Baixar arquivos PDF's / XML's"
        '
        'cmdBaixar
        '
        Me.cmdBaixar.BackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatAppearance.BorderSize = 0
        Me.cmdBaixar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBaixar.Image = CType(resources.GetObject("cmdBaixar.Image"), System.Drawing.Image)
        Me.cmdBaixar.Location = New System.Drawing.Point(407, 215)
        Me.cmdBaixar.Name = "cmdBaixar"
        Me.cmdBaixar.PN_ImageOff = My.Resources.Resources.Down_b
        Me.cmdBaixar.PN_ImageOn = My.Resources.Resources.Down_p
        Me.cmdBaixar.Size = New System.Drawing.Size(41, 41)
        Me.cmdBaixar.TabIndex = 238
        Me.cmdBaixar.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.tabIC)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.cmdConfig)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(861, 375)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Contabilidade"
        '
        'tabIC
        '
        Me.tabIC.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabIC.Controls.Add(Me.TabPage6)
        Me.tabIC.Controls.Add(Me.TabPage7)
        Me.tabIC.Location = New System.Drawing.Point(132, 123)
        Me.tabIC.Name = "tabIC"
        Me.tabIC.SelectedIndex = 0
        Me.tabIC.Size = New System.Drawing.Size(583, 228)
        Me.tabIC.TabIndex = 273
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.cmdEnviar)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.chkNFeEmitidas)
        Me.TabPage6.Controls.Add(Me.chkNFCeEmitidas)
        Me.TabPage6.Controls.Add(Me.cmdDataIC)
        Me.TabPage6.Location = New System.Drawing.Point(0, -4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(583, 215)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "TabPage6"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(30, 49)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(307, 15)
        Me.Label13.TabIndex = 267
        Me.Label13.Text = "Enviar os seguintes documentos para escritório contábil :"
        '
        'cmdEnviar
        '
        Me.cmdEnviar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatAppearance.BorderSize = 0
        Me.cmdEnviar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviar.Image = CType(resources.GetObject("cmdEnviar.Image"), System.Drawing.Image)
        Me.cmdEnviar.Location = New System.Drawing.Point(481, 107)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdEnviar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdEnviar.Size = New System.Drawing.Size(40, 37)
        Me.cmdEnviar.TabIndex = 266
        Me.cmdEnviar.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(442, 49)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 15)
        Me.Label12.TabIndex = 269
        Me.Label12.Text = "Mês de referência"
        '
        'chkNFeEmitidas
        '
        Me.chkNFeEmitidas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNFeEmitidas.AutoSize = True
        Me.chkNFeEmitidas.Checked = True
        Me.chkNFeEmitidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFeEmitidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFeEmitidas.ForeColor = System.Drawing.Color.White
        Me.chkNFeEmitidas.Location = New System.Drawing.Point(52, 79)
        Me.chkNFeEmitidas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkNFeEmitidas.Name = "chkNFeEmitidas"
        Me.chkNFeEmitidas.Size = New System.Drawing.Size(135, 19)
        Me.chkNFeEmitidas.TabIndex = 270
        Me.chkNFeEmitidas.Text = "NF-e emitidas (XML)"
        Me.chkNFeEmitidas.UseVisualStyleBackColor = True
        '
        'chkNFCeEmitidas
        '
        Me.chkNFCeEmitidas.AutoSize = True
        Me.chkNFCeEmitidas.Checked = True
        Me.chkNFCeEmitidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFCeEmitidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFCeEmitidas.ForeColor = System.Drawing.Color.White
        Me.chkNFCeEmitidas.Location = New System.Drawing.Point(52, 103)
        Me.chkNFCeEmitidas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkNFCeEmitidas.Name = "chkNFCeEmitidas"
        Me.chkNFCeEmitidas.Size = New System.Drawing.Size(143, 19)
        Me.chkNFCeEmitidas.TabIndex = 271
        Me.chkNFCeEmitidas.Text = "NFC-e emitidas (XML)"
        Me.chkNFCeEmitidas.UseVisualStyleBackColor = True
        '
        'cmdDataIC
        '
        Me.cmdDataIC.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIC.Checked = False
        Me.cmdDataIC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdDataIC.Location = New System.Drawing.Point(446, 64)
        Me.cmdDataIC.Name = "cmdDataIC"
        Me.cmdDataIC.Size = New System.Drawing.Size(107, 20)
        Me.cmdDataIC.TabIndex = 268
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.cmdGravar)
        Me.TabPage7.Controls.Add(Me.txtEmailEC)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Controls.Add(Me.LblCaminhoNFe)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.cmdFindFolder)
        Me.TabPage7.Location = New System.Drawing.Point(0, -4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(583, 215)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "TabPage7"
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = CType(resources.GetObject("cmdGravar.Image"), System.Drawing.Image)
        Me.cmdGravar.Location = New System.Drawing.Point(338, 154)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(36, 36)
        Me.cmdGravar.TabIndex = 204
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'txtEmailEC
        '
        Me.txtEmailEC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailEC.Location = New System.Drawing.Point(8, 163)
        Me.txtEmailEC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmailEC.Name = "txtEmailEC"
        Me.txtEmailEC.Size = New System.Drawing.Size(309, 27)
        Me.txtEmailEC.TabIndex = 203
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(9, 148)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(201, 15)
        Me.Label14.TabIndex = 202
        Me.Label14.Text = "E-mail do escritório de contabilidade"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(51, 90)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(386, 30)
        Me.Label32.TabIndex = 168
        Me.Label32.Text = "* Dica : se você está trabalhando em rede, escolha uma pasta que esteja " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "compart" &
    "ilhada com todos os terminais."
        '
        'LblCaminhoNFe
        '
        Me.LblCaminhoNFe.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblCaminhoNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblCaminhoNFe.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblCaminhoNFe.ForeColor = System.Drawing.Color.Black
        Me.LblCaminhoNFe.Location = New System.Drawing.Point(4, 55)
        Me.LblCaminhoNFe.Name = "LblCaminhoNFe"
        Me.LblCaminhoNFe.Size = New System.Drawing.Size(443, 27)
        Me.LblCaminhoNFe.TabIndex = 166
        Me.LblCaminhoNFe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(5, 34)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(306, 15)
        Me.Label33.TabIndex = 165
        Me.Label33.Text = "Caminho para guardar cópias das NF-e / NFC-e emitidas"
        '
        'cmdFindFolder
        '
        Me.cmdFindFolder.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.BorderSize = 0
        Me.cmdFindFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindFolder.Image = CType(resources.GetObject("cmdFindFolder.Image"), System.Drawing.Image)
        Me.cmdFindFolder.Location = New System.Drawing.Point(453, 55)
        Me.cmdFindFolder.Name = "cmdFindFolder"
        Me.cmdFindFolder.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindFolder.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindFolder.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindFolder.TabIndex = 167
        Me.cmdFindFolder.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(127, 92)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(230, 25)
        Me.Label24.TabIndex = 265
        Me.Label24.Text = "Integração Contablilidade"
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.BorderSize = 0
        Me.cmdConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Image = CType(resources.GetObject("cmdConfig.Image"), System.Drawing.Image)
        Me.cmdConfig.Location = New System.Drawing.Point(366, 88)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.PN_ImageOff = My.Resources.Resources.Config_b
        Me.cmdConfig.PN_ImageOn = My.Resources.Resources.Config_p
        Me.cmdConfig.Size = New System.Drawing.Size(31, 29)
        Me.cmdConfig.TabIndex = 272
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.Label20)
        Me.TabPage8.Controls.Add(Me.txtSerie)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.txtChaveNFe)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.txtNFe)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.cmdManifestoNFe)
        Me.TabPage8.Location = New System.Drawing.Point(0, -4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(861, 375)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Manifesto"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(267, 292)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(143, 17)
        Me.Label20.TabIndex = 274
        Me.Label20.Text = "Confirmar recebimento"
        '
        'txtSerie
        '
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.Location = New System.Drawing.Point(298, 165)
        Me.txtSerie.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(45, 27)
        Me.txtSerie.TabIndex = 272
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(299, 150)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 15)
        Me.Label18.TabIndex = 271
        Me.Label18.Text = "Série"
        '
        'txtChaveNFe
        '
        Me.txtChaveNFe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChaveNFe.Location = New System.Drawing.Point(209, 218)
        Me.txtChaveNFe.Margin = New System.Windows.Forms.Padding(2)
        Me.txtChaveNFe.Name = "txtChaveNFe"
        Me.txtChaveNFe.Size = New System.Drawing.Size(309, 27)
        Me.txtChaveNFe.TabIndex = 270
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(210, 203)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 15)
        Me.Label17.TabIndex = 269
        Me.Label17.Text = "Chave da NF-e recebida"
        '
        'txtNFe
        '
        Me.txtNFe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFe.Location = New System.Drawing.Point(209, 165)
        Me.txtNFe.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNFe.Name = "txtNFe"
        Me.txtNFe.Size = New System.Drawing.Size(85, 27)
        Me.txtNFe.TabIndex = 268
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(210, 150)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 15)
        Me.Label16.TabIndex = 267
        Me.Label16.Text = "Número NF-e"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(204, 90)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(244, 25)
        Me.Label15.TabIndex = 266
        Me.Label15.Text = "Manifestos de Recebimento"
        '
        'cmdManifestoNFe
        '
        Me.cmdManifestoNFe.BackColor = System.Drawing.Color.Transparent
        Me.cmdManifestoNFe.FlatAppearance.BorderSize = 0
        Me.cmdManifestoNFe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdManifestoNFe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdManifestoNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdManifestoNFe.Image = CType(resources.GetObject("cmdManifestoNFe.Image"), System.Drawing.Image)
        Me.cmdManifestoNFe.Location = New System.Drawing.Point(426, 264)
        Me.cmdManifestoNFe.Name = "cmdManifestoNFe"
        Me.cmdManifestoNFe.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdManifestoNFe.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdManifestoNFe.Size = New System.Drawing.Size(44, 45)
        Me.cmdManifestoNFe.TabIndex = 273
        Me.cmdManifestoNFe.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.cmdNFCeExcel)
        Me.TabPage9.Controls.Add(Me.LblProximos)
        Me.TabPage9.Controls.Add(Me.Label27)
        Me.TabPage9.Controls.Add(Me.Label26)
        Me.TabPage9.Controls.Add(Me.cboFracao)
        Me.TabPage9.Controls.Add(Me.cmdDataZFim)
        Me.TabPage9.Controls.Add(Me.Label25)
        Me.TabPage9.Controls.Add(Me.chkZNFe)
        Me.TabPage9.Controls.Add(Me.chkZNFCe)
        Me.TabPage9.Controls.Add(Me.Label22)
        Me.TabPage9.Controls.Add(Me.cmdDataZ)
        Me.TabPage9.Controls.Add(Me.cmdPararZ)
        Me.TabPage9.Controls.Add(Me.cmdZ)
        Me.TabPage9.Controls.Add(Me.cmdImprimirZ)
        Me.TabPage9.Location = New System.Drawing.Point(0, -4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(861, 375)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "REd. Z"
        '
        'cmdNFCeExcel
        '
        Me.cmdNFCeExcel.BackColor = System.Drawing.Color.Transparent
        Me.cmdNFCeExcel.FlatAppearance.BorderSize = 0
        Me.cmdNFCeExcel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCeExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNFCeExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFCeExcel.Image = CType(resources.GetObject("cmdNFCeExcel.Image"), System.Drawing.Image)
        Me.cmdNFCeExcel.Location = New System.Drawing.Point(29, 38)
        Me.cmdNFCeExcel.Name = "cmdNFCeExcel"
        Me.cmdNFCeExcel.PN_ImageOff = My.Resources.Resources.arquivo_txt_b
        Me.cmdNFCeExcel.PN_ImageOn = My.Resources.Resources.arquivo_txt_p
        Me.cmdNFCeExcel.Size = New System.Drawing.Size(21, 26)
        Me.cmdNFCeExcel.TabIndex = 326
        Me.cmdNFCeExcel.UseVisualStyleBackColor = False
        '
        'LblProximos
        '
        Me.LblProximos.AutoSize = True
        Me.LblProximos.BackColor = System.Drawing.Color.Transparent
        Me.LblProximos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblProximos.ForeColor = System.Drawing.Color.White
        Me.LblProximos.Location = New System.Drawing.Point(446, 19)
        Me.LblProximos.Name = "LblProximos"
        Me.LblProximos.Size = New System.Drawing.Size(28, 21)
        Me.LblProximos.TabIndex = 322
        Me.LblProximos.Text = "25"
        Me.LblProximos.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(321, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(133, 21)
        Me.Label27.TabIndex = 325
        Me.Label27.Text = "Enviar próximos : "
        Me.Label27.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(752, 143)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 15)
        Me.Label26.TabIndex = 278
        Me.Label26.Text = "Frações"
        '
        'cboFracao
        '
        Me.cboFracao.BackColor = System.Drawing.Color.White
        Me.cboFracao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFracao.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFracao.ForeColor = System.Drawing.Color.Black
        Me.cboFracao.FormattingEnabled = True
        Me.cboFracao.Items.AddRange(New Object() {"5 min.", "15 min.", "30 min.", "60 min."})
        Me.cboFracao.Location = New System.Drawing.Point(755, 160)
        Me.cboFracao.Margin = New System.Windows.Forms.Padding(2)
        Me.cboFracao.Name = "cboFracao"
        Me.cboFracao.Size = New System.Drawing.Size(66, 25)
        Me.cboFracao.TabIndex = 277
        '
        'cmdDataZFim
        '
        Me.cmdDataZFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataZFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataZFim.Location = New System.Drawing.Point(602, 209)
        Me.cmdDataZFim.Name = "cmdDataZFim"
        Me.cmdDataZFim.ShowCheckBox = True
        Me.cmdDataZFim.Size = New System.Drawing.Size(112, 20)
        Me.cmdDataZFim.TabIndex = 276
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(496, 214)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 15)
        Me.Label25.TabIndex = 275
        Me.Label25.Text = "Continuar até dia"
        '
        'chkZNFe
        '
        Me.chkZNFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkZNFe.AutoSize = True
        Me.chkZNFe.Checked = True
        Me.chkZNFe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZNFe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkZNFe.ForeColor = System.Drawing.Color.White
        Me.chkZNFe.Location = New System.Drawing.Point(602, 139)
        Me.chkZNFe.Margin = New System.Windows.Forms.Padding(2)
        Me.chkZNFe.Name = "chkZNFe"
        Me.chkZNFe.Size = New System.Drawing.Size(135, 19)
        Me.chkZNFe.TabIndex = 272
        Me.chkZNFe.Text = "NF-e emitidas (XML)"
        Me.chkZNFe.UseVisualStyleBackColor = True
        '
        'chkZNFCe
        '
        Me.chkZNFCe.AutoSize = True
        Me.chkZNFCe.Checked = True
        Me.chkZNFCe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZNFCe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkZNFCe.ForeColor = System.Drawing.Color.White
        Me.chkZNFCe.Location = New System.Drawing.Point(602, 163)
        Me.chkZNFCe.Margin = New System.Windows.Forms.Padding(2)
        Me.chkZNFCe.Name = "chkZNFCe"
        Me.chkZNFCe.Size = New System.Drawing.Size(143, 19)
        Me.chkZNFCe.TabIndex = 273
        Me.chkZNFCe.Text = "NFC-e emitidas (XML)"
        Me.chkZNFCe.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(598, 94)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 15)
        Me.Label22.TabIndex = 241
        Me.Label22.Text = """Redução Z"""
        '
        'cmdDataZ
        '
        Me.cmdDataZ.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataZ.Checked = False
        Me.cmdDataZ.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdDataZ.Location = New System.Drawing.Point(602, 109)
        Me.cmdDataZ.Name = "cmdDataZ"
        Me.cmdDataZ.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataZ.TabIndex = 240
        '
        'cmdPararZ
        '
        Me.cmdPararZ.BackColor = System.Drawing.Color.Transparent
        Me.cmdPararZ.FlatAppearance.BorderSize = 0
        Me.cmdPararZ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPararZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPararZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPararZ.Image = CType(resources.GetObject("cmdPararZ.Image"), System.Drawing.Image)
        Me.cmdPararZ.Location = New System.Drawing.Point(683, 268)
        Me.cmdPararZ.Name = "cmdPararZ"
        Me.cmdPararZ.PN_ImageOff = My.Resources.Resources.anular_b
        Me.cmdPararZ.PN_ImageOn = My.Resources.Resources.anular_v
        Me.cmdPararZ.Size = New System.Drawing.Size(31, 29)
        Me.cmdPararZ.TabIndex = 279
        Me.cmdPararZ.UseVisualStyleBackColor = False
        Me.cmdPararZ.Visible = False
        '
        'cmdZ
        '
        Me.cmdZ.BackColor = System.Drawing.Color.Transparent
        Me.cmdZ.FlatAppearance.BorderSize = 0
        Me.cmdZ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZ.Image = CType(resources.GetObject("cmdZ.Image"), System.Drawing.Image)
        Me.cmdZ.Location = New System.Drawing.Point(627, 257)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdZ.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdZ.Size = New System.Drawing.Size(44, 45)
        Me.cmdZ.TabIndex = 257
        Me.cmdZ.UseVisualStyleBackColor = False
        '
        'cmdImprimirZ
        '
        Me.cmdImprimirZ.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirZ.FlatAppearance.BorderSize = 0
        Me.cmdImprimirZ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirZ.Image = CType(resources.GetObject("cmdImprimirZ.Image"), System.Drawing.Image)
        Me.cmdImprimirZ.Location = New System.Drawing.Point(706, 38)
        Me.cmdImprimirZ.Name = "cmdImprimirZ"
        Me.cmdImprimirZ.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirZ.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirZ.Size = New System.Drawing.Size(39, 39)
        Me.cmdImprimirZ.TabIndex = 249
        Me.cmdImprimirZ.UseVisualStyleBackColor = False
        Me.cmdImprimirZ.Visible = False
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.grdCFOPDet)
        Me.TabPage10.Controls.Add(Me.Label23)
        Me.TabPage10.Controls.Add(Me.grdCFOP)
        Me.TabPage10.Location = New System.Drawing.Point(0, -4)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(861, 375)
        Me.TabPage10.TabIndex = 6
        Me.TabPage10.Text = "CFOP"
        '
        'grdCFOPDet
        '
        Me.grdCFOPDet.AllowUserToAddRows = False
        Me.grdCFOPDet.AllowUserToDeleteRows = False
        Me.grdCFOPDet.AllowUserToOrderColumns = True
        Me.grdCFOPDet.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdCFOPDet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.grdCFOPDet.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdCFOPDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCFOPDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.grdCFOPDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCFOPDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DtEmissao, Me.NotaFiscal, Me.CFOPCliente, Me.DataGridViewTextBoxColumn5, Me.ValorContabil, Me.CFOPValorICMS})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCFOPDet.DefaultCellStyle = DataGridViewCellStyle27
        Me.grdCFOPDet.EnableHeadersVisualStyles = False
        Me.grdCFOPDet.Location = New System.Drawing.Point(19, 206)
        Me.grdCFOPDet.MultiSelect = False
        Me.grdCFOPDet.Name = "grdCFOPDet"
        Me.grdCFOPDet.ReadOnly = True
        Me.grdCFOPDet.RowHeadersVisible = False
        Me.grdCFOPDet.RowTemplate.Height = 24
        Me.grdCFOPDet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdCFOPDet.Size = New System.Drawing.Size(753, 133)
        Me.grdCFOPDet.TabIndex = 241
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DtEmissao
        '
        Me.DtEmissao.Frozen = True
        Me.DtEmissao.HeaderText = "Emissão"
        Me.DtEmissao.Name = "DtEmissao"
        Me.DtEmissao.ReadOnly = True
        '
        'NotaFiscal
        '
        Me.NotaFiscal.Frozen = True
        Me.NotaFiscal.HeaderText = "N. Fiscal"
        Me.NotaFiscal.Name = "NotaFiscal"
        Me.NotaFiscal.ReadOnly = True
        '
        'CFOPCliente
        '
        Me.CFOPCliente.Frozen = True
        Me.CFOPCliente.HeaderText = "Cliente"
        Me.CFOPCliente.Name = "CFOPCliente"
        Me.CFOPCliente.ReadOnly = True
        Me.CFOPCliente.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn5.Frozen = True
        Me.DataGridViewTextBoxColumn5.HeaderText = "CFOP"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'ValorContabil
        '
        Me.ValorContabil.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "C2"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.ValorContabil.DefaultCellStyle = DataGridViewCellStyle29
        Me.ValorContabil.Frozen = True
        Me.ValorContabil.HeaderText = "Total Final"
        Me.ValorContabil.Name = "ValorContabil"
        Me.ValorContabil.ReadOnly = True
        Me.ValorContabil.Width = 150
        '
        'CFOPValorICMS
        '
        Me.CFOPValorICMS.Frozen = True
        Me.CFOPValorICMS.HeaderText = "R$ ICMS"
        Me.CFOPValorICMS.Name = "CFOPValorICMS"
        Me.CFOPValorICMS.ReadOnly = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(14, 23)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(163, 25)
        Me.Label23.TabIndex = 240
        Me.Label23.Text = "Resumo por CFOP"
        '
        'grdCFOP
        '
        Me.grdCFOP.AllowUserToAddRows = False
        Me.grdCFOP.AllowUserToDeleteRows = False
        Me.grdCFOP.AllowUserToOrderColumns = True
        Me.grdCFOP.AllowUserToResizeRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdCFOP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.grdCFOP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdCFOP.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCFOP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.grdCFOP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCFOP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.TipoDoc, Me.CST, Me.CFOP, Me.PICMS, Me.TotalCFOP, Me.BaseICMS, Me.ValorICMS})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCFOP.DefaultCellStyle = DataGridViewCellStyle32
        Me.grdCFOP.EnableHeadersVisualStyles = False
        Me.grdCFOP.Location = New System.Drawing.Point(18, 49)
        Me.grdCFOP.MultiSelect = False
        Me.grdCFOP.Name = "grdCFOP"
        Me.grdCFOP.ReadOnly = True
        Me.grdCFOP.RowHeadersVisible = False
        Me.grdCFOP.RowTemplate.Height = 24
        Me.grdCFOP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdCFOP.Size = New System.Drawing.Size(754, 133)
        Me.grdCFOP.TabIndex = 239
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "N_NFe"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TipoDoc.DefaultCellStyle = DataGridViewCellStyle33
        Me.TipoDoc.Frozen = True
        Me.TipoDoc.HeaderText = "Tipo Doc."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Width = 75
        '
        'CST
        '
        Me.CST.Frozen = True
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.ReadOnly = True
        '
        'CFOP
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CFOP.DefaultCellStyle = DataGridViewCellStyle34
        Me.CFOP.Frozen = True
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        Me.CFOP.ReadOnly = True
        Me.CFOP.Width = 70
        '
        'PICMS
        '
        Me.PICMS.Frozen = True
        Me.PICMS.HeaderText = "% ICMS"
        Me.PICMS.Name = "PICMS"
        Me.PICMS.ReadOnly = True
        '
        'TotalCFOP
        '
        Me.TotalCFOP.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "C2"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.TotalCFOP.DefaultCellStyle = DataGridViewCellStyle35
        Me.TotalCFOP.Frozen = True
        Me.TotalCFOP.HeaderText = "Total Final"
        Me.TotalCFOP.Name = "TotalCFOP"
        Me.TotalCFOP.ReadOnly = True
        Me.TotalCFOP.Width = 150
        '
        'BaseICMS
        '
        Me.BaseICMS.Frozen = True
        Me.BaseICMS.HeaderText = "Base Cálc."
        Me.BaseICMS.Name = "BaseICMS"
        Me.BaseICMS.ReadOnly = True
        '
        'ValorICMS
        '
        Me.ValorICMS.Frozen = True
        Me.ValorICMS.HeaderText = "R$ ICMS"
        Me.ValorICMS.Name = "ValorICMS"
        Me.ValorICMS.ReadOnly = True
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.chkContAutorizadas)
        Me.TabPage11.Controls.Add(Me.cmdContDataFIM)
        Me.TabPage11.Controls.Add(Me.Label31)
        Me.TabPage11.Controls.Add(Me.cmdContDataINI)
        Me.TabPage11.Controls.Add(Me.chkTodas)
        Me.TabPage11.Controls.Add(Me.Label30)
        Me.TabPage11.Controls.Add(Me.Label29)
        Me.TabPage11.Controls.Add(Me.LblLoteStatus)
        Me.TabPage11.Controls.Add(Me.grdContig)
        Me.TabPage11.Controls.Add(Me.cmdAtualizaGeral)
        Me.TabPage11.Controls.Add(Me.cmdNotasLote50)
        Me.TabPage11.Location = New System.Drawing.Point(0, -4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(861, 375)
        Me.TabPage11.TabIndex = 7
        Me.TabPage11.Text = "Contigencias"
        '
        'chkContAutorizadas
        '
        Me.chkContAutorizadas.AutoSize = True
        Me.chkContAutorizadas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContAutorizadas.ForeColor = System.Drawing.Color.White
        Me.chkContAutorizadas.Location = New System.Drawing.Point(187, 67)
        Me.chkContAutorizadas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkContAutorizadas.Name = "chkContAutorizadas"
        Me.chkContAutorizadas.Size = New System.Drawing.Size(123, 19)
        Me.chkContAutorizadas.TabIndex = 333
        Me.chkContAutorizadas.Text = "Incluir autorizados"
        Me.chkContAutorizadas.UseVisualStyleBackColor = True
        Me.chkContAutorizadas.Visible = False
        '
        'cmdContDataFIM
        '
        Me.cmdContDataFIM.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdContDataFIM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdContDataFIM.Location = New System.Drawing.Point(458, 81)
        Me.cmdContDataFIM.Name = "cmdContDataFIM"
        Me.cmdContDataFIM.ShowCheckBox = True
        Me.cmdContDataFIM.Size = New System.Drawing.Size(112, 20)
        Me.cmdContDataFIM.TabIndex = 332
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(455, 38)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 15)
        Me.Label31.TabIndex = 331
        Me.Label31.Text = "Emitidas entre :"
        '
        'cmdContDataINI
        '
        Me.cmdContDataINI.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdContDataINI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdContDataINI.Location = New System.Drawing.Point(458, 55)
        Me.cmdContDataINI.Name = "cmdContDataINI"
        Me.cmdContDataINI.ShowCheckBox = True
        Me.cmdContDataINI.Size = New System.Drawing.Size(112, 20)
        Me.cmdContDataINI.TabIndex = 330
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(12, 94)
        Me.chkTodas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(218, 19)
        Me.chkTodas.TabIndex = 329
        Me.chkTodas.Text = "Selecionar para transmissão em lote "
        Me.chkTodas.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(699, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 21)
        Me.Label30.TabIndex = 328
        Me.Label30.Text = "Transmitir"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(7, 27)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(152, 32)
        Me.Label29.TabIndex = 327
        Me.Label29.Text = "Contigências"
        '
        'LblLoteStatus
        '
        Me.LblLoteStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblLoteStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblLoteStatus.ForeColor = System.Drawing.Color.White
        Me.LblLoteStatus.Location = New System.Drawing.Point(256, 92)
        Me.LblLoteStatus.Name = "LblLoteStatus"
        Me.LblLoteStatus.Size = New System.Drawing.Size(124, 19)
        Me.LblLoteStatus.TabIndex = 326
        Me.LblLoteStatus.Text = "Processando ..."
        Me.LblLoteStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblLoteStatus.Visible = False
        '
        'grdContig
        '
        Me.grdContig.AllowUserToAddRows = False
        Me.grdContig.AllowUserToDeleteRows = False
        Me.grdContig.AllowUserToOrderColumns = True
        Me.grdContig.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdContig.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.grdContig.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdContig.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContig.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.grdContig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdContig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LoteId, Me.Seleciona, Me.ContSituacao, Me.DataVenda, Me.N_CupomFiscal, Me.NumeroSerie, Me.Valor, Me.DataGridViewTextBoxColumn7, Me.Retorno, Me.CtMensagem})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContig.DefaultCellStyle = DataGridViewCellStyle38
        Me.grdContig.EnableHeadersVisualStyles = False
        Me.grdContig.Location = New System.Drawing.Point(9, 118)
        Me.grdContig.MultiSelect = False
        Me.grdContig.Name = "grdContig"
        Me.grdContig.RowHeadersVisible = False
        Me.grdContig.RowTemplate.Height = 24
        Me.grdContig.Size = New System.Drawing.Size(831, 229)
        Me.grdContig.TabIndex = 280
        '
        'LoteId
        '
        Me.LoteId.DataPropertyName = "Id_Chave"
        Me.LoteId.HeaderText = "Id"
        Me.LoteId.Name = "LoteId"
        Me.LoteId.ReadOnly = True
        Me.LoteId.Visible = False
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = "Sel."
        Me.Seleciona.Name = "Seleciona"
        Me.Seleciona.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Seleciona.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Seleciona.Width = 28
        '
        'ContSituacao
        '
        Me.ContSituacao.DataPropertyName = "SituacaoNF"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ContSituacao.DefaultCellStyle = DataGridViewCellStyle39
        Me.ContSituacao.HeaderText = "Situação"
        Me.ContSituacao.Name = "ContSituacao"
        Me.ContSituacao.ReadOnly = True
        Me.ContSituacao.Width = 75
        '
        'DataVenda
        '
        Me.DataVenda.DataPropertyName = "Data"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataVenda.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataVenda.HeaderText = "Data"
        Me.DataVenda.Name = "DataVenda"
        '
        'N_CupomFiscal
        '
        Me.N_CupomFiscal.DataPropertyName = "N_CupomFiscal"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.N_CupomFiscal.DefaultCellStyle = DataGridViewCellStyle41
        Me.N_CupomFiscal.HeaderText = "NFC-e"
        Me.N_CupomFiscal.Name = "N_CupomFiscal"
        Me.N_CupomFiscal.ReadOnly = True
        Me.N_CupomFiscal.Width = 60
        '
        'NumeroSerie
        '
        Me.NumeroSerie.DataPropertyName = "NumeroSerie"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NumeroSerie.DefaultCellStyle = DataGridViewCellStyle42
        Me.NumeroSerie.HeaderText = "Sér."
        Me.NumeroSerie.Name = "NumeroSerie"
        Me.NumeroSerie.ReadOnly = True
        Me.NumeroSerie.Width = 30
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "C2"
        DataGridViewCellStyle43.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle43
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "NomeCliente"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 225
        '
        'Retorno
        '
        Me.Retorno.DataPropertyName = "CodigoRetornoSefaz"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Retorno.DefaultCellStyle = DataGridViewCellStyle44
        Me.Retorno.HeaderText = "Retorno"
        Me.Retorno.Name = "Retorno"
        Me.Retorno.ReadOnly = True
        Me.Retorno.Width = 50
        '
        'CtMensagem
        '
        Me.CtMensagem.DataPropertyName = "MotivoCancelamento2"
        Me.CtMensagem.HeaderText = "Mensagem"
        Me.CtMensagem.Name = "CtMensagem"
        Me.CtMensagem.Width = 500
        '
        'cmdAtualizaGeral
        '
        Me.cmdAtualizaGeral.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatAppearance.BorderSize = 0
        Me.cmdAtualizaGeral.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizaGeral.Image = CType(resources.GetObject("cmdAtualizaGeral.Image"), System.Drawing.Image)
        Me.cmdAtualizaGeral.Location = New System.Drawing.Point(598, 67)
        Me.cmdAtualizaGeral.Name = "cmdAtualizaGeral"
        Me.cmdAtualizaGeral.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.cmdAtualizaGeral.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.cmdAtualizaGeral.Size = New System.Drawing.Size(32, 34)
        Me.cmdAtualizaGeral.TabIndex = 324
        Me.cmdAtualizaGeral.UseVisualStyleBackColor = False
        '
        'cmdNotasLote50
        '
        Me.cmdNotasLote50.BackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.Enabled = False
        Me.cmdNotasLote50.FlatAppearance.BorderSize = 0
        Me.cmdNotasLote50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasLote50.Image = CType(resources.GetObject("cmdNotasLote50.Image"), System.Drawing.Image)
        Me.cmdNotasLote50.Location = New System.Drawing.Point(786, 64)
        Me.cmdNotasLote50.Name = "cmdNotasLote50"
        Me.cmdNotasLote50.PN_ImageOff = My.Resources.Resources.Notas_b
        Me.cmdNotasLote50.PN_ImageOn = My.Resources.Resources.Notas_p
        Me.cmdNotasLote50.Size = New System.Drawing.Size(31, 37)
        Me.cmdNotasLote50.TabIndex = 321
        Me.cmdNotasLote50.UseVisualStyleBackColor = False
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage12.Controls.Add(Me.lblGrupoFiscal)
        Me.TabPage12.Controls.Add(Me.Label3)
        Me.TabPage12.Controls.Add(Me.txtGrupoFiscal)
        Me.TabPage12.Controls.Add(Me.optTipoC)
        Me.TabPage12.Controls.Add(Me.optTipoV)
        Me.TabPage12.Controls.Add(Me.chkPC)
        Me.TabPage12.Controls.Add(Me.grdProd2)
        Me.TabPage12.Controls.Add(Me.Label35)
        Me.TabPage12.Controls.Add(Me.cmdDataPC)
        Me.TabPage12.Controls.Add(Me.Label34)
        Me.TabPage12.Controls.Add(Me.cmdFindGF)
        Me.TabPage12.Controls.Add(Me.cmdProcessaPC)
        Me.TabPage12.Location = New System.Drawing.Point(0, -4)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(861, 375)
        Me.TabPage12.TabIndex = 8
        Me.TabPage12.Text = "PIS / Cofins"
        '
        'lblGrupoFiscal
        '
        Me.lblGrupoFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupoFiscal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblGrupoFiscal.ForeColor = System.Drawing.Color.Black
        Me.lblGrupoFiscal.Location = New System.Drawing.Point(69, 63)
        Me.lblGrupoFiscal.Name = "lblGrupoFiscal"
        Me.lblGrupoFiscal.Size = New System.Drawing.Size(271, 27)
        Me.lblGrupoFiscal.TabIndex = 332
        Me.lblGrupoFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 46)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 331
        Me.Label3.Text = "Grupo Fiscal"
        '
        'txtGrupoFiscal
        '
        Me.txtGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupoFiscal.Location = New System.Drawing.Point(14, 64)
        Me.txtGrupoFiscal.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrupoFiscal.Name = "txtGrupoFiscal"
        Me.txtGrupoFiscal.Size = New System.Drawing.Size(55, 27)
        Me.txtGrupoFiscal.TabIndex = 330
        '
        'optTipoC
        '
        Me.optTipoC.AutoSize = True
        Me.optTipoC.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.optTipoC.ForeColor = System.Drawing.Color.White
        Me.optTipoC.Location = New System.Drawing.Point(520, 33)
        Me.optTipoC.Name = "optTipoC"
        Me.optTipoC.Size = New System.Drawing.Size(91, 25)
        Me.optTipoC.TabIndex = 329
        Me.optTipoC.Text = "Compras"
        Me.optTipoC.UseVisualStyleBackColor = True
        '
        'optTipoV
        '
        Me.optTipoV.AutoSize = True
        Me.optTipoV.Checked = True
        Me.optTipoV.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.optTipoV.ForeColor = System.Drawing.Color.White
        Me.optTipoV.Location = New System.Drawing.Point(520, 61)
        Me.optTipoV.Name = "optTipoV"
        Me.optTipoV.Size = New System.Drawing.Size(78, 25)
        Me.optTipoV.TabIndex = 328
        Me.optTipoV.TabStop = True
        Me.optTipoV.Text = "Vendas"
        Me.optTipoV.UseVisualStyleBackColor = True
        '
        'chkPC
        '
        Me.chkPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPC.AutoSize = True
        Me.chkPC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPC.ForeColor = System.Drawing.Color.White
        Me.chkPC.Location = New System.Drawing.Point(15, 356)
        Me.chkPC.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPC.Name = "chkPC"
        Me.chkPC.Size = New System.Drawing.Size(223, 19)
        Me.chkPC.TabIndex = 327
        Me.chkPC.Text = "Sem classificação de CST - PIS/Cofins"
        Me.chkPC.UseVisualStyleBackColor = True
        '
        'grdProd2
        '
        Me.grdProd2.AllowUserToOrderColumns = True
        Me.grdProd2.AllowUserToResizeRows = False
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdProd2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle45
        Me.grdProd2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdProd2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProd2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.grdProd2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProd2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.CodigoProduto2, Me.CodigoBarras2, Me.Descricao2, Me.Estoque, Me.Quantidade2, Me.Subtotal2, Me.IsentoPC, Me.CSTPC, Me.PCDescricao})
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProd2.DefaultCellStyle = DataGridViewCellStyle47
        Me.grdProd2.EnableHeadersVisualStyles = False
        Me.grdProd2.Location = New System.Drawing.Point(14, 102)
        Me.grdProd2.MultiSelect = False
        Me.grdProd2.Name = "grdProd2"
        Me.grdProd2.ReadOnly = True
        Me.grdProd2.RowHeadersVisible = False
        Me.grdProd2.RowTemplate.Height = 24
        Me.grdProd2.Size = New System.Drawing.Size(831, 241)
        Me.grdProd2.TabIndex = 326
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'CodigoProduto2
        '
        Me.CodigoProduto2.DataPropertyName = "CodigoProduto"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodigoProduto2.DefaultCellStyle = DataGridViewCellStyle48
        Me.CodigoProduto2.HeaderText = "Cód. Prod."
        Me.CodigoProduto2.Name = "CodigoProduto2"
        Me.CodigoProduto2.ReadOnly = True
        Me.CodigoProduto2.Width = 75
        '
        'CodigoBarras2
        '
        Me.CodigoBarras2.DataPropertyName = "CodigoBarrasP"
        Me.CodigoBarras2.HeaderText = "Cód. Barras"
        Me.CodigoBarras2.Name = "CodigoBarras2"
        Me.CodigoBarras2.ReadOnly = True
        Me.CodigoBarras2.Visible = False
        '
        'Descricao2
        '
        Me.Descricao2.DataPropertyName = "Descricao"
        Me.Descricao2.HeaderText = "Descrição"
        Me.Descricao2.Name = "Descricao2"
        Me.Descricao2.ReadOnly = True
        Me.Descricao2.Width = 350
        '
        'Estoque
        '
        Me.Estoque.DataPropertyName = "Estoque"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Estoque.DefaultCellStyle = DataGridViewCellStyle49
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        Me.Estoque.ReadOnly = True
        Me.Estoque.Visible = False
        Me.Estoque.Width = 70
        '
        'Quantidade2
        '
        Me.Quantidade2.DataPropertyName = "QuantidadePC"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "N3"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.Quantidade2.DefaultCellStyle = DataGridViewCellStyle50
        Me.Quantidade2.HeaderText = "Quant."
        Me.Quantidade2.Name = "Quantidade2"
        Me.Quantidade2.ReadOnly = True
        Me.Quantidade2.Width = 70
        '
        'Subtotal2
        '
        Me.Subtotal2.DataPropertyName = "SubtotalPC"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Subtotal2.DefaultCellStyle = DataGridViewCellStyle7
        Me.Subtotal2.HeaderText = "Subtotal"
        Me.Subtotal2.Name = "Subtotal2"
        Me.Subtotal2.ReadOnly = True
        Me.Subtotal2.Width = 95
        '
        'IsentoPC
        '
        Me.IsentoPC.DataPropertyName = "isentopis"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.IsentoPC.DefaultCellStyle = DataGridViewCellStyle8
        Me.IsentoPC.HeaderText = "Isento ?"
        Me.IsentoPC.Name = "IsentoPC"
        Me.IsentoPC.ReadOnly = True
        Me.IsentoPC.Width = 60
        '
        'CSTPC
        '
        Me.CSTPC.DataPropertyName = "PCST_PISs"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CSTPC.DefaultCellStyle = DataGridViewCellStyle9
        Me.CSTPC.HeaderText = "CST"
        Me.CSTPC.Name = "CSTPC"
        Me.CSTPC.ReadOnly = True
        Me.CSTPC.Width = 40
        '
        'PCDescricao
        '
        Me.PCDescricao.DataPropertyName = "LucroV"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "C2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.PCDescricao.DefaultCellStyle = DataGridViewCellStyle10
        Me.PCDescricao.HeaderText = "Descrição"
        Me.PCDescricao.Name = "PCDescricao"
        Me.PCDescricao.ReadOnly = True
        Me.PCDescricao.Width = 150
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(645, 56)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 15)
        Me.Label35.TabIndex = 271
        Me.Label35.Text = "Mês de referência"
        '
        'cmdDataPC
        '
        Me.cmdDataPC.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataPC.Checked = False
        Me.cmdDataPC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdDataPC.Location = New System.Drawing.Point(649, 71)
        Me.cmdDataPC.Name = "cmdDataPC"
        Me.cmdDataPC.Size = New System.Drawing.Size(107, 20)
        Me.cmdDataPC.TabIndex = 270
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(9, 13)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(213, 25)
        Me.Label34.TabIndex = 242
        Me.Label34.Text = "Produtos por tributação"
        '
        'cmdFindGF
        '
        Me.cmdFindGF.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatAppearance.BorderSize = 0
        Me.cmdFindGF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindGF.Image = CType(resources.GetObject("cmdFindGF.Image"), System.Drawing.Image)
        Me.cmdFindGF.Location = New System.Drawing.Point(349, 62)
        Me.cmdFindGF.Name = "cmdFindGF"
        Me.cmdFindGF.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindGF.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindGF.Size = New System.Drawing.Size(29, 28)
        Me.cmdFindGF.TabIndex = 333
        Me.cmdFindGF.UseVisualStyleBackColor = False
        '
        'cmdProcessaPC
        '
        Me.cmdProcessaPC.BackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaPC.FlatAppearance.BorderSize = 0
        Me.cmdProcessaPC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaPC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProcessaPC.Image = CType(resources.GetObject("cmdProcessaPC.Image"), System.Drawing.Image)
        Me.cmdProcessaPC.Location = New System.Drawing.Point(786, 57)
        Me.cmdProcessaPC.Name = "cmdProcessaPC"
        Me.cmdProcessaPC.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.cmdProcessaPC.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.cmdProcessaPC.Size = New System.Drawing.Size(32, 34)
        Me.cmdProcessaPC.TabIndex = 325
        Me.cmdProcessaPC.UseVisualStyleBackColor = False
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage13.Controls.Add(Me.grdResDoc)
        Me.TabPage13.Location = New System.Drawing.Point(0, -4)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(861, 375)
        Me.TabPage13.TabIndex = 9
        Me.TabPage13.Text = "TabPage13"
        '
        'grdResDoc
        '
        Me.grdResDoc.AllowUserToAddRows = False
        Me.grdResDoc.AllowUserToDeleteRows = False
        Me.grdResDoc.AllowUserToOrderColumns = True
        Me.grdResDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdResDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.grdResDoc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdResDoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdResDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdResDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdResDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResCodSituacao, Me.ResSituacao, Me.ResQtd, Me.ResValor, Me.ResMensagem})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResDoc.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdResDoc.EnableHeadersVisualStyles = False
        Me.grdResDoc.Location = New System.Drawing.Point(36, 120)
        Me.grdResDoc.MultiSelect = False
        Me.grdResDoc.Name = "grdResDoc"
        Me.grdResDoc.RowHeadersVisible = False
        Me.grdResDoc.RowTemplate.Height = 24
        Me.grdResDoc.Size = New System.Drawing.Size(781, 207)
        Me.grdResDoc.TabIndex = 281
        '
        'ResCodSituacao
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ResCodSituacao.DefaultCellStyle = DataGridViewCellStyle24
        Me.ResCodSituacao.HeaderText = "Cód. Retorno"
        Me.ResCodSituacao.Name = "ResCodSituacao"
        Me.ResCodSituacao.ReadOnly = True
        '
        'ResSituacao
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ResSituacao.DefaultCellStyle = DataGridViewCellStyle20
        Me.ResSituacao.HeaderText = "Situação"
        Me.ResSituacao.Name = "ResSituacao"
        Me.ResSituacao.ReadOnly = True
        Me.ResSituacao.Width = 150
        '
        'ResQtd
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResQtd.DefaultCellStyle = DataGridViewCellStyle21
        Me.ResQtd.HeaderText = "Quant."
        Me.ResQtd.Name = "ResQtd"
        Me.ResQtd.ReadOnly = True
        Me.ResQtd.Width = 60
        '
        'ResValor
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "C2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.ResValor.DefaultCellStyle = DataGridViewCellStyle22
        Me.ResValor.HeaderText = "Valor"
        Me.ResValor.Name = "ResValor"
        Me.ResValor.ReadOnly = True
        Me.ResValor.Width = 150
        '
        'ResMensagem
        '
        Me.ResMensagem.HeaderText = "Mensagem"
        Me.ResMensagem.Name = "ResMensagem"
        Me.ResMensagem.Width = 300
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage14.Controls.Add(Me.Label28)
        Me.TabPage14.Controls.Add(Me.Label19)
        Me.TabPage14.Controls.Add(Me.cmdFiltrarSPED)
        Me.TabPage14.Location = New System.Drawing.Point(0, -4)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(861, 375)
        Me.TabPage14.TabIndex = 10
        Me.TabPage14.Text = "TabPage14"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(37, 124)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(180, 32)
        Me.Label28.TabIndex = 330
        Me.Label28.Text = "Filtrar situações"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(25, 27)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(462, 32)
        Me.Label19.TabIndex = 328
        Me.Label19.Text = "Atualização de retorno fazenda para SPED"
        '
        'cmdFiltrarSPED
        '
        Me.cmdFiltrarSPED.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltrarSPED.FlatAppearance.BorderSize = 0
        Me.cmdFiltrarSPED.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltrarSPED.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltrarSPED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltrarSPED.Image = CType(resources.GetObject("cmdFiltrarSPED.Image"), System.Drawing.Image)
        Me.cmdFiltrarSPED.Location = New System.Drawing.Point(233, 122)
        Me.cmdFiltrarSPED.Name = "cmdFiltrarSPED"
        Me.cmdFiltrarSPED.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.cmdFiltrarSPED.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.cmdFiltrarSPED.Size = New System.Drawing.Size(32, 34)
        Me.cmdFiltrarSPED.TabIndex = 329
        Me.cmdFiltrarSPED.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(583, 14)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 15)
        Me.Label38.TabIndex = 333
        Me.Label38.Text = "Caixa"
        '
        'cboCaixa
        '
        Me.cboCaixa.BackColor = System.Drawing.Color.White
        Me.cboCaixa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCaixa.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaixa.ForeColor = System.Drawing.Color.Black
        Me.cboCaixa.FormattingEnabled = True
        Me.cboCaixa.Location = New System.Drawing.Point(586, 31)
        Me.cboCaixa.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCaixa.Name = "cboCaixa"
        Me.cboCaixa.Size = New System.Drawing.Size(60, 25)
        Me.cboCaixa.TabIndex = 332
        '
        'f_NotasFiscais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(886, 505)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_NotasFiscais"
        Me.ShowInTaskbar = False
        Me.Text = "Notas Fiscais"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.picPN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tabBaixar.ResumeLayout(False)
        Me.tabBaixar.PerformLayout()
        Me.fraConfereNFe.ResumeLayout(False)
        Me.fraConfereNFe.PerformLayout()
        Me.tabTipoConsulta.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tabIC.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.grdCFOPDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCFOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.grdContig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        CType(Me.grdResDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
