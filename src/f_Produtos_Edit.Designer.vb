<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents grdSugestao As System.Windows.Forms.DataGridView
    Friend WithEvents txtProcurar As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdGrupos As PN_BotaoFlat
    Friend WithEvents cmdTributacao As PN_BotaoFlat
    Friend WithEvents cmdSugestao As PN_BotaoFlat
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdGrupoFind As PN_BotaoFlat
    Friend WithEvents txtGrupoInterno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Public varTela As String
    Friend WithEvents chkSugMenor As System.Windows.Forms.CheckBox
    Friend WithEvents chkSugMaior As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdConsultaP As PN_BotaoFlat
    Friend WithEvents cmdDataAltFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDataAltIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdEtiquetasC As PN_BotaoFlat
    Friend WithEvents cmdConsGS As PN_BotaoFlat
    Friend WithEvents txtGrupo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Friend WithEvents lblGrupoS As System.Windows.Forms.Label
    Friend WithEvents tabSug As PN_Tab
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents grdProdG As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Private varTelaMax As Boolean
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tabTPesq As PN_Tab
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNGrupo As System.Windows.Forms.Label
    Friend WithEvents lblCodGrupo As System.Windows.Forms.Label
    Friend WithEvents grdPromocao As System.Windows.Forms.DataGridView
    Friend WithEvents cmdPromocao As PN_BotaoFlat
    Friend WithEvents tabEdicaoPreco As PN_Tab
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdFindEd As PN_BotaoFlat
    Friend WithEvents txtDescricaoEd As System.Windows.Forms.TextBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents cmdPrecosGrupos As PN_BotaoFlat
    Friend WithEvents cmdProdutos As PN_BotaoFlat
    Friend WithEvents cmdGrupoEdit As PN_BotaoFlat
    Friend WithEvents cmdProdEdit As PN_BotaoFlat
    Friend WithEvents pCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pEntradaPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pPrecoVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pPromocao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pFinaliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents cmdFiltroForn As PN_BotaoFlat
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents txtNotaFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdAtualizar As PN_BotaoFlat
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents grdProdTrib As System.Windows.Forms.DataGridView
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdImprimeCE As PN_BotaoFlat
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents cmdInativar As PN_BotaoFlat
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Seleciona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCodGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCodLinha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLinha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Branco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboTipoRel As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkSemNCM As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkZerados As System.Windows.Forms.CheckBox
    Friend WithEvents chkPositivos As System.Windows.Forms.CheckBox
    Friend WithEvents chkNegativos As System.Windows.Forms.CheckBox
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VendaAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataAlteracao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustoAnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Custo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Margem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Venda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sugestao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aGravar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tabela2At As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tabela2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotaFiscal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fornecedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tDescricaoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GFDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tNCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tMVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tDescricaoNCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tCSTPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tPISDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CSTICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.grdSugestao = New System.Windows.Forms.DataGridView()
        Me.txtProcurar = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.cmdTributacao = New ZenteVio.PN_BotaoFlat()
        Me.cmdSugestao = New ZenteVio.PN_BotaoFlat()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.chkSugMenor = New System.Windows.Forms.CheckBox()
        Me.chkSugMaior = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdConsultaP = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataAltFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataAltIni = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdEtiquetasC = New ZenteVio.PN_BotaoFlat()
        Me.cmdConsGS = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGrupoS = New System.Windows.Forms.Label()
        Me.tabSug = New ZenteVio.PN_Tab()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.grdProdG = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tabTPesq = New ZenteVio.PN_Tab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNGrupo = New System.Windows.Forms.Label()
        Me.lblCodGrupo = New System.Windows.Forms.Label()
        Me.grdPromocao = New System.Windows.Forms.DataGridView()
        Me.cmdPromocao = New ZenteVio.PN_BotaoFlat()
        Me.tabEdicaoPreco = New ZenteVio.PN_Tab()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdFindEd = New ZenteVio.PN_BotaoFlat()
        Me.txtDescricaoEd = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.cmdPrecosGrupos = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupoEdit = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdEdit = New ZenteVio.PN_BotaoFlat()
        Me.pCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pEntradaPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pPrecoVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pPromocao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pFinaliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.cmdFiltroForn = New ZenteVio.PN_BotaoFlat()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.txtNotaFiscal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.grdProdTrib = New System.Windows.Forms.DataGridView()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.cmdImprimeCE = New ZenteVio.PN_BotaoFlat()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.cmdInativar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.chk = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GCodGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GCodLinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GLinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Branco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboTipoRel = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkSemNCM = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkZerados = New System.Windows.Forms.CheckBox()
        Me.chkPositivos = New System.Windows.Forms.CheckBox()
        Me.chkNegativos = New System.Windows.Forms.CheckBox()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VendaAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataAlteracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustoAnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Margem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sugestao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.aGravar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tabela2At = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tabela2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotaFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tDescricaoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GFDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tNCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tMVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tDescricaoNCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tCSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tPISDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        CType(Me.grdSugestao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tabSug.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.grdProdG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.tabTPesq.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.grdPromocao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEdicaoPreco.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.grdProdTrib, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(984, 59)
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.produto
        Me.imgIcon.Location = New System.Drawing.Point(12, 8)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(45, 45)
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(70, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 50)
        Me.Label1.Text = "Edição de Produtos"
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
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 618)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(984, 22)
        '
        'cmdSugestao
        '
        Me.cmdSugestao.BackColor = System.Drawing.Color.Transparent
        Me.cmdSugestao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSugestao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSugestao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSugestao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdSugestao.ForeColor = System.Drawing.Color.White
        Me.cmdSugestao.Location = New System.Drawing.Point(10, 70)
        Me.cmdSugestao.Name = "cmdSugestao"
        Me.cmdSugestao.Size = New System.Drawing.Size(100, 30)
        Me.cmdSugestao.Text = "Sugestão"
        Me.cmdSugestao.UseVisualStyleBackColor = False
        Me.cmdSugestao.TabIndex = 1
        '
        'cmdConsultaP
        '
        Me.cmdConsultaP.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsultaP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsultaP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsultaP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultaP.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdConsultaP.ForeColor = System.Drawing.Color.White
        Me.cmdConsultaP.Location = New System.Drawing.Point(120, 70)
        Me.cmdConsultaP.Name = "cmdConsultaP"
        Me.cmdConsultaP.Size = New System.Drawing.Size(120, 30)
        Me.cmdConsultaP.Text = "Consulta preços"
        Me.cmdConsultaP.UseVisualStyleBackColor = False
        Me.cmdConsultaP.TabIndex = 3
        '
        'cmdGrupos
        '
        Me.cmdGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupos.ForeColor = System.Drawing.Color.White
        Me.cmdGrupos.Location = New System.Drawing.Point(250, 70)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrupos.Text = "Grupos"
        Me.cmdGrupos.UseVisualStyleBackColor = False
        Me.cmdGrupos.TabIndex = 5
        '
        'cmdPromocao
        '
        Me.cmdPromocao.BackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPromocao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdPromocao.ForeColor = System.Drawing.Color.White
        Me.cmdPromocao.Location = New System.Drawing.Point(350, 70)
        Me.cmdPromocao.Name = "cmdPromocao"
        Me.cmdPromocao.Size = New System.Drawing.Size(90, 30)
        Me.cmdPromocao.Text = "Promoções"
        Me.cmdPromocao.UseVisualStyleBackColor = False
        Me.cmdPromocao.TabIndex = 7
        '
        'cmdTributacao
        '
        Me.cmdTributacao.BackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTributacao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTributacao.ForeColor = System.Drawing.Color.White
        Me.cmdTributacao.Location = New System.Drawing.Point(450, 70)
        Me.cmdTributacao.Name = "cmdTributacao"
        Me.cmdTributacao.Size = New System.Drawing.Size(96, 30)
        Me.cmdTributacao.Text = "Tributação"
        Me.cmdTributacao.UseVisualStyleBackColor = False
        Me.cmdTributacao.TabIndex = 9
        '
        'cmdInativar
        '
        Me.cmdInativar.BackColor = System.Drawing.Color.Transparent
        Me.cmdInativar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdInativar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdInativar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInativar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdInativar.ForeColor = System.Drawing.Color.White
        Me.cmdInativar.Location = New System.Drawing.Point(556, 70)
        Me.cmdInativar.Name = "cmdInativar"
        Me.cmdInativar.Size = New System.Drawing.Size(90, 30)
        Me.cmdInativar.Text = "Inativar"
        Me.cmdInativar.UseVisualStyleBackColor = False
        Me.cmdInativar.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(656, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(170, 18)
        Me.Label15.Text = "Relatório"
        Me.Label15.TabIndex = 13
        '
        'cboTipoRel
        '
        Me.cboTipoRel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipoRel.Items.AddRange(New Object() {"Compra / Custo / Venda", "Estoque / Preço Venda"})
        Me.cboTipoRel.Location = New System.Drawing.Point(656, 88)
        Me.cboTipoRel.Name = "cboTipoRel"
        Me.cboTipoRel.Size = New System.Drawing.Size(170, 23)
        Me.cboTipoRel.TabIndex = 15
        Me.cboTipoRel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdImprimeCE
        '
        Me.cmdImprimeCE.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeCE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeCE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeCE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimeCE.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimeCE.ForeColor = System.Drawing.Color.White
        Me.cmdImprimeCE.Location = New System.Drawing.Point(836, 70)
        Me.cmdImprimeCE.Name = "cmdImprimeCE"
        Me.cmdImprimeCE.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimeCE.Text = "Relatório"
        Me.cmdImprimeCE.UseVisualStyleBackColor = False
        Me.cmdImprimeCE.TabIndex = 17
        '
        'tabSug
        '
        Me.tabSug.Controls.Add(Me.TabPage4)
        Me.tabSug.Controls.Add(Me.TabPage5)
        Me.tabSug.Controls.Add(Me.TabPage6)
        Me.tabSug.Location = New System.Drawing.Point(10, 114)
        Me.tabSug.Name = "tabSug"
        Me.tabSug.SelectedIndex = 0
        Me.tabSug.Size = New System.Drawing.Size(964, 150)
        Me.tabSug.TabIndex = 18
        Me.tabSug.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabSug.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.cmdDataIni)
        Me.TabPage4.Controls.Add(Me.cmdDataFim)
        Me.TabPage4.Controls.Add(Me.chkSugMenor)
        Me.TabPage4.Controls.Add(Me.chkSugMaior)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.chkZerados)
        Me.TabPage4.Controls.Add(Me.chkPositivos)
        Me.TabPage4.Controls.Add(Me.chkNegativos)
        Me.TabPage4.Controls.Add(Me.tabEdicaoPreco)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 142)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 18)
        Me.Label3.Text = "Entradas (de / até)"
        Me.Label3.TabIndex = 21
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(10, 28)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 23
        Me.cmdDataIni.ShowCheckBox = True
        Me.cmdDataIni.Checked = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(159, 28)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 25
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Checked = False
        '
        'chkSugMenor
        '
        Me.chkSugMenor.AutoSize = True
        Me.chkSugMenor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSugMenor.ForeColor = System.Drawing.Color.White
        Me.chkSugMenor.Location = New System.Drawing.Point(269, 10)
        Me.chkSugMenor.Name = "chkSugMenor"
        Me.chkSugMenor.Size = New System.Drawing.Size(123, 20)
        Me.chkSugMenor.Text = "Sugestão menor"
        Me.chkSugMenor.TabIndex = 27
        Me.chkSugMenor.Checked = True
        Me.chkSugMenor.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkSugMaior
        '
        Me.chkSugMaior.AutoSize = True
        Me.chkSugMaior.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSugMaior.ForeColor = System.Drawing.Color.White
        Me.chkSugMaior.Location = New System.Drawing.Point(402, 10)
        Me.chkSugMaior.Name = "chkSugMaior"
        Me.chkSugMaior.Size = New System.Drawing.Size(123, 20)
        Me.chkSugMaior.Text = "Sugestão maior"
        Me.chkSugMaior.TabIndex = 29
        Me.chkSugMaior.Checked = True
        Me.chkSugMaior.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(10, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 18)
        Me.Label16.Text = ""
        Me.Label16.TabIndex = 31
        '
        'chkZerados
        '
        Me.chkZerados.AutoSize = True
        Me.chkZerados.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkZerados.ForeColor = System.Drawing.Color.White
        Me.chkZerados.Location = New System.Drawing.Point(30, 56)
        Me.chkZerados.Name = "chkZerados"
        Me.chkZerados.Size = New System.Drawing.Size(90, 20)
        Me.chkZerados.Text = "Zerados"
        Me.chkZerados.TabIndex = 33
        '
        'chkPositivos
        '
        Me.chkPositivos.AutoSize = True
        Me.chkPositivos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPositivos.ForeColor = System.Drawing.Color.White
        Me.chkPositivos.Location = New System.Drawing.Point(130, 56)
        Me.chkPositivos.Name = "chkPositivos"
        Me.chkPositivos.Size = New System.Drawing.Size(90, 20)
        Me.chkPositivos.Text = "Positivos"
        Me.chkPositivos.TabIndex = 35
        Me.chkPositivos.Checked = True
        Me.chkPositivos.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkNegativos
        '
        Me.chkNegativos.AutoSize = True
        Me.chkNegativos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNegativos.ForeColor = System.Drawing.Color.White
        Me.chkNegativos.Location = New System.Drawing.Point(230, 56)
        Me.chkNegativos.Name = "chkNegativos"
        Me.chkNegativos.Size = New System.Drawing.Size(90, 20)
        Me.chkNegativos.Text = "Negativos"
        Me.chkNegativos.TabIndex = 37
        '
        'tabEdicaoPreco
        '
        Me.tabEdicaoPreco.Controls.Add(Me.TabPage9)
        Me.tabEdicaoPreco.Controls.Add(Me.TabPage10)
        Me.tabEdicaoPreco.Location = New System.Drawing.Point(530, 5)
        Me.tabEdicaoPreco.Name = "tabEdicaoPreco"
        Me.tabEdicaoPreco.SelectedIndex = 0
        Me.tabEdicaoPreco.Size = New System.Drawing.Size(420, 100)
        Me.tabEdicaoPreco.TabIndex = 38
        Me.tabEdicaoPreco.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabEdicaoPreco.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.Label10)
        Me.TabPage9.Controls.Add(Me.txtDescricaoEd)
        Me.TabPage9.Controls.Add(Me.cmdFindEd)
        Me.TabPage9.Controls.Add(Me.cmdPrecosGrupos)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(412, 92)
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.TabIndex = 39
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
        Me.Label10.Text = "Descrição"
        Me.Label10.TabIndex = 41
        '
        'txtDescricaoEd
        '
        Me.txtDescricaoEd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDescricaoEd.Location = New System.Drawing.Point(10, 28)
        Me.txtDescricaoEd.Name = "txtDescricaoEd"
        Me.txtDescricaoEd.Size = New System.Drawing.Size(200, 23)
        Me.txtDescricaoEd.TabIndex = 43
        '
        'cmdFindEd
        '
        Me.cmdFindEd.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindEd.FlatAppearance.BorderSize = 0
        Me.cmdFindEd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindEd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindEd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindEd.Location = New System.Drawing.Point(220, 28)
        Me.cmdFindEd.Name = "cmdFindEd"
        Me.cmdFindEd.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindEd.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindEd.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindEd.UseVisualStyleBackColor = False
        Me.cmdFindEd.TabIndex = 45
        '
        'cmdPrecosGrupos
        '
        Me.cmdPrecosGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdPrecosGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPrecosGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPrecosGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrecosGrupos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdPrecosGrupos.ForeColor = System.Drawing.Color.White
        Me.cmdPrecosGrupos.Location = New System.Drawing.Point(258, 10)
        Me.cmdPrecosGrupos.Name = "cmdPrecosGrupos"
        Me.cmdPrecosGrupos.Size = New System.Drawing.Size(90, 30)
        Me.cmdPrecosGrupos.Text = "Por grupo"
        Me.cmdPrecosGrupos.UseVisualStyleBackColor = False
        Me.cmdPrecosGrupos.TabIndex = 47
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.Label5)
        Me.TabPage10.Controls.Add(Me.txtGrupo)
        Me.TabPage10.Controls.Add(Me.cmdConsGS)
        Me.TabPage10.Controls.Add(Me.lblGrupoS)
        Me.TabPage10.Controls.Add(Me.cmdProdutos)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(412, 92)
        Me.TabPage10.UseVisualStyleBackColor = False
        Me.TabPage10.TabIndex = 48
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.Text = "Grupo"
        Me.Label5.TabIndex = 50
        '
        'txtGrupo
        '
        Me.txtGrupo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupo.Location = New System.Drawing.Point(10, 28)
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.Size = New System.Drawing.Size(110, 23)
        Me.txtGrupo.TabIndex = 52
        '
        'cmdConsGS
        '
        Me.cmdConsGS.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsGS.FlatAppearance.BorderSize = 0
        Me.cmdConsGS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsGS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsGS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsGS.Location = New System.Drawing.Point(130, 28)
        Me.cmdConsGS.Name = "cmdConsGS"
        Me.cmdConsGS.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdConsGS.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdConsGS.Size = New System.Drawing.Size(28, 27)
        Me.cmdConsGS.UseVisualStyleBackColor = False
        Me.cmdConsGS.TabIndex = 54
        '
        'lblGrupoS
        '
        Me.lblGrupoS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupoS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupoS.ForeColor = System.Drawing.Color.Black
        Me.lblGrupoS.Location = New System.Drawing.Point(168, 28)
        Me.lblGrupoS.Name = "lblGrupoS"
        Me.lblGrupoS.Size = New System.Drawing.Size(180, 20)
        Me.lblGrupoS.Text = ""
        Me.lblGrupoS.TabIndex = 56
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdutos.ForeColor = System.Drawing.Color.White
        Me.cmdProdutos.Location = New System.Drawing.Point(10, 60)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.Size = New System.Drawing.Size(104, 30)
        Me.cmdProdutos.Text = "Por produto"
        Me.cmdProdutos.UseVisualStyleBackColor = False
        Me.cmdProdutos.TabIndex = 58
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.cmdDataAltIni)
        Me.TabPage5.Controls.Add(Me.cmdDataAltFim)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(956, 142)
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.TabIndex = 59
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 18)
        Me.Label4.Text = "Alterações de preço (de / até)"
        Me.Label4.TabIndex = 61
        '
        'cmdDataAltIni
        '
        Me.cmdDataAltIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataAltIni.Location = New System.Drawing.Point(10, 28)
        Me.cmdDataAltIni.Name = "cmdDataAltIni"
        Me.cmdDataAltIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataAltIni.TabIndex = 63
        Me.cmdDataAltIni.ShowCheckBox = True
        Me.cmdDataAltIni.Checked = False
        '
        'cmdDataAltFim
        '
        Me.cmdDataAltFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataAltFim.Location = New System.Drawing.Point(236, 28)
        Me.cmdDataAltFim.Name = "cmdDataAltFim"
        Me.cmdDataAltFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataAltFim.TabIndex = 65
        Me.cmdDataAltFim.ShowCheckBox = True
        Me.cmdDataAltFim.Checked = False
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.tabTPesq)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.lblCodGrupo)
        Me.TabPage6.Controls.Add(Me.lblNGrupo)
        Me.TabPage6.Controls.Add(Me.chkTodas)
        Me.TabPage6.Controls.Add(Me.chkSemNCM)
        Me.TabPage6.Controls.Add(Me.cmdAtualizar)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(956, 142)
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.TabIndex = 66
        '
        'tabTPesq
        '
        Me.tabTPesq.Controls.Add(Me.TabPage7)
        Me.tabTPesq.Controls.Add(Me.TabPage8)
        Me.tabTPesq.Controls.Add(Me.TabPage11)
        Me.tabTPesq.Location = New System.Drawing.Point(350, 5)
        Me.tabTPesq.Name = "tabTPesq"
        Me.tabTPesq.SelectedIndex = 0
        Me.tabTPesq.Size = New System.Drawing.Size(600, 130)
        Me.tabTPesq.TabIndex = 67
        Me.tabTPesq.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabTPesq.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.txtProcurar)
        Me.TabPage7.Controls.Add(Me.cmdFind)
        Me.TabPage7.Controls.Add(Me.cmdGrupoEdit)
        Me.TabPage7.Controls.Add(Me.cmdFiltroForn)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(592, 122)
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.TabIndex = 68
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 18)
        Me.Label6.Text = "Procurar (descrição)"
        Me.Label6.TabIndex = 70
        '
        'txtProcurar
        '
        Me.txtProcurar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtProcurar.Location = New System.Drawing.Point(10, 28)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(250, 23)
        Me.txtProcurar.TabIndex = 72
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Location = New System.Drawing.Point(270, 28)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdFind.UseVisualStyleBackColor = False
        Me.cmdFind.TabIndex = 74
        '
        'cmdGrupoEdit
        '
        Me.cmdGrupoEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoEdit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupoEdit.ForeColor = System.Drawing.Color.White
        Me.cmdGrupoEdit.Location = New System.Drawing.Point(308, 10)
        Me.cmdGrupoEdit.Name = "cmdGrupoEdit"
        Me.cmdGrupoEdit.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrupoEdit.Text = "Por grupo"
        Me.cmdGrupoEdit.UseVisualStyleBackColor = False
        Me.cmdGrupoEdit.TabIndex = 76
        '
        'cmdFiltroForn
        '
        Me.cmdFiltroForn.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroForn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroForn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroForn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltroForn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiltroForn.ForeColor = System.Drawing.Color.White
        Me.cmdFiltroForn.Location = New System.Drawing.Point(408, 10)
        Me.cmdFiltroForn.Name = "cmdFiltroForn"
        Me.cmdFiltroForn.Size = New System.Drawing.Size(128, 30)
        Me.cmdFiltroForn.Text = "Por fornecedor"
        Me.cmdFiltroForn.UseVisualStyleBackColor = False
        Me.cmdFiltroForn.TabIndex = 78
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage8.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage8.Controls.Add(Me.lblGrupo)
        Me.TabPage8.Controls.Add(Me.cmdProdEdit)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(592, 122)
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.TabIndex = 79
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 18)
        Me.Label7.Text = "Grupo"
        Me.Label7.TabIndex = 81
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupoInterno.Location = New System.Drawing.Point(10, 28)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(110, 23)
        Me.txtGrupoInterno.TabIndex = 83
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Location = New System.Drawing.Point(130, 28)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        Me.cmdGrupoFind.TabIndex = 85
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(168, 28)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(200, 20)
        Me.lblGrupo.Text = ""
        Me.lblGrupo.TabIndex = 87
        '
        'cmdProdEdit
        '
        Me.cmdProdEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdEdit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdEdit.ForeColor = System.Drawing.Color.White
        Me.cmdProdEdit.Location = New System.Drawing.Point(378, 10)
        Me.cmdProdEdit.Name = "cmdProdEdit"
        Me.cmdProdEdit.Size = New System.Drawing.Size(120, 30)
        Me.cmdProdEdit.Text = "Por descrição"
        Me.cmdProdEdit.UseVisualStyleBackColor = False
        Me.cmdProdEdit.TabIndex = 89
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.Label11)
        Me.TabPage11.Controls.Add(Me.txtCliente)
        Me.TabPage11.Controls.Add(Me.cmdClientesFind)
        Me.TabPage11.Controls.Add(Me.lblCliente)
        Me.TabPage11.Controls.Add(Me.Label12)
        Me.TabPage11.Controls.Add(Me.txtNotaFiscal)
        Me.TabPage11.Controls.Add(Me.Label13)
        Me.TabPage11.Controls.Add(Me.txtNCM)
        Me.TabPage11.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(592, 122)
        Me.TabPage11.UseVisualStyleBackColor = False
        Me.TabPage11.TabIndex = 90
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(10, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.Text = "Fornecedor"
        Me.Label11.TabIndex = 92
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCliente.Location = New System.Drawing.Point(10, 28)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(80, 23)
        Me.txtCliente.TabIndex = 94
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Location = New System.Drawing.Point(100, 28)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        Me.cmdClientesFind.TabIndex = 96
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(138, 28)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(200, 20)
        Me.lblCliente.Text = ""
        Me.lblCliente.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(348, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.Text = "Nota fiscal"
        Me.Label12.TabIndex = 100
        '
        'txtNotaFiscal
        '
        Me.txtNotaFiscal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNotaFiscal.Location = New System.Drawing.Point(348, 28)
        Me.txtNotaFiscal.Name = "txtNotaFiscal"
        Me.txtNotaFiscal.Size = New System.Drawing.Size(110, 23)
        Me.txtNotaFiscal.TabIndex = 102
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(468, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Text = "NCM"
        Me.Label13.TabIndex = 104
        '
        'txtNCM
        '
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNCM.Location = New System.Drawing.Point(468, 28)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(110, 23)
        Me.txtNCM.TabIndex = 106
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(10, 60)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat2.Text = "Voltar"
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 18)
        Me.Label2.Text = "Novo grupo"
        Me.Label2.TabIndex = 110
        '
        'lblCodGrupo
        '
        Me.lblCodGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCodGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCodGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblCodGrupo.Location = New System.Drawing.Point(10, 28)
        Me.lblCodGrupo.Name = "lblCodGrupo"
        Me.lblCodGrupo.Size = New System.Drawing.Size(60, 20)
        Me.lblCodGrupo.Text = ""
        Me.lblCodGrupo.TabIndex = 112
        '
        'lblNGrupo
        '
        Me.lblNGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblNGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblNGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblNGrupo.Location = New System.Drawing.Point(80, 28)
        Me.lblNGrupo.Name = "lblNGrupo"
        Me.lblNGrupo.Size = New System.Drawing.Size(200, 20)
        Me.lblNGrupo.Text = ""
        Me.lblNGrupo.TabIndex = 114
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(10, 60)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(90, 20)
        Me.chkTodas.Text = "Todos"
        Me.chkTodas.TabIndex = 116
        '
        'chkSemNCM
        '
        Me.chkSemNCM.AutoSize = True
        Me.chkSemNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSemNCM.ForeColor = System.Drawing.Color.White
        Me.chkSemNCM.Location = New System.Drawing.Point(110, 60)
        Me.chkSemNCM.Name = "chkSemNCM"
        Me.chkSemNCM.Size = New System.Drawing.Size(90, 20)
        Me.chkSemNCM.Text = "Sem NCM"
        Me.chkSemNCM.TabIndex = 118
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAtualizar.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizar.Location = New System.Drawing.Point(10, 90)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.Size = New System.Drawing.Size(120, 30)
        Me.cmdAtualizar.Text = "Aplicar grupo"
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        Me.cmdAtualizar.TabIndex = 120
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage12)
        Me.tab1.Controls.Add(Me.TabPage13)
        Me.tab1.Location = New System.Drawing.Point(10, 268)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 310)
        Me.tab1.TabIndex = 121
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.grdSugestao)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(956, 302)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 122
        '
        'grdSugestao
        '
        Me.grdSugestao.AllowUserToResizeRows = False
        Me.grdSugestao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSugestao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoProduto, Me.UReferencia, Me.Descricao, Me.VendaAnterior, Me.DataAlteracao, Me.CustoAnt, Me.Custo, Me.Margem, Me.Venda, Me.Sugestao, Me.aGravar, Me.Tabela2At, Me.Tabela2, Me.Compra, Me.Estoque, Me.Entrada, Me.NotaFiscal, Me.Fornecedor})
        Me.grdSugestao.Location = New System.Drawing.Point(10, 10)
        Me.grdSugestao.Name = "grdSugestao"
        Me.grdSugestao.RowHeadersWidth = 25
        Me.grdSugestao.Size = New System.Drawing.Size(944, 288)
        Me.grdSugestao.TabIndex = 123
        Me.grdSugestao.AllowUserToAddRows = False
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "Código"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'UReferencia
        '
        Me.UReferencia.HeaderText = "Referência"
        Me.UReferencia.Name = "UReferencia"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'VendaAnterior
        '
        Me.VendaAnterior.HeaderText = "Venda anterior"
        Me.VendaAnterior.Name = "VendaAnterior"
        '
        'DataAlteracao
        '
        Me.DataAlteracao.HeaderText = "Alteração"
        Me.DataAlteracao.Name = "DataAlteracao"
        '
        'CustoAnt
        '
        Me.CustoAnt.HeaderText = "Custo ant."
        Me.CustoAnt.Name = "CustoAnt"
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
        'aGravar
        '
        Me.aGravar.HeaderText = "Gravar"
        Me.aGravar.Name = "aGravar"
        Me.aGravar.Visible = False
        '
        'Tabela2At
        '
        Me.Tabela2At.HeaderText = "Tabela 2 ant."
        Me.Tabela2At.Name = "Tabela2At"
        Me.Tabela2At.Visible = False
        '
        'Tabela2
        '
        Me.Tabela2.HeaderText = "Tabela 2"
        Me.Tabela2.Name = "Tabela2"
        Me.Tabela2.Visible = False
        '
        'Compra
        '
        Me.Compra.HeaderText = "Compra"
        Me.Compra.Name = "Compra"
        '
        'Estoque
        '
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'Entrada
        '
        Me.Entrada.HeaderText = "Entrada"
        Me.Entrada.Name = "Entrada"
        '
        'NotaFiscal
        '
        Me.NotaFiscal.HeaderText = "Nota fiscal"
        Me.NotaFiscal.Name = "NotaFiscal"
        '
        'Fornecedor
        '
        Me.Fornecedor.HeaderText = "Fornecedor"
        Me.Fornecedor.Name = "Fornecedor"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.grdProdG)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(956, 302)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 124
        '
        'grdProdG
        '
        Me.grdProdG.AllowUserToResizeRows = False
        Me.grdProdG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProdG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Seleciona, Me.GCodigoProduto, Me.GDescricao, Me.GCodGrupo, Me.GGrupo, Me.GCodLinha, Me.GLinha, Me.Branco})
        Me.grdProdG.Location = New System.Drawing.Point(10, 10)
        Me.grdProdG.Name = "grdProdG"
        Me.grdProdG.RowHeadersWidth = 25
        Me.grdProdG.Size = New System.Drawing.Size(944, 288)
        Me.grdProdG.TabIndex = 125
        Me.grdProdG.AllowUserToAddRows = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = "Sel."
        Me.Seleciona.Name = "Seleciona"
        '
        'GCodigoProduto
        '
        Me.GCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.GCodigoProduto.HeaderText = "Código"
        Me.GCodigoProduto.Name = "GCodigoProduto"
        '
        'GDescricao
        '
        Me.GDescricao.DataPropertyName = "Descricao"
        Me.GDescricao.HeaderText = "Descrição"
        Me.GDescricao.Name = "GDescricao"
        '
        'GCodGrupo
        '
        Me.GCodGrupo.DataPropertyName = "Grupo"
        Me.GCodGrupo.HeaderText = "Cód. grupo"
        Me.GCodGrupo.Name = "GCodGrupo"
        '
        'GGrupo
        '
        Me.GGrupo.DataPropertyName = "grupoDesc"
        Me.GGrupo.HeaderText = "Grupo"
        Me.GGrupo.Name = "GGrupo"
        '
        'GCodLinha
        '
        Me.GCodLinha.DataPropertyName = "grupo_z"
        Me.GCodLinha.HeaderText = "Cód. linha"
        Me.GCodLinha.Name = "GCodLinha"
        '
        'GLinha
        '
        Me.GLinha.DataPropertyName = "Linha"
        Me.GLinha.HeaderText = "Linha"
        Me.GLinha.Name = "GLinha"
        '
        'Branco
        '
        Me.Branco.HeaderText = ""
        Me.Branco.Name = "Branco"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.grdPromocao)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 302)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 126
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 18)
        Me.Label8.Text = "Produtos em promoção"
        Me.Label8.TabIndex = 128
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(166, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 18)
        Me.Label9.Text = ""
        Me.Label9.TabIndex = 130
        '
        'grdPromocao
        '
        Me.grdPromocao.AllowUserToResizeRows = False
        Me.grdPromocao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPromocao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pCodigoProduto, Me.pDescricao, Me.pEntradaPro, Me.pPrecoVenda, Me.pPromocao, Me.pFinaliza})
        Me.grdPromocao.Location = New System.Drawing.Point(10, 33)
        Me.grdPromocao.Name = "grdPromocao"
        Me.grdPromocao.RowHeadersWidth = 25
        Me.grdPromocao.Size = New System.Drawing.Size(944, 262)
        Me.grdPromocao.TabIndex = 131
        Me.grdPromocao.AllowUserToAddRows = False
        '
        'pCodigoProduto
        '
        Me.pCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.pCodigoProduto.HeaderText = "Código"
        Me.pCodigoProduto.Name = "pCodigoProduto"
        '
        'pDescricao
        '
        Me.pDescricao.DataPropertyName = "Descricao"
        Me.pDescricao.HeaderText = "Descrição"
        Me.pDescricao.Name = "pDescricao"
        '
        'pEntradaPro
        '
        Me.pEntradaPro.DataPropertyName = "DataEntradaPromocao"
        Me.pEntradaPro.HeaderText = "Início"
        Me.pEntradaPro.Name = "pEntradaPro"
        '
        'pPrecoVenda
        '
        Me.pPrecoVenda.DataPropertyName = "PrecoVenda"
        Me.pPrecoVenda.HeaderText = "Preço venda"
        Me.pPrecoVenda.Name = "pPrecoVenda"
        '
        'pPromocao
        '
        Me.pPromocao.DataPropertyName = "PrecoPromocao"
        Me.pPromocao.HeaderText = "Promoção"
        Me.pPromocao.Name = "pPromocao"
        '
        'pFinaliza
        '
        Me.pFinaliza.DataPropertyName = "DataFimPromocao"
        Me.pFinaliza.HeaderText = "Fim"
        Me.pFinaliza.Name = "pFinaliza"
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage12.Controls.Add(Me.grdProdTrib)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(956, 302)
        Me.TabPage12.UseVisualStyleBackColor = False
        Me.TabPage12.TabIndex = 132
        '
        'grdProdTrib
        '
        Me.grdProdTrib.AllowUserToResizeRows = False
        Me.grdProdTrib.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProdTrib.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tCodigoProduto, Me.tDescricaoProduto, Me.GrupoF, Me.GFDescricao, Me.tNCM, Me.tDescricaoNCM, Me.tMVA, Me.CEST, Me.tCSTPIS, Me.tPISDescricao, Me.CSTICMS, Me.ICMS})
        Me.grdProdTrib.Location = New System.Drawing.Point(10, 10)
        Me.grdProdTrib.Name = "grdProdTrib"
        Me.grdProdTrib.RowHeadersWidth = 25
        Me.grdProdTrib.Size = New System.Drawing.Size(944, 288)
        Me.grdProdTrib.TabIndex = 133
        Me.grdProdTrib.AllowUserToAddRows = False
        '
        'tCodigoProduto
        '
        Me.tCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.tCodigoProduto.HeaderText = "Código"
        Me.tCodigoProduto.Name = "tCodigoProduto"
        '
        'tDescricaoProduto
        '
        Me.tDescricaoProduto.DataPropertyName = "Descricao"
        Me.tDescricaoProduto.HeaderText = "Descrição"
        Me.tDescricaoProduto.Name = "tDescricaoProduto"
        '
        'GrupoF
        '
        Me.GrupoF.DataPropertyName = "GrupoF"
        Me.GrupoF.HeaderText = "Grupo fiscal"
        Me.GrupoF.Name = "GrupoF"
        '
        'GFDescricao
        '
        Me.GFDescricao.DataPropertyName = "GFDescricao"
        Me.GFDescricao.HeaderText = "Descrição do grupo"
        Me.GFDescricao.Name = "GFDescricao"
        '
        'tNCM
        '
        Me.tNCM.DataPropertyName = "NCM_SH"
        Me.tNCM.HeaderText = "NCM"
        Me.tNCM.Name = "tNCM"
        '
        'tDescricaoNCM
        '
        Me.tDescricaoNCM.DataPropertyName = "NCMDesc"
        Me.tDescricaoNCM.HeaderText = "Descrição NCM"
        Me.tDescricaoNCM.Name = "tDescricaoNCM"
        '
        'tMVA
        '
        Me.tMVA.DataPropertyName = "MVAchar"
        Me.tMVA.HeaderText = "MVA"
        Me.tMVA.Name = "tMVA"
        '
        'CEST
        '
        Me.CEST.DataPropertyName = "CEST"
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        '
        'tCSTPIS
        '
        Me.tCSTPIS.DataPropertyName = "CST_PISs"
        Me.tCSTPIS.HeaderText = "CST PIS"
        Me.tCSTPIS.Name = "tCSTPIS"
        '
        'tPISDescricao
        '
        Me.tPISDescricao.DataPropertyName = "PISDesc"
        Me.tPISDescricao.HeaderText = "Descrição PIS"
        Me.tPISDescricao.Name = "tPISDescricao"
        '
        'CSTICMS
        '
        Me.CSTICMS.DataPropertyName = "ICMS_ST"
        Me.CSTICMS.HeaderText = "CST ICMS"
        Me.CSTICMS.Name = "CSTICMS"
        '
        'ICMS
        '
        Me.ICMS.DataPropertyName = "ICMS_Aliquota"
        Me.ICMS.HeaderText = "% ICMS"
        Me.ICMS.Name = "ICMS"
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage13.Controls.Add(Me.Label14)
        Me.TabPage13.Controls.Add(Me.DateTimePicker1)
        Me.TabPage13.Controls.Add(Me.DateTimePicker2)
        Me.TabPage13.Controls.Add(Me.chk)
        Me.TabPage13.Controls.Add(Me.CheckBox1)
        Me.TabPage13.Controls.Add(Me.CheckBox2)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(956, 302)
        Me.TabPage13.UseVisualStyleBackColor = False
        Me.TabPage13.TabIndex = 134
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(10, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 18)
        Me.Label14.Text = ""
        Me.Label14.TabIndex = 136
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(10, 28)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(100, 23)
        Me.DateTimePicker1.TabIndex = 138
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(120, 28)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(100, 23)
        Me.DateTimePicker2.TabIndex = 140
        '
        'chk
        '
        Me.chk.AutoSize = True
        Me.chk.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chk.ForeColor = System.Drawing.Color.White
        Me.chk.Location = New System.Drawing.Point(230, 10)
        Me.chk.Name = "chk"
        Me.chk.Size = New System.Drawing.Size(90, 20)
        Me.chk.Text = ""
        Me.chk.TabIndex = 142
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(330, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox1.Text = ""
        Me.CheckBox1.TabIndex = 144
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(430, 10)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox2.Text = ""
        Me.CheckBox2.TabIndex = 146
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(10, 584)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 148
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimir.ForeColor = System.Drawing.Color.White
        Me.cmdImprimir.Location = New System.Drawing.Point(110, 584)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.TabIndex = 150
        '
        'cmdEtiquetasC
        '
        Me.cmdEtiquetasC.BackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetasC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetasC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetasC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEtiquetasC.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdEtiquetasC.ForeColor = System.Drawing.Color.White
        Me.cmdEtiquetasC.Location = New System.Drawing.Point(210, 584)
        Me.cmdEtiquetasC.Name = "cmdEtiquetasC"
        Me.cmdEtiquetasC.Size = New System.Drawing.Size(90, 30)
        Me.cmdEtiquetasC.Text = "Etiquetas"
        Me.cmdEtiquetasC.UseVisualStyleBackColor = False
        Me.cmdEtiquetasC.TabIndex = 152
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(310, 584)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(168, 30)
        Me.PN_BotaoFlat1.Text = "Imprimir tributação"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 154
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(480, 589)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.TabIndex = 156
        Me.LblProcessando.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(600, 589)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(300, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 158
        '
        'Timer1
        '
        '
        'f_Produtos_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.PN_BotaoFlat1)
        Me.Controls.Add(Me.cmdEtiquetasC)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.tabSug)
        Me.Controls.Add(Me.cmdImprimeCE)
        Me.Controls.Add(Me.cboTipoRel)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmdInativar)
        Me.Controls.Add(Me.cmdTributacao)
        Me.Controls.Add(Me.cmdPromocao)
        Me.Controls.Add(Me.cmdGrupos)
        Me.Controls.Add(Me.cmdConsultaP)
        Me.Controls.Add(Me.cmdSugestao)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Produtos_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edição de Produtos"
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.grdProdTrib, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.tabEdicaoPreco.ResumeLayout(False)
        CType(Me.grdPromocao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tabTPesq.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.grdProdG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tabSug.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tab1.ResumeLayout(False)
        CType(Me.grdSugestao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
