<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Atualizacoes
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
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.barRodape.SuspendLayout()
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
        Me.barTitulo.Size = New System.Drawing.Size(620, 59)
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
        Me.lblTitulo.Text = "Atualizações"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.atualizar_b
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
        Me.cmdSair.Location = New System.Drawing.Point(568, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.cmdAtualizar)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 208)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(620, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.BorderSize = 0
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Image = My.Resources.Resources.atualizar_b
        Me.cmdAtualizar.Location = New System.Drawing.Point(37, 6)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.cmdAtualizar.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.cmdAtualizar.Size = New System.Drawing.Size(40, 40)
        Me.cmdAtualizar.TabIndex = 10
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(38, 120)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(540, 27)
        Me.LblStatus.TabIndex = 201
        '
        'f_Atualizacoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(620, 260)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Atualizacoes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atualizações"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.barRodape.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdAtualizar As PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
End Class
