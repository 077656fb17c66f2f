<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_CadastroSimples_Cad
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_CadastroSimples_Cad))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdExcluir = New PN_BotaoFlat()
        Me.cmdCancelar = New PN_BotaoFlat()
        Me.cmdGravar = New PN_BotaoFlat()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New PN_BotaoFlat()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdFind = New PN_BotaoFlat()
        Me.cmdNew = New PN_BotaoFlat()
        Me.LblTabela = New System.Windows.Forms.Label()
        Me.barRodape.SuspendLayout()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(771, 70)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 25)
        Me.CheckBox1.TabIndex = 114
        Me.CheckBox1.Text = "Caixa ativo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.cmdExcluir)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 455)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = CType(resources.GetObject("cmdExcluir.Image"), System.Drawing.Image)
        Me.cmdExcluir.Location = New System.Drawing.Point(150, 6)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(29, 39)
        Me.cmdExcluir.TabIndex = 12
        Me.cmdExcluir.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(86, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(39, 34)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = CType(resources.GetObject("cmdGravar.Image"), System.Drawing.Image)
        Me.cmdGravar.Location = New System.Drawing.Point(37, 8)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(36, 36)
        Me.cmdGravar.TabIndex = 10
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(38, 190)
        Me.txtNome.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(491, 27)
        Me.txtNome.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(35, 172)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Descrição"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(38, 126)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(97, 27)
        Me.txtCodigo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(35, 109)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Código"
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 3)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(487, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Cadastro de Grupos - Linhas"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(834, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.Grupo_B
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Margin = New System.Windows.Forms.Padding(2)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblID.Location = New System.Drawing.Point(639, 75)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(70, 20)
        Me.lblID.TabIndex = 188
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.Location = New System.Drawing.Point(199, 113)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 163
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.BorderSize = 0
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(155, 113)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdNew.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdNew.Size = New System.Drawing.Size(38, 39)
        Me.cmdNew.TabIndex = 159
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'LblTabela
        '
        Me.LblTabela.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.LblTabela.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTabela.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTabela.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblTabela.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LblTabela.Location = New System.Drawing.Point(470, 75)
        Me.LblTabela.Name = "LblTabela"
        Me.LblTabela.Size = New System.Drawing.Size(119, 20)
        Me.LblTabela.TabIndex = 189
        Me.LblTabela.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblTabela.Visible = False
        '
        'f_CadastroSimples_Cad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(886, 507)
        Me.Controls.Add(Me.LblTabela)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_CadastroSimples_Cad"
        Me.ShowInTaskbar = False
        Me.Text = "Grupo Fiscal"
        Me.barRodape.ResumeLayout(False)
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents LblTabela As System.Windows.Forms.Label
End Class
