<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Player
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulários para limpar a lista de componentes.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.cmdAbrir = New ZenteVio.PN_BotaoFlat()
        Me.cmdPlay = New ZenteVio.PN_BotaoFlat()
        Me.cmdStop = New ZenteVio.PN_BotaoFlat()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(520, 59)
        Me.barTitulo.TabIndex = 102
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 37)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Player"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.youtube
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(468, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Arquivo de áudio (.wav)"
        '
        'lblArquivo
        '
        Me.lblArquivo.AutoSize = False
        Me.lblArquivo.Size = New System.Drawing.Size(440, 21)
        Me.lblArquivo.BackColor = System.Drawing.Color.Transparent
        Me.lblArquivo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblArquivo.ForeColor = System.Drawing.Color.White
        Me.lblArquivo.Location = New System.Drawing.Point(38, 95)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Text = ""
        '
        'cmdAbrir
        '
        Me.cmdAbrir.BackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.BorderSize = 0
        Me.cmdAbrir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrir.Image = My.Resources.Resources.Folder_B
        Me.cmdAbrir.Location = New System.Drawing.Point(38, 135)
        Me.cmdAbrir.Name = "cmdAbrir"
        Me.cmdAbrir.PN_ImageOff = My.Resources.Resources.Folder_B
        Me.cmdAbrir.PN_ImageOn = My.Resources.Resources.Folder_P
        Me.cmdAbrir.Size = New System.Drawing.Size(40, 40)
        Me.cmdAbrir.TabIndex = 151
        Me.cmdAbrir.UseVisualStyleBackColor = False
        '
        'cmdPlay
        '
        Me.cmdPlay.BackColor = System.Drawing.Color.Transparent
        Me.cmdPlay.FlatAppearance.BorderSize = 0
        Me.cmdPlay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPlay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlay.Image = My.Resources.Resources.Seta_D_B
        Me.cmdPlay.Location = New System.Drawing.Point(94, 135)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.PN_ImageOff = My.Resources.Resources.Seta_D_B
        Me.cmdPlay.PN_ImageOn = My.Resources.Resources.Seta_D_Preta
        Me.cmdPlay.Size = New System.Drawing.Size(40, 40)
        Me.cmdPlay.TabIndex = 152
        Me.cmdPlay.UseVisualStyleBackColor = False
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.Color.Transparent
        Me.cmdStop.FlatAppearance.BorderSize = 0
        Me.cmdStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStop.Image = My.Resources.Resources.pare_b
        Me.cmdStop.Location = New System.Drawing.Point(150, 135)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.PN_ImageOff = My.Resources.Resources.pare_b
        Me.cmdStop.PN_ImageOn = My.Resources.Resources.pare_p
        Me.cmdStop.Size = New System.Drawing.Size(40, 40)
        Me.cmdStop.TabIndex = 153
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'f_Player
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdPlay)
        Me.Controls.Add(Me.cmdAbrir)
        Me.Controls.Add(Me.lblArquivo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Player"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Player"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents cmdAbrir As PN_BotaoFlat
    Friend WithEvents cmdPlay As PN_BotaoFlat
    Friend WithEvents cmdStop As PN_BotaoFlat
End Class
