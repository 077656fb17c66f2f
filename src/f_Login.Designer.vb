<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Login
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulários para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' No finalizador (disposing = False) nada de janela: a base mexeria na tela dona fora da sua thread
        If Not disposing Then Return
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
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.cmdEntrar = New ZenteVio.PN_BotaoFlat()
        Me.LblOK = New System.Windows.Forms.Label()
        Me.LblUsuarioNome = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(360, 59)
        Me.barTitulo.TabIndex = 10
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(12, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(80, 37)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Login"
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(310, 8)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 5
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Usuário"
        '
        'txtUsuario
        '
        Me.txtUsuario.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtUsuario.Location = New System.Drawing.Point(38, 98)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(280, 27)
        Me.txtUsuario.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(35, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Senha"
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtSenha.Location = New System.Drawing.Point(38, 156)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(280, 27)
        Me.txtSenha.TabIndex = 2
        '
        'cmdEntrar
        '
        Me.cmdEntrar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatAppearance.BorderSize = 0
        Me.cmdEntrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEntrar.Image = My.Resources.Resources.Check_B
        Me.cmdEntrar.Location = New System.Drawing.Point(158, 200)
        Me.cmdEntrar.Name = "cmdEntrar"
        Me.cmdEntrar.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdEntrar.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdEntrar.Size = New System.Drawing.Size(45, 45)
        Me.cmdEntrar.TabIndex = 3
        Me.cmdEntrar.UseVisualStyleBackColor = False
        '
        'LblOK
        '
        Me.LblOK.AutoSize = True
        Me.LblOK.Location = New System.Drawing.Point(12, 250)
        Me.LblOK.Name = "LblOK"
        Me.LblOK.Size = New System.Drawing.Size(0, 13)
        Me.LblOK.TabIndex = 13
        Me.LblOK.Visible = False
        '
        'LblUsuarioNome
        '
        Me.LblUsuarioNome.AutoSize = True
        Me.LblUsuarioNome.Location = New System.Drawing.Point(60, 250)
        Me.LblUsuarioNome.Name = "LblUsuarioNome"
        Me.LblUsuarioNome.Size = New System.Drawing.Size(0, 13)
        Me.LblUsuarioNome.TabIndex = 14
        Me.LblUsuarioNome.Visible = False
        '
        'f_Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 270)
        Me.Controls.Add(Me.LblUsuarioNome)
        Me.Controls.Add(Me.LblOK)
        Me.Controls.Add(Me.cmdEntrar)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Login"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents cmdEntrar As PN_BotaoFlat
    Friend WithEvents LblOK As System.Windows.Forms.Label
    Friend WithEvents LblUsuarioNome As System.Windows.Forms.Label
End Class
