Partial Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTassociada As ZenteVio.PN_BotaoFlat
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdDCaixa As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblSaldoCx As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdCaixaFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCaixaDescricao As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCaixaCod As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRecalcular As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdMovES As ZenteVio.PN_BotaoFlat
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdConfirmaRet As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtMotivoRet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtValorRet As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnES As System.Windows.Forms.Panel
    Friend WithEvents LblTipoES As System.Windows.Forms.Label
    Friend WithEvents cmdConfirma As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtMotivoAp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboBancos As System.Windows.Forms.ComboBox
    Friend WithEvents LblNFantasia As System.Windows.Forms.Label
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblArquivo As System.Windows.Forms.Label
    Friend WithEvents cmdArquivo As ZenteVio.PN_BotaoFlat
    Friend WithEvents grdBco As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDataTransf As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdConfirmaTransf As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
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
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdDCaixa = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblSaldoCx = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdCaixaFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDescricao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCaixaCod = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdRecalcular = New ZenteVio.PN_BotaoFlat()
        Me.cmdMovES = New ZenteVio.PN_BotaoFlat()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdConfirmaRet = New ZenteVio.PN_BotaoFlat()
        Me.txtMotivoRet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValorRet = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnES = New System.Windows.Forms.Panel()
        Me.LblTipoES = New System.Windows.Forms.Label()
        Me.cmdConfirma = New ZenteVio.PN_BotaoFlat()
        Me.txtMotivoAp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboBancos = New System.Windows.Forms.ComboBox()
        Me.LblNFantasia = New System.Windows.Forms.Label()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.LblArquivo = New System.Windows.Forms.Label()
        Me.cmdArquivo = New ZenteVio.PN_BotaoFlat()
        Me.grdBco = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDataTransf = New System.Windows.Forms.MonthCalendar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdConfirmaTransf = New ZenteVio.PN_BotaoFlat()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtValorTransf = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblCodCaixaOrig = New System.Windows.Forms.Label()
        Me.cmdFindCxOrig = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaOrigem = New System.Windows.Forms.Label()
        Me.lblCodCaixaDest = New System.Windows.Forms.Label()
        Me.cmdCaixaFindDest = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDestino = New System.Windows.Forms.Label()
        Me.cmdTransferencias = New ZenteVio.PN_BotaoFlat()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDetalhar = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkTransferencias = New System.Windows.Forms.CheckBox()
        Me.cmdFiltros = New ZenteVio.PN_BotaoFlat()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.grdpG = New System.Windows.Forms.DataGridView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.cmdAtualizaResumo = New ZenteVio.PN_BotaoFlat()
        Me.txtMes = New System.Windows.Forms.Label()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.chkN3 = New System.Windows.Forms.CheckBox()
        Me.chkN2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tvGrupo = New System.Windows.Forms.TreeView()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.CodigoGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gTipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grdFechamentos = New System.Windows.Forms.DataGridView()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmdDataFt = New System.Windows.Forms.DateTimePicker()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.FechData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sequencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CodigoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdFechDiario = New ZenteVio.PN_BotaoFlat()
        Me.tabGrafPzz = New ZenteVio.PN_Tab()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.cboQtdMeses = New System.Windows.Forms.ComboBox()
        Me.DetCodGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Media06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblLinhaHorizontal = New System.Windows.Forms.Label()
        Me.grdFechContas = New System.Windows.Forms.DataGridView()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.FechPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechPlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechPCCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechCentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblTotPesquisa = New System.Windows.Forms.Label()
        Me.LblTotPatS = New System.Windows.Forms.Label()
        Me.LblTotResS = New System.Windows.Forms.Label()
        Me.LblTotPatE = New System.Windows.Forms.Label()
        Me.LblTotResE = New System.Windows.Forms.Label()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caixa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Participante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlLinha = New System.Windows.Forms.Panel()
        Me.LblTotPat = New System.Windows.Forms.Label()
        Me.LblTotRes = New System.Windows.Forms.Label()
        Me.btnCC = New ZenteVio.PN_BotaoFlat()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.dtpDe = New System.Windows.Forms.DateTimePicker()
        Me.dtpAte = New System.Windows.Forms.DateTimePicker()
        Me.grdCentroCusto = New System.Windows.Forms.DataGridView()
        Me.btnAtualiza = New ZenteVio.PN_BotaoFlat()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.webGrafGpzz = New System.Windows.Forms.WebBrowser()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto2 = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto2 = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdDCaixa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnES.SuspendLayout()
        CType(Me.grdBco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.grdpG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.grdFechamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGrafPzz.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.grdFechContas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLinha.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.grdCentroCusto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitulo.Size = New System.Drawing.Size(396, 50)
        Me.lblTitulo.Text = "Demonstrativo de Caixa"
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
        Me.picIcone.Image = My.Resources.Resources.Caixa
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 18)
        Me.Label3.Text = "Caixa"
        Me.Label3.TabIndex = 1
        '
        'lblCaixaCod
        '
        Me.lblCaixaCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaCod.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaCod.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaCod.Location = New System.Drawing.Point(10, 88)
        Me.lblCaixaCod.Name = "lblCaixaCod"
        Me.lblCaixaCod.Size = New System.Drawing.Size(50, 20)
        Me.lblCaixaCod.Text = "001"
        Me.lblCaixaCod.TabIndex = 3
        Me.lblCaixaCod.Visible = True
        '
        'cmdCaixaFind
        '
        Me.cmdCaixaFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFind.Location = New System.Drawing.Point(70, 88)
        Me.cmdCaixaFind.Name = "cmdCaixaFind"
        Me.cmdCaixaFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCaixaFind.UseVisualStyleBackColor = False
        Me.cmdCaixaFind.TabIndex = 5
        '
        'lblCaixaDescricao
        '
        Me.lblCaixaDescricao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaDescricao.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDescricao.Location = New System.Drawing.Point(108, 88)
        Me.lblCaixaDescricao.Name = "lblCaixaDescricao"
        Me.lblCaixaDescricao.Size = New System.Drawing.Size(250, 20)
        Me.lblCaixaDescricao.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(368, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 18)
        Me.Label9.Text = "Saldo"
        Me.Label9.TabIndex = 9
        '
        'LblSaldoCx
        '
        Me.LblSaldoCx.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblSaldoCx.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblSaldoCx.ForeColor = System.Drawing.Color.Black
        Me.LblSaldoCx.Location = New System.Drawing.Point(368, 88)
        Me.LblSaldoCx.Name = "LblSaldoCx"
        Me.LblSaldoCx.Size = New System.Drawing.Size(110, 20)
        Me.LblSaldoCx.Text = "0,00"
        Me.LblSaldoCx.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(488, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 18)
        Me.Label1.Text = ""
        Me.Label1.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblVencidas)
        Me.Panel1.Controls.Add(Me.cmdDataIni)
        Me.Panel1.Controls.Add(Me.cmdDataFim)
        Me.Panel1.Location = New System.Drawing.Point(630, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(345, 36)
        Me.Panel1.TabIndex = 14
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(10, 10)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(80, 20)
        Me.LblVencidas.Text = "Período"
        Me.LblVencidas.TabIndex = 16
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(100, 10)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(110, 23)
        Me.cmdDataIni.TabIndex = 18
        Me.cmdDataIni.ShowCheckBox = True
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(220, 10)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(110, 23)
        Me.cmdDataFim.TabIndex = 20
        Me.cmdDataFim.ShowCheckBox = True
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTassociada.ForeColor = System.Drawing.Color.White
        Me.cmdTassociada.Location = New System.Drawing.Point(505, 82)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.Size = New System.Drawing.Size(120, 30)
        Me.cmdTassociada.Text = "Tab. associada"
        Me.cmdTassociada.UseVisualStyleBackColor = False
        Me.cmdTassociada.TabIndex = 22
        '
        'cmdMovES
        '
        Me.cmdMovES.BackColor = System.Drawing.Color.Transparent
        Me.cmdMovES.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMovES.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMovES.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMovES.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdMovES.ForeColor = System.Drawing.Color.White
        Me.cmdMovES.Location = New System.Drawing.Point(10, 120)
        Me.cmdMovES.Name = "cmdMovES"
        Me.cmdMovES.Size = New System.Drawing.Size(152, 30)
        Me.cmdMovES.Text = "Aporte / retirada"
        Me.cmdMovES.UseVisualStyleBackColor = False
        Me.cmdMovES.TabIndex = 24
        '
        'cmdTransferencias
        '
        Me.cmdTransferencias.BackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTransferencias.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTransferencias.ForeColor = System.Drawing.Color.White
        Me.cmdTransferencias.Location = New System.Drawing.Point(172, 120)
        Me.cmdTransferencias.Name = "cmdTransferencias"
        Me.cmdTransferencias.Size = New System.Drawing.Size(128, 30)
        Me.cmdTransferencias.Text = "Transferências"
        Me.cmdTransferencias.UseVisualStyleBackColor = False
        Me.cmdTransferencias.TabIndex = 26
        '
        'cmdFiltros
        '
        Me.cmdFiltros.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltros.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiltros.ForeColor = System.Drawing.Color.White
        Me.cmdFiltros.Location = New System.Drawing.Point(310, 120)
        Me.cmdFiltros.Name = "cmdFiltros"
        Me.cmdFiltros.Size = New System.Drawing.Size(90, 30)
        Me.cmdFiltros.Text = "Filtros"
        Me.cmdFiltros.UseVisualStyleBackColor = False
        Me.cmdFiltros.TabIndex = 28
        '
        'cmdGrupos
        '
        Me.cmdGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupos.ForeColor = System.Drawing.Color.White
        Me.cmdGrupos.Location = New System.Drawing.Point(410, 120)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrupos.Text = "Grupos"
        Me.cmdGrupos.UseVisualStyleBackColor = False
        Me.cmdGrupos.TabIndex = 30
        '
        'cmdFechDiario
        '
        Me.cmdFechDiario.BackColor = System.Drawing.Color.Transparent
        Me.cmdFechDiario.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFechDiario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFechDiario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFechDiario.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFechDiario.ForeColor = System.Drawing.Color.White
        Me.cmdFechDiario.Location = New System.Drawing.Point(510, 120)
        Me.cmdFechDiario.Name = "cmdFechDiario"
        Me.cmdFechDiario.Size = New System.Drawing.Size(104, 30)
        Me.cmdFechDiario.Text = "Fechamentos"
        Me.cmdFechDiario.UseVisualStyleBackColor = False
        Me.cmdFechDiario.TabIndex = 32
        '
        'btnCC
        '
        Me.btnCC.BackColor = System.Drawing.Color.Transparent
        Me.btnCC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCC.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCC.ForeColor = System.Drawing.Color.White
        Me.btnCC.Location = New System.Drawing.Point(624, 120)
        Me.btnCC.Name = "btnCC"
        Me.btnCC.Size = New System.Drawing.Size(144, 30)
        Me.btnCC.Text = "Centros de custo"
        Me.btnCC.UseVisualStyleBackColor = False
        Me.btnCC.TabIndex = 34
        '
        'cmdRecalcular
        '
        Me.cmdRecalcular.BackColor = System.Drawing.Color.Transparent
        Me.cmdRecalcular.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRecalcular.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRecalcular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecalcular.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdRecalcular.ForeColor = System.Drawing.Color.White
        Me.cmdRecalcular.Location = New System.Drawing.Point(778, 120)
        Me.cmdRecalcular.Name = "cmdRecalcular"
        Me.cmdRecalcular.Size = New System.Drawing.Size(96, 30)
        Me.cmdRecalcular.Text = "Recalcular"
        Me.cmdRecalcular.UseVisualStyleBackColor = False
        Me.cmdRecalcular.TabIndex = 36
        '
        'cmdDetalhar
        '
        Me.cmdDetalhar.BackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDetalhar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdDetalhar.ForeColor = System.Drawing.Color.White
        Me.cmdDetalhar.Location = New System.Drawing.Point(884, 120)
        Me.cmdDetalhar.Name = "cmdDetalhar"
        Me.cmdDetalhar.Size = New System.Drawing.Size(90, 30)
        Me.cmdDetalhar.Text = "Detalhar"
        Me.cmdDetalhar.UseVisualStyleBackColor = False
        Me.cmdDetalhar.TabIndex = 38
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage5)
        Me.tab1.Controls.Add(Me.TabPage6)
        Me.tab1.Controls.Add(Me.TabPage7)
        Me.tab1.Controls.Add(Me.TabPage10)
        Me.tab1.Location = New System.Drawing.Point(10, 158)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 412)
        Me.tab1.TabIndex = 39
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.grdDCaixa)
        Me.TabPage3.Controls.Add(Me.pnlLinha)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 404)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 40
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 18)
        Me.Label6.Text = "Movimento do caixa"
        Me.Label6.TabIndex = 42
        '
        'grdDCaixa
        '
        Me.grdDCaixa.AllowUserToResizeRows = False
        Me.grdDCaixa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDCaixa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdReferencia, Me.DataH, Me.Caixa, Me.CodPC, Me.TipoConta, Me.PlanoContas, Me.Vencimento, Me.Participante, Me.Documento, Me.TipoES, Me.Valor, Me.Saldo, Me.Complemento, Me.CodCC, Me.CentroCusto})
        Me.grdDCaixa.Location = New System.Drawing.Point(10, 28)
        Me.grdDCaixa.Name = "grdDCaixa"
        Me.grdDCaixa.RowHeadersWidth = 25
        Me.grdDCaixa.Size = New System.Drawing.Size(944, 250)
        Me.grdDCaixa.TabIndex = 43
        Me.grdDCaixa.AllowUserToAddRows = False
        Me.grdDCaixa.ReadOnly = True
        Me.grdDCaixa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'IdReferencia
        '
        Me.IdReferencia.DataPropertyName = "Id_Referencia"
        Me.IdReferencia.HeaderText = "Referência"
        Me.IdReferencia.Name = "IdReferencia"
        Me.IdReferencia.Visible = False
        '
        'DataH
        '
        Me.DataH.DataPropertyName = "Data"
        Me.DataH.HeaderText = "Data"
        Me.DataH.Name = "DataH"
        '
        'Caixa
        '
        Me.Caixa.DataPropertyName = "CodigoCaixa"
        Me.Caixa.HeaderText = "Caixa"
        Me.Caixa.Name = "Caixa"
        '
        'CodPC
        '
        Me.CodPC.DataPropertyName = "CodigoHistorico"
        Me.CodPC.HeaderText = "PC"
        Me.CodPC.Name = "CodPC"
        '
        'TipoConta
        '
        Me.TipoConta.HeaderText = "Tipo"
        Me.TipoConta.Name = "TipoConta"
        Me.TipoConta.Visible = False
        '
        'PlanoContas
        '
        Me.PlanoContas.HeaderText = "Plano de contas"
        Me.PlanoContas.Name = "PlanoContas"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'Participante
        '
        Me.Participante.DataPropertyName = "NomeParticipante"
        Me.Participante.HeaderText = "Participante"
        Me.Participante.Name = "Participante"
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "NumeroDocumento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        '
        'TipoES
        '
        Me.TipoES.DataPropertyName = "TipoES"
        Me.TipoES.HeaderText = "E/S"
        Me.TipoES.Name = "TipoES"
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'Saldo
        '
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        '
        'Complemento
        '
        Me.Complemento.DataPropertyName = "Complemento"
        Me.Complemento.HeaderText = "Complemento"
        Me.Complemento.Name = "Complemento"
        '
        'CodCC
        '
        Me.CodCC.DataPropertyName = "CentroCusto"
        Me.CodCC.HeaderText = "CC"
        Me.CodCC.Name = "CodCC"
        Me.CodCC.Visible = False
        '
        'CentroCusto
        '
        Me.CentroCusto.HeaderText = "Centro de custo"
        Me.CentroCusto.Name = "CentroCusto"
        '
        'pnlLinha
        '
        Me.pnlLinha.Controls.Add(Me.LblLinhaHorizontal)
        Me.pnlLinha.Controls.Add(Me.Label23)
        Me.pnlLinha.Controls.Add(Me.LblTotPesquisa)
        Me.pnlLinha.Controls.Add(Me.Label25)
        Me.pnlLinha.Controls.Add(Me.LblTotPatE)
        Me.pnlLinha.Controls.Add(Me.LblTotPatS)
        Me.pnlLinha.Controls.Add(Me.LblTotPat)
        Me.pnlLinha.Controls.Add(Me.Label27)
        Me.pnlLinha.Controls.Add(Me.LblTotResE)
        Me.pnlLinha.Controls.Add(Me.LblTotResS)
        Me.pnlLinha.Controls.Add(Me.LblTotRes)
        Me.pnlLinha.Location = New System.Drawing.Point(10, 283)
        Me.pnlLinha.Name = "pnlLinha"
        Me.pnlLinha.Size = New System.Drawing.Size(944, 100)
        Me.pnlLinha.TabIndex = 44
        '
        'LblLinhaHorizontal
        '
        Me.LblLinhaHorizontal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblLinhaHorizontal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblLinhaHorizontal.ForeColor = System.Drawing.Color.Black
        Me.LblLinhaHorizontal.Location = New System.Drawing.Point(10, 10)
        Me.LblLinhaHorizontal.Name = "LblLinhaHorizontal"
        Me.LblLinhaHorizontal.Size = New System.Drawing.Size(924, 2)
        Me.LblLinhaHorizontal.Text = ""
        Me.LblLinhaHorizontal.TabIndex = 46
        Me.LblLinhaHorizontal.BackColor = System.Drawing.Color.White
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(10, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 18)
        Me.Label23.Text = "Total da pesquisa"
        Me.Label23.TabIndex = 48
        '
        'LblTotPesquisa
        '
        Me.LblTotPesquisa.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotPesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotPesquisa.ForeColor = System.Drawing.Color.Black
        Me.LblTotPesquisa.Location = New System.Drawing.Point(145, 17)
        Me.LblTotPesquisa.Name = "LblTotPesquisa"
        Me.LblTotPesquisa.Size = New System.Drawing.Size(110, 20)
        Me.LblTotPesquisa.Text = "0,00"
        Me.LblTotPesquisa.TabIndex = 50
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(10, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(188, 18)
        Me.Label25.Text = "Patrimônio (E / S / saldo)"
        Me.Label25.TabIndex = 52
        '
        'LblTotPatE
        '
        Me.LblTotPatE.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotPatE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotPatE.ForeColor = System.Drawing.Color.Black
        Me.LblTotPatE.Location = New System.Drawing.Point(208, 42)
        Me.LblTotPatE.Name = "LblTotPatE"
        Me.LblTotPatE.Size = New System.Drawing.Size(110, 20)
        Me.LblTotPatE.Text = "0,00"
        Me.LblTotPatE.TabIndex = 54
        '
        'LblTotPatS
        '
        Me.LblTotPatS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotPatS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotPatS.ForeColor = System.Drawing.Color.Black
        Me.LblTotPatS.Location = New System.Drawing.Point(328, 42)
        Me.LblTotPatS.Name = "LblTotPatS"
        Me.LblTotPatS.Size = New System.Drawing.Size(110, 20)
        Me.LblTotPatS.Text = "0,00"
        Me.LblTotPatS.TabIndex = 56
        '
        'LblTotPat
        '
        Me.LblTotPat.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotPat.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotPat.ForeColor = System.Drawing.Color.Black
        Me.LblTotPat.Location = New System.Drawing.Point(448, 42)
        Me.LblTotPat.Name = "LblTotPat"
        Me.LblTotPat.Size = New System.Drawing.Size(110, 20)
        Me.LblTotPat.Text = "0,00"
        Me.LblTotPat.TabIndex = 58
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(10, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(181, 18)
        Me.Label27.Text = "Resultado (E / S / saldo)"
        Me.Label27.TabIndex = 60
        '
        'LblTotResE
        '
        Me.LblTotResE.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotResE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotResE.ForeColor = System.Drawing.Color.Black
        Me.LblTotResE.Location = New System.Drawing.Point(201, 67)
        Me.LblTotResE.Name = "LblTotResE"
        Me.LblTotResE.Size = New System.Drawing.Size(110, 20)
        Me.LblTotResE.Text = "0,00"
        Me.LblTotResE.TabIndex = 62
        '
        'LblTotResS
        '
        Me.LblTotResS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotResS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotResS.ForeColor = System.Drawing.Color.Black
        Me.LblTotResS.Location = New System.Drawing.Point(321, 67)
        Me.LblTotResS.Name = "LblTotResS"
        Me.LblTotResS.Size = New System.Drawing.Size(110, 20)
        Me.LblTotResS.Text = "0,00"
        Me.LblTotResS.TabIndex = 64
        '
        'LblTotRes
        '
        Me.LblTotRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotRes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotRes.ForeColor = System.Drawing.Color.Black
        Me.LblTotRes.Location = New System.Drawing.Point(441, 67)
        Me.LblTotRes.Name = "LblTotRes"
        Me.LblTotRes.Size = New System.Drawing.Size(110, 20)
        Me.LblTotRes.Text = "0,00"
        Me.LblTotRes.TabIndex = 66
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage4.Controls.Add(Me.pnES)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 404)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 67
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(10, 10)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat1.Text = "Voltar"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 69
        '
        'pnES
        '
        Me.pnES.Controls.Add(Me.LblTipoES)
        Me.pnES.Controls.Add(Me.Label2)
        Me.pnES.Controls.Add(Me.txtValor)
        Me.pnES.Controls.Add(Me.Label4)
        Me.pnES.Controls.Add(Me.txtMotivoAp)
        Me.pnES.Controls.Add(Me.Label31)
        Me.pnES.Controls.Add(Me.txtCCusto2)
        Me.pnES.Controls.Add(Me.PN_BotaoFlat5)
        Me.pnES.Controls.Add(Me.lblCentroCusto2)
        Me.pnES.Controls.Add(Me.cmdConfirma)
        Me.pnES.Controls.Add(Me.MonthCalendar1)
        Me.pnES.Location = New System.Drawing.Point(110, 10)
        Me.pnES.Name = "pnES"
        Me.pnES.Size = New System.Drawing.Size(560, 370)
        Me.pnES.TabIndex = 70
        '
        'LblTipoES
        '
        Me.LblTipoES.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTipoES.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTipoES.ForeColor = System.Drawing.Color.Black
        Me.LblTipoES.Location = New System.Drawing.Point(10, 28)
        Me.LblTipoES.Name = "LblTipoES"
        Me.LblTipoES.Size = New System.Drawing.Size(129, 20)
        Me.LblTipoES.Text = "Aporte de capital"
        Me.LblTipoES.TabIndex = 72
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(149, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.Text = "Valor"
        Me.Label2.TabIndex = 74
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValor.Location = New System.Drawing.Point(149, 28)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(110, 23)
        Me.txtValor.TabIndex = 76
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(269, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 18)
        Me.Label4.Text = "Motivo"
        Me.Label4.TabIndex = 78
        '
        'txtMotivoAp
        '
        Me.txtMotivoAp.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMotivoAp.Location = New System.Drawing.Point(269, 28)
        Me.txtMotivoAp.Name = "txtMotivoAp"
        Me.txtMotivoAp.Size = New System.Drawing.Size(250, 23)
        Me.txtMotivoAp.TabIndex = 80
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(10, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(111, 18)
        Me.Label31.Text = "Centro de custo"
        Me.Label31.TabIndex = 82
        '
        'txtCCusto2
        '
        Me.txtCCusto2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto2.Location = New System.Drawing.Point(10, 74)
        Me.txtCCusto2.Name = "txtCCusto2"
        Me.txtCCusto2.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto2.TabIndex = 84
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(131, 74)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.PN_ImageOff = My.Resources.Resources.procura
        Me.PN_BotaoFlat5.PN_ImageOn = My.Resources.Resources.procura_P
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(28, 27)
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat5.TabIndex = 86
        '
        'lblCentroCusto2
        '
        Me.lblCentroCusto2.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto2.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto2.Location = New System.Drawing.Point(169, 74)
        Me.lblCentroCusto2.Name = "lblCentroCusto2"
        Me.lblCentroCusto2.Size = New System.Drawing.Size(200, 20)
        Me.lblCentroCusto2.TabIndex = 88
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirma.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdConfirma.ForeColor = System.Drawing.Color.White
        Me.cmdConfirma.Location = New System.Drawing.Point(10, 106)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(90, 30)
        Me.cmdConfirma.Text = "Confirmar"
        Me.cmdConfirma.UseVisualStyleBackColor = False
        Me.cmdConfirma.TabIndex = 90
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(10, 141)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.Size = New System.Drawing.Size(230, 165)
        Me.MonthCalendar1.TabIndex = 92
        Me.MonthCalendar1.MaxSelectionCount = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtValorRet)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtMotivoRet)
        Me.Panel2.Controls.Add(Me.cmdConfirmaRet)
        Me.Panel2.Location = New System.Drawing.Point(580, 46)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 200)
        Me.Panel2.TabIndex = 93
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 18)
        Me.Label5.Text = "Retirada"
        Me.Label5.TabIndex = 95
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(82, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 18)
        Me.Label7.Text = "Valor"
        Me.Label7.TabIndex = 97
        '
        'txtValorRet
        '
        Me.txtValorRet.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValorRet.Location = New System.Drawing.Point(82, 28)
        Me.txtValorRet.Name = "txtValorRet"
        Me.txtValorRet.Size = New System.Drawing.Size(110, 23)
        Me.txtValorRet.TabIndex = 99
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 18)
        Me.Label8.Text = "Motivo"
        Me.Label8.TabIndex = 101
        '
        'txtMotivoRet
        '
        Me.txtMotivoRet.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMotivoRet.Location = New System.Drawing.Point(10, 74)
        Me.txtMotivoRet.Name = "txtMotivoRet"
        Me.txtMotivoRet.Size = New System.Drawing.Size(200, 23)
        Me.txtMotivoRet.TabIndex = 103
        '
        'cmdConfirmaRet
        '
        Me.cmdConfirmaRet.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaRet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaRet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaRet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmaRet.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdConfirmaRet.ForeColor = System.Drawing.Color.White
        Me.cmdConfirmaRet.Location = New System.Drawing.Point(220, 56)
        Me.cmdConfirmaRet.Name = "cmdConfirmaRet"
        Me.cmdConfirmaRet.Size = New System.Drawing.Size(90, 30)
        Me.cmdConfirmaRet.Text = "Confirmar"
        Me.cmdConfirmaRet.UseVisualStyleBackColor = False
        Me.cmdConfirmaRet.TabIndex = 105
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cboBancos)
        Me.TabPage1.Controls.Add(Me.LblNFantasia)
        Me.TabPage1.Controls.Add(Me.cmdArquivo)
        Me.TabPage1.Controls.Add(Me.LblArquivo)
        Me.TabPage1.Controls.Add(Me.grdBco)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(956, 404)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 106
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 18)
        Me.Label10.Text = "Banco"
        Me.Label10.TabIndex = 108
        '
        'cboBancos
        '
        Me.cboBancos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboBancos.Items.AddRange(New Object() {})
        Me.cboBancos.Location = New System.Drawing.Point(10, 28)
        Me.cboBancos.Name = "cboBancos"
        Me.cboBancos.Size = New System.Drawing.Size(200, 23)
        Me.cboBancos.TabIndex = 110
        '
        'LblNFantasia
        '
        Me.LblNFantasia.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblNFantasia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblNFantasia.ForeColor = System.Drawing.Color.Black
        Me.LblNFantasia.Location = New System.Drawing.Point(220, 28)
        Me.LblNFantasia.Name = "LblNFantasia"
        Me.LblNFantasia.Size = New System.Drawing.Size(110, 20)
        Me.LblNFantasia.Text = ""
        Me.LblNFantasia.TabIndex = 112
        '
        'cmdArquivo
        '
        Me.cmdArquivo.BackColor = System.Drawing.Color.Transparent
        Me.cmdArquivo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdArquivo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdArquivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdArquivo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdArquivo.ForeColor = System.Drawing.Color.White
        Me.cmdArquivo.Location = New System.Drawing.Point(340, 10)
        Me.cmdArquivo.Name = "cmdArquivo"
        Me.cmdArquivo.Size = New System.Drawing.Size(96, 30)
        Me.cmdArquivo.Text = "Arquivo..."
        Me.cmdArquivo.UseVisualStyleBackColor = False
        Me.cmdArquivo.TabIndex = 114
        '
        'LblArquivo
        '
        Me.LblArquivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblArquivo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblArquivo.ForeColor = System.Drawing.Color.Black
        Me.LblArquivo.Location = New System.Drawing.Point(446, 28)
        Me.LblArquivo.Name = "LblArquivo"
        Me.LblArquivo.Size = New System.Drawing.Size(400, 20)
        Me.LblArquivo.Text = ""
        Me.LblArquivo.TabIndex = 116
        '
        'grdBco
        '
        Me.grdBco.AllowUserToResizeRows = False
        Me.grdBco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn13})
        Me.grdBco.Location = New System.Drawing.Point(10, 56)
        Me.grdBco.Name = "grdBco"
        Me.grdBco.RowHeadersWidth = 25
        Me.grdBco.Size = New System.Drawing.Size(944, 300)
        Me.grdBco.TabIndex = 117
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Histórico"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Documento"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Valor"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "E/S"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Plano de contas"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Centro de custo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Complemento"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.cmdDataTransf)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txtValorTransf)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtComplemento)
        Me.TabPage2.Controls.Add(Me.cmdConfirmaTransf)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(956, 404)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 118
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.lblCodCaixaOrig)
        Me.Panel4.Controls.Add(Me.cmdFindCxOrig)
        Me.Panel4.Controls.Add(Me.lblCaixaOrigem)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.lblCodCaixaDest)
        Me.Panel4.Controls.Add(Me.cmdCaixaFindDest)
        Me.Panel4.Controls.Add(Me.lblCaixaDestino)
        Me.Panel4.Location = New System.Drawing.Point(10, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(560, 102)
        Me.Panel4.TabIndex = 119
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(10, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 18)
        Me.Label14.Text = "Caixa de origem"
        Me.Label14.TabIndex = 121
        '
        'lblCodCaixaOrig
        '
        Me.lblCodCaixaOrig.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCodCaixaOrig.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCodCaixaOrig.ForeColor = System.Drawing.Color.Black
        Me.lblCodCaixaOrig.Location = New System.Drawing.Point(10, 28)
        Me.lblCodCaixaOrig.Name = "lblCodCaixaOrig"
        Me.lblCodCaixaOrig.Size = New System.Drawing.Size(110, 20)
        Me.lblCodCaixaOrig.TabIndex = 123
        '
        'cmdFindCxOrig
        '
        Me.cmdFindCxOrig.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindCxOrig.FlatAppearance.BorderSize = 0
        Me.cmdFindCxOrig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindCxOrig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindCxOrig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindCxOrig.Location = New System.Drawing.Point(131, 28)
        Me.cmdFindCxOrig.Name = "cmdFindCxOrig"
        Me.cmdFindCxOrig.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindCxOrig.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindCxOrig.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindCxOrig.UseVisualStyleBackColor = False
        Me.cmdFindCxOrig.TabIndex = 125
        '
        'lblCaixaOrigem
        '
        Me.lblCaixaOrigem.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaOrigem.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaOrigem.Location = New System.Drawing.Point(169, 28)
        Me.lblCaixaOrigem.Name = "lblCaixaOrigem"
        Me.lblCaixaOrigem.Size = New System.Drawing.Size(200, 20)
        Me.lblCaixaOrigem.TabIndex = 127
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(379, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 18)
        Me.Label16.Text = "Caixa de destino"
        Me.Label16.TabIndex = 129
        '
        'lblCodCaixaDest
        '
        Me.lblCodCaixaDest.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCodCaixaDest.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCodCaixaDest.ForeColor = System.Drawing.Color.Black
        Me.lblCodCaixaDest.Location = New System.Drawing.Point(379, 28)
        Me.lblCodCaixaDest.Name = "lblCodCaixaDest"
        Me.lblCodCaixaDest.Size = New System.Drawing.Size(110, 20)
        Me.lblCodCaixaDest.TabIndex = 131
        '
        'cmdCaixaFindDest
        '
        Me.cmdCaixaFindDest.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFindDest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFindDest.Location = New System.Drawing.Point(507, 28)
        Me.cmdCaixaFindDest.Name = "cmdCaixaFindDest"
        Me.cmdCaixaFindDest.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFindDest.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFindDest.Size = New System.Drawing.Size(28, 27)
        Me.cmdCaixaFindDest.UseVisualStyleBackColor = False
        Me.cmdCaixaFindDest.TabIndex = 133
        '
        'lblCaixaDestino
        '
        Me.lblCaixaDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaDestino.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDestino.Location = New System.Drawing.Point(10, 78)
        Me.lblCaixaDestino.Name = "lblCaixaDestino"
        Me.lblCaixaDestino.Size = New System.Drawing.Size(200, 20)
        Me.lblCaixaDestino.TabIndex = 135
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(580, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(230, 18)
        Me.Label11.Text = "Data"
        Me.Label11.TabIndex = 137
        '
        'cmdDataTransf
        '
        Me.cmdDataTransf.Location = New System.Drawing.Point(580, 28)
        Me.cmdDataTransf.Name = "cmdDataTransf"
        Me.cmdDataTransf.Size = New System.Drawing.Size(230, 165)
        Me.cmdDataTransf.TabIndex = 139
        Me.cmdDataTransf.MaxSelectionCount = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(820, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.Text = "Valor"
        Me.Label12.TabIndex = 141
        '
        'txtValorTransf
        '
        Me.txtValorTransf.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValorTransf.Location = New System.Drawing.Point(820, 28)
        Me.txtValorTransf.Name = "txtValorTransf"
        Me.txtValorTransf.Size = New System.Drawing.Size(110, 23)
        Me.txtValorTransf.TabIndex = 143
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(10, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 18)
        Me.Label13.Text = "Complemento"
        Me.Label13.TabIndex = 145
        '
        'txtComplemento
        '
        Me.txtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtComplemento.Location = New System.Drawing.Point(10, 216)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(300, 23)
        Me.txtComplemento.TabIndex = 147
        '
        'cmdConfirmaTransf
        '
        Me.cmdConfirmaTransf.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaTransf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaTransf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaTransf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmaTransf.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdConfirmaTransf.ForeColor = System.Drawing.Color.White
        Me.cmdConfirmaTransf.Location = New System.Drawing.Point(320, 198)
        Me.cmdConfirmaTransf.Name = "cmdConfirmaTransf"
        Me.cmdConfirmaTransf.Size = New System.Drawing.Size(96, 30)
        Me.cmdConfirmaTransf.Text = "Transferir"
        Me.cmdConfirmaTransf.UseVisualStyleBackColor = False
        Me.cmdConfirmaTransf.TabIndex = 149
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(426, 216)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 18)
        Me.Label15.Text = ""
        Me.Label15.TabIndex = 151
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.chkTransferencias)
        Me.TabPage5.Controls.Add(Me.LblTitPlanoContas)
        Me.TabPage5.Controls.Add(Me.txtPContas)
        Me.TabPage5.Controls.Add(Me.cmdPCFind)
        Me.TabPage5.Controls.Add(Me.lblPlanoContas)
        Me.TabPage5.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage5.Controls.Add(Me.LblTitCentroCusto)
        Me.TabPage5.Controls.Add(Me.txtCCusto)
        Me.TabPage5.Controls.Add(Me.cmdCCFind)
        Me.TabPage5.Controls.Add(Me.lblCentroCusto)
        Me.TabPage5.Controls.Add(Me.cmdAtualizar)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(956, 404)
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.TabIndex = 152
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(10, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 18)
        Me.Label17.Text = "Filtros"
        Me.Label17.TabIndex = 154
        '
        'chkTransferencias
        '
        Me.chkTransferencias.AutoSize = True
        Me.chkTransferencias.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTransferencias.ForeColor = System.Drawing.Color.White
        Me.chkTransferencias.Location = New System.Drawing.Point(75, 10)
        Me.chkTransferencias.Name = "chkTransferencias"
        Me.chkTransferencias.Size = New System.Drawing.Size(179, 20)
        Me.chkTransferencias.Text = "Incluir transferências"
        Me.chkTransferencias.TabIndex = 156
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(264, 10)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(111, 18)
        Me.LblTitPlanoContas.Text = "Plano de contas"
        Me.LblTitPlanoContas.TabIndex = 158
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(264, 28)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 160
        '
        'cmdPCFind
        '
        Me.cmdPCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.BorderSize = 0
        Me.cmdPCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind.Location = New System.Drawing.Point(385, 28)
        Me.cmdPCFind.Name = "cmdPCFind"
        Me.cmdPCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdPCFind.UseVisualStyleBackColor = False
        Me.cmdPCFind.TabIndex = 162
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(423, 28)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(220, 20)
        Me.lblPlanoContas.TabIndex = 164
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(653, 10)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat2.Text = "Limpar"
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 166
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(753, 10)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(111, 18)
        Me.LblTitCentroCusto.Text = "Centro de custo"
        Me.LblTitCentroCusto.TabIndex = 168
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(753, 28)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 170
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Location = New System.Drawing.Point(874, 28)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind.UseVisualStyleBackColor = False
        Me.cmdCCFind.TabIndex = 172
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(10, 78)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(220, 20)
        Me.lblCentroCusto.TabIndex = 174
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAtualizar.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizar.Location = New System.Drawing.Point(240, 60)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.Size = New System.Drawing.Size(90, 30)
        Me.cmdAtualizar.Text = "Aplicar"
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        Me.cmdAtualizar.TabIndex = 176
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.cmdMesAno)
        Me.TabPage6.Controls.Add(Me.txtMes)
        Me.TabPage6.Controls.Add(Me.cmdAtualizaResumo)
        Me.TabPage6.Controls.Add(Me.chkN2)
        Me.TabPage6.Controls.Add(Me.chkN3)
        Me.TabPage6.Controls.Add(Me.CheckBox1)
        Me.TabPage6.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.tvGrupo)
        Me.TabPage6.Controls.Add(Me.tabGrafPzz)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(956, 404)
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.TabIndex = 177
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 18)
        Me.Label21.Text = "Mês / ano"
        Me.Label21.TabIndex = 179
        '
        'cmdMesAno
        '
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdMesAno.Location = New System.Drawing.Point(10, 28)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(100, 23)
        Me.cmdMesAno.TabIndex = 181
        Me.cmdMesAno.CustomFormat = "MM/yyyy"
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'txtMes
        '
        Me.txtMes.AutoSize = True
        Me.txtMes.BackColor = System.Drawing.Color.Transparent
        Me.txtMes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMes.ForeColor = System.Drawing.Color.White
        Me.txtMes.Location = New System.Drawing.Point(120, 28)
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Size = New System.Drawing.Size(10, 18)
        Me.txtMes.Text = ""
        Me.txtMes.TabIndex = 183
        '
        'cmdAtualizaResumo
        '
        Me.cmdAtualizaResumo.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaResumo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaResumo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaResumo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizaResumo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAtualizaResumo.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizaResumo.Location = New System.Drawing.Point(140, 10)
        Me.cmdAtualizaResumo.Name = "cmdAtualizaResumo"
        Me.cmdAtualizaResumo.Size = New System.Drawing.Size(90, 30)
        Me.cmdAtualizaResumo.Text = "Atualizar"
        Me.cmdAtualizaResumo.UseVisualStyleBackColor = False
        Me.cmdAtualizaResumo.TabIndex = 185
        '
        'chkN2
        '
        Me.chkN2.AutoSize = True
        Me.chkN2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkN2.ForeColor = System.Drawing.Color.White
        Me.chkN2.Location = New System.Drawing.Point(240, 10)
        Me.chkN2.Name = "chkN2"
        Me.chkN2.Size = New System.Drawing.Size(90, 20)
        Me.chkN2.Text = "Nível 2"
        Me.chkN2.TabIndex = 187
        '
        'chkN3
        '
        Me.chkN3.AutoSize = True
        Me.chkN3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkN3.ForeColor = System.Drawing.Color.White
        Me.chkN3.Location = New System.Drawing.Point(340, 10)
        Me.chkN3.Name = "chkN3"
        Me.chkN3.Size = New System.Drawing.Size(90, 20)
        Me.chkN3.Text = "Nível 3"
        Me.chkN3.TabIndex = 189
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(440, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox1.Text = ""
        Me.CheckBox1.TabIndex = 191
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat4.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(540, 10)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(144, 30)
        Me.PN_BotaoFlat4.Text = "Gráfico / médias"
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat4.TabIndex = 193
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(694, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 18)
        Me.Label18.Text = ""
        Me.Label18.TabIndex = 195
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(714, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 18)
        Me.Label19.Text = ""
        Me.Label19.TabIndex = 197
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(734, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 18)
        Me.Label22.Text = ""
        Me.Label22.TabIndex = 199
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(754, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 18)
        Me.Label20.Text = ""
        Me.Label20.TabIndex = 201
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(774, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 18)
        Me.Label24.Text = ""
        Me.Label24.TabIndex = 203
        '
        'tvGrupo
        '
        Me.tvGrupo.Location = New System.Drawing.Point(10, 46)
        Me.tvGrupo.Name = "tvGrupo"
        Me.tvGrupo.Size = New System.Drawing.Size(280, 320)
        Me.tvGrupo.TabIndex = 205
        Me.tvGrupo.CheckBoxes = True
        '
        'tabGrafPzz
        '
        Me.tabGrafPzz.Controls.Add(Me.TabPage8)
        Me.tabGrafPzz.Controls.Add(Me.TabPage9)
        Me.tabGrafPzz.Location = New System.Drawing.Point(300, 46)
        Me.tabGrafPzz.Name = "tabGrafPzz"
        Me.tabGrafPzz.SelectedIndex = 0
        Me.tabGrafPzz.Size = New System.Drawing.Size(640, 330)
        Me.tabGrafPzz.TabIndex = 206
        Me.tabGrafPzz.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabGrafPzz.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.grdpG)
        Me.TabPage8.Controls.Add(Me.webGrafGpzz)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(632, 322)
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.TabIndex = 207
        '
        'grdpG
        '
        Me.grdpG.AllowUserToResizeRows = False
        Me.grdpG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdpG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoGrupo, Me.gTipoES, Me.Grupo, Me.gValor, Me.ValorMA})
        Me.grdpG.Location = New System.Drawing.Point(10, 10)
        Me.grdpG.Name = "grdpG"
        Me.grdpG.RowHeadersWidth = 25
        Me.grdpG.Size = New System.Drawing.Size(620, 300)
        Me.grdpG.TabIndex = 208
        Me.grdpG.AllowUserToAddRows = False
        '
        'CodigoGrupo
        '
        Me.CodigoGrupo.HeaderText = "Código"
        Me.CodigoGrupo.Name = "CodigoGrupo"
        Me.CodigoGrupo.Visible = False
        '
        'gTipoES
        '
        Me.gTipoES.HeaderText = "E/S"
        Me.gTipoES.Name = "gTipoES"
        '
        'Grupo
        '
        Me.Grupo.HeaderText = "Grupo"
        Me.Grupo.Name = "Grupo"
        '
        'gValor
        '
        Me.gValor.HeaderText = "Valor"
        Me.gValor.Name = "gValor"
        '
        'ValorMA
        '
        Me.ValorMA.HeaderText = "Mês anterior"
        Me.ValorMA.Name = "ValorMA"
        '
        'webGrafGpzz
        '
        Me.webGrafGpzz.Location = New System.Drawing.Point(10, 10)
        Me.webGrafGpzz.Name = "webGrafGpzz"
        Me.webGrafGpzz.Size = New System.Drawing.Size(620, 300)
        Me.webGrafGpzz.TabIndex = 210
        Me.webGrafGpzz.Visible = False
        Me.webGrafGpzz.ScriptErrorsSuppressed = True
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.cboQtdMeses)
        Me.TabPage9.Controls.Add(Me.grdDet)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(632, 322)
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.TabIndex = 211
        '
        'cboQtdMeses
        '
        Me.cboQtdMeses.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboQtdMeses.Items.AddRange(New Object() {"3", "6", "12"})
        Me.cboQtdMeses.Location = New System.Drawing.Point(10, 10)
        Me.cboQtdMeses.Name = "cboQtdMeses"
        Me.cboQtdMeses.Size = New System.Drawing.Size(200, 23)
        Me.cboQtdMeses.TabIndex = 213
        Me.cboQtdMeses.Text = "6"
        '
        'grdDet
        '
        Me.grdDet.AllowUserToResizeRows = False
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetCodGrupo, Me.DataGridViewTextBoxColumn5, Me.PCDet, Me.Media06})
        Me.grdDet.Location = New System.Drawing.Point(10, 38)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.RowHeadersWidth = 25
        Me.grdDet.Size = New System.Drawing.Size(620, 270)
        Me.grdDet.TabIndex = 214
        Me.grdDet.AllowUserToAddRows = False
        '
        'DetCodGrupo
        '
        Me.DetCodGrupo.HeaderText = "Código"
        Me.DetCodGrupo.Name = "DetCodGrupo"
        Me.DetCodGrupo.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Grupo"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'PCDet
        '
        Me.PCDet.HeaderText = "Plano de contas"
        Me.PCDet.Name = "PCDet"
        '
        'Media06
        '
        Me.Media06.HeaderText = "Média"
        Me.Media06.Name = "Media06"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.cmdDataFt)
        Me.TabPage7.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.grdFechamentos)
        Me.TabPage7.Controls.Add(Me.Label29)
        Me.TabPage7.Controls.Add(Me.grdPgtos)
        Me.TabPage7.Controls.Add(Me.grdFechContas)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(956, 404)
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.TabIndex = 215
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(10, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 18)
        Me.Label26.Text = "Data"
        Me.Label26.TabIndex = 217
        '
        'cmdDataFt
        '
        Me.cmdDataFt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFt.Location = New System.Drawing.Point(10, 28)
        Me.cmdDataFt.Name = "cmdDataFt"
        Me.cmdDataFt.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFt.TabIndex = 219
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat3.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(120, 10)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat3.Text = "Atualizar"
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat3.TabIndex = 221
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(10, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 18)
        Me.Label28.Text = "Fechamentos"
        Me.Label28.TabIndex = 223
        '
        'grdFechamentos
        '
        Me.grdFechamentos.AllowUserToResizeRows = False
        Me.grdFechamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFechamentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FechData, Me.Sequencia})
        Me.grdFechamentos.Location = New System.Drawing.Point(10, 80)
        Me.grdFechamentos.Name = "grdFechamentos"
        Me.grdFechamentos.RowHeadersWidth = 25
        Me.grdFechamentos.Size = New System.Drawing.Size(250, 290)
        Me.grdFechamentos.TabIndex = 224
        Me.grdFechamentos.AllowUserToAddRows = False
        Me.grdFechamentos.ReadOnly = True
        '
        'FechData
        '
        Me.FechData.HeaderText = "Data"
        Me.FechData.Name = "FechData"
        '
        'Sequencia
        '
        Me.Sequencia.HeaderText = "Seq."
        Me.Sequencia.Name = "Sequencia"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(270, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(146, 18)
        Me.Label29.Text = "Pagamentos por caixa"
        Me.Label29.TabIndex = 226
        '
        'grdPgtos
        '
        Me.grdPgtos.AllowUserToResizeRows = False
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoPagamento, Me.Descricao})
        Me.grdPgtos.Location = New System.Drawing.Point(270, 80)
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.RowHeadersWidth = 25
        Me.grdPgtos.Size = New System.Drawing.Size(330, 290)
        Me.grdPgtos.TabIndex = 227
        Me.grdPgtos.AllowUserToAddRows = False
        Me.grdPgtos.ReadOnly = True
        '
        'CodigoPagamento
        '
        Me.CodigoPagamento.HeaderText = "Cód."
        Me.CodigoPagamento.Name = "CodigoPagamento"
        Me.CodigoPagamento.Visible = False
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Pagamento"
        Me.Descricao.Name = "Descricao"
        '
        'grdFechContas
        '
        Me.grdFechContas.AllowUserToResizeRows = False
        Me.grdFechContas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFechContas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FechPC, Me.FechPlanoContas, Me.FechPCCC, Me.FechCentroCusto, Me.FechValor})
        Me.grdFechContas.Location = New System.Drawing.Point(610, 80)
        Me.grdFechContas.Name = "grdFechContas"
        Me.grdFechContas.RowHeadersWidth = 25
        Me.grdFechContas.Size = New System.Drawing.Size(330, 290)
        Me.grdFechContas.TabIndex = 228
        Me.grdFechContas.AllowUserToAddRows = False
        '
        'FechPC
        '
        Me.FechPC.HeaderText = "PC"
        Me.FechPC.Name = "FechPC"
        '
        'FechPlanoContas
        '
        Me.FechPlanoContas.HeaderText = "Plano de contas"
        Me.FechPlanoContas.Name = "FechPlanoContas"
        '
        'FechPCCC
        '
        Me.FechPCCC.HeaderText = "PC-CC"
        Me.FechPCCC.Name = "FechPCCC"
        Me.FechPCCC.Visible = False
        '
        'FechCentroCusto
        '
        Me.FechCentroCusto.HeaderText = "Centro de custo"
        Me.FechCentroCusto.Name = "FechCentroCusto"
        '
        'FechValor
        '
        Me.FechValor.HeaderText = "Valor"
        Me.FechValor.Name = "FechValor"
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.Label30)
        Me.TabPage10.Controls.Add(Me.dtpDe)
        Me.TabPage10.Controls.Add(Me.dtpAte)
        Me.TabPage10.Controls.Add(Me.btnAtualiza)
        Me.TabPage10.Controls.Add(Me.grdCentroCusto)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(956, 404)
        Me.TabPage10.UseVisualStyleBackColor = False
        Me.TabPage10.TabIndex = 229
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(10, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 18)
        Me.Label30.Text = "Período"
        Me.Label30.TabIndex = 231
        '
        'dtpDe
        '
        Me.dtpDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDe.Location = New System.Drawing.Point(10, 28)
        Me.dtpDe.Name = "dtpDe"
        Me.dtpDe.Size = New System.Drawing.Size(100, 23)
        Me.dtpDe.TabIndex = 233
        '
        'dtpAte
        '
        Me.dtpAte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAte.Location = New System.Drawing.Point(120, 28)
        Me.dtpAte.Name = "dtpAte"
        Me.dtpAte.Size = New System.Drawing.Size(100, 23)
        Me.dtpAte.TabIndex = 235
        '
        'btnAtualiza
        '
        Me.btnAtualiza.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualiza.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAtualiza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAtualiza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualiza.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAtualiza.ForeColor = System.Drawing.Color.White
        Me.btnAtualiza.Location = New System.Drawing.Point(230, 10)
        Me.btnAtualiza.Name = "btnAtualiza"
        Me.btnAtualiza.Size = New System.Drawing.Size(90, 30)
        Me.btnAtualiza.Text = "Atualizar"
        Me.btnAtualiza.UseVisualStyleBackColor = False
        Me.btnAtualiza.TabIndex = 237
        '
        'grdCentroCusto
        '
        Me.grdCentroCusto.AllowUserToResizeRows = False
        Me.grdCentroCusto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCentroCusto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.Desc, Me.Entrada, Me.Saida, Me.CCSaldo})
        Me.grdCentroCusto.Location = New System.Drawing.Point(10, 56)
        Me.grdCentroCusto.Name = "grdCentroCusto"
        Me.grdCentroCusto.RowHeadersWidth = 25
        Me.grdCentroCusto.Size = New System.Drawing.Size(944, 300)
        Me.grdCentroCusto.TabIndex = 238
        Me.grdCentroCusto.AllowUserToAddRows = False
        Me.grdCentroCusto.ReadOnly = True
        '
        'codigo
        '
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.Visible = False
        '
        'Desc
        '
        Me.Desc.HeaderText = "Descrição"
        Me.Desc.Name = "Desc"
        '
        'Entrada
        '
        Me.Entrada.HeaderText = "Entrada"
        Me.Entrada.Name = "Entrada"
        '
        'Saida
        '
        Me.Saida.HeaderText = "Saída"
        Me.Saida.Name = "Saida"
        '
        'CCSaldo
        '
        Me.CCSaldo.HeaderText = "Saldo"
        Me.CCSaldo.Name = "CCSaldo"
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(10, 578)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 240
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(110, 578)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 242
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdExcluir.ForeColor = System.Drawing.Color.White
        Me.cmdExcluir.Location = New System.Drawing.Point(210, 578)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(90, 30)
        Me.cmdExcluir.Text = "Excluir"
        Me.cmdExcluir.UseVisualStyleBackColor = False
        Me.cmdExcluir.TabIndex = 244
        Me.cmdExcluir.Visible = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimir.ForeColor = System.Drawing.Color.White
        Me.cmdImprimir.Location = New System.Drawing.Point(310, 578)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.TabIndex = 246
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(420, 583)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(110, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 248
        '
        'ofd1
        '
        Me.ofd1.FileName = ""
        Me.ofd1.Filter = "Extrato (*.csv;*.txt;*.ofx)|*.csv;*.txt;*.ofx|Todos (*.*)|*.*"
        '
        'ToolTip1
        '
        '
        'f_CaixaDemonstrativo_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.cmdDetalhar)
        Me.Controls.Add(Me.cmdRecalcular)
        Me.Controls.Add(Me.btnCC)
        Me.Controls.Add(Me.cmdFechDiario)
        Me.Controls.Add(Me.cmdGrupos)
        Me.Controls.Add(Me.cmdFiltros)
        Me.Controls.Add(Me.cmdTransferencias)
        Me.Controls.Add(Me.cmdMovES)
        Me.Controls.Add(Me.cmdTassociada)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblSaldoCx)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblCaixaDescricao)
        Me.Controls.Add(Me.cmdCaixaFind)
        Me.Controls.Add(Me.lblCaixaCod)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_CaixaDemonstrativo_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demonstrativo de Caixa"
        CType(Me.grdCentroCusto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.pnlLinha.ResumeLayout(False)
        Me.pnlLinha.PerformLayout()
        CType(Me.grdFechContas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.tabGrafPzz.ResumeLayout(False)
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFechamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdpG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdBco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnES.ResumeLayout(False)
        Me.pnES.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdDCaixa, System.ComponentModel.ISupportInitialize).EndInit()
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
