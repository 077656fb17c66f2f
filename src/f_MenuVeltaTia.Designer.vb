<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuVeltaTia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuVeltaTia))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fraWeb = New System.Windows.Forms.Panel()
        Me.webTempo = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdTerminal = New System.Windows.Forms.Button()
        Me.cmdAtualizacao = New System.Windows.Forms.Button()
        Me.cmdSobre = New System.Windows.Forms.Button()
        Me.cmdMeuDia = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdEnviarBD = New System.Windows.Forms.Button()
        Me.linkSite = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdBoletos = New System.Windows.Forms.Button()
        Me.fraWeb.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(83, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 37)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Relacionamento VeltaTia"
        '
        'fraWeb
        '
        Me.fraWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.fraWeb.Controls.Add(Me.webTempo)
        Me.fraWeb.Enabled = False
        Me.fraWeb.ForeColor = System.Drawing.Color.White
        Me.fraWeb.Location = New System.Drawing.Point(589, 120)
        Me.fraWeb.Name = "fraWeb"
        Me.fraWeb.Size = New System.Drawing.Size(356, 246)
        Me.fraWeb.TabIndex = 184
        Me.fraWeb.Visible = False
        '
        'webTempo
        '
        Me.webTempo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webTempo.Location = New System.Drawing.Point(0, 0)
        Me.webTempo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webTempo.Name = "webTempo"
        Me.webTempo.ScrollBarsEnabled = False
        Me.webTempo.Size = New System.Drawing.Size(356, 246)
        Me.webTempo.TabIndex = 22
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'cmdTerminal
        '
        Me.cmdTerminal.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdTerminal.FlatAppearance.BorderSize = 0
        Me.cmdTerminal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTerminal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTerminal.ForeColor = System.Drawing.Color.White
        Me.cmdTerminal.Image = My.Resources.Resources.computador_b
        Me.cmdTerminal.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdTerminal.Location = New System.Drawing.Point(90, 372)
        Me.cmdTerminal.Name = "cmdTerminal"
        Me.cmdTerminal.Padding = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.cmdTerminal.Size = New System.Drawing.Size(160, 120)
        Me.cmdTerminal.TabIndex = 185
        Me.cmdTerminal.Text = "Meu Computador"
        Me.cmdTerminal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdTerminal.UseVisualStyleBackColor = False
        '
        'cmdAtualizacao
        '
        Me.cmdAtualizacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdAtualizacao.FlatAppearance.BorderSize = 0
        Me.cmdAtualizacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdAtualizacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizacao.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdAtualizacao.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizacao.Image = My.Resources.Resources.atualizar_b
        Me.cmdAtualizacao.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdAtualizacao.Location = New System.Drawing.Point(90, 120)
        Me.cmdAtualizacao.Name = "cmdAtualizacao"
        Me.cmdAtualizacao.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.cmdAtualizacao.Size = New System.Drawing.Size(160, 120)
        Me.cmdAtualizacao.TabIndex = 21
        Me.cmdAtualizacao.Text = "Atualizar o sistema"
        Me.cmdAtualizacao.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdAtualizacao.UseVisualStyleBackColor = False
        '
        'cmdSobre
        '
        Me.cmdSobre.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdSobre.FlatAppearance.BorderSize = 0
        Me.cmdSobre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdSobre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSobre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSobre.ForeColor = System.Drawing.Color.White
        Me.cmdSobre.Image = My.Resources.Resources.VeltaTia_Icon
        Me.cmdSobre.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdSobre.Location = New System.Drawing.Point(256, 372)
        Me.cmdSobre.Name = "cmdSobre"
        Me.cmdSobre.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.cmdSobre.Size = New System.Drawing.Size(160, 120)
        Me.cmdSobre.TabIndex = 8
        Me.cmdSobre.Text = "Sobre o sistema"
        Me.cmdSobre.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdSobre.UseVisualStyleBackColor = False
        '
        'cmdMeuDia
        '
        Me.cmdMeuDia.BackColor = System.Drawing.Color.DimGray
        Me.cmdMeuDia.FlatAppearance.BorderSize = 0
        Me.cmdMeuDia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdMeuDia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMeuDia.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeuDia.ForeColor = System.Drawing.Color.White
        Me.cmdMeuDia.Image = My.Resources.Resources.inf
        Me.cmdMeuDia.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdMeuDia.Location = New System.Drawing.Point(422, 372)
        Me.cmdMeuDia.Name = "cmdMeuDia"
        Me.cmdMeuDia.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.cmdMeuDia.Size = New System.Drawing.Size(160, 120)
        Me.cmdMeuDia.TabIndex = 7
        Me.cmdMeuDia.Text = "Suporte"
        Me.cmdMeuDia.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdMeuDia.UseVisualStyleBackColor = False
        Me.cmdMeuDia.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 180
        Me.PictureBox1.TabStop = False
        '
        'cmdEnviarBD
        '
        Me.cmdEnviarBD.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdEnviarBD.FlatAppearance.BorderSize = 0
        Me.cmdEnviarBD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdEnviarBD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviarBD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnviarBD.ForeColor = System.Drawing.Color.White
        Me.cmdEnviarBD.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdEnviarBD.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdEnviarBD.Location = New System.Drawing.Point(90, 245)
        Me.cmdEnviarBD.Name = "cmdEnviarBD"
        Me.cmdEnviarBD.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.cmdEnviarBD.Size = New System.Drawing.Size(160, 120)
        Me.cmdEnviarBD.TabIndex = 186
        Me.cmdEnviarBD.Text = "Enviar dados"
        Me.cmdEnviarBD.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdEnviarBD.UseVisualStyleBackColor = False
        '
        'linkSite
        '
        Me.linkSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkSite.AutoSize = True
        Me.linkSite.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkSite.LinkColor = System.Drawing.Color.MediumBlue
        Me.linkSite.Location = New System.Drawing.Point(725, 463)
        Me.linkSite.Name = "linkSite"
        Me.linkSite.Size = New System.Drawing.Size(246, 25)
        Me.linkSite.TabIndex = 187
        Me.linkSite.TabStop = True
        Me.linkSite.Text = "www.sistemas.example"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.Seta_Cima_B
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button1.Location = New System.Drawing.Point(550, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.Button1.Size = New System.Drawing.Size(160, 28)
        Me.Button1.TabIndex = 188
        Me.Button1.Text = "Parcial"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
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
        Me.cmdSair.Location = New System.Drawing.Point(926, 60)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_D_Preta
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_D_B
        Me.cmdSair.Size = New System.Drawing.Size(45, 44)
        Me.cmdSair.TabIndex = 181
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdBoletos
        '
        Me.cmdBoletos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdBoletos.FlatAppearance.BorderSize = 0
        Me.cmdBoletos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdBoletos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBoletos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBoletos.ForeColor = System.Drawing.Color.White
        Me.cmdBoletos.Image = My.Resources.Resources.arquivo_pdf
        Me.cmdBoletos.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdBoletos.Location = New System.Drawing.Point(256, 245)
        Me.cmdBoletos.Name = "cmdBoletos"
        Me.cmdBoletos.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.cmdBoletos.Size = New System.Drawing.Size(160, 120)
        Me.cmdBoletos.TabIndex = 189
        Me.cmdBoletos.Text = "Boletos Veltatia"
        Me.cmdBoletos.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdBoletos.UseVisualStyleBackColor = False
        '
        'f_MenuVeltaTia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(998, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdBoletos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.linkSite)
        Me.Controls.Add(Me.cmdEnviarBD)
        Me.Controls.Add(Me.cmdTerminal)
        Me.Controls.Add(Me.fraWeb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdAtualizacao)
        Me.Controls.Add(Me.cmdSobre)
        Me.Controls.Add(Me.cmdMeuDia)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_MenuVeltaTia"
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraWeb.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSobre As System.Windows.Forms.Button
    Friend WithEvents cmdMeuDia As System.Windows.Forms.Button
    Friend WithEvents cmdAtualizacao As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fraWeb As System.Windows.Forms.Panel
    Friend WithEvents webTempo As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdTerminal As System.Windows.Forms.Button
    Friend WithEvents cmdEnviarBD As System.Windows.Forms.Button
    Friend WithEvents linkSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdBoletos As System.Windows.Forms.Button
End Class
