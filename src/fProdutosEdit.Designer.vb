<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fProdutosEdit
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fProdutosEdit))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.btnMenuH = New PN_BtnFA()
        Me.btnFlutuar = New PN_BtnFA()
        Me.btnMin = New PN_BtnFA()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnMax = New PN_BtnFA()
        Me.btnFechar = New PN_BtnFA()
        Me.pnlBorda = New System.Windows.Forms.Panel()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.tabAbas = New PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.btnInativar = New PN_BtnFA()
        Me.lblCarregando = New System.Windows.Forms.Label()
        Me.grdProdutos = New System.Windows.Forms.DataGridView()
        Me.cId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkSel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNomeCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cObservacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkAtivos = New System.Windows.Forms.CheckBox()
        Me.chkNCM = New System.Windows.Forms.CheckBox()
        Me.lblVendedor = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVendedor = New PN_Text()
        Me.dtIDataMov = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindVd = New PN_BtnFA()
        Me.pnlCliente = New System.Windows.Forms.Panel()
        Me.btnAtualizar = New PN_BtnFA()
        Me.btnFiltro = New PN_BtnFA()
        Me.txtObservacao = New PN_Text()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnAConsulta = New PN_BtnFA()
        Me.btnTitMenuH = New FontAwesome.Sharp.IconButton()
        Me.btnALiquidar = New PN_BtnFA()
        Me.btnMFechar = New PN_BtnFA()
        Me.btnAEditar = New PN_BtnFA()
        Me.btnAIncluir = New PN_BtnFA()
        Me.btnTitMenuL = New FontAwesome.Sharp.IconButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBorda.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.tabAbas.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlCliente.SuspendLayout()
        Me.pnlMenuL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.Label1)
        Me.pnlTitulo.Controls.Add(Me.btnMenuH)
        Me.pnlTitulo.Controls.Add(Me.btnFlutuar)
        Me.pnlTitulo.Controls.Add(Me.btnMin)
        Me.pnlTitulo.Controls.Add(Me.lblTitulo)
        Me.pnlTitulo.Controls.Add(Me.picIcon)
        Me.pnlTitulo.Controls.Add(Me.btnMax)
        Me.pnlTitulo.Controls.Add(Me.btnFechar)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(1489, 71)
        Me.pnlTitulo.TabIndex = 9
        '
        'btnMenuH
        '
        Me.btnMenuH.BackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMenuH.FlatAppearance.BorderSize = 0
        Me.btnMenuH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenuH.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMenuH.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMenuH.IconChar = FontAwesome.Sharp.IconChar.Bars
        Me.btnMenuH.IconColor = System.Drawing.Color.White
        Me.btnMenuH.IconSize = 32
        Me.btnMenuH.Location = New System.Drawing.Point(1205, 0)
        Me.btnMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMenuH.Name = "btnMenuH"
        Me.btnMenuH.Padding = New System.Windows.Forms.Padding(0, 12, 1, 0)
        Me.btnMenuH.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.PN_BorderRadius = 0
        Me.btnMenuH.PN_BorderSize = 0
        Me.btnMenuH.PN_Checked = False
        Me.btnMenuH.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMenuH.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMenuH.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnMenuH.PN_IsCheck = False
        Me.btnMenuH.Rotation = 0R
        Me.btnMenuH.Size = New System.Drawing.Size(55, 71)
        Me.btnMenuH.TabIndex = 7
        Me.btnMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenuH.UseVisualStyleBackColor = False
        Me.btnMenuH.Visible = False
        '
        'btnFlutuar
        '
        Me.btnFlutuar.BackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFlutuar.FlatAppearance.BorderSize = 0
        Me.btnFlutuar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFlutuar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFlutuar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlutuar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnFlutuar.IconChar = FontAwesome.Sharp.IconChar.ExternalLinkAlt
        Me.btnFlutuar.IconColor = System.Drawing.Color.White
        Me.btnFlutuar.IconSize = 32
        Me.btnFlutuar.Location = New System.Drawing.Point(1260, 0)
        Me.btnFlutuar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFlutuar.Name = "btnFlutuar"
        Me.btnFlutuar.Padding = New System.Windows.Forms.Padding(0, 6, 1, 0)
        Me.btnFlutuar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.PN_BorderRadius = 0
        Me.btnFlutuar.PN_BorderSize = 0
        Me.btnFlutuar.PN_Checked = False
        Me.btnFlutuar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFlutuar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFlutuar.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFlutuar.PN_IsCheck = False
        Me.btnFlutuar.Rotation = 0R
        Me.btnFlutuar.Size = New System.Drawing.Size(53, 71)
        Me.btnFlutuar.TabIndex = 8
        Me.btnFlutuar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFlutuar.UseVisualStyleBackColor = False
        Me.btnFlutuar.Visible = False
        '
        'btnMin
        '
        Me.btnMin.BackColor = System.Drawing.Color.Transparent
        Me.btnMin.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMin.FlatAppearance.BorderSize = 0
        Me.btnMin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMin.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMin.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMin.IconChar = FontAwesome.Sharp.IconChar.Minus
        Me.btnMin.IconColor = System.Drawing.Color.White
        Me.btnMin.IconSize = 32
        Me.btnMin.Location = New System.Drawing.Point(1313, 0)
        Me.btnMin.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.btnMin.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnMin.PN_BorderRadius = 0
        Me.btnMin.PN_BorderSize = 0
        Me.btnMin.PN_Checked = False
        Me.btnMin.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMin.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMin.PN_IconColorHover = System.Drawing.Color.DarkTurquoise
        Me.btnMin.PN_IsCheck = False
        Me.btnMin.Rotation = 0R
        Me.btnMin.Size = New System.Drawing.Size(56, 71)
        Me.btnMin.TabIndex = 6
        Me.btnMin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMin.UseVisualStyleBackColor = False
        Me.btnMin.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(77, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.lblTitulo.Size = New System.Drawing.Size(677, 71)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Edição Produtos"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picIcon.FlatAppearance.BorderSize = 0
        Me.picIcon.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.picIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.picIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.picIcon.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.picIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.picIcon.IconChar = FontAwesome.Sharp.IconChar.Boxes
        Me.picIcon.IconColor = System.Drawing.Color.White
        Me.picIcon.IconSize = 54
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Padding = New System.Windows.Forms.Padding(0, 12, 0, 0)
        Me.picIcon.Rotation = 0R
        Me.picIcon.Size = New System.Drawing.Size(77, 71)
        Me.picIcon.TabIndex = 5
        Me.picIcon.UseVisualStyleBackColor = False
        '
        'btnMax
        '
        Me.btnMax.BackColor = System.Drawing.Color.Transparent
        Me.btnMax.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMax.FlatAppearance.BorderSize = 0
        Me.btnMax.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMax.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMax.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMax.IconChar = FontAwesome.Sharp.IconChar.WindowMaximize
        Me.btnMax.IconColor = System.Drawing.Color.White
        Me.btnMax.IconSize = 32
        Me.btnMax.Location = New System.Drawing.Point(1369, 0)
        Me.btnMax.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Padding = New System.Windows.Forms.Padding(0, 6, 1, 0)
        Me.btnMax.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnMax.PN_BorderRadius = 0
        Me.btnMax.PN_BorderSize = 0
        Me.btnMax.PN_Checked = False
        Me.btnMax.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMax.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMax.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnMax.PN_IsCheck = False
        Me.btnMax.Rotation = 0R
        Me.btnMax.Size = New System.Drawing.Size(48, 71)
        Me.btnMax.TabIndex = 3
        Me.btnMax.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMax.UseVisualStyleBackColor = False
        Me.btnMax.Visible = False
        '
        'btnFechar
        '
        Me.btnFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnFechar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFechar.FlatAppearance.BorderSize = 0
        Me.btnFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFechar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFechar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnFechar.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnFechar.IconColor = System.Drawing.Color.White
        Me.btnFechar.IconSize = 42
        Me.btnFechar.Location = New System.Drawing.Point(1417, 0)
        Me.btnFechar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Padding = New System.Windows.Forms.Padding(0, 5, 7, 0)
        Me.btnFechar.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnFechar.PN_BorderRadius = 0
        Me.btnFechar.PN_BorderSize = 0
        Me.btnFechar.PN_Checked = False
        Me.btnFechar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFechar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFechar.PN_IconColorHover = System.Drawing.Color.Brown
        Me.btnFechar.PN_IsCheck = False
        Me.btnFechar.Rotation = 0R
        Me.btnFechar.Size = New System.Drawing.Size(72, 71)
        Me.btnFechar.TabIndex = 2
        Me.btnFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'pnlBorda
        '
        Me.pnlBorda.BackColor = System.Drawing.Color.Silver
        Me.pnlBorda.Controls.Add(Me.pnlBody)
        Me.pnlBorda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorda.Location = New System.Drawing.Point(17, 71)
        Me.pnlBorda.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBorda.Name = "pnlBorda"
        Me.pnlBorda.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBorda.Size = New System.Drawing.Size(1472, 676)
        Me.pnlBorda.TabIndex = 4609
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlBody.Controls.Add(Me.tabAbas)
        Me.pnlBody.Controls.Add(Me.pnlCliente)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(1, 1)
        Me.pnlBody.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBody.Size = New System.Drawing.Size(1470, 674)
        Me.pnlBody.TabIndex = 11
        '
        'tabAbas
        '
        Me.tabAbas.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabAbas.Controls.Add(Me.TabPage1)
        Me.tabAbas.Controls.Add(Me.TabPage2)
        Me.tabAbas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAbas.Location = New System.Drawing.Point(1, 150)
        Me.tabAbas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabAbas.Name = "tabAbas"
        Me.tabAbas.SelectedIndex = 0
        Me.tabAbas.Size = New System.Drawing.Size(1468, 523)
        Me.tabAbas.TabIndex = 207
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.lblQtd)
        Me.TabPage1.Controls.Add(Me.btnInativar)
        Me.TabPage1.Controls.Add(Me.lblCarregando)
        Me.TabPage1.Controls.Add(Me.grdProdutos)
        Me.TabPage1.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(13, 5, 13, 0)
        Me.TabPage1.Size = New System.Drawing.Size(1470, 509)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "TabPage1"
        '
        'lblQtd
        '
        Me.lblQtd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.lblQtd.Location = New System.Drawing.Point(17, 468)
        Me.lblQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Padding = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.lblQtd.Size = New System.Drawing.Size(581, 31)
        Me.lblQtd.TabIndex = 4606
        Me.lblQtd.Tag = ""
        Me.lblQtd.Text = "-"
        Me.lblQtd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInativar
        '
        Me.btnInativar.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnInativar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnInativar.FlatAppearance.BorderSize = 0
        Me.btnInativar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnInativar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnInativar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInativar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnInativar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInativar.ForeColor = System.Drawing.Color.White
        Me.btnInativar.IconChar = FontAwesome.Sharp.IconChar.Ban
        Me.btnInativar.IconColor = System.Drawing.Color.White
        Me.btnInativar.IconSize = 24
        Me.btnInativar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInativar.Location = New System.Drawing.Point(651, 459)
        Me.btnInativar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInativar.Name = "btnInativar"
        Me.btnInativar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnInativar.PN_BorderRadius = 4
        Me.btnInativar.PN_BorderSize = 1
        Me.btnInativar.PN_Checked = False
        Me.btnInativar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnInativar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnInativar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnInativar.PN_IsCheck = False
        Me.btnInativar.Rotation = 0R
        Me.btnInativar.Size = New System.Drawing.Size(176, 47)
        Me.btnInativar.TabIndex = 4605
        Me.btnInativar.Text = "Inativar"
        Me.btnInativar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInativar.UseVisualStyleBackColor = False
        '
        'lblCarregando
        '
        Me.lblCarregando.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarregando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.lblCarregando.Location = New System.Drawing.Point(491, 177)
        Me.lblCarregando.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCarregando.Name = "lblCarregando"
        Me.lblCarregando.Padding = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.lblCarregando.Size = New System.Drawing.Size(620, 120)
        Me.lblCarregando.TabIndex = 4582
        Me.lblCarregando.Tag = ""
        Me.lblCarregando.Text = "Carregando.."
        Me.lblCarregando.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCarregando.Visible = False
        '
        'grdProdutos
        '
        Me.grdProdutos.AllowUserToAddRows = False
        Me.grdProdutos.AllowUserToOrderColumns = True
        Me.grdProdutos.AllowUserToResizeRows = False
        Me.grdProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.grdProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdProdutos.ColumnHeadersHeight = 35
        Me.grdProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cId, Me.chkSel, Me.colCodigoProduto, Me.cNomeCliente, Me.cPago, Me.cObservacao})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProdutos.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdProdutos.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdProdutos.EnableHeadersVisualStyles = False
        Me.grdProdutos.GridColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.grdProdutos.Location = New System.Drawing.Point(13, 5)
        Me.grdProdutos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdProdutos.MultiSelect = False
        Me.grdProdutos.Name = "grdProdutos"
        Me.grdProdutos.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProdutos.RowHeadersVisible = False
        Me.grdProdutos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProdutos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdProdutos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProdutos.RowTemplate.Height = 28
        Me.grdProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProdutos.ShowEditingIcon = False
        Me.grdProdutos.Size = New System.Drawing.Size(1444, 433)
        Me.grdProdutos.TabIndex = 4566
        '
        'cId
        '
        Me.cId.DataPropertyName = "Id"
        Me.cId.HeaderText = "Id"
        Me.cId.Name = "cId"
        Me.cId.ReadOnly = True
        Me.cId.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cId.Visible = False
        '
        'chkSel
        '
        Me.chkSel.HeaderText = "Sel."
        Me.chkSel.Name = "chkSel"
        Me.chkSel.ReadOnly = True
        Me.chkSel.Visible = False
        Me.chkSel.Width = 50
        '
        'colCodigoProduto
        '
        Me.colCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.colCodigoProduto.HeaderText = "Código"
        Me.colCodigoProduto.Name = "colCodigoProduto"
        Me.colCodigoProduto.ReadOnly = True
        '
        'cNomeCliente
        '
        Me.cNomeCliente.DataPropertyName = "Descricao"
        Me.cNomeCliente.HeaderText = "Descrição"
        Me.cNomeCliente.Name = "cNomeCliente"
        Me.cNomeCliente.ReadOnly = True
        Me.cNomeCliente.Width = 300
        '
        'cPago
        '
        Me.cPago.DataPropertyName = "NCM_SH"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cPago.DefaultCellStyle = DataGridViewCellStyle6
        Me.cPago.HeaderText = "NCM"
        Me.cPago.Name = "cPago"
        Me.cPago.ReadOnly = True
        '
        'cObservacao
        '
        Me.cObservacao.DataPropertyName = "EstQuantidade_000001"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cObservacao.DefaultCellStyle = DataGridViewCellStyle7
        Me.cObservacao.HeaderText = "Estoque"
        Me.cObservacao.Name = "cObservacao"
        Me.cObservacao.ReadOnly = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.chkAtivos)
        Me.TabPage2.Controls.Add(Me.chkNCM)
        Me.TabPage2.Controls.Add(Me.lblVendedor)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.txtVendedor)
        Me.TabPage2.Controls.Add(Me.dtIDataMov)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.btnFindVd)
        Me.TabPage2.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(1469, 508)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "TabPage2"
        '
        'chkAtivos
        '
        Me.chkAtivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAtivos.AutoSize = True
        Me.chkAtivos.Checked = True
        Me.chkAtivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAtivos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.chkAtivos.Location = New System.Drawing.Point(351, 252)
        Me.chkAtivos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAtivos.Name = "chkAtivos"
        Me.chkAtivos.Size = New System.Drawing.Size(85, 32)
        Me.chkAtivos.TabIndex = 4610
        Me.chkAtivos.Text = "Ativos"
        Me.chkAtivos.UseVisualStyleBackColor = True
        '
        'chkNCM
        '
        Me.chkNCM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNCM.AutoSize = True
        Me.chkNCM.Checked = True
        Me.chkNCM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNCM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNCM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNCM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.chkNCM.Location = New System.Drawing.Point(60, 252)
        Me.chkNCM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkNCM.Name = "chkNCM"
        Me.chkNCM.Size = New System.Drawing.Size(181, 32)
        Me.chkNCM.TabIndex = 4609
        Me.chkNCM.Text = "NCM's incorretos"
        Me.chkNCM.UseVisualStyleBackColor = True
        '
        'lblVendedor
        '
        Me.lblVendedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblVendedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblVendedor.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblVendedor.ForeColor = System.Drawing.Color.Black
        Me.lblVendedor.Location = New System.Drawing.Point(988, 121)
        Me.lblVendedor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVendedor.Name = "lblVendedor"
        Me.lblVendedor.Size = New System.Drawing.Size(360, 30)
        Me.lblVendedor.TabIndex = 4607
        Me.lblVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVendedor.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(904, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 20)
        Me.Label9.TabIndex = 4606
        Me.Label9.Text = "Vendedor"
        Me.Label9.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkGray
        Me.Label21.Location = New System.Drawing.Point(43, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(263, 20)
        Me.Label21.TabIndex = 4587
        Me.Label21.Text = "Sem movimentação de estoque desde"
        '
        'txtVendedor
        '
        Me.txtVendedor.BackColor = System.Drawing.Color.Gainsboro
        Me.txtVendedor.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendedor.Location = New System.Drawing.Point(908, 121)
        Me.txtVendedor.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.txtVendedor.MultiLineScroll = False
        Me.txtVendedor.Name = "txtVendedor"
        Me.txtVendedor.Password = False
        Me.txtVendedor.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtVendedor.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtVendedor.PNFormato = PN_Text.TextFormato.PString
        Me.txtVendedor.Size = New System.Drawing.Size(79, 30)
        Me.txtVendedor.TabIndex = 4605
        Me.txtVendedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVendedor.Visible = False
        '
        'dtIDataMov
        '
        Me.dtIDataMov.CalendarFont = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIDataMov.Checked = False
        Me.dtIDataMov.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIDataMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIDataMov.Location = New System.Drawing.Point(327, 153)
        Me.dtIDataMov.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtIDataMov.Name = "dtIDataMov"
        Me.dtIDataMov.ShowCheckBox = True
        Me.dtIDataMov.Size = New System.Drawing.Size(183, 32)
        Me.dtIDataMov.TabIndex = 4585
        Me.dtIDataMov.Tag = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(37, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label6.Size = New System.Drawing.Size(399, 71)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Filtros Avançados"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnFindVd
        '
        Me.btnFindVd.BackColor = System.Drawing.Color.Transparent
        Me.btnFindVd.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindVd.FlatAppearance.BorderSize = 0
        Me.btnFindVd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindVd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindVd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindVd.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindVd.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindVd.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindVd.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnFindVd.IconColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnFindVd.IconSize = 24
        Me.btnFindVd.Location = New System.Drawing.Point(1352, 113)
        Me.btnFindVd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindVd.Name = "btnFindVd"
        Me.btnFindVd.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.btnFindVd.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindVd.PN_BorderRadius = 0
        Me.btnFindVd.PN_BorderSize = 0
        Me.btnFindVd.PN_Checked = False
        Me.btnFindVd.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindVd.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindVd.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindVd.PN_IsCheck = False
        Me.btnFindVd.Rotation = 0R
        Me.btnFindVd.Size = New System.Drawing.Size(40, 37)
        Me.btnFindVd.TabIndex = 4608
        Me.btnFindVd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindVd.UseVisualStyleBackColor = False
        Me.btnFindVd.Visible = False
        '
        'pnlCliente
        '
        Me.pnlCliente.Controls.Add(Me.btnAtualizar)
        Me.pnlCliente.Controls.Add(Me.btnFiltro)
        Me.pnlCliente.Controls.Add(Me.txtObservacao)
        Me.pnlCliente.Controls.Add(Me.Label4)
        Me.pnlCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCliente.Location = New System.Drawing.Point(1, 1)
        Me.pnlCliente.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Size = New System.Drawing.Size(1468, 149)
        Me.pnlCliente.TabIndex = 208
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.BorderSize = 0
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAtualizar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnAtualizar.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnAtualizar.IconColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnAtualizar.IconSize = 35
        Me.btnAtualizar.Location = New System.Drawing.Point(1288, 65)
        Me.btnAtualizar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.PN_BorderBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAtualizar.PN_BorderRadius = 0
        Me.btnAtualizar.PN_BorderSize = 0
        Me.btnAtualizar.PN_Checked = False
        Me.btnAtualizar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_IconColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAtualizar.PN_IsCheck = False
        Me.btnAtualizar.Rotation = 0R
        Me.btnAtualizar.Size = New System.Drawing.Size(56, 52)
        Me.btnAtualizar.TabIndex = 4581
        Me.btnAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAtualizar.UseVisualStyleBackColor = False
        '
        'btnFiltro
        '
        Me.btnFiltro.BackColor = System.Drawing.Color.Transparent
        Me.btnFiltro.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFiltro.FlatAppearance.BorderSize = 0
        Me.btnFiltro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFiltro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFiltro.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFiltro.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltro.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFiltro.IconChar = FontAwesome.Sharp.IconChar.Filter
        Me.btnFiltro.IconColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnFiltro.IconSize = 35
        Me.btnFiltro.Location = New System.Drawing.Point(1356, 70)
        Me.btnFiltro.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFiltro.Name = "btnFiltro"
        Me.btnFiltro.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.btnFiltro.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFiltro.PN_BorderRadius = 0
        Me.btnFiltro.PN_BorderSize = 0
        Me.btnFiltro.PN_Checked = False
        Me.btnFiltro.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFiltro.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFiltro.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFiltro.PN_IsCheck = False
        Me.btnFiltro.Rotation = 0R
        Me.btnFiltro.Size = New System.Drawing.Size(39, 38)
        Me.btnFiltro.TabIndex = 4580
        Me.btnFiltro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFiltro.UseVisualStyleBackColor = False
        '
        'txtObservacao
        '
        Me.txtObservacao.BackColor = System.Drawing.Color.Gainsboro
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(68, 65)
        Me.txtObservacao.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.txtObservacao.MultiLineScroll = False
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Password = False
        Me.txtObservacao.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtObservacao.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtObservacao.PNFormato = PN_Text.TextFormato.PString
        Me.txtObservacao.Size = New System.Drawing.Size(531, 31)
        Me.txtObservacao.TabIndex = 4603
        Me.txtObservacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(64, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 20)
        Me.Label4.TabIndex = 4604
        Me.Label4.Text = "Descrição"
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnAConsulta)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuH)
        Me.pnlMenuL.Controls.Add(Me.btnALiquidar)
        Me.pnlMenuL.Controls.Add(Me.btnMFechar)
        Me.pnlMenuL.Controls.Add(Me.btnAEditar)
        Me.pnlMenuL.Controls.Add(Me.btnAIncluir)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuL)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 71)
        Me.pnlMenuL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(17, 676)
        Me.pnlMenuL.TabIndex = 10
        Me.pnlMenuL.Visible = False
        '
        'btnAConsulta
        '
        Me.btnAConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnAConsulta.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAConsulta.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnAConsulta.FlatAppearance.BorderSize = 0
        Me.btnAConsulta.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnAConsulta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnAConsulta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAConsulta.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAConsulta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAConsulta.ForeColor = System.Drawing.Color.White
        Me.btnAConsulta.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnAConsulta.IconColor = System.Drawing.Color.White
        Me.btnAConsulta.IconSize = 24
        Me.btnAConsulta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAConsulta.Location = New System.Drawing.Point(0, 230)
        Me.btnAConsulta.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAConsulta.Name = "btnAConsulta"
        Me.btnAConsulta.Padding = New System.Windows.Forms.Padding(32, 0, 0, 0)
        Me.btnAConsulta.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAConsulta.PN_BorderRadius = 0
        Me.btnAConsulta.PN_BorderSize = 0
        Me.btnAConsulta.PN_Checked = False
        Me.btnAConsulta.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btnAConsulta.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnAConsulta.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAConsulta.PN_IsCheck = True
        Me.btnAConsulta.Rotation = 0R
        Me.btnAConsulta.Size = New System.Drawing.Size(17, 42)
        Me.btnAConsulta.TabIndex = 193
        Me.btnAConsulta.Text = "Consultas"
        Me.btnAConsulta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAConsulta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAConsulta.UseVisualStyleBackColor = False
        '
        'btnTitMenuH
        '
        Me.btnTitMenuH.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuH.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTitMenuH.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnTitMenuH.FlatAppearance.BorderSize = 0
        Me.btnTitMenuH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTitMenuH.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnTitMenuH.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTitMenuH.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnTitMenuH.IconChar = FontAwesome.Sharp.IconChar.Bars
        Me.btnTitMenuH.IconColor = System.Drawing.Color.WhiteSmoke
        Me.btnTitMenuH.IconSize = 28
        Me.btnTitMenuH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuH.Location = New System.Drawing.Point(0, 178)
        Me.btnTitMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuH.Name = "btnTitMenuH"
        Me.btnTitMenuH.Rotation = 0R
        Me.btnTitMenuH.Size = New System.Drawing.Size(17, 52)
        Me.btnTitMenuH.TabIndex = 29
        Me.btnTitMenuH.Text = "Atalhos"
        Me.btnTitMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuH.UseVisualStyleBackColor = False
        '
        'btnALiquidar
        '
        Me.btnALiquidar.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnALiquidar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnALiquidar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnALiquidar.FlatAppearance.BorderSize = 0
        Me.btnALiquidar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnALiquidar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnALiquidar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnALiquidar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnALiquidar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnALiquidar.ForeColor = System.Drawing.Color.White
        Me.btnALiquidar.IconChar = FontAwesome.Sharp.IconChar.CashRegister
        Me.btnALiquidar.IconColor = System.Drawing.Color.White
        Me.btnALiquidar.IconSize = 24
        Me.btnALiquidar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnALiquidar.Location = New System.Drawing.Point(0, 136)
        Me.btnALiquidar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnALiquidar.Name = "btnALiquidar"
        Me.btnALiquidar.Padding = New System.Windows.Forms.Padding(32, 0, 0, 0)
        Me.btnALiquidar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnALiquidar.PN_BorderRadius = 0
        Me.btnALiquidar.PN_BorderSize = 0
        Me.btnALiquidar.PN_Checked = False
        Me.btnALiquidar.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btnALiquidar.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnALiquidar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnALiquidar.PN_IsCheck = True
        Me.btnALiquidar.Rotation = 0R
        Me.btnALiquidar.Size = New System.Drawing.Size(17, 42)
        Me.btnALiquidar.TabIndex = 194
        Me.btnALiquidar.Text = "Liquidar"
        Me.btnALiquidar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnALiquidar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnALiquidar.UseVisualStyleBackColor = False
        '
        'btnMFechar
        '
        Me.btnMFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMFechar.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnMFechar.FlatAppearance.BorderSize = 0
        Me.btnMFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnMFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnMFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMFechar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMFechar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMFechar.IconChar = FontAwesome.Sharp.IconChar.Times
        Me.btnMFechar.IconColor = System.Drawing.Color.White
        Me.btnMFechar.IconSize = 24
        Me.btnMFechar.Location = New System.Drawing.Point(-36, 7)
        Me.btnMFechar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMFechar.Name = "btnMFechar"
        Me.btnMFechar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnMFechar.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnMFechar.PN_BorderRadius = 0
        Me.btnMFechar.PN_BorderSize = 0
        Me.btnMFechar.PN_Checked = False
        Me.btnMFechar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMFechar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMFechar.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnMFechar.PN_IsCheck = False
        Me.btnMFechar.Rotation = 0R
        Me.btnMFechar.Size = New System.Drawing.Size(40, 37)
        Me.btnMFechar.TabIndex = 28
        Me.btnMFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMFechar.UseVisualStyleBackColor = False
        '
        'btnAEditar
        '
        Me.btnAEditar.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnAEditar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAEditar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnAEditar.FlatAppearance.BorderSize = 0
        Me.btnAEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnAEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnAEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAEditar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAEditar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAEditar.ForeColor = System.Drawing.Color.White
        Me.btnAEditar.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnAEditar.IconColor = System.Drawing.Color.White
        Me.btnAEditar.IconSize = 24
        Me.btnAEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAEditar.Location = New System.Drawing.Point(0, 94)
        Me.btnAEditar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAEditar.Name = "btnAEditar"
        Me.btnAEditar.Padding = New System.Windows.Forms.Padding(32, 0, 0, 0)
        Me.btnAEditar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAEditar.PN_BorderRadius = 0
        Me.btnAEditar.PN_BorderSize = 0
        Me.btnAEditar.PN_Checked = False
        Me.btnAEditar.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btnAEditar.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnAEditar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAEditar.PN_IsCheck = True
        Me.btnAEditar.Rotation = 0R
        Me.btnAEditar.Size = New System.Drawing.Size(17, 42)
        Me.btnAEditar.TabIndex = 10
        Me.btnAEditar.Text = "Editar / Excluir"
        Me.btnAEditar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAEditar.UseVisualStyleBackColor = False
        '
        'btnAIncluir
        '
        Me.btnAIncluir.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnAIncluir.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAIncluir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnAIncluir.FlatAppearance.BorderSize = 0
        Me.btnAIncluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnAIncluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnAIncluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAIncluir.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAIncluir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAIncluir.ForeColor = System.Drawing.Color.White
        Me.btnAIncluir.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.btnAIncluir.IconColor = System.Drawing.Color.White
        Me.btnAIncluir.IconSize = 24
        Me.btnAIncluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAIncluir.Location = New System.Drawing.Point(0, 52)
        Me.btnAIncluir.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAIncluir.Name = "btnAIncluir"
        Me.btnAIncluir.Padding = New System.Windows.Forms.Padding(32, 0, 0, 0)
        Me.btnAIncluir.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAIncluir.PN_BorderRadius = 0
        Me.btnAIncluir.PN_BorderSize = 0
        Me.btnAIncluir.PN_Checked = False
        Me.btnAIncluir.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btnAIncluir.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnAIncluir.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAIncluir.PN_IsCheck = True
        Me.btnAIncluir.Rotation = 0R
        Me.btnAIncluir.Size = New System.Drawing.Size(17, 42)
        Me.btnAIncluir.TabIndex = 9
        Me.btnAIncluir.Text = "Incluir"
        Me.btnAIncluir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAIncluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAIncluir.UseVisualStyleBackColor = False
        '
        'btnTitMenuL
        '
        Me.btnTitMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuL.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTitMenuL.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnTitMenuL.FlatAppearance.BorderSize = 0
        Me.btnTitMenuL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnTitMenuL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTitMenuL.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnTitMenuL.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTitMenuL.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnTitMenuL.IconChar = FontAwesome.Sharp.IconChar.EllipsisV
        Me.btnTitMenuL.IconColor = System.Drawing.Color.WhiteSmoke
        Me.btnTitMenuL.IconSize = 28
        Me.btnTitMenuL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuL.Location = New System.Drawing.Point(0, 0)
        Me.btnTitMenuL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuL.Name = "btnTitMenuL"
        Me.btnTitMenuL.Rotation = 0R
        Me.btnTitMenuL.Size = New System.Drawing.Size(17, 52)
        Me.btnTitMenuL.TabIndex = 20
        Me.btnTitMenuL.Text = "Abas"
        Me.btnTitMenuL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuL.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(754, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label1.Size = New System.Drawing.Size(677, 71)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "(Inativar produtos)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'fProdutosEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1489, 747)
        Me.Controls.Add(Me.pnlBorda)
        Me.Controls.Add(Me.pnlMenuL)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "fProdutosEdit"
        Me.Text = "Consulta Contas a Receber"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlBorda.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.tabAbas.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.grdProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlCliente.ResumeLayout(False)
        Me.pnlCliente.PerformLayout()
        Me.pnlMenuL.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTitulo As Panel
    Friend WithEvents btnMenuH As PN_BtnFA
    Friend WithEvents btnFlutuar As PN_BtnFA
    Friend WithEvents btnMin As PN_BtnFA
    Friend WithEvents lblTitulo As Label
    Friend WithEvents picIcon As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMax As PN_BtnFA
    Friend WithEvents btnFechar As PN_BtnFA
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents btnAConsulta As PN_BtnFA
    Friend WithEvents btnTitMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnALiquidar As PN_BtnFA
    Friend WithEvents btnMFechar As PN_BtnFA
    Friend WithEvents btnAEditar As PN_BtnFA
    Friend WithEvents btnAIncluir As PN_BtnFA
    Friend WithEvents btnTitMenuL As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlBody As Panel
    Friend WithEvents tabAbas As PN_Tab
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents grdProdutos As DataGridView
    Friend WithEvents btnFiltro As PN_BtnFA
    Friend WithEvents pnlCliente As Panel
    Friend WithEvents Label21 As Label
    Friend WithEvents dtIDataMov As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents btnAtualizar As PN_BtnFA
    Friend WithEvents Label4 As Label
    Friend WithEvents txtObservacao As PN_Text
    Friend WithEvents btnFindVd As PN_BtnFA
    Friend WithEvents lblVendedor As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtVendedor As PN_Text
    Friend WithEvents pnlBorda As Panel
    Friend WithEvents lblCarregando As Label
    Friend WithEvents chkNCM As CheckBox
    Friend WithEvents chkAtivos As CheckBox
    Friend WithEvents cId As DataGridViewTextBoxColumn
    Friend WithEvents chkSel As DataGridViewCheckBoxColumn
    Friend WithEvents colCodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents cNomeCliente As DataGridViewTextBoxColumn
    Friend WithEvents cPago As DataGridViewTextBoxColumn
    Friend WithEvents cObservacao As DataGridViewTextBoxColumn
    Friend WithEvents btnInativar As PN_BtnFA
    Friend WithEvents lblQtd As Label
    Friend WithEvents Label1 As Label
End Class
