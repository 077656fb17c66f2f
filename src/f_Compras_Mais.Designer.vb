<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Compras_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Compras_Mais))
        Me.cmdConsCompras = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdCaixa = New System.Windows.Forms.Button()
        Me.cmdEditar = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdConsCompras
        '
        Me.cmdConsCompras.BackColor = System.Drawing.Color.Gray
        Me.cmdConsCompras.FlatAppearance.BorderSize = 0
        Me.cmdConsCompras.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdConsCompras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsCompras.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsCompras.ForeColor = System.Drawing.Color.White
        Me.cmdConsCompras.Image = My.Resources.Resources.procura
        Me.cmdConsCompras.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdConsCompras.Location = New System.Drawing.Point(8, 66)
        Me.cmdConsCompras.Name = "cmdConsCompras"
        Me.cmdConsCompras.Size = New System.Drawing.Size(200, 80)
        Me.cmdConsCompras.TabIndex = 6
        Me.cmdConsCompras.Text = "Consulta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Compras"
        Me.cmdConsCompras.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConsCompras.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = My.Resources.Resources.Faturamento
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button4.Location = New System.Drawing.Point(214, 318)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(200, 120)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "Histórico de compras" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "deste cliente"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'cmdReceber
        '
        Me.cmdReceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdReceber.FlatAppearance.BorderSize = 0
        Me.cmdReceber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReceber.ForeColor = System.Drawing.Color.White
        Me.cmdReceber.Image = My.Resources.Resources.cartaocredito
        Me.cmdReceber.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdReceber.Location = New System.Drawing.Point(8, 318)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(200, 80)
        Me.cmdReceber.TabIndex = 22
        Me.cmdReceber.Text = "Este cliente possui" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "04 contas em aberto"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        Me.cmdReceber.Visible = False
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
        Me.cmdSair.Location = New System.Drawing.Point(363, 6)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdSair.Size = New System.Drawing.Size(45, 45)
        Me.cmdSair.TabIndex = 173
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(271, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Compras, telas relacionadas"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.cartaocredito
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button2.Location = New System.Drawing.Point(214, 404)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 40)
        Me.Button2.TabIndex = 76
        Me.Button2.Text = "Este cliente possui" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "04 contas em aberto"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'cmdCaixa
        '
        Me.cmdCaixa.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdCaixa.FlatAppearance.BorderSize = 0
        Me.cmdCaixa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cmdCaixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixa.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCaixa.ForeColor = System.Drawing.Color.White
        Me.cmdCaixa.Image = My.Resources.Resources.Caixa
        Me.cmdCaixa.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCaixa.Location = New System.Drawing.Point(214, 192)
        Me.cmdCaixa.Name = "cmdCaixa"
        Me.cmdCaixa.Size = New System.Drawing.Size(200, 120)
        Me.cmdCaixa.TabIndex = 79
        Me.cmdCaixa.Text = "Meu caixa"
        Me.cmdCaixa.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCaixa.UseVisualStyleBackColor = False
        Me.cmdCaixa.Visible = False
        '
        'cmdEditar
        '
        Me.cmdEditar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdEditar.FlatAppearance.BorderSize = 0
        Me.cmdEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEditar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditar.ForeColor = System.Drawing.Color.White
        Me.cmdEditar.Image = My.Resources.Resources.Editar
        Me.cmdEditar.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdEditar.Location = New System.Drawing.Point(214, 66)
        Me.cmdEditar.Name = "cmdEditar"
        Me.cmdEditar.Size = New System.Drawing.Size(200, 80)
        Me.cmdEditar.TabIndex = 80
        Me.cmdEditar.Text = "Consulta / Edição de produtos"
        Me.cmdEditar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEditar.UseVisualStyleBackColor = False
        '
        'f_Compras_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdEditar)
        Me.Controls.Add(Me.cmdCaixa)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdConsCompras)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Compras_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdConsCompras As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdEditar As System.Windows.Forms.Button
End Class
