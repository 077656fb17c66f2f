<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Clientes_Contato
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Clientes_Contato))
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.grd1 = New System.Windows.Forms.DataGridView()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdConsD = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCodigo = New System.Windows.Forms.Label()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.Gray
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(420, 22)
        Me.barRodape.TabIndex = 72
        Me.barRodape.Text = "StatusStrip1"
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblProcessando.Location = New System.Drawing.Point(2, 84)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(99, 19)
        Me.LblProcessando.TabIndex = 83
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'cmdMesAno
        '
        Me.cmdMesAno.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdMesAno.Checked = False
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdMesAno.Location = New System.Drawing.Point(304, 80)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(95, 20)
        Me.cmdMesAno.TabIndex = 232
        '
        'grd1
        '
        Me.grd1.AllowUserToAddRows = False
        Me.grd1.AllowUserToDeleteRows = False
        Me.grd1.AllowUserToOrderColumns = True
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
        Me.grd1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Nome, Me.Telefone})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd1.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grd1.EnableHeadersVisualStyles = False
        Me.grd1.Location = New System.Drawing.Point(0, 106)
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
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grd1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.ShowEditingIcon = False
        Me.grd1.Size = New System.Drawing.Size(420, 377)
        Me.grd1.TabIndex = 234
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Codigo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Visible = False
        Me.Codigo.Width = 5
        '
        'Nome
        '
        Me.Nome.DataPropertyName = "Nome"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nome.DefaultCellStyle = DataGridViewCellStyle7
        Me.Nome.HeaderText = "Nome"
        Me.Nome.Name = "Nome"
        Me.Nome.ReadOnly = True
        Me.Nome.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nome.Width = 250
        '
        'Telefone
        '
        Me.Telefone.DataPropertyName = "Telefone"
        Me.Telefone.HeaderText = "Telefone"
        Me.Telefone.Name = "Telefone"
        Me.Telefone.ReadOnly = True
        Me.Telefone.Width = 150
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.Gray
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.cmdConsD)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(420, 60)
        Me.barTitulo.TabIndex = 235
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
        Me.cmdSair.Location = New System.Drawing.Point(366, 8)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 177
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
        Me.cmdConsD.Location = New System.Drawing.Point(314, 7)
        Me.cmdConsD.Name = "cmdConsD"
        Me.cmdConsD.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdConsD.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdConsD.Size = New System.Drawing.Size(45, 44)
        Me.cmdConsD.TabIndex = 176
        Me.cmdConsD.UseVisualStyleBackColor = False
        Me.cmdConsD.Visible = False
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Clientes
        Me.picIcone.Location = New System.Drawing.Point(12, 10)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(32, 42)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 172
        Me.picIcone.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(60, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Aniversariantes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(168, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 21)
        Me.Label2.TabIndex = 236
        Me.Label2.Text = "Data aniversário :"
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCodigo.Location = New System.Drawing.Point(108, 63)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(25, 13)
        Me.lblCodigo.TabIndex = 237
        Me.lblCodigo.Text = "000"
        Me.lblCodigo.Visible = False
        '
        'f_Clientes_Contato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.grd1)
        Me.Controls.Add(Me.cmdMesAno)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.barRodape)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Clientes_Contato"
        Me.ShowInTaskbar = False
        Me.Text = "f_Clientes_Find"
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents cmdMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents grd1 As System.Windows.Forms.DataGridView
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdConsD As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
End Class
