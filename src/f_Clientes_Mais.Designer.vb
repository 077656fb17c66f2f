<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Clientes_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Clientes_Mais))
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.cmdVendas = New System.Windows.Forms.Button()
        Me.cmdReceber2 = New System.Windows.Forms.Button()
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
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
        Me.cmdFind.Location = New System.Drawing.Point(8, 66)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(200, 80)
        Me.cmdFind.TabIndex = 6
        Me.cmdFind.Text = "Pesquisar um" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cliente pelo nome"
        Me.cmdFind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdVendas
        '
        Me.cmdVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdVendas.FlatAppearance.BorderSize = 0
        Me.cmdVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVendas.ForeColor = System.Drawing.Color.White
        Me.cmdVendas.Image = My.Resources.Resources.Faturamento
        Me.cmdVendas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdVendas.Location = New System.Drawing.Point(8, 192)
        Me.cmdVendas.Name = "cmdVendas"
        Me.cmdVendas.Size = New System.Drawing.Size(200, 120)
        Me.cmdVendas.TabIndex = 23
        Me.cmdVendas.Text = "Histórico de compras" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "deste cliente"
        Me.cmdVendas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdVendas.UseVisualStyleBackColor = False
        '
        'cmdReceber2
        '
        Me.cmdReceber2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdReceber2.FlatAppearance.BorderSize = 0
        Me.cmdReceber2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdReceber2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceber2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReceber2.ForeColor = System.Drawing.Color.White
        Me.cmdReceber2.Image = My.Resources.Resources.cartaocredito
        Me.cmdReceber2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdReceber2.Location = New System.Drawing.Point(8, 318)
        Me.cmdReceber2.Name = "cmdReceber2"
        Me.cmdReceber2.Size = New System.Drawing.Size(200, 80)
        Me.cmdReceber2.TabIndex = 22
        Me.cmdReceber2.Text = "Este cliente possui" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "04 contas em aberto"
        Me.cmdReceber2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber2.UseVisualStyleBackColor = False
        Me.cmdReceber2.Visible = False
        '
        'cmdPagar
        '
        Me.cmdPagar.BackColor = System.Drawing.Color.Maroon
        Me.cmdPagar.FlatAppearance.BorderSize = 0
        Me.cmdPagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Firebrick
        Me.cmdPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdPagar.ForeColor = System.Drawing.Color.White
        Me.cmdPagar.Image = My.Resources.Resources.Triste
        Me.cmdPagar.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPagar.Location = New System.Drawing.Point(214, 66)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(200, 120)
        Me.cmdPagar.TabIndex = 21
        Me.cmdPagar.Text = "Devemos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para este cliente"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.TopLeft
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Clientes, telas relacionadas"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.cartaocredito
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button1.Location = New System.Drawing.Point(8, 404)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 40)
        Me.Button1.TabIndex = 75
        Me.Button1.Text = "Este cliente possui" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "04 contas em aberto"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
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
        Me.cmdReceber.Location = New System.Drawing.Point(214, 192)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(200, 120)
        Me.cmdReceber.TabIndex = 77
        Me.cmdReceber.Text = "Contas a receber " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "deste cliente"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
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
        'f_Clientes_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.cmdVendas)
        Me.Controls.Add(Me.cmdReceber2)
        Me.Controls.Add(Me.cmdPagar)
        Me.Controls.Add(Me.cmdFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Clientes_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents cmdVendas As System.Windows.Forms.Button
    Friend WithEvents cmdReceber2 As System.Windows.Forms.Button
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat

End Class
