<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Principal2
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Principal2))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.pnlMenuSup = New System.Windows.Forms.Panel()
        Me.btnMFinanceiro = New FontAwesome.Sharp.IconButton()
        Me.IconButton1 = New FontAwesome.Sharp.IconButton()
        Me.btnMEstoque = New FontAwesome.Sharp.IconButton()
        Me.cmdMVendas = New FontAwesome.Sharp.IconButton()
        Me.btnMHome = New FontAwesome.Sharp.IconButton()
        Me.btnMenuH = New FontAwesome.Sharp.IconButton()
        Me.picLogoIcon = New System.Windows.Forms.PictureBox()
        Me.cmdMin = New FontAwesome.Sharp.IconButton()
        Me.cmdSair = New FontAwesome.Sharp.IconButton()
        Me.pnlMenuLFixo = New System.Windows.Forms.Panel()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnUser = New FontAwesome.Sharp.IconButton()
        Me.pnlRodape = New System.Windows.Forms.Panel()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.pnlBorda = New System.Windows.Forms.Panel()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlMenuSup.SuspendLayout()
        CType(Me.picLogoIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenuLFixo.SuspendLayout()
        Me.pnlRodape.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBorda.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.pnlMenuSup)
        Me.pnlTitulo.Controls.Add(Me.btnMenuH)
        Me.pnlTitulo.Controls.Add(Me.picLogoIcon)
        Me.pnlTitulo.Controls.Add(Me.cmdMin)
        Me.pnlTitulo.Controls.Add(Me.cmdSair)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(1024, 76)
        Me.pnlTitulo.TabIndex = 0
        '
        'pnlMenuSup
        '
        Me.pnlMenuSup.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.pnlMenuSup.Controls.Add(Me.btnMFinanceiro)
        Me.pnlMenuSup.Controls.Add(Me.IconButton1)
        Me.pnlMenuSup.Controls.Add(Me.btnMEstoque)
        Me.pnlMenuSup.Controls.Add(Me.cmdMVendas)
        Me.pnlMenuSup.Controls.Add(Me.btnMHome)
        Me.pnlMenuSup.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuSup.Location = New System.Drawing.Point(253, 0)
        Me.pnlMenuSup.Name = "pnlMenuSup"
        Me.pnlMenuSup.Size = New System.Drawing.Size(632, 76)
        Me.pnlMenuSup.TabIndex = 182
        '
        'btnMFinanceiro
        '
        Me.btnMFinanceiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.btnMFinanceiro.FlatAppearance.BorderSize = 0
        Me.btnMFinanceiro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnMFinanceiro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnMFinanceiro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMFinanceiro.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMFinanceiro.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMFinanceiro.ForeColor = System.Drawing.Color.White
        Me.btnMFinanceiro.IconChar = FontAwesome.Sharp.IconChar.Coins
        Me.btnMFinanceiro.IconColor = System.Drawing.Color.White
        Me.btnMFinanceiro.IconSize = 28
        Me.btnMFinanceiro.Location = New System.Drawing.Point(424, 17)
        Me.btnMFinanceiro.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMFinanceiro.Name = "btnMFinanceiro"
        Me.btnMFinanceiro.Rotation = 0R
        Me.btnMFinanceiro.Size = New System.Drawing.Size(129, 64)
        Me.btnMFinanceiro.TabIndex = 16
        Me.btnMFinanceiro.Text = "Financeiro"
        Me.btnMFinanceiro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMFinanceiro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMFinanceiro.UseVisualStyleBackColor = False
        '
        'IconButton1
        '
        Me.IconButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IconButton1.FlatAppearance.BorderSize = 0
        Me.IconButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton1.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton1.ForeColor = System.Drawing.Color.White
        Me.IconButton1.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.IconButton1.IconColor = System.Drawing.Color.White
        Me.IconButton1.IconSize = 28
        Me.IconButton1.Location = New System.Drawing.Point(553, 22)
        Me.IconButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton1.Name = "IconButton1"
        Me.IconButton1.Rotation = 0R
        Me.IconButton1.Size = New System.Drawing.Size(129, 64)
        Me.IconButton1.TabIndex = 13
        Me.IconButton1.Text = "Financeiro"
        Me.IconButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.IconButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.IconButton1.UseVisualStyleBackColor = False
        Me.IconButton1.Visible = False
        '
        'btnMEstoque
        '
        Me.btnMEstoque.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnMEstoque.FlatAppearance.BorderSize = 0
        Me.btnMEstoque.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnMEstoque.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnMEstoque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMEstoque.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMEstoque.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMEstoque.ForeColor = System.Drawing.Color.White
        Me.btnMEstoque.IconChar = FontAwesome.Sharp.IconChar.Boxes
        Me.btnMEstoque.IconColor = System.Drawing.Color.White
        Me.btnMEstoque.IconSize = 28
        Me.btnMEstoque.Location = New System.Drawing.Point(289, 17)
        Me.btnMEstoque.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMEstoque.Name = "btnMEstoque"
        Me.btnMEstoque.Rotation = 0R
        Me.btnMEstoque.Size = New System.Drawing.Size(129, 64)
        Me.btnMEstoque.TabIndex = 15
        Me.btnMEstoque.Text = "Estoque"
        Me.btnMEstoque.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMEstoque.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMEstoque.UseVisualStyleBackColor = False
        '
        'cmdMVendas
        '
        Me.cmdMVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.cmdMVendas.FlatAppearance.BorderSize = 0
        Me.cmdMVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.cmdMVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.cmdMVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMVendas.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.cmdMVendas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMVendas.ForeColor = System.Drawing.Color.White
        Me.cmdMVendas.IconChar = FontAwesome.Sharp.IconChar.ShoppingCart
        Me.cmdMVendas.IconColor = System.Drawing.Color.White
        Me.cmdMVendas.IconSize = 28
        Me.cmdMVendas.Location = New System.Drawing.Point(154, 17)
        Me.cmdMVendas.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMVendas.Name = "cmdMVendas"
        Me.cmdMVendas.Rotation = 0R
        Me.cmdMVendas.Size = New System.Drawing.Size(129, 64)
        Me.cmdMVendas.TabIndex = 14
        Me.cmdMVendas.Text = "Vendas"
        Me.cmdMVendas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMVendas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdMVendas.UseVisualStyleBackColor = False
        '
        'btnMHome
        '
        Me.btnMHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.btnMHome.FlatAppearance.BorderSize = 0
        Me.btnMHome.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnMHome.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnMHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMHome.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMHome.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMHome.ForeColor = System.Drawing.Color.White
        Me.btnMHome.IconChar = FontAwesome.Sharp.IconChar.Home
        Me.btnMHome.IconColor = System.Drawing.Color.White
        Me.btnMHome.IconSize = 28
        Me.btnMHome.Location = New System.Drawing.Point(19, 17)
        Me.btnMHome.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMHome.Name = "btnMHome"
        Me.btnMHome.Rotation = 0R
        Me.btnMHome.Size = New System.Drawing.Size(129, 64)
        Me.btnMHome.TabIndex = 13
        Me.btnMHome.Text = "Início"
        Me.btnMHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMHome.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMHome.UseVisualStyleBackColor = False
        '
        'btnMenuH
        '
        Me.btnMenuH.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnMenuH.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnMenuH.FlatAppearance.BorderSize = 0
        Me.btnMenuH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnMenuH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnMenuH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenuH.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMenuH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnMenuH.IconChar = FontAwesome.Sharp.IconChar.Bars
        Me.btnMenuH.IconColor = System.Drawing.Color.White
        Me.btnMenuH.IconSize = 32
        Me.btnMenuH.Location = New System.Drawing.Point(210, 0)
        Me.btnMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMenuH.Name = "btnMenuH"
        Me.btnMenuH.Padding = New System.Windows.Forms.Padding(0, 25, 1, 0)
        Me.btnMenuH.Rotation = 0R
        Me.btnMenuH.Size = New System.Drawing.Size(43, 76)
        Me.btnMenuH.TabIndex = 14
        Me.btnMenuH.UseVisualStyleBackColor = False
        Me.btnMenuH.Visible = False
        '
        'picLogoIcon
        '
        Me.picLogoIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.picLogoIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogoIcon.Image = CType(resources.GetObject("picLogoIcon.Image"), System.Drawing.Image)
        Me.picLogoIcon.Location = New System.Drawing.Point(0, 0)
        Me.picLogoIcon.Name = "picLogoIcon"
        Me.picLogoIcon.Size = New System.Drawing.Size(210, 76)
        Me.picLogoIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogoIcon.TabIndex = 0
        Me.picLogoIcon.TabStop = False
        '
        'cmdMin
        '
        Me.cmdMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMin.BackColor = System.Drawing.Color.Transparent
        Me.cmdMin.FlatAppearance.BorderSize = 0
        Me.cmdMin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMin.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.cmdMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.cmdMin.IconChar = FontAwesome.Sharp.IconChar.Minus
        Me.cmdMin.IconColor = System.Drawing.Color.White
        Me.cmdMin.IconSize = 32
        Me.cmdMin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMin.Location = New System.Drawing.Point(937, 11)
        Me.cmdMin.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMin.Name = "cmdMin"
        Me.cmdMin.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.cmdMin.Rotation = 0R
        Me.cmdMin.Size = New System.Drawing.Size(34, 36)
        Me.cmdMin.TabIndex = 3
        Me.cmdMin.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.cmdSair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.cmdSair.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.cmdSair.IconColor = System.Drawing.Color.White
        Me.cmdSair.IconSize = 44
        Me.cmdSair.Location = New System.Drawing.Point(979, 11)
        Me.cmdSair.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Padding = New System.Windows.Forms.Padding(0, 5, 1, 0)
        Me.cmdSair.Rotation = 0R
        Me.cmdSair.Size = New System.Drawing.Size(36, 36)
        Me.cmdSair.TabIndex = 2
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'pnlMenuLFixo
        '
        Me.pnlMenuLFixo.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.pnlMenuLFixo.Controls.Add(Me.pnlMenuL)
        Me.pnlMenuLFixo.Controls.Add(Me.btnUser)
        Me.pnlMenuLFixo.Controls.Add(Me.pnlRodape)
        Me.pnlMenuLFixo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuLFixo.Location = New System.Drawing.Point(0, 76)
        Me.pnlMenuLFixo.Name = "pnlMenuLFixo"
        Me.pnlMenuLFixo.Padding = New System.Windows.Forms.Padding(0, 12, 0, 5)
        Me.pnlMenuLFixo.Size = New System.Drawing.Size(210, 524)
        Me.pnlMenuLFixo.TabIndex = 183
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.White
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 12)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(210, 435)
        Me.pnlMenuL.TabIndex = 0
        '
        'btnUser
        '
        Me.btnUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUser.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnUser.FlatAppearance.BorderSize = 0
        Me.btnUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnUser.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.ForeColor = System.Drawing.Color.White
        Me.btnUser.IconChar = FontAwesome.Sharp.IconChar.UserLock
        Me.btnUser.IconColor = System.Drawing.Color.White
        Me.btnUser.IconSize = 22
        Me.btnUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUser.Location = New System.Drawing.Point(0, 447)
        Me.btnUser.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.btnUser.Rotation = 0R
        Me.btnUser.Size = New System.Drawing.Size(210, 36)
        Me.btnUser.TabIndex = 21
        Me.btnUser.Text = "Administrador"
        Me.btnUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUser.UseVisualStyleBackColor = False
        '
        'pnlRodape
        '
        Me.pnlRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.pnlRodape.Controls.Add(Me.lblVersao)
        Me.pnlRodape.Controls.Add(Me.picLogo)
        Me.pnlRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRodape.Location = New System.Drawing.Point(0, 483)
        Me.pnlRodape.Name = "pnlRodape"
        Me.pnlRodape.Padding = New System.Windows.Forms.Padding(7, 2, 0, 0)
        Me.pnlRodape.Size = New System.Drawing.Size(210, 36)
        Me.pnlRodape.TabIndex = 0
        '
        'lblVersao
        '
        Me.lblVersao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersao.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblVersao.Location = New System.Drawing.Point(108, 2)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(102, 34)
        Me.lblVersao.TabIndex = 22
        Me.lblVersao.Text = "Gold 2.0.00"
        Me.lblVersao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogo.Image = Global.ZenteVio.My.Resources.Resources.VeltaTia_Principal
        Me.picLogo.Location = New System.Drawing.Point(7, 2)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(101, 34)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 21
        Me.picLogo.TabStop = False
        '
        'pnlBorda
        '
        Me.pnlBorda.BackColor = System.Drawing.Color.White
        Me.pnlBorda.Controls.Add(Me.pnlBody)
        Me.pnlBorda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorda.Location = New System.Drawing.Point(210, 76)
        Me.pnlBorda.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBorda.Name = "pnlBorda"
        Me.pnlBorda.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.pnlBorda.Size = New System.Drawing.Size(814, 524)
        Me.pnlBorda.TabIndex = 184
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Location = New System.Drawing.Point(0, 2)
        Me.pnlBody.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(814, 522)
        Me.pnlBody.TabIndex = 10
        '
        'f_Principal2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 600)
        Me.Controls.Add(Me.pnlBorda)
        Me.Controls.Add(Me.pnlMenuLFixo)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_Principal2"
        Me.Text = "PI - Menu Principal"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlMenuSup.ResumeLayout(False)
        CType(Me.picLogoIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenuLFixo.ResumeLayout(False)
        Me.pnlRodape.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBorda.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSair As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlTitulo As Panel
    Friend WithEvents cmdMin As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlMenuLFixo As Panel
    Friend WithEvents pnlBorda As Panel
    Friend WithEvents pnlBody As Panel
    Friend WithEvents picLogoIcon As PictureBox
    Friend WithEvents IconButton1 As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlMenuSup As Panel
    Friend WithEvents btnMFinanceiro As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMEstoque As FontAwesome.Sharp.IconButton
    Friend WithEvents cmdMVendas As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMHome As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnUser As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents pnlRodape As Panel
    Friend WithEvents lblVersao As Label
    Friend WithEvents picLogo As PictureBox
End Class
