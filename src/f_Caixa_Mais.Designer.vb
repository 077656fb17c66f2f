<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Caixa_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Caixa_Mais))
        Me.cmdPlanoContas = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFluxoCaixa = New System.Windows.Forms.Button()
        Me.cmdDemonstrativo = New System.Windows.Forms.Button()
        Me.cmdAddCaixa = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPlanoContas
        '
        Me.cmdPlanoContas.BackColor = System.Drawing.Color.Gray
        Me.cmdPlanoContas.FlatAppearance.BorderSize = 0
        Me.cmdPlanoContas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdPlanoContas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlanoContas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlanoContas.ForeColor = System.Drawing.Color.White
        Me.cmdPlanoContas.Image = My.Resources.Resources.Grupo_B
        Me.cmdPlanoContas.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPlanoContas.Location = New System.Drawing.Point(214, 192)
        Me.cmdPlanoContas.Name = "cmdPlanoContas"
        Me.cmdPlanoContas.Size = New System.Drawing.Size(200, 80)
        Me.cmdPlanoContas.TabIndex = 6
        Me.cmdPlanoContas.Text = "Plano de Contas"
        Me.cmdPlanoContas.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPlanoContas.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(420, 22)
        Me.barRodape.TabIndex = 74
        Me.barRodape.Text = "StatusStrip1"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(420, 60)
        Me.barTitulo.TabIndex = 73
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
        Me.cmdSair.TabIndex = 178
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Caixa, telas relacionadas"
        '
        'cmdFluxoCaixa
        '
        Me.cmdFluxoCaixa.BackColor = System.Drawing.Color.Gray
        Me.cmdFluxoCaixa.FlatAppearance.BorderSize = 0
        Me.cmdFluxoCaixa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdFluxoCaixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFluxoCaixa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFluxoCaixa.ForeColor = System.Drawing.Color.White
        Me.cmdFluxoCaixa.Image = My.Resources.Resources.atualizar_b
        Me.cmdFluxoCaixa.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdFluxoCaixa.Location = New System.Drawing.Point(214, 66)
        Me.cmdFluxoCaixa.Name = "cmdFluxoCaixa"
        Me.cmdFluxoCaixa.Size = New System.Drawing.Size(200, 120)
        Me.cmdFluxoCaixa.TabIndex = 75
        Me.cmdFluxoCaixa.Text = "Fluxo de Caixa"
        Me.cmdFluxoCaixa.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdFluxoCaixa.UseVisualStyleBackColor = False
        '
        'cmdDemonstrativo
        '
        Me.cmdDemonstrativo.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdDemonstrativo.FlatAppearance.BorderSize = 0
        Me.cmdDemonstrativo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdDemonstrativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDemonstrativo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDemonstrativo.ForeColor = System.Drawing.Color.White
        Me.cmdDemonstrativo.Image = My.Resources.Resources.Folder_B
        Me.cmdDemonstrativo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdDemonstrativo.Location = New System.Drawing.Point(8, 152)
        Me.cmdDemonstrativo.Name = "cmdDemonstrativo"
        Me.cmdDemonstrativo.Size = New System.Drawing.Size(200, 120)
        Me.cmdDemonstrativo.TabIndex = 77
        Me.cmdDemonstrativo.Text = "Arquivo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Demonstrativo de Caixa"
        Me.cmdDemonstrativo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdDemonstrativo.UseVisualStyleBackColor = False
        '
        'cmdAddCaixa
        '
        Me.cmdAddCaixa.BackColor = System.Drawing.Color.Gray
        Me.cmdAddCaixa.FlatAppearance.BorderSize = 0
        Me.cmdAddCaixa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdAddCaixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddCaixa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddCaixa.ForeColor = System.Drawing.Color.White
        Me.cmdAddCaixa.Image = My.Resources.Resources.Add
        Me.cmdAddCaixa.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdAddCaixa.Location = New System.Drawing.Point(8, 66)
        Me.cmdAddCaixa.Name = "cmdAddCaixa"
        Me.cmdAddCaixa.Size = New System.Drawing.Size(200, 80)
        Me.cmdAddCaixa.TabIndex = 78
        Me.cmdAddCaixa.Text = "Caixas"
        Me.cmdAddCaixa.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdAddCaixa.UseVisualStyleBackColor = False
        '
        'f_Caixa_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdAddCaixa)
        Me.Controls.Add(Me.cmdDemonstrativo)
        Me.Controls.Add(Me.cmdFluxoCaixa)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.cmdPlanoContas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Caixa_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPlanoContas As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFluxoCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdDemonstrativo As System.Windows.Forms.Button
    Friend WithEvents cmdAddCaixa As System.Windows.Forms.Button
End Class
