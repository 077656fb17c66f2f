<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuHome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuHome))
        Me.web1 = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdVeltaTia = New System.Windows.Forms.Button()
        Me.cmdConsultas = New System.Windows.Forms.Button()
        Me.cmdCadastros = New System.Windows.Forms.Button()
        Me.cmdMeuDia = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdAlertaMD = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'web1
        '
        Me.web1.AllowNavigation = False
        Me.web1.AllowWebBrowserDrop = False
        Me.web1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.web1.IsWebBrowserContextMenuEnabled = False
        Me.web1.Location = New System.Drawing.Point(-137, 12)
        Me.web1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web1.Name = "web1"
        Me.web1.ScrollBarsEnabled = False
        Me.web1.Size = New System.Drawing.Size(264, 87)
        Me.web1.TabIndex = 10
        Me.web1.Url = New System.Uri("", System.UriKind.Relative)
        Me.web1.WebBrowserShortcutsEnabled = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.web1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(485, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(143, 96)
        Me.Panel1.TabIndex = 12
        Me.Panel1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(13, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Cotações"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.Panel2.AutoScrollMinSize = New System.Drawing.Size(0, 500)
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(319, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(54, 46)
        Me.Panel2.TabIndex = 13
        Me.Panel2.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(37, 160)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(152, 67)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(37, 76)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(152, 67)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(37, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 67)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdVeltaTia
        '
        Me.cmdVeltaTia.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.cmdVeltaTia.FlatAppearance.BorderSize = 0
        Me.cmdVeltaTia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.cmdVeltaTia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVeltaTia.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdVeltaTia.ForeColor = System.Drawing.Color.White
        Me.cmdVeltaTia.Image = My.Resources.Resources.VeltaTia_Icon
        Me.cmdVeltaTia.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdVeltaTia.Location = New System.Drawing.Point(90, 372)
        Me.cmdVeltaTia.Name = "cmdVeltaTia"
        Me.cmdVeltaTia.Size = New System.Drawing.Size(160, 120)
        Me.cmdVeltaTia.TabIndex = 22
        Me.cmdVeltaTia.Text = "Relacionamento VeltaTia"
        Me.cmdVeltaTia.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdVeltaTia.UseVisualStyleBackColor = False
        '
        'cmdConsultas
        '
        Me.cmdConsultas.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdConsultas.FlatAppearance.BorderSize = 0
        Me.cmdConsultas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdConsultas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultas.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdConsultas.ForeColor = System.Drawing.Color.White
        Me.cmdConsultas.Image = My.Resources.Resources.Grafico
        Me.cmdConsultas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdConsultas.Location = New System.Drawing.Point(256, 246)
        Me.cmdConsultas.Name = "cmdConsultas"
        Me.cmdConsultas.Size = New System.Drawing.Size(160, 120)
        Me.cmdConsultas.TabIndex = 21
        Me.cmdConsultas.Text = "Consultas e relatórios"
        Me.cmdConsultas.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConsultas.UseVisualStyleBackColor = False
        '
        'cmdCadastros
        '
        Me.cmdCadastros.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdCadastros.FlatAppearance.BorderSize = 0
        Me.cmdCadastros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdCadastros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCadastros.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCadastros.ForeColor = System.Drawing.Color.White
        Me.cmdCadastros.Image = My.Resources.Resources.Editar
        Me.cmdCadastros.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdCadastros.Location = New System.Drawing.Point(90, 246)
        Me.cmdCadastros.Name = "cmdCadastros"
        Me.cmdCadastros.Size = New System.Drawing.Size(160, 120)
        Me.cmdCadastros.TabIndex = 8
        Me.cmdCadastros.Text = "Inclusões, cadastros e lançamentos"
        Me.cmdCadastros.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdCadastros.UseVisualStyleBackColor = False
        '
        'cmdMeuDia
        '
        Me.cmdMeuDia.BackColor = System.Drawing.Color.DimGray
        Me.cmdMeuDia.FlatAppearance.BorderSize = 0
        Me.cmdMeuDia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdMeuDia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMeuDia.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeuDia.ForeColor = System.Drawing.Color.White
        Me.cmdMeuDia.Image = My.Resources.Resources.Calendario
        Me.cmdMeuDia.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdMeuDia.Location = New System.Drawing.Point(90, 120)
        Me.cmdMeuDia.Name = "cmdMeuDia"
        Me.cmdMeuDia.Size = New System.Drawing.Size(160, 120)
        Me.cmdMeuDia.TabIndex = 7
        Me.cmdMeuDia.Text = "Meu dia..."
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
        Me.PictureBox1.TabIndex = 180
        Me.PictureBox1.TabStop = False
        '
        'cmdAlertaMD
        '
        Me.cmdAlertaMD.BackColor = System.Drawing.Color.DimGray
        Me.cmdAlertaMD.FlatAppearance.BorderSize = 0
        Me.cmdAlertaMD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAlertaMD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAlertaMD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlertaMD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlertaMD.ForeColor = System.Drawing.Color.Black
        Me.cmdAlertaMD.Image = CType(resources.GetObject("cmdAlertaMD.Image"), System.Drawing.Image)
        Me.cmdAlertaMD.Location = New System.Drawing.Point(514, 163)
        Me.cmdAlertaMD.Name = "cmdAlertaMD"
        Me.cmdAlertaMD.PN_ImageOff = My.Resources.Resources.Alerta
        Me.cmdAlertaMD.PN_ImageOn = My.Resources.Resources.Alerta
        Me.cmdAlertaMD.Size = New System.Drawing.Size(43, 31)
        Me.cmdAlertaMD.TabIndex = 181
        Me.cmdAlertaMD.Text = " 15"
        Me.cmdAlertaMD.UseVisualStyleBackColor = False
        Me.cmdAlertaMD.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(721, 25)
        Me.LblStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(175, 21)
        Me.LblStatus.TabIndex = 182
        Me.LblStatus.Text = "Atualizações do sistema"
        Me.LblStatus.Visible = False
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
        Me.cmdReceber.Location = New System.Drawing.Point(256, 373)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(160, 119)
        Me.cmdReceber.TabIndex = 184
        Me.cmdReceber.Text = "Receber hoje  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R$ -"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        Me.cmdReceber.Visible = False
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
        Me.cmdPagar.Location = New System.Drawing.Point(422, 372)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(160, 120)
        Me.cmdPagar.TabIndex = 183
        Me.cmdPagar.Text = "Pagar hoje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R$ -"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.UseVisualStyleBackColor = False
        Me.cmdPagar.Visible = False
        '
        'f_MenuHome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(959, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdPagar)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.cmdAlertaMD)
        Me.Controls.Add(Me.cmdMeuDia)
        Me.Controls.Add(Me.cmdVeltaTia)
        Me.Controls.Add(Me.cmdConsultas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCadastros)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_MenuHome"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCadastros As System.Windows.Forms.Button
    Friend WithEvents cmdMeuDia As System.Windows.Forms.Button
    Friend WithEvents web1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdConsultas As System.Windows.Forms.Button
    Friend WithEvents cmdVeltaTia As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAlertaMD As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
End Class
