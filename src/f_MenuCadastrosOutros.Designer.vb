<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuCadastrosOutros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuCadastrosOutros))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdUsuarios = New System.Windows.Forms.Button()
        Me.cmdEmpresa = New System.Windows.Forms.Button()
        Me.cmdInventarios = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdSpeds = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'cmdUsuarios
        '
        Me.cmdUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdUsuarios.FlatAppearance.BorderSize = 0
        Me.cmdUsuarios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.cmdUsuarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUsuarios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUsuarios.ForeColor = System.Drawing.Color.White
        Me.cmdUsuarios.Image = My.Resources.Resources.Clientes
        Me.cmdUsuarios.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdUsuarios.Location = New System.Drawing.Point(90, 120)
        Me.cmdUsuarios.Name = "cmdUsuarios"
        Me.cmdUsuarios.Size = New System.Drawing.Size(160, 120)
        Me.cmdUsuarios.TabIndex = 24
        Me.cmdUsuarios.Text = "Cadastrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "um usuário"
        Me.cmdUsuarios.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdUsuarios.UseVisualStyleBackColor = False
        '
        'cmdEmpresa
        '
        Me.cmdEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdEmpresa.FlatAppearance.BorderSize = 0
        Me.cmdEmpresa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmdEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEmpresa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmpresa.ForeColor = System.Drawing.Color.White
        Me.cmdEmpresa.Image = My.Resources.Resources.Home_B
        Me.cmdEmpresa.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdEmpresa.Location = New System.Drawing.Point(90, 246)
        Me.cmdEmpresa.Name = "cmdEmpresa"
        Me.cmdEmpresa.Size = New System.Drawing.Size(160, 120)
        Me.cmdEmpresa.TabIndex = 21
        Me.cmdEmpresa.Text = "Cadastrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a Empresa"
        Me.cmdEmpresa.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEmpresa.UseVisualStyleBackColor = False
        '
        'cmdInventarios
        '
        Me.cmdInventarios.BackColor = System.Drawing.Color.DimGray
        Me.cmdInventarios.FlatAppearance.BorderSize = 0
        Me.cmdInventarios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdInventarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInventarios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInventarios.ForeColor = System.Drawing.Color.White
        Me.cmdInventarios.Image = My.Resources.Resources.produto
        Me.cmdInventarios.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdInventarios.Location = New System.Drawing.Point(90, 372)
        Me.cmdInventarios.Name = "cmdInventarios"
        Me.cmdInventarios.Size = New System.Drawing.Size(160, 120)
        Me.cmdInventarios.TabIndex = 16
        Me.cmdInventarios.Text = "Inventarios"
        Me.cmdInventarios.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdInventarios.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(900, 60)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_D_Preta
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_D_B
        Me.cmdSair.Size = New System.Drawing.Size(45, 44)
        Me.cmdSair.TabIndex = 175
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(83, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 37)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Outros Cadastros"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 176
        Me.PictureBox1.TabStop = False
        '
        'cmdSpeds
        '
        Me.cmdSpeds.BackColor = System.Drawing.Color.DimGray
        Me.cmdSpeds.FlatAppearance.BorderSize = 0
        Me.cmdSpeds.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdSpeds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSpeds.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeds.ForeColor = System.Drawing.Color.White
        Me.cmdSpeds.Image = My.Resources.Resources.Sped_b
        Me.cmdSpeds.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdSpeds.Location = New System.Drawing.Point(256, 372)
        Me.cmdSpeds.Name = "cmdSpeds"
        Me.cmdSpeds.Size = New System.Drawing.Size(160, 120)
        Me.cmdSpeds.TabIndex = 177
        Me.cmdSpeds.Text = "SPEDs"
        Me.cmdSpeds.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdSpeds.UseVisualStyleBackColor = False
        '
        'f_MenuCadastrosOutros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(972, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSpeds)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdUsuarios)
        Me.Controls.Add(Me.cmdEmpresa)
        Me.Controls.Add(Me.cmdInventarios)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_MenuCadastrosOutros"
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdInventarios As System.Windows.Forms.Button
    Friend WithEvents cmdEmpresa As System.Windows.Forms.Button
    Friend WithEvents cmdUsuarios As System.Windows.Forms.Button
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSpeds As System.Windows.Forms.Button
End Class
