<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Caixa_CC_Find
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.tvGrupo = New System.Windows.Forms.TreeView()
        Me.cmdConfirma = New ZenteVio.PN_BotaoFlat()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.cmdSair)
        Me.Panel1.Controls.Add(Me.imgIcon)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 60)
        Me.Panel1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(61, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Pesquisa de Centro de Custo"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.arvore_b
        Me.imgIcon.Location = New System.Drawing.Point(2, 7)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 76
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
        Me.cmdSair.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdSair.Location = New System.Drawing.Point(363, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdSair.Size = New System.Drawing.Size(45, 45)
        Me.cmdSair.TabIndex = 174
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'tvGrupo
        '
        Me.tvGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tvGrupo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvGrupo.HideSelection = False
        Me.tvGrupo.Location = New System.Drawing.Point(12, 70)
        Me.tvGrupo.Name = "tvGrupo"
        Me.tvGrupo.Size = New System.Drawing.Size(396, 370)
        Me.tvGrupo.TabIndex = 1
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.BorderSize = 0
        Me.cmdConfirma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirma.Image = My.Resources.Resources.Check_B
        Me.cmdConfirma.Location = New System.Drawing.Point(188, 450)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfirma.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfirma.Size = New System.Drawing.Size(45, 45)
        Me.cmdConfirma.TabIndex = 2
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Location = New System.Drawing.Point(12, 460)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(0, 13)
        Me.lblCodigo.TabIndex = 75
        Me.lblCodigo.Visible = False
        '
        'f_Caixa_CC_Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.cmdConfirma)
        Me.Controls.Add(Me.tvGrupo)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Caixa_CC_Find"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_Caixa_CC_Find"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents tvGrupo As System.Windows.Forms.TreeView
    Friend WithEvents cmdConfirma As PN_BotaoFlat
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
End Class
