<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_ContasP_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_ContasP_Mais))
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdBaixar = New System.Windows.Forms.Button()
        Me.cmdHistorico = New System.Windows.Forms.Button()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPagar
        '
        Me.cmdPagar.BackColor = System.Drawing.Color.Gray
        Me.cmdPagar.FlatAppearance.BorderSize = 0
        Me.cmdPagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPagar.ForeColor = System.Drawing.Color.White
        Me.cmdPagar.Image = My.Resources.Resources.Add
        Me.cmdPagar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.Location = New System.Drawing.Point(8, 66)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(200, 80)
        Me.cmdPagar.TabIndex = 6
        Me.cmdPagar.Text = "Incluir uma nova conta"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPagar.UseVisualStyleBackColor = False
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
        Me.Label1.Size = New System.Drawing.Size(329, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Contas a Pagar, telas relacionadas"
        '
        'cmdBaixar
        '
        Me.cmdBaixar.BackColor = System.Drawing.Color.Gray
        Me.cmdBaixar.FlatAppearance.BorderSize = 0
        Me.cmdBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBaixar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBaixar.ForeColor = System.Drawing.Color.White
        Me.cmdBaixar.Image = My.Resources.Resources.Pagar_B
        Me.cmdBaixar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdBaixar.Location = New System.Drawing.Point(214, 66)
        Me.cmdBaixar.Name = "cmdBaixar"
        Me.cmdBaixar.Size = New System.Drawing.Size(200, 80)
        Me.cmdBaixar.TabIndex = 75
        Me.cmdBaixar.Text = "Baixar, liquidar uma conta"
        Me.cmdBaixar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdBaixar.UseVisualStyleBackColor = False
        '
        'cmdHistorico
        '
        Me.cmdHistorico.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdHistorico.FlatAppearance.BorderSize = 0
        Me.cmdHistorico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHistorico.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHistorico.ForeColor = System.Drawing.Color.White
        Me.cmdHistorico.Image = My.Resources.Resources.Folder_B
        Me.cmdHistorico.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdHistorico.Location = New System.Drawing.Point(8, 152)
        Me.cmdHistorico.Name = "cmdHistorico"
        Me.cmdHistorico.Size = New System.Drawing.Size(200, 120)
        Me.cmdHistorico.TabIndex = 77
        Me.cmdHistorico.Text = "Arquivo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Histórico de contas pagas"
        Me.cmdHistorico.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdHistorico.UseVisualStyleBackColor = False
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Gray
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFind.ForeColor = System.Drawing.Color.White
        Me.cmdFind.Image = My.Resources.Resources.procura
        Me.cmdFind.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdFind.Location = New System.Drawing.Point(214, 152)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(200, 120)
        Me.cmdFind.TabIndex = 76
        Me.cmdFind.Text = "Pesquisa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de contas em geral"
        Me.cmdFind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'f_ContasP_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdHistorico)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cmdBaixar)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.cmdPagar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_ContasP_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdBaixar As System.Windows.Forms.Button
    Friend WithEvents cmdHistorico As System.Windows.Forms.Button
    Friend WithEvents cmdFind As System.Windows.Forms.Button
End Class
