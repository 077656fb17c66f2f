<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_ContasP_ConsD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_ContasP_ConsD))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New Global.ZenteVio.PN_BotaoFlat()
        Me.cmdConsD = New Global.ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.tabCP = New Global.ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.grd1 = New System.Windows.Forms.DataGridView()
        Me.Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblMetaDia = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LblTotalContas = New System.Windows.Forms.Label()
        Me.LblDiaDet = New System.Windows.Forms.Label()
        Me.grdAbertas = New System.Windows.Forms.DataGridView()
        Me.Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        Me.tabCP.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.Color.White
        Me.LblTitulo.Location = New System.Drawing.Point(16, 27)
        Me.LblTitulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(194, 37)
        Me.LblTitulo.TabIndex = 4
        Me.LblTitulo.Text = "Contas a Pagar"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.Gray
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.cmdConsD)
        Me.barTitulo.Controls.Add(Me.LblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(560, 74)
        Me.barTitulo.TabIndex = 5
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(488, 10)
        Me.cmdSair.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(56, 52)
        Me.cmdSair.TabIndex = 175
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdConsD
        '
        Me.cmdConsD.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsD.FlatAppearance.BorderSize = 0
        Me.cmdConsD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsD.Image = CType(resources.GetObject("cmdConsD.Image"), System.Drawing.Image)
        Me.cmdConsD.Location = New System.Drawing.Point(419, 9)
        Me.cmdConsD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdConsD.Name = "cmdConsD"
        Me.cmdConsD.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdConsD.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdConsD.Size = New System.Drawing.Size(60, 54)
        Me.cmdConsD.TabIndex = 174
        Me.cmdConsD.UseVisualStyleBackColor = False
        Me.cmdConsD.Visible = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.Gray
        Me.barRodape.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.barRodape.Location = New System.Drawing.Point(0, 600)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.barRodape.Size = New System.Drawing.Size(560, 22)
        Me.barRodape.TabIndex = 72
        Me.barRodape.Text = "StatusStrip1"
        '
        'tabCP
        '
        Me.tabCP.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabCP.Controls.Add(Me.TabPage1)
        Me.tabCP.Controls.Add(Me.TabPage2)
        Me.tabCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCP.Location = New System.Drawing.Point(0, 74)
        Me.tabCP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabCP.Name = "tabCP"
        Me.tabCP.SelectedIndex = 0
        Me.tabCP.Size = New System.Drawing.Size(560, 526)
        Me.tabCP.TabIndex = 233
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.SteelBlue
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Controls.Add(Me.cmdMesAno)
        Me.TabPage1.Controls.Add(Me.grd1)
        Me.TabPage1.Controls.Add(Me.LblProcessando)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.LblMetaDia)
        Me.TabPage1.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(562, 512)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Rotation = 3
        ChartArea1.Area3DStyle.WallWidth = 4
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.BorderWidth = 0
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(24, 41)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(516, 238)
        Me.Chart1.TabIndex = 76
        Me.Chart1.Text = "Chart1"
        '
        'cmdMesAno
        '
        Me.cmdMesAno.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdMesAno.Checked = False
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdMesAno.Location = New System.Drawing.Point(397, 20)
        Me.cmdMesAno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(141, 22)
        Me.cmdMesAno.TabIndex = 232
        '
        'grd1
        '
        Me.grd1.AllowUserToAddRows = False
        Me.grd1.AllowUserToDeleteRows = False
        Me.grd1.AllowUserToResizeColumns = False
        Me.grd1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grd1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grd1.ColumnHeadersHeight = 35
        Me.grd1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grupo, Me.Valor})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd1.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd1.EnableHeadersVisualStyles = False
        Me.grd1.Location = New System.Drawing.Point(79, 295)
        Me.grd1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grd1.MultiSelect = False
        Me.grd1.Name = "grd1"
        Me.grd1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd1.RowHeadersVisible = False
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grd1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grd1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grd1.ShowEditingIcon = False
        Me.grd1.Size = New System.Drawing.Size(449, 185)
        Me.grd1.TabIndex = 73
        '
        'Grupo
        '
        Me.Grupo.DataPropertyName = "Grupo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Grupo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Grupo.HeaderText = "Grupo"
        Me.Grupo.Name = "Grupo"
        Me.Grupo.ReadOnly = True
        Me.Grupo.Width = 180
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Valor.Width = 150
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblProcessando.Location = New System.Drawing.Point(255, 21)
        Me.LblProcessando.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(123, 23)
        Me.LblProcessando.TabIndex = 83
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(19, 482)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 28)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Vencendo nos próximos 03 dias : "
        Me.Label2.Visible = False
        '
        'LblMetaDia
        '
        Me.LblMetaDia.BackColor = System.Drawing.Color.Transparent
        Me.LblMetaDia.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblMetaDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMetaDia.Location = New System.Drawing.Point(321, 482)
        Me.LblMetaDia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMetaDia.Name = "LblMetaDia"
        Me.LblMetaDia.Size = New System.Drawing.Size(195, 26)
        Me.LblMetaDia.TabIndex = 78
        Me.LblMetaDia.Text = "R$ 9.999,99"
        Me.LblMetaDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMetaDia.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.SteelBlue
        Me.TabPage2.Controls.Add(Me.LblTotalContas)
        Me.TabPage2.Controls.Add(Me.LblDiaDet)
        Me.TabPage2.Controls.Add(Me.grdAbertas)
        Me.TabPage2.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(562, 507)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'LblTotalContas
        '
        Me.LblTotalContas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTotalContas.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalContas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalContas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTotalContas.Location = New System.Drawing.Point(77, 240)
        Me.LblTotalContas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTotalContas.Name = "LblTotalContas"
        Me.LblTotalContas.Size = New System.Drawing.Size(436, 26)
        Me.LblTotalContas.TabIndex = 80
        Me.LblTotalContas.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.LblTotalContas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDiaDet
        '
        Me.LblDiaDet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDiaDet.BackColor = System.Drawing.Color.Transparent
        Me.LblDiaDet.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblDiaDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDiaDet.Location = New System.Drawing.Point(23, 43)
        Me.LblDiaDet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDiaDet.Name = "LblDiaDet"
        Me.LblDiaDet.Size = New System.Drawing.Size(491, 26)
        Me.LblDiaDet.TabIndex = 79
        Me.LblDiaDet.Text = "00/00/0000"
        Me.LblDiaDet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdAbertas
        '
        Me.grdAbertas.AllowUserToAddRows = False
        Me.grdAbertas.AllowUserToDeleteRows = False
        Me.grdAbertas.AllowUserToResizeColumns = False
        Me.grdAbertas.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Silver
        Me.grdAbertas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdAbertas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdAbertas.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAbertas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdAbertas.ColumnHeadersHeight = 35
        Me.grdAbertas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdAbertas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cedente, Me.DetValor, Me.Situacao})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAbertas.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdAbertas.EnableHeadersVisualStyles = False
        Me.grdAbertas.Location = New System.Drawing.Point(23, 85)
        Me.grdAbertas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdAbertas.MultiSelect = False
        Me.grdAbertas.Name = "grdAbertas"
        Me.grdAbertas.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAbertas.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdAbertas.RowHeadersVisible = False
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdAbertas.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdAbertas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAbertas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdAbertas.ShowEditingIcon = False
        Me.grdAbertas.Size = New System.Drawing.Size(521, 412)
        Me.grdAbertas.TabIndex = 74
        '
        'Cedente
        '
        Me.Cedente.DataPropertyName = "Participante"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cedente.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cedente.HeaderText = "Cedente"
        Me.Cedente.Name = "Cedente"
        Me.Cedente.ReadOnly = True
        Me.Cedente.Width = 220
        '
        'DetValor
        '
        Me.DetValor.DataPropertyName = "ValorParcela"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "C2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DetValor.DefaultCellStyle = DataGridViewCellStyle16
        Me.DetValor.HeaderText = "Valor"
        Me.DetValor.Name = "DetValor"
        Me.DetValor.ReadOnly = True
        Me.DetValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DetValor.Width = 150
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Visible = False
        '
        'f_ContasP_ConsD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(560, 622)
        Me.Controls.Add(Me.tabCP)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "f_ContasP_ConsD"
        Me.ShowInTaskbar = False
        Me.Text = "f_Clientes_Find"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.tabCP.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents grd1 As System.Windows.Forms.DataGridView
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblMetaDia As System.Windows.Forms.Label
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents cmdConsD As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents Grupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabCP As ZenteVio.PN_Tab
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grdAbertas As System.Windows.Forms.DataGridView
    Friend WithEvents LblDiaDet As System.Windows.Forms.Label
    Friend WithEvents Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblTotalContas As System.Windows.Forms.Label
End Class
