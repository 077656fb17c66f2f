<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Produtos_Cons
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Produtos_Cons))
    Me.barRodape = New System.Windows.Forms.Panel()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.txtCodigo = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.lblTitulo = New System.Windows.Forms.Label()
    Me.barTitulo = New System.Windows.Forms.Panel()
    Me.cmdSair = New ZenteVio.PN_BotaoFlat()
    Me.imgIcon = New System.Windows.Forms.Button()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.lblUnidade = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.lblPrecoVenda = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.lblDescricao = New System.Windows.Forms.Label()
    Me.lblID = New System.Windows.Forms.Label()
    Me.barTitulo.SuspendLayout()
    Me.SuspendLayout()
    '
    'barRodape
    '
    Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
    Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.barRodape.Location = New System.Drawing.Point(0, 455)
    Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
    Me.barRodape.Name = "barRodape"
    Me.barRodape.Size = New System.Drawing.Size(886, 52)
    Me.barRodape.TabIndex = 101
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    Me.Timer1.Interval = 10
    '
    'txtCodigo
    '
    Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCodigo.Location = New System.Drawing.Point(38, 125)
    Me.txtCodigo.Margin = New System.Windows.Forms.Padding(2)
    Me.txtCodigo.Name = "txtCodigo"
    Me.txtCodigo.Size = New System.Drawing.Size(154, 27)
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
    Me.lblTitulo.Size = New System.Drawing.Size(453, 50)
    Me.lblTitulo.TabIndex = 3
    Me.lblTitulo.Text = "Produtos - Consulta Preço"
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
    Me.imgIcon.Image = My.Resources.Resources.produto
    Me.imgIcon.Location = New System.Drawing.Point(9, 5)
    Me.imgIcon.Margin = New System.Windows.Forms.Padding(2)
    Me.imgIcon.Name = "imgIcon"
    Me.imgIcon.Size = New System.Drawing.Size(54, 47)
    Me.imgIcon.TabIndex = 11
    Me.imgIcon.UseVisualStyleBackColor = False
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.White
    Me.Label3.Location = New System.Drawing.Point(35, 193)
    Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(58, 15)
    Me.Label3.TabIndex = 192
    Me.Label3.Text = "Descrição"
    '
    'lblUnidade
    '
    Me.lblUnidade.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
    Me.lblUnidade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lblUnidade.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUnidade.ForeColor = System.Drawing.Color.Black
    Me.lblUnidade.Location = New System.Drawing.Point(728, 208)
    Me.lblUnidade.Name = "lblUnidade"
    Me.lblUnidade.Size = New System.Drawing.Size(100, 65)
    Me.lblUnidade.TabIndex = 195
    Me.lblUnidade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(725, 193)
    Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(51, 15)
    Me.Label4.TabIndex = 194
    Me.Label4.Text = "Unidade"
    '
    'lblPrecoVenda
    '
    Me.lblPrecoVenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
    Me.lblPrecoVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lblPrecoVenda.Font = New System.Drawing.Font("Segoe UI Semibold", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPrecoVenda.ForeColor = System.Drawing.Color.Black
    Me.lblPrecoVenda.Location = New System.Drawing.Point(564, 342)
    Me.lblPrecoVenda.Name = "lblPrecoVenda"
    Me.lblPrecoVenda.Size = New System.Drawing.Size(264, 72)
    Me.lblPrecoVenda.TabIndex = 197
    Me.lblPrecoVenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.White
    Me.Label6.Location = New System.Drawing.Point(565, 327)
    Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(73, 15)
    Me.Label6.TabIndex = 196
    Me.Label6.Text = "Preço Venda"
    '
    'lblDescricao
    '
    Me.lblDescricao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
    Me.lblDescricao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.lblDescricao.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDescricao.ForeColor = System.Drawing.Color.Black
    Me.lblDescricao.Location = New System.Drawing.Point(38, 208)
    Me.lblDescricao.Name = "lblDescricao"
    Me.lblDescricao.Size = New System.Drawing.Size(682, 65)
    Me.lblDescricao.TabIndex = 198
    Me.lblDescricao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblID
    '
    Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblID.ForeColor = System.Drawing.Color.Black
    Me.lblID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
    Me.lblID.Location = New System.Drawing.Point(728, 89)
    Me.lblID.Name = "lblID"
    Me.lblID.Size = New System.Drawing.Size(70, 20)
    Me.lblID.TabIndex = 199
    Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lblID.Visible = False
    '
    'f_Produtos_Cons
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(886, 507)
    Me.Controls.Add(Me.lblID)
    Me.Controls.Add(Me.lblDescricao)
    Me.Controls.Add(Me.lblPrecoVenda)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.lblUnidade)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.barRodape)
    Me.Controls.Add(Me.txtCodigo)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.barTitulo)
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.KeyPreview = True
    Me.Name = "f_Produtos_Cons"
    Me.ShowInTaskbar = False
    Me.Text = "Grupo Fiscal"
    Me.barTitulo.ResumeLayout(False)
    Me.barTitulo.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents barRodape As Panel
  Friend WithEvents Timer1 As Timer
  Friend WithEvents txtCodigo As TextBox
  Friend WithEvents Label2 As Label
  Friend WithEvents imgIcon As Button
  Friend WithEvents lblTitulo As Label
  Friend WithEvents barTitulo As Panel
  Friend WithEvents cmdSair As PN_BotaoFlat
  Friend WithEvents Label3 As Label
  Friend WithEvents lblUnidade As Label
  Friend WithEvents Label4 As Label
  Friend WithEvents lblPrecoVenda As Label
  Friend WithEvents Label6 As Label
  Friend WithEvents lblDescricao As Label
  Friend WithEvents lblID As Label
End Class
