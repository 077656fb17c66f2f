Partial Class f_Produtos
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents txtGrupoInterno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPrecoVenda As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblCusto As System.Windows.Forms.Label
    Friend WithEvents LblTipoCusto As System.Windows.Forms.Label
    Friend WithEvents lblEstoque As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdNew As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGrupoFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGrupoPAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCusto As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFoto As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFindEstoque As ZenteVio.PN_BotaoFlat
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdFindGF As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblGrupoFiscal As System.Windows.Forms.Label
    Friend WithEvents txtGrupoFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdCodigoBarras As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGrupoFAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents CodigoBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGrupos As ZenteVio.PN_BotaoFlat
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents fraICMS As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboST As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents txtICMSPerc As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtICMSBase As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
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
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboUnidade = New System.Windows.Forms.ComboBox()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPrecoVenda = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.lblCusto = New System.Windows.Forms.Label()
        Me.LblTipoCusto = New System.Windows.Forms.Label()
        Me.lblEstoque = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupoPAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdCusto = New ZenteVio.PN_BotaoFlat()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdFoto = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindEstoque = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdFindGF = New ZenteVio.PN_BotaoFlat()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblGrupoFiscal = New System.Windows.Forms.Label()
        Me.txtGrupoFiscal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdCodigoBarras = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupoFAdd = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.CodigoBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.fraICMS = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboST = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboOrigem = New System.Windows.Forms.ComboBox()
        Me.txtICMSPerc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtICMSBase = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboTipoItem = New System.Windows.Forms.ComboBox()
        Me.fraPIS = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboPIS_S = New System.Windows.Forms.ComboBox()
        Me.txtMargem = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
        Me.lblNCM = New System.Windows.Forms.Label()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdNCMFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdSubproduto = New ZenteVio.PN_BotaoFlat()
        Me.Subproduto = New System.Windows.Forms.TabPage()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.cmdSubprodutosFind = New ZenteVio.PN_BotaoFlat()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdFiscalVoltar = New ZenteVio.PN_BotaoFlat()
        Me.cmdEstSubproduto = New ZenteVio.PN_BotaoFlat()
        Me.cmdVoltarSubproduto = New ZenteVio.PN_BotaoFlat()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtMVA = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdPromocao = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtPromocao = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataINI = New System.Windows.Forms.DateTimePicker()
        Me.lblPromocao = New System.Windows.Forms.Label()
        Me.lblCustoMed = New System.Windows.Forms.Label()
        Me.cmdCalc = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindFabr = New ZenteVio.PN_BotaoFlat()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grdMGrupos = New System.Windows.Forms.DataGridView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.MGCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGObrigatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGFoto = New System.Windows.Forms.DataGridViewImageColumn()
        Me.fraServico = New System.Windows.Forms.GroupBox()
        Me.txtCodigoServico = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCNAE = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCEST = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmdGrupoZAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdTributacao = New ZenteVio.PN_BotaoFlat()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtComissao = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.fraTribInd = New System.Windows.Forms.Panel()
        Me.chkDiscriminarItens = New System.Windows.Forms.CheckBox()
        Me.cmdFabPAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdFabFind = New ZenteVio.PN_BotaoFlat()
        Me.txtFabricante = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblFabricante = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cboGrade = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.grdGrade = New System.Windows.Forms.DataGridView()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.cmdCriarGrade = New ZenteVio.PN_BotaoFlat()
        Me.LblMsgGrade = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoGrade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Atributo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GradeCodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gradeDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboItem = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboAtributo = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmdGrade = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrade2 = New ZenteVio.PN_BotaoFlat()
        Me.LblAutoCadastro = New System.Windows.Forms.Label()
        Me.LblCSTPISP = New System.Windows.Forms.Label()
        Me.cmdEcommerce = New ZenteVio.PN_BotaoFlat()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtP = New System.Windows.Forms.TextBox()
        Me.txtA = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtL = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.optWebPVendaSC = New System.Windows.Forms.RadioButton()
        Me.optWebVenda = New System.Windows.Forms.RadioButton()
        Me.chkNaWeb = New System.Windows.Forms.CheckBox()
        Me.grdEstoque = New System.Windows.Forms.DataGridView()
        Me.picInternet = New System.Windows.Forms.PictureBox()
        Me.EstLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstQtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdEtiquetas = New ZenteVio.PN_BotaoFlat()
        Me.txtMinimo = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdCodigoBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.fraICMS.SuspendLayout()
        Me.fraPIS.SuspendLayout()
        Me.Subproduto.SuspendLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdMGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraServico.SuspendLayout()
        Me.fraTribInd.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.grdGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.grdEstoque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(360, 50)
        Me.lblTitulo.Text = "Cadastro de Produtos"
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Location = New System.Drawing.Point(835, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(43, 43)
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Location = New System.Drawing.Point(614, 30)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(38, 20)
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Location = New System.Drawing.Point(784, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.UseVisualStyleBackColor = False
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
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 22)
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.Subproduto)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage5)
        Me.tab1.Controls.Add(Me.TabPage6)
        Me.tab1.Location = New System.Drawing.Point(10, 62)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(864, 385)
        Me.tab1.TabIndex = 0
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.txtCodigo)
        Me.TabPage3.Controls.Add(Me.cmdFind)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtDescricao)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.txtReferencia)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.cboUnidade)
        Me.TabPage3.Controls.Add(Me.chkAtivo)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage3.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage3.Controls.Add(Me.cmdGrupoZAdd)
        Me.TabPage3.Controls.Add(Me.cmdGrupoPAdd)
        Me.TabPage3.Controls.Add(Me.lblGrupo)
        Me.TabPage3.Controls.Add(Me.cmdGrupos)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.txtFabricante)
        Me.TabPage3.Controls.Add(Me.cmdFabFind)
        Me.TabPage3.Controls.Add(Me.cmdFindFabr)
        Me.TabPage3.Controls.Add(Me.cmdFabPAdd)
        Me.TabPage3.Controls.Add(Me.lblFabricante)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtPrecoVenda)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtMargem)
        Me.TabPage3.Controls.Add(Me.cmdCalc)
        Me.TabPage3.Controls.Add(Me.LblTipoCusto)
        Me.TabPage3.Controls.Add(Me.lblCusto)
        Me.TabPage3.Controls.Add(Me.lblCustoMed)
        Me.TabPage3.Controls.Add(Me.cmdCusto)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.lblEstoque)
        Me.TabPage3.Controls.Add(Me.cmdFindEstoque)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.txtMinimo)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.txtComissao)
        Me.TabPage3.Controls.Add(Me.lblPromocao)
        Me.TabPage3.Controls.Add(Me.cmdGrade)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.RadioButton3)
        Me.TabPage3.Controls.Add(Me.RadioButton4)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.LblAutoCadastro)
        Me.TabPage3.Controls.Add(Me.cmdFoto)
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage3.Controls.Add(Me.cmdTributacao)
        Me.TabPage3.Controls.Add(Me.cmdEstSubproduto)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.grdCodigoBarras)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtObservacao)
        Me.TabPage3.Controls.Add(Me.picFoto)
        Me.TabPage3.Controls.Add(Me.grdEstoque)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(856, 377)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.Text = "Código"
        Me.Label2.TabIndex = 3
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCodigo.Location = New System.Drawing.Point(10, 28)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(110, 23)
        Me.txtCodigo.TabIndex = 5
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Location = New System.Drawing.Point(130, 28)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdFind.UseVisualStyleBackColor = False
        Me.cmdFind.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(168, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(330, 18)
        Me.Label3.Text = "Descrição"
        Me.Label3.TabIndex = 9
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDescricao.Location = New System.Drawing.Point(168, 28)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(330, 23)
        Me.txtDescricao.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(508, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 18)
        Me.Label21.Text = "Referência"
        Me.Label21.TabIndex = 13
        '
        'txtReferencia
        '
        Me.txtReferencia.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtReferencia.Location = New System.Drawing.Point(508, 28)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(110, 23)
        Me.txtReferencia.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(628, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 18)
        Me.Label11.Text = "Unidade"
        Me.Label11.TabIndex = 17
        '
        'cboUnidade
        '
        Me.cboUnidade.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboUnidade.Items.AddRange(New Object() {"UN", "PC", "KG", "G", "LT", "ML", "MT", "M2", "M3", "CX", "PCT", "DZ", "PAR", "JG", "KIT", "FD", "SC", "RL"})
        Me.cboUnidade.Location = New System.Drawing.Point(628, 28)
        Me.cboUnidade.Name = "cboUnidade"
        Me.cboUnidade.Size = New System.Drawing.Size(200, 23)
        Me.cboUnidade.TabIndex = 19
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAtivo.ForeColor = System.Drawing.Color.White
        Me.chkAtivo.Location = New System.Drawing.Point(10, 60)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(90, 20)
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.TabIndex = 21
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(110, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 18)
        Me.Label7.Text = "Grupo"
        Me.Label7.TabIndex = 23
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupoInterno.Location = New System.Drawing.Point(110, 78)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(110, 23)
        Me.txtGrupoInterno.TabIndex = 25
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Location = New System.Drawing.Point(230, 78)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        Me.cmdGrupoFind.TabIndex = 27
        '
        'cmdGrupoZAdd
        '
        Me.cmdGrupoZAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoZAdd.FlatAppearance.BorderSize = 0
        Me.cmdGrupoZAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoZAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoZAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoZAdd.Location = New System.Drawing.Point(268, 78)
        Me.cmdGrupoZAdd.Name = "cmdGrupoZAdd"
        Me.cmdGrupoZAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdGrupoZAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdGrupoZAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoZAdd.UseVisualStyleBackColor = False
        Me.cmdGrupoZAdd.TabIndex = 29
        '
        'cmdGrupoPAdd
        '
        Me.cmdGrupoPAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatAppearance.BorderSize = 0
        Me.cmdGrupoPAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoPAdd.Location = New System.Drawing.Point(306, 78)
        Me.cmdGrupoPAdd.Name = "cmdGrupoPAdd"
        Me.cmdGrupoPAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdGrupoPAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdGrupoPAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoPAdd.UseVisualStyleBackColor = False
        Me.cmdGrupoPAdd.TabIndex = 31
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(344, 78)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(200, 20)
        Me.lblGrupo.TabIndex = 33
        '
        'cmdGrupos
        '
        Me.cmdGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupos.ForeColor = System.Drawing.Color.White
        Me.cmdGrupos.Location = New System.Drawing.Point(554, 60)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrupos.Text = "Grupos"
        Me.cmdGrupos.UseVisualStyleBackColor = False
        Me.cmdGrupos.TabIndex = 35
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(654, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 18)
        Me.Label20.Text = "Fabricante / marca"
        Me.Label20.TabIndex = 37
        '
        'txtFabricante
        '
        Me.txtFabricante.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFabricante.Location = New System.Drawing.Point(654, 78)
        Me.txtFabricante.Name = "txtFabricante"
        Me.txtFabricante.Size = New System.Drawing.Size(110, 23)
        Me.txtFabricante.TabIndex = 39
        '
        'cmdFabFind
        '
        Me.cmdFabFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFabFind.FlatAppearance.BorderSize = 0
        Me.cmdFabFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFabFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFabFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFabFind.Location = New System.Drawing.Point(796, 78)
        Me.cmdFabFind.Name = "cmdFabFind"
        Me.cmdFabFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFabFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFabFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdFabFind.UseVisualStyleBackColor = False
        Me.cmdFabFind.TabIndex = 41
        '
        'cmdFindFabr
        '
        Me.cmdFindFabr.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindFabr.FlatAppearance.BorderSize = 0
        Me.cmdFindFabr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFabr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFabr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindFabr.Location = New System.Drawing.Point(10, 128)
        Me.cmdFindFabr.Name = "cmdFindFabr"
        Me.cmdFindFabr.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindFabr.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindFabr.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindFabr.UseVisualStyleBackColor = False
        Me.cmdFindFabr.TabIndex = 43
        '
        'cmdFabPAdd
        '
        Me.cmdFabPAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdFabPAdd.FlatAppearance.BorderSize = 0
        Me.cmdFabPAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFabPAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFabPAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFabPAdd.Location = New System.Drawing.Point(48, 128)
        Me.cmdFabPAdd.Name = "cmdFabPAdd"
        Me.cmdFabPAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdFabPAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdFabPAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdFabPAdd.UseVisualStyleBackColor = False
        Me.cmdFabPAdd.TabIndex = 45
        '
        'lblFabricante
        '
        Me.lblFabricante.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblFabricante.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblFabricante.ForeColor = System.Drawing.Color.Black
        Me.lblFabricante.Location = New System.Drawing.Point(86, 128)
        Me.lblFabricante.Name = "lblFabricante"
        Me.lblFabricante.Size = New System.Drawing.Size(200, 20)
        Me.lblFabricante.TabIndex = 47
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(296, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.Text = "Preço de venda"
        Me.Label5.TabIndex = 49
        '
        'txtPrecoVenda
        '
        Me.txtPrecoVenda.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPrecoVenda.Location = New System.Drawing.Point(296, 128)
        Me.txtPrecoVenda.Name = "txtPrecoVenda"
        Me.txtPrecoVenda.Size = New System.Drawing.Size(110, 23)
        Me.txtPrecoVenda.TabIndex = 51
        Me.txtPrecoVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(416, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 18)
        Me.Label19.Text = "Margem %"
        Me.Label19.TabIndex = 53
        '
        'txtMargem
        '
        Me.txtMargem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMargem.Location = New System.Drawing.Point(416, 128)
        Me.txtMargem.Name = "txtMargem"
        Me.txtMargem.Size = New System.Drawing.Size(110, 23)
        Me.txtMargem.TabIndex = 55
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCalc.ForeColor = System.Drawing.Color.White
        Me.cmdCalc.Location = New System.Drawing.Point(536, 110)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.Size = New System.Drawing.Size(90, 30)
        Me.cmdCalc.Text = "Calcular"
        Me.cmdCalc.UseVisualStyleBackColor = False
        Me.cmdCalc.TabIndex = 57
        '
        'LblTipoCusto
        '
        Me.LblTipoCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTipoCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTipoCusto.ForeColor = System.Drawing.Color.Black
        Me.LblTipoCusto.Location = New System.Drawing.Point(636, 110)
        Me.LblTipoCusto.Name = "LblTipoCusto"
        Me.LblTipoCusto.Size = New System.Drawing.Size(110, 18)
        Me.LblTipoCusto.Text = "Ult. Custo"
        Me.LblTipoCusto.TabIndex = 59
        '
        'lblCusto
        '
        Me.lblCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCusto.Location = New System.Drawing.Point(636, 128)
        Me.lblCusto.Name = "lblCusto"
        Me.lblCusto.Size = New System.Drawing.Size(110, 20)
        Me.lblCusto.TabIndex = 61
        '
        'lblCustoMed
        '
        Me.lblCustoMed.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCustoMed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCustoMed.ForeColor = System.Drawing.Color.Black
        Me.lblCustoMed.Location = New System.Drawing.Point(10, 178)
        Me.lblCustoMed.Name = "lblCustoMed"
        Me.lblCustoMed.Size = New System.Drawing.Size(110, 20)
        Me.lblCustoMed.TabIndex = 63
        Me.lblCustoMed.Visible = False
        '
        'cmdCusto
        '
        Me.cmdCusto.BackColor = System.Drawing.Color.Transparent
        Me.cmdCusto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCusto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCusto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCusto.ForeColor = System.Drawing.Color.White
        Me.cmdCusto.Location = New System.Drawing.Point(130, 160)
        Me.cmdCusto.Name = "cmdCusto"
        Me.cmdCusto.Size = New System.Drawing.Size(90, 30)
        Me.cmdCusto.Text = "Custo"
        Me.cmdCusto.UseVisualStyleBackColor = False
        Me.cmdCusto.TabIndex = 65
        Me.cmdCusto.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(230, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Text = "Estoque"
        Me.Label13.TabIndex = 67
        '
        'lblEstoque
        '
        Me.lblEstoque.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblEstoque.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblEstoque.ForeColor = System.Drawing.Color.Black
        Me.lblEstoque.Location = New System.Drawing.Point(230, 178)
        Me.lblEstoque.Name = "lblEstoque"
        Me.lblEstoque.Size = New System.Drawing.Size(110, 20)
        Me.lblEstoque.TabIndex = 69
        '
        'cmdFindEstoque
        '
        Me.cmdFindEstoque.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindEstoque.FlatAppearance.BorderSize = 0
        Me.cmdFindEstoque.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindEstoque.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindEstoque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindEstoque.Location = New System.Drawing.Point(350, 178)
        Me.cmdFindEstoque.Name = "cmdFindEstoque"
        Me.cmdFindEstoque.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindEstoque.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindEstoque.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindEstoque.UseVisualStyleBackColor = False
        Me.cmdFindEstoque.TabIndex = 71
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(388, 160)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(110, 18)
        Me.Label44.Text = "Estoque mínimo"
        Me.Label44.TabIndex = 73
        '
        'txtMinimo
        '
        Me.txtMinimo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMinimo.Location = New System.Drawing.Point(388, 178)
        Me.txtMinimo.Name = "txtMinimo"
        Me.txtMinimo.Size = New System.Drawing.Size(110, 23)
        Me.txtMinimo.TabIndex = 75
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(508, 160)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 18)
        Me.Label31.Text = "Comissão %"
        Me.Label31.TabIndex = 77
        '
        'txtComissao
        '
        Me.txtComissao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtComissao.Location = New System.Drawing.Point(508, 178)
        Me.txtComissao.Name = "txtComissao"
        Me.txtComissao.Size = New System.Drawing.Size(110, 23)
        Me.txtComissao.TabIndex = 79
        '
        'lblPromocao
        '
        Me.lblPromocao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPromocao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPromocao.ForeColor = System.Drawing.Color.Black
        Me.lblPromocao.Location = New System.Drawing.Point(628, 178)
        Me.lblPromocao.Name = "lblPromocao"
        Me.lblPromocao.Size = New System.Drawing.Size(110, 20)
        Me.lblPromocao.Text = ""
        Me.lblPromocao.TabIndex = 81
        '
        'cmdGrade
        '
        Me.cmdGrade.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrade.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrade.ForeColor = System.Drawing.Color.White
        Me.cmdGrade.Location = New System.Drawing.Point(748, 160)
        Me.cmdGrade.Name = "cmdGrade"
        Me.cmdGrade.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrade.Text = "Grade"
        Me.cmdGrade.UseVisualStyleBackColor = False
        Me.cmdGrade.TabIndex = 83
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 18)
        Me.Label10.Text = "Cód. fabricante"
        Me.Label10.TabIndex = 85
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(10, 228)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(110, 23)
        Me.TextBox1.TabIndex = 87
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.Location = New System.Drawing.Point(131, 210)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(20, 20)
        Me.RadioButton3.Text = ""
        Me.RadioButton3.TabIndex = 89
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton4.ForeColor = System.Drawing.Color.White
        Me.RadioButton4.Location = New System.Drawing.Point(161, 210)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(20, 20)
        Me.RadioButton4.Text = ""
        Me.RadioButton4.TabIndex = 91
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(191, 228)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 18)
        Me.Label26.Text = ""
        Me.Label26.TabIndex = 93
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(211, 228)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 18)
        Me.Label32.Text = ""
        Me.Label32.TabIndex = 95
        '
        'LblAutoCadastro
        '
        Me.LblAutoCadastro.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblAutoCadastro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblAutoCadastro.ForeColor = System.Drawing.Color.Black
        Me.LblAutoCadastro.Location = New System.Drawing.Point(231, 228)
        Me.LblAutoCadastro.Name = "LblAutoCadastro"
        Me.LblAutoCadastro.Size = New System.Drawing.Size(115, 20)
        Me.LblAutoCadastro.Text = "Cad. automático"
        Me.LblAutoCadastro.TabIndex = 97
        Me.LblAutoCadastro.Visible = False
        '
        'cmdFoto
        '
        Me.cmdFoto.BackColor = System.Drawing.Color.Transparent
        Me.cmdFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFoto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFoto.ForeColor = System.Drawing.Color.White
        Me.cmdFoto.Location = New System.Drawing.Point(356, 210)
        Me.cmdFoto.Name = "cmdFoto"
        Me.cmdFoto.Size = New System.Drawing.Size(90, 30)
        Me.cmdFoto.Text = "Foto"
        Me.cmdFoto.UseVisualStyleBackColor = False
        Me.cmdFoto.TabIndex = 99
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(456, 210)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(28, 27)
        Me.PN_BotaoFlat2.Text = ""
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 101
        '
        'cmdTributacao
        '
        Me.cmdTributacao.BackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTributacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTributacao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTributacao.ForeColor = System.Drawing.Color.White
        Me.cmdTributacao.Location = New System.Drawing.Point(494, 210)
        Me.cmdTributacao.Name = "cmdTributacao"
        Me.cmdTributacao.Size = New System.Drawing.Size(96, 30)
        Me.cmdTributacao.Text = "Tributação"
        Me.cmdTributacao.UseVisualStyleBackColor = False
        Me.cmdTributacao.TabIndex = 103
        '
        'cmdEstSubproduto
        '
        Me.cmdEstSubproduto.BackColor = System.Drawing.Color.Transparent
        Me.cmdEstSubproduto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEstSubproduto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEstSubproduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstSubproduto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdEstSubproduto.ForeColor = System.Drawing.Color.White
        Me.cmdEstSubproduto.Location = New System.Drawing.Point(600, 210)
        Me.cmdEstSubproduto.Name = "cmdEstSubproduto"
        Me.cmdEstSubproduto.Size = New System.Drawing.Size(96, 30)
        Me.cmdEstSubproduto.Text = "Composição"
        Me.cmdEstSubproduto.UseVisualStyleBackColor = False
        Me.cmdEstSubproduto.TabIndex = 105
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 18)
        Me.Label6.Text = "Códigos de barras"
        Me.Label6.TabIndex = 107
        '
        'grdCodigoBarras
        '
        Me.grdCodigoBarras.AllowUserToResizeRows = False
        Me.grdCodigoBarras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCodigoBarras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoBarras})
        Me.grdCodigoBarras.Location = New System.Drawing.Point(10, 274)
        Me.grdCodigoBarras.Name = "grdCodigoBarras"
        Me.grdCodigoBarras.RowHeadersWidth = 25
        Me.grdCodigoBarras.Size = New System.Drawing.Size(180, 80)
        Me.grdCodigoBarras.TabIndex = 108
        Me.grdCodigoBarras.ColumnHeadersVisible = False
        '
        'CodigoBarras
        '
        Me.CodigoBarras.HeaderText = "Código de barras"
        Me.CodigoBarras.Name = "CodigoBarras"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(200, 256)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(250, 18)
        Me.Label14.Text = "Observação"
        Me.Label14.TabIndex = 110
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Location = New System.Drawing.Point(200, 274)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(250, 60)
        Me.txtObservacao.TabIndex = 112
        '
        'picFoto
        '
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.Location = New System.Drawing.Point(460, 256)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(90, 90)
        Me.picFoto.TabIndex = 114
        '
        'grdEstoque
        '
        Me.grdEstoque.AllowUserToResizeRows = False
        Me.grdEstoque.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEstoque.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EstLocal, Me.EstQtd})
        Me.grdEstoque.Location = New System.Drawing.Point(560, 256)
        Me.grdEstoque.Name = "grdEstoque"
        Me.grdEstoque.RowHeadersWidth = 25
        Me.grdEstoque.Size = New System.Drawing.Size(220, 85)
        Me.grdEstoque.TabIndex = 115
        '
        'EstLocal
        '
        Me.EstLocal.HeaderText = "Local"
        Me.EstLocal.Name = "EstLocal"
        '
        'EstQtd
        '
        Me.EstQtd.HeaderText = "Qtd."
        Me.EstQtd.Name = "EstQtd"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(856, 377)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 116
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.grdMGrupos)
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(836, 338)
        Me.Panel1.TabIndex = 117
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(10, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(820, 18)
        Me.Label27.Text = "Grupos do produto"
        Me.Label27.TabIndex = 119
        '
        'grdMGrupos
        '
        Me.grdMGrupos.AllowUserToResizeRows = False
        Me.grdMGrupos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMGrupos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MGFoto, Me.MGCodigo, Me.MGDescricao, Me.MGObrigatorio})
        Me.grdMGrupos.Location = New System.Drawing.Point(10, 28)
        Me.grdMGrupos.Name = "grdMGrupos"
        Me.grdMGrupos.RowHeadersWidth = 25
        Me.grdMGrupos.Size = New System.Drawing.Size(820, 300)
        Me.grdMGrupos.TabIndex = 120
        Me.grdMGrupos.AllowUserToAddRows = False
        '
        'MGFoto
        '
        Me.MGFoto.HeaderText = ""
        Me.MGFoto.Name = "MGFoto"
        '
        'MGCodigo
        '
        Me.MGCodigo.HeaderText = "Código"
        Me.MGCodigo.Name = "MGCodigo"
        '
        'MGDescricao
        '
        Me.MGDescricao.HeaderText = "Descrição"
        Me.MGDescricao.Name = "MGDescricao"
        '
        'MGObrigatorio
        '
        Me.MGObrigatorio.HeaderText = "Obrigatório"
        Me.MGObrigatorio.Name = "MGObrigatorio"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.cmdFiscalVoltar)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.cboTipoItem)
        Me.TabPage1.Controls.Add(Me.cmdSubproduto)
        Me.TabPage1.Controls.Add(Me.cmdGrade2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtGrupoFiscal)
        Me.TabPage1.Controls.Add(Me.cmdFindGF)
        Me.TabPage1.Controls.Add(Me.cmdGrupoFAdd)
        Me.TabPage1.Controls.Add(Me.lblGrupoFiscal)
        Me.TabPage1.Controls.Add(Me.cmdTassociada)
        Me.TabPage1.Controls.Add(Me.fraTribInd)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(856, 377)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 121
        '
        'cmdFiscalVoltar
        '
        Me.cmdFiscalVoltar.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiscalVoltar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiscalVoltar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiscalVoltar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiscalVoltar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiscalVoltar.ForeColor = System.Drawing.Color.White
        Me.cmdFiscalVoltar.Location = New System.Drawing.Point(10, 10)
        Me.cmdFiscalVoltar.Name = "cmdFiscalVoltar"
        Me.cmdFiscalVoltar.Size = New System.Drawing.Size(90, 30)
        Me.cmdFiscalVoltar.Text = "Voltar"
        Me.cmdFiscalVoltar.UseVisualStyleBackColor = False
        Me.cmdFiscalVoltar.TabIndex = 123
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(110, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 18)
        Me.Label17.Text = "Tipo do item"
        Me.Label17.TabIndex = 125
        '
        'cboTipoItem
        '
        Me.cboTipoItem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipoItem.Items.AddRange(New Object() {"00 - Mercadoria para Revenda", "01 - Matéria-Prima", "02 - Embalagem", "03 - Produto em Processo", "04 - Produto Acabado", "05 - Subproduto", "06 - Produto Intermediário", "07 - Material de Uso e Consumo", "08 - Ativo Imobilizado", "09 - Serviços", "10 - Outros insumos", "11 - Produto com grade", "99 - Outras"})
        Me.cboTipoItem.Location = New System.Drawing.Point(110, 28)
        Me.cboTipoItem.Name = "cboTipoItem"
        Me.cboTipoItem.Size = New System.Drawing.Size(260, 23)
        Me.cboTipoItem.TabIndex = 127
        Me.cboTipoItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdSubproduto
        '
        Me.cmdSubproduto.BackColor = System.Drawing.Color.Transparent
        Me.cmdSubproduto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSubproduto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSubproduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSubproduto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdSubproduto.ForeColor = System.Drawing.Color.White
        Me.cmdSubproduto.Location = New System.Drawing.Point(380, 10)
        Me.cmdSubproduto.Name = "cmdSubproduto"
        Me.cmdSubproduto.Size = New System.Drawing.Size(96, 30)
        Me.cmdSubproduto.Text = "Subproduto"
        Me.cmdSubproduto.UseVisualStyleBackColor = False
        Me.cmdSubproduto.TabIndex = 129
        Me.cmdSubproduto.Visible = False
        '
        'cmdGrade2
        '
        Me.cmdGrade2.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrade2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrade2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrade2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrade2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrade2.ForeColor = System.Drawing.Color.White
        Me.cmdGrade2.Location = New System.Drawing.Point(486, 10)
        Me.cmdGrade2.Name = "cmdGrade2"
        Me.cmdGrade2.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrade2.Text = "Grade"
        Me.cmdGrade2.UseVisualStyleBackColor = False
        Me.cmdGrade2.TabIndex = 131
        Me.cmdGrade2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(586, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.Text = "Grupo fiscal"
        Me.Label8.TabIndex = 133
        '
        'txtGrupoFiscal
        '
        Me.txtGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupoFiscal.Location = New System.Drawing.Point(586, 28)
        Me.txtGrupoFiscal.Name = "txtGrupoFiscal"
        Me.txtGrupoFiscal.Size = New System.Drawing.Size(110, 23)
        Me.txtGrupoFiscal.TabIndex = 135
        '
        'cmdFindGF
        '
        Me.cmdFindGF.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatAppearance.BorderSize = 0
        Me.cmdFindGF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindGF.Location = New System.Drawing.Point(706, 28)
        Me.cmdFindGF.Name = "cmdFindGF"
        Me.cmdFindGF.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindGF.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindGF.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindGF.UseVisualStyleBackColor = False
        Me.cmdFindGF.TabIndex = 137
        '
        'cmdGrupoFAdd
        '
        Me.cmdGrupoFAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFAdd.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFAdd.Location = New System.Drawing.Point(744, 28)
        Me.cmdGrupoFAdd.Name = "cmdGrupoFAdd"
        Me.cmdGrupoFAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdGrupoFAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdGrupoFAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoFAdd.UseVisualStyleBackColor = False
        Me.cmdGrupoFAdd.TabIndex = 139
        '
        'lblGrupoFiscal
        '
        Me.lblGrupoFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupoFiscal.ForeColor = System.Drawing.Color.Black
        Me.lblGrupoFiscal.Location = New System.Drawing.Point(10, 78)
        Me.lblGrupoFiscal.Name = "lblGrupoFiscal"
        Me.lblGrupoFiscal.Size = New System.Drawing.Size(250, 20)
        Me.lblGrupoFiscal.TabIndex = 141
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTassociada.ForeColor = System.Drawing.Color.White
        Me.cmdTassociada.Location = New System.Drawing.Point(270, 60)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.Size = New System.Drawing.Size(144, 30)
        Me.cmdTassociada.Text = "Tabela associada"
        Me.cmdTassociada.UseVisualStyleBackColor = False
        Me.cmdTassociada.TabIndex = 143
        '
        'fraTribInd
        '
        Me.fraTribInd.Controls.Add(Me.Label1)
        Me.fraTribInd.Controls.Add(Me.txtNCM)
        Me.fraTribInd.Controls.Add(Me.cmdNCMFind)
        Me.fraTribInd.Controls.Add(Me.lblNCM)
        Me.fraTribInd.Controls.Add(Me.Label30)
        Me.fraTribInd.Controls.Add(Me.txtCEST)
        Me.fraTribInd.Controls.Add(Me.Label22)
        Me.fraTribInd.Controls.Add(Me.txtMVA)
        Me.fraTribInd.Controls.Add(Me.chkDiscriminarItens)
        Me.fraTribInd.Controls.Add(Me.fraICMS)
        Me.fraTribInd.Controls.Add(Me.fraPIS)
        Me.fraTribInd.Controls.Add(Me.fraServico)
        Me.fraTribInd.Location = New System.Drawing.Point(10, 103)
        Me.fraTribInd.Name = "fraTribInd"
        Me.fraTribInd.Size = New System.Drawing.Size(770, 242)
        Me.fraTribInd.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.Text = "NCM"
        Me.Label1.TabIndex = 146
        '
        'txtNCM
        '
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNCM.Location = New System.Drawing.Point(10, 28)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(110, 23)
        Me.txtNCM.TabIndex = 148
        '
        'cmdNCMFind
        '
        Me.cmdNCMFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatAppearance.BorderSize = 0
        Me.cmdNCMFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNCMFind.Location = New System.Drawing.Point(130, 28)
        Me.cmdNCMFind.Name = "cmdNCMFind"
        Me.cmdNCMFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdNCMFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdNCMFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdNCMFind.UseVisualStyleBackColor = False
        Me.cmdNCMFind.TabIndex = 150
        '
        'lblNCM
        '
        Me.lblNCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblNCM.ForeColor = System.Drawing.Color.Black
        Me.lblNCM.Location = New System.Drawing.Point(168, 28)
        Me.lblNCM.Name = "lblNCM"
        Me.lblNCM.Size = New System.Drawing.Size(330, 20)
        Me.lblNCM.TabIndex = 152
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(508, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 18)
        Me.Label30.Text = "CEST"
        Me.Label30.TabIndex = 154
        '
        'txtCEST
        '
        Me.txtCEST.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCEST.Location = New System.Drawing.Point(508, 28)
        Me.txtCEST.Name = "txtCEST"
        Me.txtCEST.Size = New System.Drawing.Size(110, 23)
        Me.txtCEST.TabIndex = 156
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(628, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 18)
        Me.Label22.Text = "MVA %"
        Me.Label22.TabIndex = 158
        '
        'txtMVA
        '
        Me.txtMVA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMVA.Location = New System.Drawing.Point(628, 28)
        Me.txtMVA.Name = "txtMVA"
        Me.txtMVA.Size = New System.Drawing.Size(110, 23)
        Me.txtMVA.TabIndex = 160
        '
        'chkDiscriminarItens
        '
        Me.chkDiscriminarItens.AutoSize = True
        Me.chkDiscriminarItens.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDiscriminarItens.ForeColor = System.Drawing.Color.White
        Me.chkDiscriminarItens.Location = New System.Drawing.Point(10, 60)
        Me.chkDiscriminarItens.Name = "chkDiscriminarItens"
        Me.chkDiscriminarItens.Size = New System.Drawing.Size(144, 20)
        Me.chkDiscriminarItens.Text = "Discriminar itens"
        Me.chkDiscriminarItens.TabIndex = 162
        '
        'fraICMS
        '
        Me.fraICMS.Controls.Add(Me.Label12)
        Me.fraICMS.Controls.Add(Me.cboOrigem)
        Me.fraICMS.Controls.Add(Me.Label9)
        Me.fraICMS.Controls.Add(Me.cboST)
        Me.fraICMS.Controls.Add(Me.Label15)
        Me.fraICMS.Controls.Add(Me.txtICMSBase)
        Me.fraICMS.Controls.Add(Me.Label16)
        Me.fraICMS.Controls.Add(Me.txtICMSPerc)
        Me.fraICMS.ForeColor = System.Drawing.Color.White
        Me.fraICMS.Location = New System.Drawing.Point(10, 85)
        Me.fraICMS.Name = "fraICMS"
        Me.fraICMS.Size = New System.Drawing.Size(750, 71)
        Me.fraICMS.TabIndex = 163
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(10, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(220, 18)
        Me.Label12.Text = "Origem"
        Me.Label12.TabIndex = 165
        '
        'cboOrigem
        '
        Me.cboOrigem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboOrigem.Items.AddRange(New Object() {"0 - Nacional", "1 - Estrangeira - Importação direta", "2 - Estrangeira - Adquirida no mercado interno", "3 - Nacional, conteúdo de importação superior a 40%", "4 - Nacional, produção conforme processos produtivos básicos", "5 - Nacional, conteúdo de importação inferior ou igual a 40%", "6 - Estrangeira - Importação direta, sem similar nacional (CAMEX)", "7 - Estrangeira - Adquirida no mercado interno, sem similar nacional (CAMEX)", "8 - Nacional, conteúdo de importação superior a 70%"})
        Me.cboOrigem.Location = New System.Drawing.Point(10, 38)
        Me.cboOrigem.Name = "cboOrigem"
        Me.cboOrigem.Size = New System.Drawing.Size(220, 23)
        Me.cboOrigem.TabIndex = 167
        Me.cboOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(240, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 18)
        Me.Label9.Text = "Situação tributária (CST/CSOSN)"
        Me.Label9.TabIndex = 169
        '
        'cboST
        '
        Me.cboST.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboST.Location = New System.Drawing.Point(240, 38)
        Me.cboST.Name = "cboST"
        Me.cboST.Size = New System.Drawing.Size(260, 23)
        Me.cboST.TabIndex = 171
        Me.cboST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(510, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 18)
        Me.Label15.Text = "Base ICMS %"
        Me.Label15.TabIndex = 173
        '
        'txtICMSBase
        '
        Me.txtICMSBase.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtICMSBase.Location = New System.Drawing.Point(510, 38)
        Me.txtICMSBase.Name = "txtICMSBase"
        Me.txtICMSBase.Size = New System.Drawing.Size(110, 23)
        Me.txtICMSBase.TabIndex = 175
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(630, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 18)
        Me.Label16.Text = "Alíquota ICMS %"
        Me.Label16.TabIndex = 177
        '
        'txtICMSPerc
        '
        Me.txtICMSPerc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtICMSPerc.Location = New System.Drawing.Point(630, 38)
        Me.txtICMSPerc.Name = "txtICMSPerc"
        Me.txtICMSPerc.Size = New System.Drawing.Size(110, 23)
        Me.txtICMSPerc.TabIndex = 179
        '
        'fraPIS
        '
        Me.fraPIS.Controls.Add(Me.Label18)
        Me.fraPIS.Controls.Add(Me.cboPIS_S)
        Me.fraPIS.Controls.Add(Me.LblCSTPISP)
        Me.fraPIS.ForeColor = System.Drawing.Color.White
        Me.fraPIS.Location = New System.Drawing.Point(10, 161)
        Me.fraPIS.Name = "fraPIS"
        Me.fraPIS.Size = New System.Drawing.Size(470, 71)
        Me.fraPIS.TabIndex = 180
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(330, 18)
        Me.Label18.Text = "CST PIS/COFINS"
        Me.Label18.TabIndex = 182
        '
        'cboPIS_S
        '
        Me.cboPIS_S.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboPIS_S.Location = New System.Drawing.Point(10, 38)
        Me.cboPIS_S.Name = "cboPIS_S"
        Me.cboPIS_S.Size = New System.Drawing.Size(330, 23)
        Me.cboPIS_S.TabIndex = 184
        '
        'LblCSTPISP
        '
        Me.LblCSTPISP.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblCSTPISP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblCSTPISP.ForeColor = System.Drawing.Color.Black
        Me.LblCSTPISP.Location = New System.Drawing.Point(350, 38)
        Me.LblCSTPISP.Name = "LblCSTPISP"
        Me.LblCSTPISP.Size = New System.Drawing.Size(110, 20)
        Me.LblCSTPISP.Text = ""
        Me.LblCSTPISP.TabIndex = 186
        '
        'fraServico
        '
        Me.fraServico.Controls.Add(Me.Label29)
        Me.fraServico.Controls.Add(Me.txtCodigoServico)
        Me.fraServico.Controls.Add(Me.Label28)
        Me.fraServico.Controls.Add(Me.txtCNAE)
        Me.fraServico.ForeColor = System.Drawing.Color.White
        Me.fraServico.Location = New System.Drawing.Point(490, 161)
        Me.fraServico.Name = "fraServico"
        Me.fraServico.Size = New System.Drawing.Size(265, 71)
        Me.fraServico.TabIndex = 187
        Me.fraServico.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(10, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(125, 18)
        Me.Label29.Text = "Código do serviço"
        Me.Label29.TabIndex = 189
        '
        'txtCodigoServico
        '
        Me.txtCodigoServico.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCodigoServico.Location = New System.Drawing.Point(10, 38)
        Me.txtCodigoServico.Name = "txtCodigoServico"
        Me.txtCodigoServico.Size = New System.Drawing.Size(110, 23)
        Me.txtCodigoServico.TabIndex = 191
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(145, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 18)
        Me.Label28.Text = "CNAE"
        Me.Label28.TabIndex = 193
        '
        'txtCNAE
        '
        Me.txtCNAE.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCNAE.Location = New System.Drawing.Point(145, 38)
        Me.txtCNAE.Name = "txtCNAE"
        Me.txtCNAE.Size = New System.Drawing.Size(110, 23)
        Me.txtCNAE.TabIndex = 195
        '
        'Subproduto
        '
        Me.Subproduto.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.Subproduto.Controls.Add(Me.Label4)
        Me.Subproduto.Controls.Add(Me.cmdSubprodutosFind)
        Me.Subproduto.Controls.Add(Me.cmdVoltarSubproduto)
        Me.Subproduto.Controls.Add(Me.grdProd)
        Me.Subproduto.Location = New System.Drawing.Point(4, 22)
        Me.Subproduto.Name = "Subproduto"
        Me.Subproduto.Padding = New System.Windows.Forms.Padding(3)
        Me.Subproduto.Size = New System.Drawing.Size(856, 377)
        Me.Subproduto.UseVisualStyleBackColor = False
        Me.Subproduto.TabIndex = 196
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(820, 18)
        Me.Label4.Text = "Subprodutos (composição)"
        Me.Label4.TabIndex = 198
        '
        'cmdSubprodutosFind
        '
        Me.cmdSubprodutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdSubprodutosFind.FlatAppearance.BorderSize = 0
        Me.cmdSubprodutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSubprodutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSubprodutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSubprodutosFind.Location = New System.Drawing.Point(10, 28)
        Me.cmdSubprodutosFind.Name = "cmdSubprodutosFind"
        Me.cmdSubprodutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdSubprodutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdSubprodutosFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdSubprodutosFind.UseVisualStyleBackColor = False
        Me.cmdSubprodutosFind.TabIndex = 200
        '
        'cmdVoltarSubproduto
        '
        Me.cmdVoltarSubproduto.BackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarSubproduto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarSubproduto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarSubproduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVoltarSubproduto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdVoltarSubproduto.ForeColor = System.Drawing.Color.White
        Me.cmdVoltarSubproduto.Location = New System.Drawing.Point(48, 10)
        Me.cmdVoltarSubproduto.Name = "cmdVoltarSubproduto"
        Me.cmdVoltarSubproduto.Size = New System.Drawing.Size(90, 30)
        Me.cmdVoltarSubproduto.Text = "Voltar"
        Me.cmdVoltarSubproduto.UseVisualStyleBackColor = False
        Me.cmdVoltarSubproduto.TabIndex = 202
        '
        'grdProd
        '
        Me.grdProd.AllowUserToResizeRows = False
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.CodigoProduto, Me.CodBarras, Me.Descricao, Me.Quantidade, Me.Unidade, Me.Total})
        Me.grdProd.Location = New System.Drawing.Point(10, 78)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Size = New System.Drawing.Size(820, 260)
        Me.grdProd.TabIndex = 203
        Me.grdProd.AllowUserToDeleteRows = False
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
        Me.CodBarras.HeaderText = "Cód. barras"
        Me.CodBarras.Name = "CodBarras"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Quantidade"
        Me.Quantidade.Name = "Quantidade"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "UN"
        Me.Unidade.Name = "Unidade"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.txtPromocao)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.cmdDataINI)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.cmdDataFim)
        Me.TabPage2.Controls.Add(Me.LblVencidas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(856, 377)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 204
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(10, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 18)
        Me.Label23.Text = "Preço promocional"
        Me.Label23.TabIndex = 206
        '
        'txtPromocao
        '
        Me.txtPromocao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPromocao.Location = New System.Drawing.Point(10, 28)
        Me.txtPromocao.Name = "txtPromocao"
        Me.txtPromocao.Size = New System.Drawing.Size(110, 23)
        Me.txtPromocao.TabIndex = 208
        Me.txtPromocao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(145, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 18)
        Me.Label24.Text = "Início"
        Me.Label24.TabIndex = 210
        '
        'cmdDataINI
        '
        Me.cmdDataINI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataINI.Location = New System.Drawing.Point(145, 28)
        Me.cmdDataINI.Name = "cmdDataINI"
        Me.cmdDataINI.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataINI.TabIndex = 212
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(255, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 18)
        Me.Label25.Text = "Fim"
        Me.Label25.TabIndex = 214
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(255, 28)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 216
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(365, 28)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(110, 20)
        Me.LblVencidas.Text = ""
        Me.LblVencidas.TabIndex = 218
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.cboGrade)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.cboAtributo)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.cboItem)
        Me.TabPage5.Controls.Add(Me.cmdCriarGrade)
        Me.TabPage5.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage5.Controls.Add(Me.LblMsgGrade)
        Me.TabPage5.Controls.Add(Me.grdGrade)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(856, 377)
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.TabIndex = 219
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(10, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(250, 18)
        Me.Label33.Text = "Grade"
        Me.Label33.TabIndex = 221
        '
        'cboGrade
        '
        Me.cboGrade.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboGrade.Location = New System.Drawing.Point(10, 28)
        Me.cboGrade.Name = "cboGrade"
        Me.cboGrade.Size = New System.Drawing.Size(250, 23)
        Me.cboGrade.TabIndex = 223
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(270, 10)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(200, 18)
        Me.Label34.Text = "Atributo"
        Me.Label34.TabIndex = 225
        '
        'cboAtributo
        '
        Me.cboAtributo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboAtributo.Location = New System.Drawing.Point(270, 28)
        Me.cboAtributo.Name = "cboAtributo"
        Me.cboAtributo.Size = New System.Drawing.Size(200, 23)
        Me.cboAtributo.TabIndex = 227
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(480, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(200, 18)
        Me.Label35.Text = "Item"
        Me.Label35.TabIndex = 229
        '
        'cboItem
        '
        Me.cboItem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboItem.Location = New System.Drawing.Point(480, 28)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Size = New System.Drawing.Size(200, 23)
        Me.cboItem.TabIndex = 231
        '
        'cmdCriarGrade
        '
        Me.cmdCriarGrade.BackColor = System.Drawing.Color.Transparent
        Me.cmdCriarGrade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCriarGrade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCriarGrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCriarGrade.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCriarGrade.ForeColor = System.Drawing.Color.White
        Me.cmdCriarGrade.Location = New System.Drawing.Point(690, 10)
        Me.cmdCriarGrade.Name = "cmdCriarGrade"
        Me.cmdCriarGrade.Size = New System.Drawing.Size(104, 30)
        Me.cmdCriarGrade.Text = "Criar grade"
        Me.cmdCriarGrade.UseVisualStyleBackColor = False
        Me.cmdCriarGrade.TabIndex = 233
        Me.cmdCriarGrade.Visible = False
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(10, 56)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat1.Text = "Voltar"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 235
        '
        'LblMsgGrade
        '
        Me.LblMsgGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblMsgGrade.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblMsgGrade.ForeColor = System.Drawing.Color.Black
        Me.LblMsgGrade.Location = New System.Drawing.Point(110, 74)
        Me.LblMsgGrade.Name = "LblMsgGrade"
        Me.LblMsgGrade.Size = New System.Drawing.Size(283, 20)
        Me.LblMsgGrade.Text = "Grave o produto antes de criar a grade."
        Me.LblMsgGrade.TabIndex = 237
        '
        'grdGrade
        '
        Me.grdGrade.AllowUserToResizeRows = False
        Me.grdGrade.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdGrade.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.CodigoGrade, Me.Atributo, Me.ListItem, Me.Sel, Me.GradeCodProd, Me.gradeDescricao, Me.DataGridViewTextBoxColumn5})
        Me.grdGrade.Location = New System.Drawing.Point(10, 99)
        Me.grdGrade.Name = "grdGrade"
        Me.grdGrade.RowHeadersWidth = 25
        Me.grdGrade.Size = New System.Drawing.Size(820, 240)
        Me.grdGrade.TabIndex = 238
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'CodigoGrade
        '
        Me.CodigoGrade.HeaderText = "Grade"
        Me.CodigoGrade.Name = "CodigoGrade"
        '
        'Atributo
        '
        Me.Atributo.HeaderText = "Atributo"
        Me.Atributo.Name = "Atributo"
        '
        'ListItem
        '
        Me.ListItem.HeaderText = "Item"
        Me.ListItem.Name = "ListItem"
        '
        'Sel
        '
        Me.Sel.HeaderText = "Sel."
        Me.Sel.Name = "Sel"
        '
        'GradeCodProd
        '
        Me.GradeCodProd.HeaderText = "Produto"
        Me.GradeCodProd.Name = "GradeCodProd"
        '
        'gradeDescricao
        '
        Me.gradeDescricao.HeaderText = "Descrição"
        Me.gradeDescricao.Name = "gradeDescricao"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.chkNaWeb)
        Me.TabPage6.Controls.Add(Me.picInternet)
        Me.TabPage6.Controls.Add(Me.optWebVenda)
        Me.TabPage6.Controls.Add(Me.optWebPVendaSC)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.Label39)
        Me.TabPage6.Controls.Add(Me.txtP)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.txtA)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.txtL)
        Me.TabPage6.Controls.Add(Me.Label40)
        Me.TabPage6.Controls.Add(Me.txtPeso)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(856, 377)
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.TabIndex = 239
        '
        'chkNaWeb
        '
        Me.chkNaWeb.AutoSize = True
        Me.chkNaWeb.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNaWeb.ForeColor = System.Drawing.Color.White
        Me.chkNaWeb.Location = New System.Drawing.Point(10, 10)
        Me.chkNaWeb.Name = "chkNaWeb"
        Me.chkNaWeb.Size = New System.Drawing.Size(186, 20)
        Me.chkNaWeb.Text = "Produto na loja virtual"
        Me.chkNaWeb.TabIndex = 241
        '
        'picInternet
        '
        Me.picInternet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInternet.Location = New System.Drawing.Point(206, 10)
        Me.picInternet.Name = "picInternet"
        Me.picInternet.Size = New System.Drawing.Size(100, 90)
        Me.picInternet.TabIndex = 243
        '
        'optWebVenda
        '
        Me.optWebVenda.AutoSize = True
        Me.optWebVenda.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optWebVenda.ForeColor = System.Drawing.Color.White
        Me.optWebVenda.Location = New System.Drawing.Point(316, 10)
        Me.optWebVenda.Name = "optWebVenda"
        Me.optWebVenda.Size = New System.Drawing.Size(123, 20)
        Me.optWebVenda.Text = "Preço de venda"
        Me.optWebVenda.TabIndex = 245
        Me.optWebVenda.Checked = True
        '
        'optWebPVendaSC
        '
        Me.optWebPVendaSC.AutoSize = True
        Me.optWebPVendaSC.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optWebPVendaSC.ForeColor = System.Drawing.Color.White
        Me.optWebPVendaSC.Location = New System.Drawing.Point(449, 10)
        Me.optWebPVendaSC.Name = "optWebPVendaSC"
        Me.optWebPVendaSC.Size = New System.Drawing.Size(151, 20)
        Me.optWebPVendaSC.Text = "Preço sem comissão"
        Me.optWebPVendaSC.TabIndex = 247
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(610, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(209, 18)
        Me.Label36.Text = "Dimensões e peso para o envio"
        Me.Label36.TabIndex = 249
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(10, 123)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(153, 18)
        Me.Label37.Text = "Preço na loja virtual"
        Me.Label37.TabIndex = 251
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(173, 105)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(125, 18)
        Me.Label39.Text = "Profundidade (cm)"
        Me.Label39.TabIndex = 253
        '
        'txtP
        '
        Me.txtP.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtP.Location = New System.Drawing.Point(173, 123)
        Me.txtP.Name = "txtP"
        Me.txtP.Size = New System.Drawing.Size(110, 23)
        Me.txtP.TabIndex = 255
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(308, 105)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 18)
        Me.Label38.Text = "Altura (cm)"
        Me.Label38.TabIndex = 257
        '
        'txtA
        '
        Me.txtA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtA.Location = New System.Drawing.Point(308, 123)
        Me.txtA.Name = "txtA"
        Me.txtA.Size = New System.Drawing.Size(110, 23)
        Me.txtA.TabIndex = 259
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(428, 105)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 18)
        Me.Label42.Text = "Largura (cm)"
        Me.Label42.TabIndex = 261
        '
        'txtL
        '
        Me.txtL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtL.Location = New System.Drawing.Point(428, 123)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(110, 23)
        Me.txtL.TabIndex = 263
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(548, 105)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(110, 18)
        Me.Label40.Text = "Peso (kg)"
        Me.Label40.TabIndex = 265
        '
        'txtPeso
        '
        Me.txtPeso.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPeso.Location = New System.Drawing.Point(548, 123)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(110, 23)
        Me.txtPeso.TabIndex = 267
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(668, 123)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 18)
        Me.Label41.Text = ""
        Me.Label41.TabIndex = 269
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdNew.ForeColor = System.Drawing.Color.White
        Me.cmdNew.Location = New System.Drawing.Point(10, 450)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(90, 30)
        Me.cmdNew.Text = "Novo"
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.cmdNew.TabIndex = 271
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(110, 450)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 273
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(210, 450)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 275
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdExcluir.ForeColor = System.Drawing.Color.White
        Me.cmdExcluir.Location = New System.Drawing.Point(310, 450)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(90, 30)
        Me.cmdExcluir.Text = "Excluir"
        Me.cmdExcluir.UseVisualStyleBackColor = False
        Me.cmdExcluir.TabIndex = 277
        '
        'cmdPromocao
        '
        Me.cmdPromocao.BackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPromocao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPromocao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdPromocao.ForeColor = System.Drawing.Color.White
        Me.cmdPromocao.Location = New System.Drawing.Point(520, 450)
        Me.cmdPromocao.Name = "cmdPromocao"
        Me.cmdPromocao.Size = New System.Drawing.Size(90, 30)
        Me.cmdPromocao.Text = "Promoção"
        Me.cmdPromocao.UseVisualStyleBackColor = False
        Me.cmdPromocao.TabIndex = 279
        '
        'cmdEcommerce
        '
        Me.cmdEcommerce.BackColor = System.Drawing.Color.Transparent
        Me.cmdEcommerce.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEcommerce.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEcommerce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEcommerce.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdEcommerce.ForeColor = System.Drawing.Color.White
        Me.cmdEcommerce.Location = New System.Drawing.Point(630, 450)
        Me.cmdEcommerce.Name = "cmdEcommerce"
        Me.cmdEcommerce.Size = New System.Drawing.Size(96, 30)
        Me.cmdEcommerce.Text = "E-commerce"
        Me.cmdEcommerce.UseVisualStyleBackColor = False
        Me.cmdEcommerce.TabIndex = 281
        '
        'cmdEtiquetas
        '
        Me.cmdEtiquetas.BackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEtiquetas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEtiquetas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdEtiquetas.ForeColor = System.Drawing.Color.White
        Me.cmdEtiquetas.Location = New System.Drawing.Point(750, 450)
        Me.cmdEtiquetas.Name = "cmdEtiquetas"
        Me.cmdEtiquetas.Size = New System.Drawing.Size(90, 30)
        Me.cmdEtiquetas.Text = "Etiquetas"
        Me.cmdEtiquetas.UseVisualStyleBackColor = False
        Me.cmdEtiquetas.TabIndex = 283
        '
        'f_Produtos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.cmdEtiquetas)
        Me.Controls.Add(Me.cmdEcommerce)
        Me.Controls.Add(Me.cmdPromocao)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Produtos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Produtos"
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEstoque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.grdGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.fraTribInd.ResumeLayout(False)
        Me.fraTribInd.PerformLayout()
        Me.fraServico.ResumeLayout(False)
        Me.fraServico.PerformLayout()
        CType(Me.grdMGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Subproduto.ResumeLayout(False)
        Me.Subproduto.PerformLayout()
        Me.fraPIS.ResumeLayout(False)
        Me.fraPIS.PerformLayout()
        Me.fraICMS.ResumeLayout(False)
        Me.fraICMS.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCodigoBarras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
