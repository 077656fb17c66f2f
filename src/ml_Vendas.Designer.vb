<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ml_Vendas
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
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnVeltatia = New FontAwesome.Sharp.IconButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnDRE = New FontAwesome.Sharp.IconButton()
        Me.IconButton2 = New FontAwesome.Sharp.IconButton()
        Me.btnConsultas = New FontAwesome.Sharp.IconButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnProdutos = New FontAwesome.Sharp.IconButton()
        Me.btnClientes = New FontAwesome.Sharp.IconButton()
        Me.btnEdit = New FontAwesome.Sharp.IconButton()
        Me.btnFechar = New FontAwesome.Sharp.IconButton()
        Me.cmdTitulo = New FontAwesome.Sharp.IconButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.IconButton1 = New FontAwesome.Sharp.IconButton()
        Me.IconButton3 = New FontAwesome.Sharp.IconButton()
        Me.IconButton4 = New FontAwesome.Sharp.IconButton()
        Me.IconButton5 = New FontAwesome.Sharp.IconButton()
        Me.IconButton6 = New FontAwesome.Sharp.IconButton()
        Me.pnlMenuL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnVeltatia)
        Me.pnlMenuL.Controls.Add(Me.Panel3)
        Me.pnlMenuL.Controls.Add(Me.IconButton1)
        Me.pnlMenuL.Controls.Add(Me.IconButton3)
        Me.pnlMenuL.Controls.Add(Me.IconButton4)
        Me.pnlMenuL.Controls.Add(Me.Panel2)
        Me.pnlMenuL.Controls.Add(Me.IconButton6)
        Me.pnlMenuL.Controls.Add(Me.IconButton5)
        Me.pnlMenuL.Controls.Add(Me.btnDRE)
        Me.pnlMenuL.Controls.Add(Me.IconButton2)
        Me.pnlMenuL.Controls.Add(Me.btnConsultas)
        Me.pnlMenuL.Controls.Add(Me.Panel1)
        Me.pnlMenuL.Controls.Add(Me.btnProdutos)
        Me.pnlMenuL.Controls.Add(Me.btnClientes)
        Me.pnlMenuL.Controls.Add(Me.btnEdit)
        Me.pnlMenuL.Controls.Add(Me.btnFechar)
        Me.pnlMenuL.Controls.Add(Me.cmdTitulo)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Padding = New System.Windows.Forms.Padding(0, 12, 0, 0)
        Me.pnlMenuL.Size = New System.Drawing.Size(210, 662)
        Me.pnlMenuL.TabIndex = 184
        '
        'btnVeltatia
        '
        Me.btnVeltatia.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnVeltatia.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnVeltatia.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnVeltatia.FlatAppearance.BorderSize = 0
        Me.btnVeltatia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnVeltatia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnVeltatia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeltatia.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnVeltatia.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVeltatia.ForeColor = System.Drawing.Color.White
        Me.btnVeltatia.IconChar = CType(61473, FontAwesome.Sharp.IconChar)
        Me.btnVeltatia.IconColor = System.Drawing.Color.White
        Me.btnVeltatia.IconSize = 28
        Me.btnVeltatia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeltatia.Location = New System.Drawing.Point(0, 474)
        Me.btnVeltatia.Margin = New System.Windows.Forms.Padding(0)
        Me.btnVeltatia.Name = "btnVeltatia"
        Me.btnVeltatia.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.btnVeltatia.Rotation = 0R
        Me.btnVeltatia.Size = New System.Drawing.Size(210, 42)
        Me.btnVeltatia.TabIndex = 31
        Me.btnVeltatia.Text = "Veltatia"
        Me.btnVeltatia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVeltatia.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 336)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 18)
        Me.Panel2.TabIndex = 38
        '
        'btnDRE
        '
        Me.btnDRE.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnDRE.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDRE.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnDRE.FlatAppearance.BorderSize = 0
        Me.btnDRE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnDRE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnDRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDRE.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnDRE.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDRE.ForeColor = System.Drawing.Color.White
        Me.btnDRE.IconChar = CType(61952, FontAwesome.Sharp.IconChar)
        Me.btnDRE.IconColor = System.Drawing.Color.White
        Me.btnDRE.IconSize = 22
        Me.btnDRE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDRE.Location = New System.Drawing.Point(0, 246)
        Me.btnDRE.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDRE.Name = "btnDRE"
        Me.btnDRE.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.btnDRE.Rotation = 0R
        Me.btnDRE.Size = New System.Drawing.Size(210, 30)
        Me.btnDRE.TabIndex = 34
        Me.btnDRE.Text = "NF-e"
        Me.btnDRE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDRE.UseVisualStyleBackColor = False
        '
        'IconButton2
        '
        Me.IconButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton2.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton2.FlatAppearance.BorderSize = 0
        Me.IconButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton2.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton2.ForeColor = System.Drawing.Color.White
        Me.IconButton2.IconChar = CType(61562, FontAwesome.Sharp.IconChar)
        Me.IconButton2.IconColor = System.Drawing.Color.White
        Me.IconButton2.IconSize = 22
        Me.IconButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton2.Location = New System.Drawing.Point(0, 216)
        Me.IconButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton2.Name = "IconButton2"
        Me.IconButton2.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.IconButton2.Rotation = 0R
        Me.IconButton2.Size = New System.Drawing.Size(210, 30)
        Me.IconButton2.TabIndex = 33
        Me.IconButton2.Text = "Vendas"
        Me.IconButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton2.UseVisualStyleBackColor = False
        '
        'btnConsultas
        '
        Me.btnConsultas.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnConsultas.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnConsultas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnConsultas.FlatAppearance.BorderSize = 0
        Me.btnConsultas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnConsultas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnConsultas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultas.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnConsultas.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsultas.ForeColor = System.Drawing.Color.White
        Me.btnConsultas.IconChar = CType(61564, FontAwesome.Sharp.IconChar)
        Me.btnConsultas.IconColor = System.Drawing.Color.White
        Me.btnConsultas.IconSize = 28
        Me.btnConsultas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultas.Location = New System.Drawing.Point(0, 174)
        Me.btnConsultas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnConsultas.Name = "btnConsultas"
        Me.btnConsultas.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.btnConsultas.Rotation = 0R
        Me.btnConsultas.Size = New System.Drawing.Size(210, 42)
        Me.btnConsultas.TabIndex = 30
        Me.btnConsultas.Text = "Lançamentos"
        Me.btnConsultas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultas.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 156)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 18)
        Me.Panel1.TabIndex = 35
        '
        'btnProdutos
        '
        Me.btnProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnProdutos.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnProdutos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnProdutos.FlatAppearance.BorderSize = 0
        Me.btnProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProdutos.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnProdutos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProdutos.ForeColor = System.Drawing.Color.White
        Me.btnProdutos.IconChar = CType(61547, FontAwesome.Sharp.IconChar)
        Me.btnProdutos.IconColor = System.Drawing.Color.White
        Me.btnProdutos.IconSize = 22
        Me.btnProdutos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProdutos.Location = New System.Drawing.Point(0, 126)
        Me.btnProdutos.Margin = New System.Windows.Forms.Padding(0)
        Me.btnProdutos.Name = "btnProdutos"
        Me.btnProdutos.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.btnProdutos.Rotation = 0R
        Me.btnProdutos.Size = New System.Drawing.Size(210, 30)
        Me.btnProdutos.TabIndex = 36
        Me.btnProdutos.Text = "Produtos"
        Me.btnProdutos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProdutos.UseVisualStyleBackColor = False
        '
        'btnClientes
        '
        Me.btnClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnClientes.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnClientes.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnClientes.FlatAppearance.BorderSize = 0
        Me.btnClientes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnClientes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClientes.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnClientes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClientes.ForeColor = System.Drawing.Color.White
        Me.btnClientes.IconChar = CType(62716, FontAwesome.Sharp.IconChar)
        Me.btnClientes.IconColor = System.Drawing.Color.White
        Me.btnClientes.IconSize = 22
        Me.btnClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClientes.Location = New System.Drawing.Point(0, 96)
        Me.btnClientes.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClientes.Name = "btnClientes"
        Me.btnClientes.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.btnClientes.Rotation = 0R
        Me.btnClientes.Size = New System.Drawing.Size(210, 30)
        Me.btnClientes.TabIndex = 37
        Me.btnClientes.Text = "Clientes"
        Me.btnClientes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClientes.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnEdit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnEdit.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.White
        Me.btnEdit.IconChar = CType(61508, FontAwesome.Sharp.IconChar)
        Me.btnEdit.IconColor = System.Drawing.Color.White
        Me.btnEdit.IconSize = 28
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEdit.Location = New System.Drawing.Point(0, 54)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.btnEdit.Rotation = 0R
        Me.btnEdit.Size = New System.Drawing.Size(210, 42)
        Me.btnEdit.TabIndex = 29
        Me.btnEdit.Text = "Cadastros"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnFechar
        '
        Me.btnFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatAppearance.BorderSize = 0
        Me.btnFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFechar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnFechar.IconChar = CType(61453, FontAwesome.Sharp.IconChar)
        Me.btnFechar.IconColor = System.Drawing.Color.White
        Me.btnFechar.IconSize = 26
        Me.btnFechar.Location = New System.Drawing.Point(171, 9)
        Me.btnFechar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnFechar.Rotation = 0R
        Me.btnFechar.Size = New System.Drawing.Size(30, 34)
        Me.btnFechar.TabIndex = 22
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'cmdTitulo
        '
        Me.cmdTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.cmdTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmdTitulo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.cmdTitulo.FlatAppearance.BorderSize = 0
        Me.cmdTitulo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.cmdTitulo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.cmdTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTitulo.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.cmdTitulo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.cmdTitulo.IconChar = CType(61562, FontAwesome.Sharp.IconChar)
        Me.cmdTitulo.IconColor = System.Drawing.Color.WhiteSmoke
        Me.cmdTitulo.IconSize = 28
        Me.cmdTitulo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTitulo.Location = New System.Drawing.Point(0, 12)
        Me.cmdTitulo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTitulo.Name = "cmdTitulo"
        Me.cmdTitulo.Rotation = 0R
        Me.cmdTitulo.Size = New System.Drawing.Size(210, 42)
        Me.cmdTitulo.TabIndex = 18
        Me.cmdTitulo.Text = "Vendas"
        Me.cmdTitulo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdTitulo.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 456)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 18)
        Me.Panel3.TabIndex = 42
        '
        'IconButton1
        '
        Me.IconButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton1.FlatAppearance.BorderSize = 0
        Me.IconButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton1.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton1.ForeColor = System.Drawing.Color.White
        Me.IconButton1.IconChar = CType(61952, FontAwesome.Sharp.IconChar)
        Me.IconButton1.IconColor = System.Drawing.Color.White
        Me.IconButton1.IconSize = 22
        Me.IconButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton1.Location = New System.Drawing.Point(0, 426)
        Me.IconButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton1.Name = "IconButton1"
        Me.IconButton1.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.IconButton1.Rotation = 0R
        Me.IconButton1.Size = New System.Drawing.Size(210, 30)
        Me.IconButton1.TabIndex = 41
        Me.IconButton1.Text = "DRE"
        Me.IconButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton1.UseVisualStyleBackColor = False
        '
        'IconButton3
        '
        Me.IconButton3.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton3.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton3.FlatAppearance.BorderSize = 0
        Me.IconButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton3.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton3.ForeColor = System.Drawing.Color.White
        Me.IconButton3.IconChar = CType(61562, FontAwesome.Sharp.IconChar)
        Me.IconButton3.IconColor = System.Drawing.Color.White
        Me.IconButton3.IconSize = 22
        Me.IconButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton3.Location = New System.Drawing.Point(0, 396)
        Me.IconButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton3.Name = "IconButton3"
        Me.IconButton3.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.IconButton3.Rotation = 0R
        Me.IconButton3.Size = New System.Drawing.Size(210, 30)
        Me.IconButton3.TabIndex = 40
        Me.IconButton3.Text = "Vendas"
        Me.IconButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton3.UseVisualStyleBackColor = False
        '
        'IconButton4
        '
        Me.IconButton4.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton4.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton4.FlatAppearance.BorderSize = 0
        Me.IconButton4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton4.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton4.ForeColor = System.Drawing.Color.White
        Me.IconButton4.IconChar = CType(61564, FontAwesome.Sharp.IconChar)
        Me.IconButton4.IconColor = System.Drawing.Color.White
        Me.IconButton4.IconSize = 28
        Me.IconButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton4.Location = New System.Drawing.Point(0, 354)
        Me.IconButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton4.Name = "IconButton4"
        Me.IconButton4.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.IconButton4.Rotation = 0R
        Me.IconButton4.Size = New System.Drawing.Size(210, 42)
        Me.IconButton4.TabIndex = 39
        Me.IconButton4.Text = "Consultas"
        Me.IconButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton4.UseVisualStyleBackColor = False
        '
        'IconButton5
        '
        Me.IconButton5.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton5.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton5.FlatAppearance.BorderSize = 0
        Me.IconButton5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton5.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton5.ForeColor = System.Drawing.Color.White
        Me.IconButton5.IconChar = CType(61562, FontAwesome.Sharp.IconChar)
        Me.IconButton5.IconColor = System.Drawing.Color.White
        Me.IconButton5.IconSize = 22
        Me.IconButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton5.Location = New System.Drawing.Point(0, 276)
        Me.IconButton5.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton5.Name = "IconButton5"
        Me.IconButton5.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.IconButton5.Rotation = 0R
        Me.IconButton5.Size = New System.Drawing.Size(210, 30)
        Me.IconButton5.TabIndex = 43
        Me.IconButton5.Text = "Conta Receber"
        Me.IconButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton5.UseVisualStyleBackColor = False
        '
        'IconButton6
        '
        Me.IconButton6.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton6.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.IconButton6.FlatAppearance.BorderSize = 0
        Me.IconButton6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.IconButton6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.IconButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IconButton6.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconButton6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconButton6.ForeColor = System.Drawing.Color.White
        Me.IconButton6.IconChar = CType(61562, FontAwesome.Sharp.IconChar)
        Me.IconButton6.IconColor = System.Drawing.Color.White
        Me.IconButton6.IconSize = 22
        Me.IconButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IconButton6.Location = New System.Drawing.Point(0, 306)
        Me.IconButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.IconButton6.Name = "IconButton6"
        Me.IconButton6.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.IconButton6.Rotation = 0R
        Me.IconButton6.Size = New System.Drawing.Size(210, 30)
        Me.IconButton6.TabIndex = 44
        Me.IconButton6.Text = "Caixa Diário"
        Me.IconButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IconButton6.UseVisualStyleBackColor = False
        '
        'ml_Vendas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(210, 662)
        Me.Controls.Add(Me.pnlMenuL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ml_Vendas"
        Me.Text = "Vendas"
        Me.pnlMenuL.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents cmdTitulo As FontAwesome.Sharp.IconButton
    Friend WithEvents btnFechar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnVeltatia As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnDRE As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton2 As FontAwesome.Sharp.IconButton
    Friend WithEvents btnConsultas As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnProdutos As FontAwesome.Sharp.IconButton
    Friend WithEvents btnClientes As FontAwesome.Sharp.IconButton
    Friend WithEvents btnEdit As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents IconButton1 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton3 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton4 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton5 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton6 As FontAwesome.Sharp.IconButton
End Class
