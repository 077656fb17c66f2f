Partial Class f_ContasP_ConsE
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTotalPesq As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFornecedor As System.Windows.Forms.Label
    Friend WithEvents txtFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdCalendar As System.Windows.Forms.DataGridView
    Friend WithEvents cmdMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents cmdGrafico As PN_BotaoFlat
    Friend WithEvents cmdAberto As PN_BotaoFlat
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents cmdDetalhar As PN_BotaoFlat
    Friend WithEvents txtMes As System.Windows.Forms.Label
    Friend WithEvents txtDia As System.Windows.Forms.Label
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents grdPagas As System.Windows.Forms.DataGridView
    Friend WithEvents tabFiltro As PN_Tab
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdFiltros As PN_BotaoFlat
    Friend WithEvents chkAbertas As System.Windows.Forms.CheckBox
    Friend WithEvents chkPagas As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdAtualizar As PN_BotaoFlat
    Friend WithEvents cmdDataFimP As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDataIniP As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBoleto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblTitPlanoContas As System.Windows.Forms.Label
    Friend WithEvents cmdPCFind As PN_BotaoFlat
    Friend WithEvents LblTitCentroCusto As System.Windows.Forms.Label
    Friend WithEvents cmdCCFind As PN_BotaoFlat
    Friend WithEvents txtCCusto As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanoContas As System.Windows.Forms.Label
    Friend WithEvents lblCentroCusto As System.Windows.Forms.Label
    Friend WithEvents txtPContas As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtValorFim As System.Windows.Forms.TextBox
    Friend WithEvents txtValorIni As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTotalPesq = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.lblFornecedor = New System.Windows.Forms.Label()
        Me.txtFornecedor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdCalendar = New System.Windows.Forms.DataGridView()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmdGrafico = New ZenteVio.PN_BotaoFlat()
        Me.cmdAberto = New ZenteVio.PN_BotaoFlat()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdDetalhar = New ZenteVio.PN_BotaoFlat()
        Me.txtMes = New System.Windows.Forms.Label()
        Me.txtDia = New System.Windows.Forms.Label()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.grdPagas = New System.Windows.Forms.DataGridView()
        Me.tabFiltro = New ZenteVio.PN_Tab()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmdFiltros = New ZenteVio.PN_BotaoFlat()
        Me.chkAbertas = New System.Windows.Forms.CheckBox()
        Me.chkPagas = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataFimP = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDataIniP = New System.Windows.Forms.DateTimePicker()
        Me.txtBoleto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtValorFim = New System.Windows.Forms.TextBox()
        Me.txtValorIni = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdFindForn = New ZenteVio.PN_BotaoFlat()
        Me.chkTotPart = New System.Windows.Forms.CheckBox()
        Me.cmdDataFimInc = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdDataIniInc = New System.Windows.Forms.DateTimePicker()
        Me.chkCartoes = New System.Windows.Forms.CheckBox()
        Me.cboBandeira = New System.Windows.Forms.ComboBox()
        Me.chkIgnorarCartoes = New System.Windows.Forms.CheckBox()
        Me.chkEmpresa1 = New System.Windows.Forms.CheckBox()
        Me.chkCliInativos = New System.Windows.Forms.CheckBox()
        Me.LblTotalPesqAux = New System.Windows.Forms.Label()
        Me.LblTotJuros = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblTotOriginal = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblTotPago = New System.Windows.Forms.Label()
        Me.Id_ChavePg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Participante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartAtivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Faturamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acrescimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroTitulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HPlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmMaos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCobranca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescricaoPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFiltro.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.picIcone)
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
        Me.lblTitulo.Size = New System.Drawing.Size(324, 50)
        Me.lblTitulo.Text = "Consulta de Contas"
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
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Calendario
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcone.TabStop = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 618)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(984, 22)
        '
        'cmdMesAno
        '
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdMesAno.Location = New System.Drawing.Point(10, 88)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(100, 23)
        Me.cmdMesAno.TabIndex = 1
        Me.cmdMesAno.CustomFormat = "MM/yyyy"
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'txtMes
        '
        Me.txtMes.AutoSize = True
        Me.txtMes.BackColor = System.Drawing.Color.Transparent
        Me.txtMes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMes.ForeColor = System.Drawing.Color.White
        Me.txtMes.Location = New System.Drawing.Point(120, 88)
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Size = New System.Drawing.Size(120, 20)
        Me.txtMes.Text = ""
        Me.txtMes.TabIndex = 3
        '
        'txtDia
        '
        Me.txtDia.AutoSize = True
        Me.txtDia.BackColor = System.Drawing.Color.Transparent
        Me.txtDia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDia.ForeColor = System.Drawing.Color.White
        Me.txtDia.Location = New System.Drawing.Point(250, 88)
        Me.txtDia.Name = "txtDia"
        Me.txtDia.Size = New System.Drawing.Size(40, 20)
        Me.txtDia.Text = ""
        Me.txtDia.TabIndex = 5
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFind.ForeColor = System.Drawing.Color.White
        Me.cmdFind.Location = New System.Drawing.Point(300, 70)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(96, 30)
        Me.cmdFind.Text = "Calendário"
        Me.cmdFind.UseVisualStyleBackColor = False
        Me.cmdFind.TabIndex = 7
        '
        'cmdAberto
        '
        Me.cmdAberto.BackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAberto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAberto.ForeColor = System.Drawing.Color.White
        Me.cmdAberto.Location = New System.Drawing.Point(406, 70)
        Me.cmdAberto.Name = "cmdAberto"
        Me.cmdAberto.Size = New System.Drawing.Size(90, 30)
        Me.cmdAberto.Text = "Listagem"
        Me.cmdAberto.UseVisualStyleBackColor = False
        Me.cmdAberto.TabIndex = 9
        '
        'cmdDetalhar
        '
        Me.cmdDetalhar.BackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDetalhar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdDetalhar.ForeColor = System.Drawing.Color.White
        Me.cmdDetalhar.Location = New System.Drawing.Point(506, 70)
        Me.cmdDetalhar.Name = "cmdDetalhar"
        Me.cmdDetalhar.Size = New System.Drawing.Size(90, 30)
        Me.cmdDetalhar.Text = "Detalhar"
        Me.cmdDetalhar.UseVisualStyleBackColor = False
        Me.cmdDetalhar.TabIndex = 11
        '
        'cmdGrafico
        '
        Me.cmdGrafico.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrafico.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrafico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrafico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrafico.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrafico.ForeColor = System.Drawing.Color.White
        Me.cmdGrafico.Location = New System.Drawing.Point(606, 70)
        Me.cmdGrafico.Name = "cmdGrafico"
        Me.cmdGrafico.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrafico.Text = "Gráfico"
        Me.cmdGrafico.UseVisualStyleBackColor = False
        Me.cmdGrafico.TabIndex = 13
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdNew.ForeColor = System.Drawing.Color.White
        Me.cmdNew.Location = New System.Drawing.Point(706, 70)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(90, 30)
        Me.cmdNew.Text = "Incluir"
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.cmdNew.TabIndex = 15
        '
        'cmdFiltros
        '
        Me.cmdFiltros.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltros.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiltros.ForeColor = System.Drawing.Color.White
        Me.cmdFiltros.Location = New System.Drawing.Point(806, 70)
        Me.cmdFiltros.Name = "cmdFiltros"
        Me.cmdFiltros.Size = New System.Drawing.Size(90, 30)
        Me.cmdFiltros.Text = "Filtros"
        Me.cmdFiltros.UseVisualStyleBackColor = False
        Me.cmdFiltros.TabIndex = 17
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimir.ForeColor = System.Drawing.Color.White
        Me.cmdImprimir.Location = New System.Drawing.Point(874, 578)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.TabIndex = 19
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(600, 594)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.TabIndex = 21
        Me.LblProcessando.Visible = False
        '
        'tabFiltro
        '
        Me.tabFiltro.Controls.Add(Me.TabPage2)
        Me.tabFiltro.Controls.Add(Me.TabPage5)
        Me.tabFiltro.Location = New System.Drawing.Point(10, 106)
        Me.tabFiltro.Name = "tabFiltro"
        Me.tabFiltro.SelectedIndex = 0
        Me.tabFiltro.Size = New System.Drawing.Size(964, 194)
        Me.tabFiltro.TabIndex = 22
        Me.tabFiltro.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabFiltro.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtFornecedor)
        Me.TabPage2.Controls.Add(Me.cmdFindForn)
        Me.TabPage2.Controls.Add(Me.lblFornecedor)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.cboTipo)
        Me.TabPage2.Controls.Add(Me.LblVencidas)
        Me.TabPage2.Controls.Add(Me.cmdDataIni)
        Me.TabPage2.Controls.Add(Me.cmdDataFim)
        Me.TabPage2.Controls.Add(Me.chkAbertas)
        Me.TabPage2.Controls.Add(Me.chkPagas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(956, 186)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 18)
        Me.Label1.Text = "Fornecedor / cliente"
        Me.Label1.TabIndex = 25
        '
        'txtFornecedor
        '
        Me.txtFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFornecedor.Location = New System.Drawing.Point(10, 28)
        Me.txtFornecedor.Name = "txtFornecedor"
        Me.txtFornecedor.Size = New System.Drawing.Size(90, 23)
        Me.txtFornecedor.TabIndex = 27
        '
        'cmdFindForn
        '
        Me.cmdFindForn.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatAppearance.BorderSize = 0
        Me.cmdFindForn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindForn.Location = New System.Drawing.Point(166, 28)
        Me.cmdFindForn.Name = "cmdFindForn"
        Me.cmdFindForn.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindForn.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindForn.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindForn.UseVisualStyleBackColor = False
        Me.cmdFindForn.TabIndex = 29
        '
        'lblFornecedor
        '
        Me.lblFornecedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblFornecedor.ForeColor = System.Drawing.Color.Black
        Me.lblFornecedor.Location = New System.Drawing.Point(204, 28)
        Me.lblFornecedor.Name = "lblFornecedor"
        Me.lblFornecedor.Size = New System.Drawing.Size(250, 20)
        Me.lblFornecedor.Text = ""
        Me.lblFornecedor.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(464, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 18)
        Me.Label11.Text = "Tipo de cobrança"
        Me.Label11.TabIndex = 33
        '
        'cboTipo
        '
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipo.Items.AddRange(New Object() {"(TODOS)", "A Vista (pago)", "Boletos", "Carnê", "Cheque", "Crédito concedido", "Débito automático", "Depósito Banc.", "Duplicata", "Nota promissória", "Outros"})
        Me.cboTipo.Location = New System.Drawing.Point(464, 28)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(200, 23)
        Me.cboTipo.TabIndex = 35
        Me.cboTipo.Text = "(TODOS)"
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(674, 10)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(100, 18)
        Me.LblVencidas.Text = "Vencimento"
        Me.LblVencidas.TabIndex = 37
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(674, 28)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 39
        Me.cmdDataIni.ShowCheckBox = True
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(784, 28)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 41
        Me.cmdDataFim.ShowCheckBox = True
        '
        'chkAbertas
        '
        Me.chkAbertas.AutoSize = True
        Me.chkAbertas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAbertas.ForeColor = System.Drawing.Color.White
        Me.chkAbertas.Location = New System.Drawing.Point(10, 60)
        Me.chkAbertas.Name = "chkAbertas"
        Me.chkAbertas.Size = New System.Drawing.Size(90, 20)
        Me.chkAbertas.Text = "Em aberto"
        Me.chkAbertas.TabIndex = 43
        Me.chkAbertas.Checked = True
        Me.chkAbertas.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkPagas
        '
        Me.chkPagas.AutoSize = True
        Me.chkPagas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPagas.ForeColor = System.Drawing.Color.White
        Me.chkPagas.Location = New System.Drawing.Point(110, 60)
        Me.chkPagas.Name = "chkPagas"
        Me.chkPagas.Size = New System.Drawing.Size(90, 20)
        Me.chkPagas.Text = "Pagas"
        Me.chkPagas.TabIndex = 45
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.cmdDataIniP)
        Me.TabPage5.Controls.Add(Me.cmdDataFimP)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.cmdDataIniInc)
        Me.TabPage5.Controls.Add(Me.cmdDataFimInc)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.txtDocumento)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.txtBoleto)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.txtValorIni)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.txtValorFim)
        Me.TabPage5.Controls.Add(Me.LblTitPlanoContas)
        Me.TabPage5.Controls.Add(Me.txtPContas)
        Me.TabPage5.Controls.Add(Me.cmdPCFind)
        Me.TabPage5.Controls.Add(Me.lblPlanoContas)
        Me.TabPage5.Controls.Add(Me.LblTitCentroCusto)
        Me.TabPage5.Controls.Add(Me.txtCCusto)
        Me.TabPage5.Controls.Add(Me.cmdCCFind)
        Me.TabPage5.Controls.Add(Me.lblCentroCusto)
        Me.TabPage5.Controls.Add(Me.chkTotPart)
        Me.TabPage5.Controls.Add(Me.chkCartoes)
        Me.TabPage5.Controls.Add(Me.cboBandeira)
        Me.TabPage5.Controls.Add(Me.chkIgnorarCartoes)
        Me.TabPage5.Controls.Add(Me.chkEmpresa1)
        Me.TabPage5.Controls.Add(Me.chkCliInativos)
        Me.TabPage5.Controls.Add(Me.cmdAtualizar)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(956, 186)
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.TabIndex = 46
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 18)
        Me.Label6.Text = ""
        Me.Label6.TabIndex = 48
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(30, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 18)
        Me.Label9.Text = ""
        Me.Label9.TabIndex = 50
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(50, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 18)
        Me.Label10.Text = ""
        Me.Label10.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(70, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 18)
        Me.Label3.Text = "Pagamento (de / até)"
        Me.Label3.TabIndex = 54
        '
        'cmdDataIniP
        '
        Me.cmdDataIniP.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIniP.Location = New System.Drawing.Point(70, 28)
        Me.cmdDataIniP.Name = "cmdDataIniP"
        Me.cmdDataIniP.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIniP.TabIndex = 56
        Me.cmdDataIniP.ShowCheckBox = True
        Me.cmdDataIniP.Checked = False
        '
        'cmdDataFimP
        '
        Me.cmdDataFimP.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFimP.Location = New System.Drawing.Point(226, 28)
        Me.cmdDataFimP.Name = "cmdDataFimP"
        Me.cmdDataFimP.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFimP.TabIndex = 58
        Me.cmdDataFimP.ShowCheckBox = True
        Me.cmdDataFimP.Checked = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(336, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 18)
        Me.Label12.Text = "Inclusão (de / até)"
        Me.Label12.TabIndex = 60
        '
        'cmdDataIniInc
        '
        Me.cmdDataIniInc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIniInc.Location = New System.Drawing.Point(336, 28)
        Me.cmdDataIniInc.Name = "cmdDataIniInc"
        Me.cmdDataIniInc.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIniInc.TabIndex = 62
        Me.cmdDataIniInc.ShowCheckBox = True
        Me.cmdDataIniInc.Checked = False
        '
        'cmdDataFimInc
        '
        Me.cmdDataFimInc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFimInc.Location = New System.Drawing.Point(485, 28)
        Me.cmdDataFimInc.Name = "cmdDataFimInc"
        Me.cmdDataFimInc.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFimInc.TabIndex = 64
        Me.cmdDataFimInc.ShowCheckBox = True
        Me.cmdDataFimInc.Checked = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(595, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.Text = "Documento"
        Me.Label5.TabIndex = 66
        '
        'txtDocumento
        '
        Me.txtDocumento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDocumento.Location = New System.Drawing.Point(595, 28)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(110, 23)
        Me.txtDocumento.TabIndex = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(715, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.Text = "Boleto"
        Me.Label4.TabIndex = 70
        '
        'txtBoleto
        '
        Me.txtBoleto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBoleto.Location = New System.Drawing.Point(715, 28)
        Me.txtBoleto.Name = "txtBoleto"
        Me.txtBoleto.Size = New System.Drawing.Size(110, 23)
        Me.txtBoleto.TabIndex = 72
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(835, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 18)
        Me.Label7.Text = "Valor de"
        Me.Label7.TabIndex = 74
        '
        'txtValorIni
        '
        Me.txtValorIni.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValorIni.Location = New System.Drawing.Point(835, 28)
        Me.txtValorIni.Name = "txtValorIni"
        Me.txtValorIni.Size = New System.Drawing.Size(110, 23)
        Me.txtValorIni.TabIndex = 76
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.Text = "Valor até"
        Me.Label8.TabIndex = 78
        '
        'txtValorFim
        '
        Me.txtValorFim.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValorFim.Location = New System.Drawing.Point(10, 74)
        Me.txtValorFim.Name = "txtValorFim"
        Me.txtValorFim.Size = New System.Drawing.Size(110, 23)
        Me.txtValorFim.TabIndex = 80
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(130, 56)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(111, 18)
        Me.LblTitPlanoContas.Text = "Plano de contas"
        Me.LblTitPlanoContas.TabIndex = 82
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(130, 74)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 84
        '
        'cmdPCFind
        '
        Me.cmdPCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.BorderSize = 0
        Me.cmdPCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind.Location = New System.Drawing.Point(251, 74)
        Me.cmdPCFind.Name = "cmdPCFind"
        Me.cmdPCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdPCFind.UseVisualStyleBackColor = False
        Me.cmdPCFind.TabIndex = 86
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(289, 74)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(200, 20)
        Me.lblPlanoContas.Text = ""
        Me.lblPlanoContas.TabIndex = 88
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(499, 56)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(111, 18)
        Me.LblTitCentroCusto.Text = "Centro de custo"
        Me.LblTitCentroCusto.TabIndex = 90
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(499, 74)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 92
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Location = New System.Drawing.Point(620, 74)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind.UseVisualStyleBackColor = False
        Me.cmdCCFind.TabIndex = 94
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(658, 74)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(200, 20)
        Me.lblCentroCusto.Text = ""
        Me.lblCentroCusto.TabIndex = 96
        '
        'chkTotPart
        '
        Me.chkTotPart.AutoSize = True
        Me.chkTotPart.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTotPart.ForeColor = System.Drawing.Color.White
        Me.chkTotPart.Location = New System.Drawing.Point(10, 106)
        Me.chkTotPart.Name = "chkTotPart"
        Me.chkTotPart.Size = New System.Drawing.Size(207, 20)
        Me.chkTotPart.Text = "Totalizar por participante"
        Me.chkTotPart.TabIndex = 98
        '
        'chkCartoes
        '
        Me.chkCartoes.AutoSize = True
        Me.chkCartoes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCartoes.ForeColor = System.Drawing.Color.White
        Me.chkCartoes.Location = New System.Drawing.Point(227, 106)
        Me.chkCartoes.Name = "chkCartoes"
        Me.chkCartoes.Size = New System.Drawing.Size(130, 20)
        Me.chkCartoes.Text = "Somente cartões"
        Me.chkCartoes.TabIndex = 100
        '
        'cboBandeira
        '
        Me.cboBandeira.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboBandeira.Location = New System.Drawing.Point(367, 124)
        Me.cboBandeira.Name = "cboBandeira"
        Me.cboBandeira.Size = New System.Drawing.Size(160, 23)
        Me.cboBandeira.TabIndex = 102
        '
        'chkIgnorarCartoes
        '
        Me.chkIgnorarCartoes.AutoSize = True
        Me.chkIgnorarCartoes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkIgnorarCartoes.ForeColor = System.Drawing.Color.White
        Me.chkIgnorarCartoes.Location = New System.Drawing.Point(537, 106)
        Me.chkIgnorarCartoes.Name = "chkIgnorarCartoes"
        Me.chkIgnorarCartoes.Size = New System.Drawing.Size(130, 20)
        Me.chkIgnorarCartoes.Text = "Ignorar cartões"
        Me.chkIgnorarCartoes.TabIndex = 104
        '
        'chkEmpresa1
        '
        Me.chkEmpresa1.AutoSize = True
        Me.chkEmpresa1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkEmpresa1.ForeColor = System.Drawing.Color.White
        Me.chkEmpresa1.Location = New System.Drawing.Point(677, 106)
        Me.chkEmpresa1.Name = "chkEmpresa1"
        Me.chkEmpresa1.Size = New System.Drawing.Size(165, 20)
        Me.chkEmpresa1.Text = "Somente esta empresa"
        Me.chkEmpresa1.TabIndex = 106
        '
        'chkCliInativos
        '
        Me.chkCliInativos.AutoSize = True
        Me.chkCliInativos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCliInativos.ForeColor = System.Drawing.Color.White
        Me.chkCliInativos.Location = New System.Drawing.Point(10, 152)
        Me.chkCliInativos.Name = "chkCliInativos"
        Me.chkCliInativos.Size = New System.Drawing.Size(137, 20)
        Me.chkCliInativos.Text = "Incluir inativos"
        Me.chkCliInativos.TabIndex = 108
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAtualizar.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizar.Location = New System.Drawing.Point(157, 152)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.Size = New System.Drawing.Size(90, 30)
        Me.cmdAtualizar.Text = "Aplicar"
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        Me.cmdAtualizar.TabIndex = 110
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Location = New System.Drawing.Point(10, 302)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 272)
        Me.tab1.TabIndex = 111
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.grdCalendar)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 264)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 112
        '
        'grdCalendar
        '
        Me.grdCalendar.AllowUserToResizeRows = False
        Me.grdCalendar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCalendar.Location = New System.Drawing.Point(10, 10)
        Me.grdCalendar.Name = "grdCalendar"
        Me.grdCalendar.RowHeadersWidth = 25
        Me.grdCalendar.Size = New System.Drawing.Size(940, 252)
        Me.grdCalendar.TabIndex = 113
        Me.grdCalendar.AllowUserToAddRows = False
        Me.grdCalendar.AllowUserToDeleteRows = False
        Me.grdCalendar.ReadOnly = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.grdPagas)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 264)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 114
        '
        'grdPagas
        '
        Me.grdPagas.AllowUserToResizeRows = False
        Me.grdPagas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPagas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_ChavePg, Me.Telefone, Me.CentroCusto, Me.CodParticipante, Me.Participante, Me.PartAtivo, Me.Faturamento, Me.Vencimento, Me.ValorParcela, Me.Acrescimo, Me.Pagamento, Me.ValorPago, Me.NumeroDocumento, Me.NumeroTitulo, Me.TipoConta, Me.HPlanoContas, Me.Observacao, Me.TipoOC, Me.EmMaos, Me.TipoCobranca, Me.DescricaoPgto})
        Me.grdPagas.Location = New System.Drawing.Point(10, 10)
        Me.grdPagas.Name = "grdPagas"
        Me.grdPagas.RowHeadersWidth = 25
        Me.grdPagas.Size = New System.Drawing.Size(940, 252)
        Me.grdPagas.TabIndex = 115
        Me.grdPagas.AllowUserToAddRows = False
        Me.grdPagas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Id_ChavePg
        '
        Me.Id_ChavePg.DataPropertyName = "Id_Chave"
        Me.Id_ChavePg.HeaderText = "ID"
        Me.Id_ChavePg.Name = "Id_ChavePg"
        Me.Id_ChavePg.Visible = False
        '
        'Telefone
        '
        Me.Telefone.DataPropertyName = "Telefone"
        Me.Telefone.HeaderText = "Telefone"
        Me.Telefone.Name = "Telefone"
        '
        'CentroCusto
        '
        Me.CentroCusto.DataPropertyName = "CentroCusto"
        Me.CentroCusto.HeaderText = "Centro de custo"
        Me.CentroCusto.Name = "CentroCusto"
        '
        'CodParticipante
        '
        Me.CodParticipante.DataPropertyName = "CodigoParticipante"
        Me.CodParticipante.HeaderText = "Cód."
        Me.CodParticipante.Name = "CodParticipante"
        Me.CodParticipante.Visible = False
        '
        'Participante
        '
        Me.Participante.DataPropertyName = "Participante"
        Me.Participante.HeaderText = "Participante"
        Me.Participante.Name = "Participante"
        '
        'PartAtivo
        '
        Me.PartAtivo.DataPropertyName = "PartAtivo"
        Me.PartAtivo.HeaderText = "Ativo"
        Me.PartAtivo.Name = "PartAtivo"
        Me.PartAtivo.Visible = False
        '
        'Faturamento
        '
        Me.Faturamento.DataPropertyName = "DataFaturamento"
        Me.Faturamento.HeaderText = "Faturamento"
        Me.Faturamento.Name = "Faturamento"
        '
        'Vencimento
        '
        Me.Vencimento.DataPropertyName = "Vencimento"
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'ValorParcela
        '
        Me.ValorParcela.DataPropertyName = "ValorParcela"
        Me.ValorParcela.HeaderText = "Valor"
        Me.ValorParcela.Name = "ValorParcela"
        '
        'Acrescimo
        '
        Me.Acrescimo.HeaderText = "Acréscimo"
        Me.Acrescimo.Name = "Acrescimo"
        Me.Acrescimo.Visible = False
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DataPagamento"
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        '
        'ValorPago
        '
        Me.ValorPago.DataPropertyName = "ValorRecebido"
        Me.ValorPago.HeaderText = "Valor pago"
        Me.ValorPago.Name = "ValorPago"
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.NumeroDocumento.HeaderText = "Documento"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        '
        'NumeroTitulo
        '
        Me.NumeroTitulo.DataPropertyName = "NumeroFaturaBco"
        Me.NumeroTitulo.HeaderText = "Título"
        Me.NumeroTitulo.Name = "NumeroTitulo"
        '
        'TipoConta
        '
        Me.TipoConta.DataPropertyName = "TipoDocumento"
        Me.TipoConta.HeaderText = "Tipo"
        Me.TipoConta.Name = "TipoConta"
        '
        'HPlanoContas
        '
        Me.HPlanoContas.DataPropertyName = "PlanoContas"
        Me.HPlanoContas.HeaderText = "Plano de contas"
        Me.HPlanoContas.Name = "HPlanoContas"
        '
        'Observacao
        '
        Me.Observacao.DataPropertyName = "Observacao"
        Me.Observacao.HeaderText = "Observação"
        Me.Observacao.Name = "Observacao"
        '
        'TipoOC
        '
        Me.TipoOC.DataPropertyName = "TipoOC"
        Me.TipoOC.HeaderText = "O/C"
        Me.TipoOC.Name = "TipoOC"
        Me.TipoOC.Visible = False
        '
        'EmMaos
        '
        Me.EmMaos.DataPropertyName = "BoletoMaos"
        Me.EmMaos.HeaderText = "Em mãos"
        Me.EmMaos.Name = "EmMaos"
        '
        'TipoCobranca
        '
        Me.TipoCobranca.DataPropertyName = "TipoCobranca"
        Me.TipoCobranca.HeaderText = "Cobrança"
        Me.TipoCobranca.Name = "TipoCobranca"
        '
        'DescricaoPgto
        '
        Me.DescricaoPgto.DataPropertyName = "DescricaoPagamento"
        Me.DescricaoPgto.HeaderText = "Pagamento (forma)"
        Me.DescricaoPgto.Name = "DescricaoPgto"
        Me.DescricaoPgto.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(956, 264)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 116
        '
        'Chart1
        '
        Me.Chart1.Location = New System.Drawing.Point(10, 10)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(940, 252)
        Me.Chart1.TabIndex = 118
        Me.Chart1.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("ChartArea1"))
        Me.Chart1.Legends.Add(New System.Windows.Forms.DataVisualization.Charting.Legend("Legend1"))
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 576)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 18)
        Me.Label2.Text = "Total da pesquisa"
        Me.Label2.TabIndex = 120
        '
        'LblTotalPesq
        '
        Me.LblTotalPesq.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotalPesq.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotalPesq.ForeColor = System.Drawing.Color.Black
        Me.LblTotalPesq.Location = New System.Drawing.Point(10, 594)
        Me.LblTotalPesq.Name = "LblTotalPesq"
        Me.LblTotalPesq.Size = New System.Drawing.Size(110, 20)
        Me.LblTotalPesq.Text = "0,00"
        Me.LblTotalPesq.TabIndex = 122
        '
        'LblTotalPesqAux
        '
        Me.LblTotalPesqAux.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotalPesqAux.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotalPesqAux.ForeColor = System.Drawing.Color.Black
        Me.LblTotalPesqAux.Location = New System.Drawing.Point(125, 594)
        Me.LblTotalPesqAux.Name = "LblTotalPesqAux"
        Me.LblTotalPesqAux.Size = New System.Drawing.Size(80, 20)
        Me.LblTotalPesqAux.Text = ""
        Me.LblTotalPesqAux.TabIndex = 124
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(215, 576)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 18)
        Me.Label14.Text = "Valor original"
        Me.Label14.TabIndex = 126
        '
        'LblTotOriginal
        '
        Me.LblTotOriginal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotOriginal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotOriginal.ForeColor = System.Drawing.Color.Black
        Me.LblTotOriginal.Location = New System.Drawing.Point(215, 594)
        Me.LblTotOriginal.Name = "LblTotOriginal"
        Me.LblTotOriginal.Size = New System.Drawing.Size(110, 20)
        Me.LblTotOriginal.Text = "0,00"
        Me.LblTotOriginal.TabIndex = 128
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(335, 576)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 18)
        Me.Label16.Text = "Juros / multa"
        Me.Label16.TabIndex = 130
        '
        'LblTotJuros
        '
        Me.LblTotJuros.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotJuros.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotJuros.ForeColor = System.Drawing.Color.Black
        Me.LblTotJuros.Location = New System.Drawing.Point(335, 594)
        Me.LblTotJuros.Name = "LblTotJuros"
        Me.LblTotJuros.Size = New System.Drawing.Size(110, 20)
        Me.LblTotJuros.Text = "0,00"
        Me.LblTotJuros.TabIndex = 132
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(455, 576)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 18)
        Me.Label20.Text = "Total pago"
        Me.Label20.TabIndex = 134
        '
        'LblTotPago
        '
        Me.LblTotPago.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotPago.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotPago.ForeColor = System.Drawing.Color.Black
        Me.LblTotPago.Location = New System.Drawing.Point(455, 594)
        Me.LblTotPago.Name = "LblTotPago"
        Me.LblTotPago.Size = New System.Drawing.Size(110, 20)
        Me.LblTotPago.Text = "0,00"
        Me.LblTotPago.TabIndex = 136
        '
        'f_ContasP_ConsE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.LblTotPago)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LblTotJuros)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LblTotOriginal)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LblTotalPesqAux)
        Me.Controls.Add(Me.LblTotalPesq)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.tabFiltro)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdFiltros)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdGrafico)
        Me.Controls.Add(Me.cmdDetalhar)
        Me.Controls.Add(Me.cmdAberto)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.txtDia)
        Me.Controls.Add(Me.txtMes)
        Me.Controls.Add(Me.cmdMesAno)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_ContasP_ConsE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Contas"
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabFiltro.ResumeLayout(False)
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
