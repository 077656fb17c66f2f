<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuMeuDia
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuMeuDia))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.webTempo = New System.Windows.Forms.WebBrowser()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdVendas = New System.Windows.Forms.Button()
        Me.cmdAniversario = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.cmdMeuDia = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(86, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 37)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Meu dia ..."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Panel2.Controls.Add(Me.webTempo)
        Me.Panel2.Enabled = False
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(529, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(64, 70)
        Me.Panel2.TabIndex = 21
        Me.Panel2.Visible = False
        '
        'webTempo
        '
        Me.webTempo.Location = New System.Drawing.Point(3, 8)
        Me.webTempo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webTempo.Name = "webTempo"
        Me.webTempo.ScrollBarsEnabled = False
        Me.webTempo.Size = New System.Drawing.Size(185, 230)
        Me.webTempo.TabIndex = 22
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
        Me.cmdSair.Location = New System.Drawing.Point(900, 60)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_D_Preta
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_D_B
        Me.cmdSair.Size = New System.Drawing.Size(45, 44)
        Me.cmdSair.TabIndex = 180
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdVendas
        '
        Me.cmdVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdVendas.FlatAppearance.BorderSize = 0
        Me.cmdVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdVendas.ForeColor = System.Drawing.Color.White
        Me.cmdVendas.Image = My.Resources.Resources.Faturamento
        Me.cmdVendas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdVendas.Location = New System.Drawing.Point(90, 246)
        Me.cmdVendas.Name = "cmdVendas"
        Me.cmdVendas.Size = New System.Drawing.Size(326, 120)
        Me.cmdVendas.TabIndex = 20
        Me.cmdVendas.Text = "Faturamento de hoje."
        Me.cmdVendas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdVendas.UseVisualStyleBackColor = False
        '
        'cmdAniversario
        '
        Me.cmdAniversario.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.cmdAniversario.FlatAppearance.BorderSize = 0
        Me.cmdAniversario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.cmdAniversario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAniversario.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdAniversario.ForeColor = System.Drawing.Color.White
        Me.cmdAniversario.Image = My.Resources.Resources.bolo_p
        Me.cmdAniversario.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdAniversario.Location = New System.Drawing.Point(90, 120)
        Me.cmdAniversario.Name = "cmdAniversario"
        Me.cmdAniversario.Size = New System.Drawing.Size(160, 120)
        Me.cmdAniversario.TabIndex = 19
        Me.cmdAniversario.Text = "Nenhum " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aniversariante hoje"
        Me.cmdAniversario.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdAniversario.UseVisualStyleBackColor = False
        '
        'cmdReceber
        '
        Me.cmdReceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdReceber.FlatAppearance.BorderSize = 0
        Me.cmdReceber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceber.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdReceber.ForeColor = System.Drawing.Color.White
        Me.cmdReceber.Image = My.Resources.Resources.cartaocredito
        Me.cmdReceber.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdReceber.Location = New System.Drawing.Point(90, 372)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(160, 120)
        Me.cmdReceber.TabIndex = 18
        Me.cmdReceber.Text = "Receber hoje  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R$ -"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        '
        'cmdPagar
        '
        Me.cmdPagar.BackColor = System.Drawing.Color.Maroon
        Me.cmdPagar.FlatAppearance.BorderSize = 0
        Me.cmdPagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Firebrick
        Me.cmdPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdPagar.ForeColor = System.Drawing.Color.White
        Me.cmdPagar.Image = My.Resources.Resources.Feliz_b
        Me.cmdPagar.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPagar.Location = New System.Drawing.Point(256, 372)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(160, 120)
        Me.cmdPagar.TabIndex = 17
        Me.cmdPagar.Text = "Pagar hoje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R$ -"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.UseVisualStyleBackColor = False
        '
        'cmdMeuDia
        '
        Me.cmdMeuDia.BackColor = System.Drawing.Color.DimGray
        Me.cmdMeuDia.FlatAppearance.BorderSize = 0
        Me.cmdMeuDia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdMeuDia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMeuDia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeuDia.ForeColor = System.Drawing.Color.White
        Me.cmdMeuDia.Image = My.Resources.Resources.Dica
        Me.cmdMeuDia.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdMeuDia.Location = New System.Drawing.Point(256, 120)
        Me.cmdMeuDia.Name = "cmdMeuDia"
        Me.cmdMeuDia.Size = New System.Drawing.Size(160, 120)
        Me.cmdMeuDia.TabIndex = 16
        Me.cmdMeuDia.Text = "Nenhum aviso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para hoje"
        Me.cmdMeuDia.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdMeuDia.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 179
        Me.PictureBox1.TabStop = False
        '
        'f_MenuMeuDia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(972, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmdVendas)
        Me.Controls.Add(Me.cmdAniversario)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdPagar)
        Me.Controls.Add(Me.cmdMeuDia)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_MenuMeuDia"
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
    Friend WithEvents cmdMeuDia As System.Windows.Forms.Button
    Friend WithEvents cmdAniversario As System.Windows.Forms.Button
    Friend WithEvents cmdVendas As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents webTempo As System.Windows.Forms.WebBrowser
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSair As PN_BotaoFlat
End Class
