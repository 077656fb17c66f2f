Partial Class f_2014
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdClientes As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat3 As PN_BotaoFlat
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdGrupoFiscal As PN_BotaoFlat
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTribOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboGrupoFiscal As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUnidades As PN_BotaoFlat
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboUnidOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdProdutos As PN_BotaoFlat
    Friend WithEvents cmdCliEnd As PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents chkSimplicia As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents cmdReceberMensal As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat4 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat6 As PN_BotaoFlat
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat7 As PN_BotaoFlat
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPC As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPCGerente As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents cmdNCMs As PN_BotaoFlat
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat8 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat9 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat10 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat11 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat12 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat13 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat14 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat15 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat16 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat17 As PN_BotaoFlat
    Friend WithEvents lblVencimentoIND As System.Windows.Forms.Label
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdClientes = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.cmdGrupoFiscal = New ZenteVio.PN_BotaoFlat()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboTribOrigem = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboGrupoFiscal = New System.Windows.Forms.ComboBox()
        Me.cmdUnidades = New ZenteVio.PN_BotaoFlat()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboUnidOrigem = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboUnidade = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.cmdCliEnd = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.chkSimplicia = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.cmdReceberMensal = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat6 = New ZenteVio.PN_BotaoFlat()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat7 = New ZenteVio.PN_BotaoFlat()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPC = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPCGerente = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cmdNCMs = New ZenteVio.PN_BotaoFlat()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat8 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat9 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat10 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat11 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat12 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat13 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat14 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat15 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat16 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat17 = New ZenteVio.PN_BotaoFlat()
        Me.lblVencimentoIND = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat18 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat19 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat20 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat21 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat22 = New ZenteVio.PN_BotaoFlat()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat23 = New ZenteVio.PN_BotaoFlat()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.label19 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat24 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat26 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat25 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat27 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat28 = New ZenteVio.PN_BotaoFlat()
        Me.chkTestes = New System.Windows.Forms.CheckBox()
        Me.PN_BotaoFlat29 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat30 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat31 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat32 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat33 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat34 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat35 = New ZenteVio.PN_BotaoFlat()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PN_BotaoFlat36 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat37 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat38 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat39 = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataEstoque = New System.Windows.Forms.DateTimePicker()
        Me.PN_BotaoFlat40 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat41 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat42 = New ZenteVio.PN_BotaoFlat()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(70, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 50)
        Me.Label1.Text = "Ferramentas de Conversão"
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
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 538)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 22)
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdutos.ForeColor = System.Drawing.Color.White
        Me.cmdProdutos.Location = New System.Drawing.Point(10, 70)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.Size = New System.Drawing.Size(90, 30)
        Me.cmdProdutos.Text = "Produtos"
        Me.cmdProdutos.UseVisualStyleBackColor = False
        Me.cmdProdutos.TabIndex = 1
        '
        'cmdClientes
        '
        Me.cmdClientes.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientes.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdClientes.ForeColor = System.Drawing.Color.White
        Me.cmdClientes.Location = New System.Drawing.Point(110, 70)
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(90, 30)
        Me.cmdClientes.Text = "Clientes"
        Me.cmdClientes.UseVisualStyleBackColor = False
        Me.cmdClientes.TabIndex = 3
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(210, 70)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat1.Text = "Contas"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 5
        '
        'PN_BotaoFlat6
        '
        Me.PN_BotaoFlat6.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat6.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat6.Location = New System.Drawing.Point(310, 70)
        Me.PN_BotaoFlat6.Name = "PN_BotaoFlat6"
        Me.PN_BotaoFlat6.Size = New System.Drawing.Size(184, 30)
        Me.PN_BotaoFlat6.Text = "NCM / plano de contas"
        Me.PN_BotaoFlat6.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat6.TabIndex = 7
        '
        'PN_BotaoFlat8
        '
        Me.PN_BotaoFlat8.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat8.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat8.Location = New System.Drawing.Point(504, 70)
        Me.PN_BotaoFlat8.Name = "PN_BotaoFlat8"
        Me.PN_BotaoFlat8.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat8.Text = "Outros"
        Me.PN_BotaoFlat8.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat8.TabIndex = 9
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
        Me.tab1.Controls.Add(Me.TabPage8)
        Me.tab1.Controls.Add(Me.TabPage9)
        Me.tab1.Location = New System.Drawing.Point(10, 100)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(864, 410)
        Me.tab1.TabIndex = 10
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.chkTestes)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(856, 402)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(258, 18)
        Me.Label2.Text = "Escolha acima o grupo de conversões."
        Me.Label2.TabIndex = 13
        '
        'chkTestes
        '
        Me.chkTestes.AutoSize = True
        Me.chkTestes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTestes.ForeColor = System.Drawing.Color.White
        Me.chkTestes.Location = New System.Drawing.Point(278, 10)
        Me.chkTestes.Name = "chkTestes"
        Me.chkTestes.Size = New System.Drawing.Size(90, 20)
        Me.chkTestes.Text = "Testes"
        Me.chkTestes.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(378, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 18)
        Me.Label10.Text = ""
        Me.Label10.TabIndex = 17
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.cboUnidOrigem)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.cboUnidade)
        Me.TabPage4.Controls.Add(Me.cmdUnidades)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.cboTribOrigem)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.cboGrupoFiscal)
        Me.TabPage4.Controls.Add(Me.cmdGrupoFiscal)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.ComboBox3)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat9)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat12)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat13)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat14)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat18)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat19)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat33)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat34)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat39)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(856, 402)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 18)
        Me.Label3.Text = "Unidade de origem"
        Me.Label3.TabIndex = 20
        '
        'cboUnidOrigem
        '
        Me.cboUnidOrigem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboUnidOrigem.Location = New System.Drawing.Point(10, 28)
        Me.cboUnidOrigem.Name = "cboUnidOrigem"
        Me.cboUnidOrigem.Size = New System.Drawing.Size(200, 23)
        Me.cboUnidOrigem.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(220, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 18)
        Me.Label4.Text = "Nova unidade"
        Me.Label4.TabIndex = 24
        '
        'cboUnidade
        '
        Me.cboUnidade.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboUnidade.Location = New System.Drawing.Point(220, 28)
        Me.cboUnidade.Name = "cboUnidade"
        Me.cboUnidade.Size = New System.Drawing.Size(200, 23)
        Me.cboUnidade.TabIndex = 26
        '
        'cmdUnidades
        '
        Me.cmdUnidades.BackColor = System.Drawing.Color.Transparent
        Me.cmdUnidades.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdUnidades.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdUnidades.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUnidades.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdUnidades.ForeColor = System.Drawing.Color.White
        Me.cmdUnidades.Location = New System.Drawing.Point(430, 10)
        Me.cmdUnidades.Name = "cmdUnidades"
        Me.cmdUnidades.Size = New System.Drawing.Size(128, 30)
        Me.cmdUnidades.Text = "Trocar unidade"
        Me.cmdUnidades.UseVisualStyleBackColor = False
        Me.cmdUnidades.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 18)
        Me.Label5.Text = "Tributação de origem"
        Me.Label5.TabIndex = 30
        '
        'cboTribOrigem
        '
        Me.cboTribOrigem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTribOrigem.Location = New System.Drawing.Point(10, 74)
        Me.cboTribOrigem.Name = "cboTribOrigem"
        Me.cboTribOrigem.Size = New System.Drawing.Size(250, 23)
        Me.cboTribOrigem.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(270, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 18)
        Me.Label6.Text = "Grupo fiscal"
        Me.Label6.TabIndex = 34
        '
        'cboGrupoFiscal
        '
        Me.cboGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboGrupoFiscal.Location = New System.Drawing.Point(270, 74)
        Me.cboGrupoFiscal.Name = "cboGrupoFiscal"
        Me.cboGrupoFiscal.Size = New System.Drawing.Size(250, 23)
        Me.cboGrupoFiscal.TabIndex = 36
        '
        'cmdGrupoFiscal
        '
        Me.cmdGrupoFiscal.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFiscal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFiscal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFiscal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFiscal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupoFiscal.ForeColor = System.Drawing.Color.White
        Me.cmdGrupoFiscal.Location = New System.Drawing.Point(530, 56)
        Me.cmdGrupoFiscal.Name = "cmdGrupoFiscal"
        Me.cmdGrupoFiscal.Size = New System.Drawing.Size(176, 30)
        Me.cmdGrupoFiscal.Text = "Aplicar grupo fiscal"
        Me.cmdGrupoFiscal.UseVisualStyleBackColor = False
        Me.cmdGrupoFiscal.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 18)
        Me.Label7.Text = ""
        Me.Label7.TabIndex = 40
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ComboBox3.Location = New System.Drawing.Point(10, 120)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(200, 23)
        Me.ComboBox3.TabIndex = 42
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat3.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(10, 148)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat3.Text = ""
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat3.TabIndex = 44
        Me.PN_BotaoFlat3.Visible = False
        '
        'PN_BotaoFlat9
        '
        Me.PN_BotaoFlat9.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat9.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat9.Location = New System.Drawing.Point(110, 148)
        Me.PN_BotaoFlat9.Name = "PN_BotaoFlat9"
        Me.PN_BotaoFlat9.Size = New System.Drawing.Size(216, 30)
        Me.PN_BotaoFlat9.Text = "Formatar NCM dos produtos"
        Me.PN_BotaoFlat9.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat9.TabIndex = 46
        '
        'PN_BotaoFlat12
        '
        Me.PN_BotaoFlat12.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat12.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat12.Location = New System.Drawing.Point(336, 148)
        Me.PN_BotaoFlat12.Name = "PN_BotaoFlat12"
        Me.PN_BotaoFlat12.Size = New System.Drawing.Size(256, 30)
        Me.PN_BotaoFlat12.Text = "Reativar produtos movimentados"
        Me.PN_BotaoFlat12.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat12.TabIndex = 48
        '
        'PN_BotaoFlat13
        '
        Me.PN_BotaoFlat13.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat13.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat13.Location = New System.Drawing.Point(602, 148)
        Me.PN_BotaoFlat13.Name = "PN_BotaoFlat13"
        Me.PN_BotaoFlat13.Size = New System.Drawing.Size(168, 30)
        Me.PN_BotaoFlat13.Text = "Produtos de balança"
        Me.PN_BotaoFlat13.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat13.TabIndex = 50
        '
        'PN_BotaoFlat14
        '
        Me.PN_BotaoFlat14.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat14.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat14.Location = New System.Drawing.Point(10, 183)
        Me.PN_BotaoFlat14.Name = "PN_BotaoFlat14"
        Me.PN_BotaoFlat14.Size = New System.Drawing.Size(240, 30)
        Me.PN_BotaoFlat14.Text = "Importar tributações (Excel)"
        Me.PN_BotaoFlat14.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat14.TabIndex = 52
        '
        'PN_BotaoFlat18
        '
        Me.PN_BotaoFlat18.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat18.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat18.Location = New System.Drawing.Point(260, 183)
        Me.PN_BotaoFlat18.Name = "PN_BotaoFlat18"
        Me.PN_BotaoFlat18.Size = New System.Drawing.Size(184, 30)
        Me.PN_BotaoFlat18.Text = "Converter subprodutos"
        Me.PN_BotaoFlat18.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat18.TabIndex = 54
        '
        'PN_BotaoFlat19
        '
        Me.PN_BotaoFlat19.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat19.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat19.Location = New System.Drawing.Point(454, 183)
        Me.PN_BotaoFlat19.Name = "PN_BotaoFlat19"
        Me.PN_BotaoFlat19.Size = New System.Drawing.Size(216, 30)
        Me.PN_BotaoFlat19.Text = "Importar produtos (Excel)"
        Me.PN_BotaoFlat19.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat19.TabIndex = 56
        '
        'PN_BotaoFlat33
        '
        Me.PN_BotaoFlat33.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat33.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat33.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat33.Location = New System.Drawing.Point(10, 218)
        Me.PN_BotaoFlat33.Name = "PN_BotaoFlat33"
        Me.PN_BotaoFlat33.Size = New System.Drawing.Size(200, 30)
        Me.PN_BotaoFlat33.Text = "Importar relatório HTML"
        Me.PN_BotaoFlat33.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat33.TabIndex = 58
        '
        'PN_BotaoFlat34
        '
        Me.PN_BotaoFlat34.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat34.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat34.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat34.Location = New System.Drawing.Point(220, 218)
        Me.PN_BotaoFlat34.Name = "PN_BotaoFlat34"
        Me.PN_BotaoFlat34.Size = New System.Drawing.Size(224, 30)
        Me.PN_BotaoFlat34.Text = "Planilha de preços (Excel)"
        Me.PN_BotaoFlat34.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat34.TabIndex = 60
        '
        'PN_BotaoFlat39
        '
        Me.PN_BotaoFlat39.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat39.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat39.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat39.Location = New System.Drawing.Point(454, 218)
        Me.PN_BotaoFlat39.Name = "PN_BotaoFlat39"
        Me.PN_BotaoFlat39.Size = New System.Drawing.Size(240, 30)
        Me.PN_BotaoFlat39.Text = "Custos do inventário (Excel)"
        Me.PN_BotaoFlat39.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat39.TabIndex = 62
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.chkSimplicia)
        Me.TabPage1.Controls.Add(Me.cmdCliEnd)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat16)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat21)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat32)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat36)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(856, 402)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 63
        '
        'chkSimplicia
        '
        Me.chkSimplicia.AutoSize = True
        Me.chkSimplicia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSimplicia.ForeColor = System.Drawing.Color.White
        Me.chkSimplicia.Location = New System.Drawing.Point(10, 10)
        Me.chkSimplicia.Name = "chkSimplicia"
        Me.chkSimplicia.Size = New System.Drawing.Size(90, 20)
        Me.chkSimplicia.Text = "Simplicia"
        Me.chkSimplicia.TabIndex = 65
        '
        'cmdCliEnd
        '
        Me.cmdCliEnd.BackColor = System.Drawing.Color.Transparent
        Me.cmdCliEnd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCliEnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCliEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCliEnd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCliEnd.ForeColor = System.Drawing.Color.White
        Me.cmdCliEnd.Location = New System.Drawing.Point(110, 10)
        Me.cmdCliEnd.Name = "cmdCliEnd"
        Me.cmdCliEnd.Size = New System.Drawing.Size(168, 30)
        Me.cmdCliEnd.Text = "Converter endereços"
        Me.cmdCliEnd.UseVisualStyleBackColor = False
        Me.cmdCliEnd.TabIndex = 67
        '
        'PN_BotaoFlat16
        '
        Me.PN_BotaoFlat16.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat16.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat16.Location = New System.Drawing.Point(288, 10)
        Me.PN_BotaoFlat16.Name = "PN_BotaoFlat16"
        Me.PN_BotaoFlat16.Size = New System.Drawing.Size(152, 30)
        Me.PN_BotaoFlat16.Text = "Importar clientes"
        Me.PN_BotaoFlat16.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat16.TabIndex = 69
        '
        'PN_BotaoFlat21
        '
        Me.PN_BotaoFlat21.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat21.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat21.Location = New System.Drawing.Point(450, 10)
        Me.PN_BotaoFlat21.Name = "PN_BotaoFlat21"
        Me.PN_BotaoFlat21.Size = New System.Drawing.Size(160, 30)
        Me.PN_BotaoFlat21.Text = "Verificar clientes"
        Me.PN_BotaoFlat21.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat21.TabIndex = 71
        '
        'PN_BotaoFlat32
        '
        Me.PN_BotaoFlat32.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat32.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat32.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat32.Location = New System.Drawing.Point(10, 45)
        Me.PN_BotaoFlat32.Name = "PN_BotaoFlat32"
        Me.PN_BotaoFlat32.Size = New System.Drawing.Size(248, 30)
        Me.PN_BotaoFlat32.Text = "Importar fornecedores (Excel)"
        Me.PN_BotaoFlat32.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat32.TabIndex = 73
        '
        'PN_BotaoFlat36
        '
        Me.PN_BotaoFlat36.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat36.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat36.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat36.Location = New System.Drawing.Point(268, 45)
        Me.PN_BotaoFlat36.Name = "PN_BotaoFlat36"
        Me.PN_BotaoFlat36.Size = New System.Drawing.Size(248, 30)
        Me.PN_BotaoFlat36.Text = "Verificar códigos de clientes"
        Me.PN_BotaoFlat36.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat36.TabIndex = 75
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(526, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 18)
        Me.Label8.Text = ""
        Me.Label8.TabIndex = 77
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(546, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 18)
        Me.Label9.Text = ""
        Me.Label9.TabIndex = 79
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(566, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 18)
        Me.Label11.Text = ""
        Me.Label11.TabIndex = 81
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.cmdReceberMensal)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat10)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat15)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat17)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat5)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat27)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat11)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat20)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat37)
        Me.TabPage2.Controls.Add(Me.lblVencimentoIND)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(856, 402)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 82
        '
        'cmdReceberMensal
        '
        Me.cmdReceberMensal.BackColor = System.Drawing.Color.Transparent
        Me.cmdReceberMensal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdReceberMensal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdReceberMensal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceberMensal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdReceberMensal.ForeColor = System.Drawing.Color.White
        Me.cmdReceberMensal.Location = New System.Drawing.Point(10, 10)
        Me.cmdReceberMensal.Name = "cmdReceberMensal"
        Me.cmdReceberMensal.Size = New System.Drawing.Size(200, 30)
        Me.cmdReceberMensal.Text = "Importar contas mensais"
        Me.cmdReceberMensal.UseVisualStyleBackColor = False
        Me.cmdReceberMensal.TabIndex = 84
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(220, 10)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(216, 30)
        Me.PN_BotaoFlat2.Text = "Importar contas a receber"
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 86
        '
        'PN_BotaoFlat10
        '
        Me.PN_BotaoFlat10.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat10.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat10.Location = New System.Drawing.Point(446, 10)
        Me.PN_BotaoFlat10.Name = "PN_BotaoFlat10"
        Me.PN_BotaoFlat10.Size = New System.Drawing.Size(248, 30)
        Me.PN_BotaoFlat10.Text = "Importar a receber (parcelas)"
        Me.PN_BotaoFlat10.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat10.TabIndex = 88
        '
        'PN_BotaoFlat15
        '
        Me.PN_BotaoFlat15.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat15.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat15.Location = New System.Drawing.Point(10, 45)
        Me.PN_BotaoFlat15.Name = "PN_BotaoFlat15"
        Me.PN_BotaoFlat15.Size = New System.Drawing.Size(144, 30)
        Me.PN_BotaoFlat15.Text = "Importar cheques"
        Me.PN_BotaoFlat15.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat15.TabIndex = 90
        '
        'PN_BotaoFlat17
        '
        Me.PN_BotaoFlat17.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat17.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat17.Location = New System.Drawing.Point(164, 45)
        Me.PN_BotaoFlat17.Name = "PN_BotaoFlat17"
        Me.PN_BotaoFlat17.Size = New System.Drawing.Size(216, 30)
        Me.PN_BotaoFlat17.Text = "Corrigir contas a receber"
        Me.PN_BotaoFlat17.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat17.TabIndex = 92
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat4.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(390, 45)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(184, 30)
        Me.PN_BotaoFlat4.Text = "Importar fornecedores"
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat4.TabIndex = 94
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat5.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(584, 45)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(200, 30)
        Me.PN_BotaoFlat5.Text = "Importar contas a pagar"
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat5.TabIndex = 96
        '
        'PN_BotaoFlat27
        '
        Me.PN_BotaoFlat27.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat27.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat27.Location = New System.Drawing.Point(10, 80)
        Me.PN_BotaoFlat27.Name = "PN_BotaoFlat27"
        Me.PN_BotaoFlat27.Size = New System.Drawing.Size(200, 30)
        Me.PN_BotaoFlat27.Text = "Importar contas a pagar"
        Me.PN_BotaoFlat27.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat27.TabIndex = 98
        '
        'PN_BotaoFlat11
        '
        Me.PN_BotaoFlat11.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat11.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat11.Location = New System.Drawing.Point(220, 80)
        Me.PN_BotaoFlat11.Name = "PN_BotaoFlat11"
        Me.PN_BotaoFlat11.Size = New System.Drawing.Size(200, 30)
        Me.PN_BotaoFlat11.Text = "Corrigir contas a pagar"
        Me.PN_BotaoFlat11.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat11.TabIndex = 100
        '
        'PN_BotaoFlat20
        '
        Me.PN_BotaoFlat20.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat20.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat20.Location = New System.Drawing.Point(430, 80)
        Me.PN_BotaoFlat20.Name = "PN_BotaoFlat20"
        Me.PN_BotaoFlat20.Size = New System.Drawing.Size(200, 30)
        Me.PN_BotaoFlat20.Text = "Importar contas (Excel)"
        Me.PN_BotaoFlat20.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat20.TabIndex = 102
        '
        'PN_BotaoFlat37
        '
        Me.PN_BotaoFlat37.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat37.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat37.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat37.Location = New System.Drawing.Point(10, 115)
        Me.PN_BotaoFlat37.Name = "PN_BotaoFlat37"
        Me.PN_BotaoFlat37.Size = New System.Drawing.Size(216, 30)
        Me.PN_BotaoFlat37.Text = "Verificar vendas x contas"
        Me.PN_BotaoFlat37.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat37.TabIndex = 104
        '
        'lblVencimentoIND
        '
        Me.lblVencimentoIND.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblVencimentoIND.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblVencimentoIND.ForeColor = System.Drawing.Color.Black
        Me.lblVencimentoIND.Location = New System.Drawing.Point(10, 150)
        Me.lblVencimentoIND.Name = "lblVencimentoIND"
        Me.lblVencimentoIND.Size = New System.Drawing.Size(400, 20)
        Me.lblVencimentoIND.Text = ""
        Me.lblVencimentoIND.TabIndex = 106
        Me.lblVencimentoIND.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(420, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 18)
        Me.Label12.Text = ""
        Me.Label12.TabIndex = 108
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.txtNCM)
        Me.TabPage5.Controls.Add(Me.cmdNCMs)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.txtPC)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.txtPCGerente)
        Me.TabPage5.Controls.Add(Me.PN_BotaoFlat7)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.WebBrowser1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(856, 402)
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.TabIndex = 109
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(10, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Text = "NCM"
        Me.Label13.TabIndex = 111
        '
        'txtNCM
        '
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNCM.Location = New System.Drawing.Point(10, 28)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(110, 23)
        Me.txtNCM.TabIndex = 113
        '
        'cmdNCMs
        '
        Me.cmdNCMs.BackColor = System.Drawing.Color.Transparent
        Me.cmdNCMs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNCMs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdNCMs.ForeColor = System.Drawing.Color.White
        Me.cmdNCMs.Location = New System.Drawing.Point(130, 10)
        Me.cmdNCMs.Name = "cmdNCMs"
        Me.cmdNCMs.Size = New System.Drawing.Size(120, 30)
        Me.cmdNCMs.Text = "Importar NCMs"
        Me.cmdNCMs.UseVisualStyleBackColor = False
        Me.cmdNCMs.TabIndex = 115
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(260, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 18)
        Me.Label14.Text = "Plano de contas"
        Me.Label14.TabIndex = 117
        '
        'txtPC
        '
        Me.txtPC.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPC.Location = New System.Drawing.Point(260, 28)
        Me.txtPC.Name = "txtPC"
        Me.txtPC.Size = New System.Drawing.Size(110, 23)
        Me.txtPC.TabIndex = 119
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(381, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(181, 18)
        Me.Label15.Text = "Plano de contas (gerente)"
        Me.Label15.TabIndex = 121
        '
        'txtPCGerente
        '
        Me.txtPCGerente.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPCGerente.Location = New System.Drawing.Point(381, 28)
        Me.txtPCGerente.Name = "txtPCGerente"
        Me.txtPCGerente.Size = New System.Drawing.Size(110, 23)
        Me.txtPCGerente.TabIndex = 123
        '
        'PN_BotaoFlat7
        '
        Me.PN_BotaoFlat7.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat7.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat7.Location = New System.Drawing.Point(572, 10)
        Me.PN_BotaoFlat7.Name = "PN_BotaoFlat7"
        Me.PN_BotaoFlat7.Size = New System.Drawing.Size(208, 30)
        Me.PN_BotaoFlat7.Text = "Corrigir plano de contas"
        Me.PN_BotaoFlat7.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat7.TabIndex = 125
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(790, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 18)
        Me.Label16.Text = ""
        Me.Label16.TabIndex = 127
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(10, 56)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(844, 230)
        Me.WebBrowser1.TabIndex = 129
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.PN_BotaoFlat35)
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Controls.Add(Me.Button2)
        Me.TabPage6.Controls.Add(Me.PN_BotaoFlat38)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(856, 402)
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.TabIndex = 130
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(10, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 18)
        Me.Label17.Text = ""
        Me.Label17.TabIndex = 132
        '
        'PN_BotaoFlat35
        '
        Me.PN_BotaoFlat35.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat35.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat35.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat35.Location = New System.Drawing.Point(30, 10)
        Me.PN_BotaoFlat35.Name = "PN_BotaoFlat35"
        Me.PN_BotaoFlat35.Size = New System.Drawing.Size(192, 30)
        Me.PN_BotaoFlat35.Text = "Importar XMLs de notas"
        Me.PN_BotaoFlat35.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat35.TabIndex = 134
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(232, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 30)
        Me.Button1.Text = "NF-e complementar"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.TabIndex = 136
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(394, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(224, 30)
        Me.Button2.Text = "Atualizar custos (compras)"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.TabIndex = 138
        '
        'PN_BotaoFlat38
        '
        Me.PN_BotaoFlat38.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat38.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat38.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat38.Location = New System.Drawing.Point(628, 10)
        Me.PN_BotaoFlat38.Name = "PN_BotaoFlat38"
        Me.PN_BotaoFlat38.Size = New System.Drawing.Size(168, 30)
        Me.PN_BotaoFlat38.Text = "Converter planilhas"
        Me.PN_BotaoFlat38.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat38.TabIndex = 140
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label18)
        Me.TabPage7.Controls.Add(Me.PN_BotaoFlat22)
        Me.TabPage7.Controls.Add(Me.PN_BotaoFlat23)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Controls.Add(Me.label19)
        Me.TabPage7.Controls.Add(Me.PN_BotaoFlat24)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(856, 402)
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.TabIndex = 141
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 18)
        Me.Label18.Text = ""
        Me.Label18.TabIndex = 143
        '
        'PN_BotaoFlat22
        '
        Me.PN_BotaoFlat22.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat22.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat22.Location = New System.Drawing.Point(30, 10)
        Me.PN_BotaoFlat22.Name = "PN_BotaoFlat22"
        Me.PN_BotaoFlat22.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat22.Text = ""
        Me.PN_BotaoFlat22.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat22.TabIndex = 145
        Me.PN_BotaoFlat22.Visible = False
        '
        'PN_BotaoFlat23
        '
        Me.PN_BotaoFlat23.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat23.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat23.Location = New System.Drawing.Point(130, 10)
        Me.PN_BotaoFlat23.Name = "PN_BotaoFlat23"
        Me.PN_BotaoFlat23.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat23.Text = ""
        Me.PN_BotaoFlat23.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat23.TabIndex = 147
        Me.PN_BotaoFlat23.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(230, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 18)
        Me.Label20.Text = ""
        Me.Label20.TabIndex = 149
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.BackColor = System.Drawing.Color.Transparent
        Me.label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.label19.ForeColor = System.Drawing.Color.White
        Me.label19.Location = New System.Drawing.Point(250, 10)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(10, 18)
        Me.label19.Text = ""
        Me.label19.TabIndex = 151
        '
        'PN_BotaoFlat24
        '
        Me.PN_BotaoFlat24.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat24.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat24.Location = New System.Drawing.Point(270, 10)
        Me.PN_BotaoFlat24.Name = "PN_BotaoFlat24"
        Me.PN_BotaoFlat24.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat24.Text = ""
        Me.PN_BotaoFlat24.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat24.TabIndex = 153
        Me.PN_BotaoFlat24.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat25)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat26)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat28)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat29)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(856, 402)
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.TabIndex = 154
        '
        'PN_BotaoFlat25
        '
        Me.PN_BotaoFlat25.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat25.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat25.Location = New System.Drawing.Point(10, 10)
        Me.PN_BotaoFlat25.Name = "PN_BotaoFlat25"
        Me.PN_BotaoFlat25.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat25.Text = ""
        Me.PN_BotaoFlat25.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat25.TabIndex = 156
        Me.PN_BotaoFlat25.Visible = False
        '
        'PN_BotaoFlat26
        '
        Me.PN_BotaoFlat26.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat26.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat26.Location = New System.Drawing.Point(110, 10)
        Me.PN_BotaoFlat26.Name = "PN_BotaoFlat26"
        Me.PN_BotaoFlat26.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat26.Text = ""
        Me.PN_BotaoFlat26.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat26.TabIndex = 158
        Me.PN_BotaoFlat26.Visible = False
        '
        'PN_BotaoFlat28
        '
        Me.PN_BotaoFlat28.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat28.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat28.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat28.Location = New System.Drawing.Point(210, 10)
        Me.PN_BotaoFlat28.Name = "PN_BotaoFlat28"
        Me.PN_BotaoFlat28.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat28.Text = ""
        Me.PN_BotaoFlat28.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat28.TabIndex = 160
        Me.PN_BotaoFlat28.Visible = False
        '
        'PN_BotaoFlat29
        '
        Me.PN_BotaoFlat29.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat29.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat29.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat29.Location = New System.Drawing.Point(310, 10)
        Me.PN_BotaoFlat29.Name = "PN_BotaoFlat29"
        Me.PN_BotaoFlat29.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat29.Text = ""
        Me.PN_BotaoFlat29.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat29.TabIndex = 162
        Me.PN_BotaoFlat29.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.Label21)
        Me.TabPage9.Controls.Add(Me.cmdDataEstoque)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat40)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat41)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat42)
        Me.TabPage9.Controls.Add(Me.Label22)
        Me.TabPage9.Controls.Add(Me.Label23)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat30)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat31)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(856, 402)
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.TabIndex = 163
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(132, 18)
        Me.Label21.Text = "Data do inventário"
        Me.Label21.TabIndex = 165
        '
        'cmdDataEstoque
        '
        Me.cmdDataEstoque.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataEstoque.Location = New System.Drawing.Point(10, 28)
        Me.cmdDataEstoque.Name = "cmdDataEstoque"
        Me.cmdDataEstoque.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataEstoque.TabIndex = 167
        '
        'PN_BotaoFlat40
        '
        Me.PN_BotaoFlat40.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat40.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat40.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat40.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat40.Location = New System.Drawing.Point(152, 10)
        Me.PN_BotaoFlat40.Name = "PN_BotaoFlat40"
        Me.PN_BotaoFlat40.Size = New System.Drawing.Size(144, 30)
        Me.PN_BotaoFlat40.Text = "Gerar inventário"
        Me.PN_BotaoFlat40.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat40.TabIndex = 169
        '
        'PN_BotaoFlat41
        '
        Me.PN_BotaoFlat41.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat41.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat41.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat41.Location = New System.Drawing.Point(306, 10)
        Me.PN_BotaoFlat41.Name = "PN_BotaoFlat41"
        Me.PN_BotaoFlat41.Size = New System.Drawing.Size(168, 30)
        Me.PN_BotaoFlat41.Text = "Conferir inventário"
        Me.PN_BotaoFlat41.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat41.TabIndex = 171
        '
        'PN_BotaoFlat42
        '
        Me.PN_BotaoFlat42.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat42.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat42.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat42.Location = New System.Drawing.Point(484, 10)
        Me.PN_BotaoFlat42.Name = "PN_BotaoFlat42"
        Me.PN_BotaoFlat42.Size = New System.Drawing.Size(272, 30)
        Me.PN_BotaoFlat42.Text = "Remover duplicados do inventário"
        Me.PN_BotaoFlat42.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat42.TabIndex = 173
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(766, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 18)
        Me.Label22.Text = ""
        Me.Label22.TabIndex = 175
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(786, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(10, 18)
        Me.Label23.Text = ""
        Me.Label23.TabIndex = 177
        '
        'PN_BotaoFlat30
        '
        Me.PN_BotaoFlat30.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat30.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat30.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat30.Location = New System.Drawing.Point(10, 56)
        Me.PN_BotaoFlat30.Name = "PN_BotaoFlat30"
        Me.PN_BotaoFlat30.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat30.Text = ""
        Me.PN_BotaoFlat30.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat30.TabIndex = 179
        Me.PN_BotaoFlat30.Visible = False
        '
        'PN_BotaoFlat31
        '
        Me.PN_BotaoFlat31.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat31.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat31.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat31.Location = New System.Drawing.Point(110, 56)
        Me.PN_BotaoFlat31.Name = "PN_BotaoFlat31"
        Me.PN_BotaoFlat31.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat31.Text = ""
        Me.PN_BotaoFlat31.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat31.TabIndex = 181
        Me.PN_BotaoFlat31.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(10, 514)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(600, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 183
        '
        'f_2014
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 560)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.PN_BotaoFlat8)
        Me.Controls.Add(Me.PN_BotaoFlat6)
        Me.Controls.Add(Me.PN_BotaoFlat1)
        Me.Controls.Add(Me.cmdClientes)
        Me.Controls.Add(Me.cmdProdutos)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_2014"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ferramentas de Conversão"
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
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
