<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Principal
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Principal))
        Me.picTitulo = New System.Windows.Forms.PictureBox()
        Me.cmdBHhome = New System.Windows.Forms.ToolStripButton()
        Me.lblMensagem = New System.Windows.Forms.ToolStripLabel()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.fraPesquisa = New System.Windows.Forms.Panel()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.txtProcurar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lstTelas = New System.Windows.Forms.ListBox()
        Me.fraRodape = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblInternet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblCNPJ = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.fraUsuario = New System.Windows.Forms.Panel()
        Me.lblUsuarioTipo = New System.Windows.Forms.Label()
        Me.lblUsuarioCod = New System.Windows.Forms.Label()
        Me.picUsuarioFoto = New System.Windows.Forms.PictureBox()
        Me.lblUsuarioNome = New System.Windows.Forms.Label()
        Me.fraHome = New System.Windows.Forms.Panel()
        Me.cmdRapido = New ZenteVio.PN_BotaoFlat()
        Me.internet = New System.Windows.Forms.RadioButton()
        Me.cmdHome = New ZenteVio.PN_BotaoFlat()
        Me.fraVeltaTia = New System.Windows.Forms.Panel()
        Me.lblTipoHP = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.LblLocalVeltatia = New System.Windows.Forms.Label()
        Me.pnlAtuBridge = New System.Windows.Forms.Panel()
        Me.LblServidor = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdAtualizaBridge = New ZenteVio.PN_BotaoFlat()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdAviso = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.tabIniciar = New ZenteVio.PN_Tab()
        Me.Tab1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPesquisa.SuspendLayout()
        Me.fraRodape.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraUsuario.SuspendLayout()
        CType(Me.picUsuarioFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHome.SuspendLayout()
        Me.fraVeltaTia.SuspendLayout()
        Me.pnlAtuBridge.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabIniciar.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Image = My.Resources.Resources.Titulo
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(1036, 133)
        Me.picTitulo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTitulo.TabIndex = 4
        Me.picTitulo.TabStop = False
        '
        'cmdBHhome
        '
        Me.cmdBHhome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdBHhome.Image = My.Resources.Resources.Home
        Me.cmdBHhome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBHhome.Name = "cmdBHhome"
        Me.cmdBHhome.Size = New System.Drawing.Size(23, 22)
        Me.cmdBHhome.Text = "ToolStripButton1"
        '
        'lblMensagem
        '
        Me.lblMensagem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblMensagem.AutoSize = False
        Me.lblMensagem.ForeColor = System.Drawing.Color.White
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lblMensagem.Size = New System.Drawing.Size(300, 22)
        Me.lblMensagem.Text = "Mensagens"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersao
        '
        Me.lblVersao.AutoSize = True
        Me.lblVersao.BackColor = System.Drawing.Color.Transparent
        Me.lblVersao.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersao.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblVersao.Location = New System.Drawing.Point(370, 9)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(135, 23)
        Me.lblVersao.TabIndex = 15
        Me.lblVersao.Text = "Gestor Bronze"
        Me.lblVersao.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblVersao.Visible = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.VeltaTia_Principal
        Me.picLogo.Location = New System.Drawing.Point(12, 49)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(311, 78)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 16
        Me.picLogo.TabStop = False
        '
        'fraPesquisa
        '
        Me.fraPesquisa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.fraPesquisa.Controls.Add(Me.cmdFind)
        Me.fraPesquisa.Controls.Add(Me.txtProcurar)
        Me.fraPesquisa.Controls.Add(Me.Label2)
        Me.fraPesquisa.Location = New System.Drawing.Point(540, 54)
        Me.fraPesquisa.Name = "fraPesquisa"
        Me.fraPesquisa.Size = New System.Drawing.Size(300, 76)
        Me.fraPesquisa.TabIndex = 17
        '
        'cmdFind
        '
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.Location = New System.Drawing.Point(248, 30)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 164
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'txtProcurar
        '
        Me.txtProcurar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcurar.Location = New System.Drawing.Point(17, 44)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(218, 27)
        Me.txtProcurar.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 21)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Pesquisar no sistema"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lstTelas
        '
        Me.lstTelas.FormattingEnabled = True
        Me.lstTelas.Location = New System.Drawing.Point(823, 12)
        Me.lstTelas.Name = "lstTelas"
        Me.lstTelas.Size = New System.Drawing.Size(57, 30)
        Me.lstTelas.TabIndex = 18
        Me.lstTelas.Visible = False
        '
        'fraRodape
        '
        Me.fraRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.fraRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraRodape.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.fraRodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.lblInternet, Me.ToolStripSeparator3, Me.lblCNPJ, Me.ToolStripSeparator2, Me.lblStatus, Me.ToolStripLabel1})
        Me.fraRodape.Location = New System.Drawing.Point(0, 593)
        Me.fraRodape.Name = "fraRodape"
        Me.fraRodape.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.fraRodape.Size = New System.Drawing.Size(1036, 27)
        Me.fraRodape.Stretch = True
        Me.fraRodape.TabIndex = 177
        Me.fraRodape.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.PN
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'lblInternet
        '
        Me.lblInternet.Image = My.Resources.Resources.Internet_ok
        Me.lblInternet.Name = "lblInternet"
        Me.lblInternet.Size = New System.Drawing.Size(24, 24)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'lblCNPJ
        '
        Me.lblCNPJ.AutoSize = False
        Me.lblCNPJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lblCNPJ.Name = "lblCNPJ"
        Me.lblCNPJ.Size = New System.Drawing.Size(300, 22)
        Me.lblCNPJ.Text = "00.000.000/0000-00"
        Me.lblCNPJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = False
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 22)
        Me.lblStatus.Text = "..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Gold
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripLabel1.Text = "Comp. : 14-09:30"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 133)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 178
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightSalmon
        Me.Label3.Location = New System.Drawing.Point(519, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Bronze"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(658, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 23)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "Gold"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label5.Location = New System.Drawing.Point(587, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 23)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = " Silver"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.Label6.Location = New System.Drawing.Point(716, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 23)
        Me.Label6.TabIndex = 182
        Me.Label6.Text = "Premium"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label6.Visible = False
        '
        'fraUsuario
        '
        Me.fraUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraUsuario.BackColor = System.Drawing.Color.Transparent
        Me.fraUsuario.Controls.Add(Me.lblUsuarioTipo)
        Me.fraUsuario.Controls.Add(Me.lblUsuarioCod)
        Me.fraUsuario.Controls.Add(Me.picUsuarioFoto)
        Me.fraUsuario.Controls.Add(Me.lblUsuarioNome)
        Me.fraUsuario.Location = New System.Drawing.Point(804, 54)
        Me.fraUsuario.Name = "fraUsuario"
        Me.fraUsuario.Size = New System.Drawing.Size(220, 76)
        Me.fraUsuario.TabIndex = 183
        '
        'lblUsuarioTipo
        '
        Me.lblUsuarioTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuarioTipo.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuarioTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuarioTipo.ForeColor = System.Drawing.Color.White
        Me.lblUsuarioTipo.Location = New System.Drawing.Point(3, 56)
        Me.lblUsuarioTipo.Name = "lblUsuarioTipo"
        Me.lblUsuarioTipo.Size = New System.Drawing.Size(146, 17)
        Me.lblUsuarioTipo.TabIndex = 178
        Me.lblUsuarioTipo.Text = "---"
        Me.lblUsuarioTipo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUsuarioCod
        '
        Me.lblUsuarioCod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuarioCod.AutoSize = True
        Me.lblUsuarioCod.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuarioCod.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuarioCod.ForeColor = System.Drawing.Color.White
        Me.lblUsuarioCod.Location = New System.Drawing.Point(152, 5)
        Me.lblUsuarioCod.Name = "lblUsuarioCod"
        Me.lblUsuarioCod.Size = New System.Drawing.Size(23, 17)
        Me.lblUsuarioCod.TabIndex = 179
        Me.lblUsuarioCod.Text = "---"
        Me.lblUsuarioCod.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblUsuarioCod.Visible = False
        '
        'picUsuarioFoto
        '
        Me.picUsuarioFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picUsuarioFoto.BackColor = System.Drawing.Color.Transparent
        Me.picUsuarioFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picUsuarioFoto.Image = My.Resources.Resources.Clientes
        Me.picUsuarioFoto.Location = New System.Drawing.Point(155, 25)
        Me.picUsuarioFoto.Name = "picUsuarioFoto"
        Me.picUsuarioFoto.Size = New System.Drawing.Size(62, 48)
        Me.picUsuarioFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUsuarioFoto.TabIndex = 177
        Me.picUsuarioFoto.TabStop = False
        '
        'lblUsuarioNome
        '
        Me.lblUsuarioNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuarioNome.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuarioNome.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuarioNome.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblUsuarioNome.Location = New System.Drawing.Point(-11, 23)
        Me.lblUsuarioNome.Name = "lblUsuarioNome"
        Me.lblUsuarioNome.Size = New System.Drawing.Size(160, 33)
        Me.lblUsuarioNome.TabIndex = 176
        Me.lblUsuarioNome.Text = "---"
        Me.lblUsuarioNome.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'fraHome
        '
        Me.fraHome.BackColor = System.Drawing.Color.Transparent
        Me.fraHome.Controls.Add(Me.cmdRapido)
        Me.fraHome.Controls.Add(Me.internet)
        Me.fraHome.Controls.Add(Me.cmdHome)
        Me.fraHome.Location = New System.Drawing.Point(414, 54)
        Me.fraHome.Name = "fraHome"
        Me.fraHome.Size = New System.Drawing.Size(119, 76)
        Me.fraHome.TabIndex = 184
        '
        'cmdRapido
        '
        Me.cmdRapido.BackColor = System.Drawing.Color.Transparent
        Me.cmdRapido.FlatAppearance.BorderSize = 0
        Me.cmdRapido.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRapido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRapido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRapido.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdRapido.Image = CType(resources.GetObject("cmdRapido.Image"), System.Drawing.Image)
        Me.cmdRapido.Location = New System.Drawing.Point(74, 28)
        Me.cmdRapido.Name = "cmdRapido"
        Me.cmdRapido.PN_ImageOff = My.Resources.Resources.Raio_B
        Me.cmdRapido.PN_ImageOn = My.Resources.Resources.Raio_L
        Me.cmdRapido.Size = New System.Drawing.Size(24, 40)
        Me.cmdRapido.TabIndex = 172
        Me.cmdRapido.UseVisualStyleBackColor = False
        '
        'internet
        '
        Me.internet.AutoSize = True
        Me.internet.BackColor = System.Drawing.Color.Transparent
        Me.internet.Enabled = False
        Me.internet.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.internet.FlatAppearance.BorderSize = 2
        Me.internet.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.internet.ForeColor = System.Drawing.Color.Green
        Me.internet.Location = New System.Drawing.Point(59, 55)
        Me.internet.Name = "internet"
        Me.internet.Size = New System.Drawing.Size(14, 13)
        Me.internet.TabIndex = 174
        Me.internet.UseVisualStyleBackColor = False
        Me.internet.Visible = False
        '
        'cmdHome
        '
        Me.cmdHome.BackColor = System.Drawing.Color.Transparent
        Me.cmdHome.FlatAppearance.BorderSize = 0
        Me.cmdHome.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdHome.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHome.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(8, 22)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.PN_ImageOff = My.Resources.Resources.Home_B
        Me.cmdHome.PN_ImageOn = My.Resources.Resources.Home
        Me.cmdHome.Size = New System.Drawing.Size(55, 46)
        Me.cmdHome.TabIndex = 173
        Me.cmdHome.UseVisualStyleBackColor = False
        '
        'fraVeltaTia
        '
        Me.fraVeltaTia.BackColor = System.Drawing.Color.SteelBlue
        Me.fraVeltaTia.Controls.Add(Me.lblTipoHP)
        Me.fraVeltaTia.Location = New System.Drawing.Point(12, 19)
        Me.fraVeltaTia.Name = "fraVeltaTia"
        Me.fraVeltaTia.Size = New System.Drawing.Size(193, 23)
        Me.fraVeltaTia.TabIndex = 185
        Me.fraVeltaTia.Visible = False
        '
        'lblTipoHP
        '
        Me.lblTipoHP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoHP.BackColor = System.Drawing.Color.Transparent
        Me.lblTipoHP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoHP.ForeColor = System.Drawing.Color.White
        Me.lblTipoHP.Location = New System.Drawing.Point(21, 3)
        Me.lblTipoHP.Name = "lblTipoHP"
        Me.lblTipoHP.Size = New System.Drawing.Size(146, 17)
        Me.lblTipoHP.TabIndex = 178
        Me.lblTipoHP.Text = "TESTES"
        Me.lblTipoHP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'LblLocalVeltatia
        '
        Me.LblLocalVeltatia.AutoSize = True
        Me.LblLocalVeltatia.BackColor = System.Drawing.Color.Transparent
        Me.LblLocalVeltatia.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblLocalVeltatia.ForeColor = System.Drawing.Color.Yellow
        Me.LblLocalVeltatia.Location = New System.Drawing.Point(170, 103)
        Me.LblLocalVeltatia.Name = "LblLocalVeltatia"
        Me.LblLocalVeltatia.Size = New System.Drawing.Size(203, 21)
        Me.LblLocalVeltatia.TabIndex = 165
        Me.LblLocalVeltatia.Text = "Execução local Veltatia  v.4"
        Me.LblLocalVeltatia.Visible = False
        '
        'pnlAtuBridge
        '
        Me.pnlAtuBridge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAtuBridge.BackColor = System.Drawing.Color.Transparent
        Me.pnlAtuBridge.Controls.Add(Me.LblServidor)
        Me.pnlAtuBridge.Controls.Add(Me.Label7)
        Me.pnlAtuBridge.Controls.Add(Me.cmdAtualizaBridge)
        Me.pnlAtuBridge.Location = New System.Drawing.Point(539, 12)
        Me.pnlAtuBridge.Name = "pnlAtuBridge"
        Me.pnlAtuBridge.Size = New System.Drawing.Size(300, 76)
        Me.pnlAtuBridge.TabIndex = 165
        Me.pnlAtuBridge.Visible = False
        '
        'LblServidor
        '
        Me.LblServidor.BackColor = System.Drawing.Color.Transparent
        Me.LblServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblServidor.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblServidor.ForeColor = System.Drawing.Color.Silver
        Me.LblServidor.Location = New System.Drawing.Point(34, 35)
        Me.LblServidor.Name = "LblServidor"
        Me.LblServidor.Size = New System.Drawing.Size(146, 27)
        Me.LblServidor.TabIndex = 340
        Me.LblServidor.Text = "00:00:00"
        Me.LblServidor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(31, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 15)
        Me.Label7.TabIndex = 339
        Me.Label7.Text = "Última atualização servidor"
        '
        'cmdAtualizaBridge
        '
        Me.cmdAtualizaBridge.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaBridge.FlatAppearance.BorderSize = 0
        Me.cmdAtualizaBridge.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaBridge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaBridge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizaBridge.Image = CType(resources.GetObject("cmdAtualizaBridge.Image"), System.Drawing.Image)
        Me.cmdAtualizaBridge.Location = New System.Drawing.Point(196, 31)
        Me.cmdAtualizaBridge.Name = "cmdAtualizaBridge"
        Me.cmdAtualizaBridge.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.cmdAtualizaBridge.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.cmdAtualizaBridge.Size = New System.Drawing.Size(31, 31)
        Me.cmdAtualizaBridge.TabIndex = 338
        Me.cmdAtualizaBridge.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(720, 533)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 57)
        Me.Panel1.TabIndex = 188
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 50)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.MidnightBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(28, 29)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(265, 32)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.fornecedor.example"
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(13, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(221, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Aviso : Covid-19, clique aqui"
        '
        'cmdAviso
        '
        Me.cmdAviso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAviso.BackColor = System.Drawing.Color.Transparent
        Me.cmdAviso.FlatAppearance.BorderSize = 0
        Me.cmdAviso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAviso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAviso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAviso.ForeColor = System.Drawing.Color.CadetBlue
        Me.cmdAviso.Image = CType(resources.GetObject("cmdAviso.Image"), System.Drawing.Image)
        Me.cmdAviso.Location = New System.Drawing.Point(944, 23)
        Me.cmdAviso.Name = "cmdAviso"
        Me.cmdAviso.PN_ImageOff = My.Resources.Resources.alerta_c
        Me.cmdAviso.PN_ImageOn = My.Resources.Resources.alerta_c
        Me.cmdAviso.Size = New System.Drawing.Size(28, 24)
        Me.cmdAviso.TabIndex = 186
        Me.cmdAviso.UseVisualStyleBackColor = False
        Me.cmdAviso.Visible = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.ForeColor = System.Drawing.Color.CadetBlue
        Me.cmdMinimizar.Image = CType(resources.GetObject("cmdMinimizar.Image"), System.Drawing.Image)
        Me.cmdMinimizar.Location = New System.Drawing.Point(942, 19)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.menos_b
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.menos_p
        Me.cmdMinimizar.Size = New System.Drawing.Size(30, 30)
        Me.cmdMinimizar.TabIndex = 187
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'tabIniciar
        '
        Me.tabIniciar.Controls.Add(Me.Tab1)
        Me.tabIniciar.Location = New System.Drawing.Point(435, 139)
        Me.tabIniciar.Name = "tabIniciar"
        Me.tabIniciar.SelectedIndex = 0
        Me.tabIniciar.Size = New System.Drawing.Size(98, 96)
        Me.tabIniciar.TabIndex = 174
        Me.tabIniciar.Visible = False
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Tab1.Controls.Add(Me.Label1)
        Me.Tab1.Controls.Add(Me.PN_BotaoFlat1)
        Me.Tab1.Location = New System.Drawing.Point(0, 14)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab1.Size = New System.Drawing.Size(98, 83)
        Me.Tab1.TabIndex = 0
        Me.Tab1.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-2, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 21)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "Comece aqui"
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(27, 6)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Seta_Cima_B
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(43, 42)
        Me.PN_BotaoFlat1.TabIndex = 173
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.ForeColor = System.Drawing.Color.CadetBlue
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(982, 12)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'f_Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Titulo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1036, 620)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlAtuBridge)
        Me.Controls.Add(Me.LblLocalVeltatia)
        Me.Controls.Add(Me.cmdAviso)
        Me.Controls.Add(Me.cmdMinimizar)
        Me.Controls.Add(Me.fraVeltaTia)
        Me.Controls.Add(Me.fraPesquisa)
        Me.Controls.Add(Me.fraHome)
        Me.Controls.Add(Me.fraUsuario)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fraRodape)
        Me.Controls.Add(Me.tabIniciar)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.lstTelas)
        Me.Controls.Add(Me.lblVersao)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_Principal"
        Me.Text = "Principal"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPesquisa.ResumeLayout(False)
        Me.fraPesquisa.PerformLayout()
        Me.fraRodape.ResumeLayout(False)
        Me.fraRodape.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraUsuario.ResumeLayout(False)
        Me.fraUsuario.PerformLayout()
        CType(Me.picUsuarioFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHome.ResumeLayout(False)
        Me.fraHome.PerformLayout()
        Me.fraVeltaTia.ResumeLayout(False)
        Me.pnlAtuBridge.ResumeLayout(False)
        Me.pnlAtuBridge.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tabIniciar.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picTitulo As PictureBox
    Friend WithEvents cmdBHhome As ToolStripButton
    Friend WithEvents lblMensagem As ToolStripLabel
    Friend WithEvents lblVersao As Label
    Friend WithEvents picLogo As PictureBox
    Friend WithEvents fraPesquisa As Panel
    Friend WithEvents txtProcurar As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lstTelas As ListBox
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents tabIniciar As PN_Tab
    Friend WithEvents Tab1 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents fraRodape As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents lblStatus As ToolStripLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents fraUsuario As Panel
    Friend WithEvents lblUsuarioTipo As Label
    Friend WithEvents lblUsuarioCod As Label
    Friend WithEvents picUsuarioFoto As PictureBox
    Friend WithEvents lblUsuarioNome As Label
    Friend WithEvents fraHome As Panel
    Friend WithEvents cmdRapido As PN_BotaoFlat
    Friend WithEvents internet As RadioButton
    Friend WithEvents cmdHome As PN_BotaoFlat
    Friend WithEvents lblCNPJ As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents fraVeltaTia As Panel
    Friend WithEvents lblTipoHP As Label
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents cmdAviso As PN_BotaoFlat
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents LblLocalVeltatia As Label
    Friend WithEvents lblInternet As ToolStripButton
    Friend WithEvents cmdAtualizaBridge As PN_BotaoFlat
    Friend WithEvents pnlAtuBridge As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents LblServidor As Label
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label8 As Label
End Class
