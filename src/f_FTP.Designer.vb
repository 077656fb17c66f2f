<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_FTP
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.cmdEnviar = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(54, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 50)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Envia / Recebe"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(420, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.atualizar_b
        Me.picIcone.Location = New System.Drawing.Point(7, 6)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(42, 46)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 173
        Me.picIcone.TabStop = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(420, 22)
        Me.barRodape.TabIndex = 103
        Me.barRodape.Text = "StatusStrip1"
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(88, 147)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(28, 21)
        Me.LblStatus.TabIndex = 104
        Me.LblStatus.Text = "---"
        '
        'cmdEnviar
        '
        Me.cmdEnviar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdEnviar.FlatAppearance.BorderSize = 0
        Me.cmdEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnviar.ForeColor = System.Drawing.Color.White
        Me.cmdEnviar.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdEnviar.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdEnviar.Location = New System.Drawing.Point(8, 359)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.Size = New System.Drawing.Size(200, 80)
        Me.cmdEnviar.TabIndex = 106
        Me.cmdEnviar.Text = "Enviar arquivo"
        Me.cmdEnviar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEnviar.UseVisualStyleBackColor = False
        '
        'cmdReceber
        '
        Me.cmdReceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdReceber.FlatAppearance.BorderSize = 0
        Me.cmdReceber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReceber.ForeColor = System.Drawing.Color.White
        Me.cmdReceber.Image = My.Resources.Resources.Seta_D_B
        Me.cmdReceber.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdReceber.Location = New System.Drawing.Point(214, 359)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(200, 80)
        Me.cmdReceber.TabIndex = 105
        Me.cmdReceber.Text = "Receber arquivo"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        '
        'f_FTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdEnviar)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_FTP"
        Me.ShowInTaskbar = False
        Me.Text = "Cad. Produtos"
        Me.TopMost = True
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdEnviar As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
End Class
