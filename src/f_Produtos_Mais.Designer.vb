<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Produtos_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Produtos_Mais))
        Me.cmdFilizola = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdEditar = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdMaximizar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdIntegracao = New System.Windows.Forms.Button()
        Me.cmdCaixa = New System.Windows.Forms.Button()
        Me.cmdNotasFiscais = New System.Windows.Forms.Button()
        Me.cmdProdForn = New System.Windows.Forms.Button()
        Me.cmdKw = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdFilizola
        '
        Me.cmdFilizola.BackColor = System.Drawing.Color.Gray
        Me.cmdFilizola.FlatAppearance.BorderSize = 0
        Me.cmdFilizola.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdFilizola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFilizola.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFilizola.ForeColor = System.Drawing.Color.White
        Me.cmdFilizola.Image = My.Resources.Resources.arquivo_txt_b
        Me.cmdFilizola.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdFilizola.Location = New System.Drawing.Point(8, 66)
        Me.cmdFilizola.Name = "cmdFilizola"
        Me.cmdFilizola.Size = New System.Drawing.Size(200, 80)
        Me.cmdFilizola.TabIndex = 6
        Me.cmdFilizola.Text = "Gerar arquivos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Balanças" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Busca Preço"
        Me.cmdFilizola.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdFilizola.UseVisualStyleBackColor = False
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
        Me.cmdEditar.TabIndex = 22
        Me.cmdEditar.Text = "Consulta / Edição de produtos"
        Me.cmdEditar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEditar.UseVisualStyleBackColor = False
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
        Me.Label1.Size = New System.Drawing.Size(272, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Produtos, telas relacionadas"
        '
        'cmdMaximizar
        '
        Me.cmdMaximizar.BackColor = System.Drawing.Color.Gray
        Me.cmdMaximizar.FlatAppearance.BorderSize = 0
        Me.cmdMaximizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdMaximizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMaximizar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMaximizar.ForeColor = System.Drawing.Color.White
        Me.cmdMaximizar.Image = My.Resources.Resources.maximizar
        Me.cmdMaximizar.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdMaximizar.Location = New System.Drawing.Point(8, 400)
        Me.cmdMaximizar.Name = "cmdMaximizar"
        Me.cmdMaximizar.Size = New System.Drawing.Size(200, 80)
        Me.cmdMaximizar.TabIndex = 75
        Me.cmdMaximizar.Text = "Converter em " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CheckOut"
        Me.cmdMaximizar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdMaximizar.UseVisualStyleBackColor = False
        Me.cmdMaximizar.Visible = False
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
        'cmdIntegracao
        '
        Me.cmdIntegracao.BackColor = System.Drawing.Color.Gray
        Me.cmdIntegracao.FlatAppearance.BorderSize = 0
        Me.cmdIntegracao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdIntegracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIntegracao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIntegracao.ForeColor = System.Drawing.Color.White
        Me.cmdIntegracao.Image = My.Resources.Resources.atualizar_b
        Me.cmdIntegracao.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdIntegracao.Location = New System.Drawing.Point(214, 152)
        Me.cmdIntegracao.Name = "cmdIntegracao"
        Me.cmdIntegracao.Size = New System.Drawing.Size(200, 80)
        Me.cmdIntegracao.TabIndex = 78
        Me.cmdIntegracao.Text = "Integração Web"
        Me.cmdIntegracao.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdIntegracao.UseVisualStyleBackColor = False
        Me.cmdIntegracao.Visible = False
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
        Me.cmdCaixa.Location = New System.Drawing.Point(8, 258)
        Me.cmdCaixa.Name = "cmdCaixa"
        Me.cmdCaixa.Size = New System.Drawing.Size(200, 120)
        Me.cmdCaixa.TabIndex = 79
        Me.cmdCaixa.Text = "Meu caixa"
        Me.cmdCaixa.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCaixa.UseVisualStyleBackColor = False
        Me.cmdCaixa.Visible = False
        '
        'cmdNotasFiscais
        '
        Me.cmdNotasFiscais.BackColor = System.Drawing.Color.Gray
        Me.cmdNotasFiscais.FlatAppearance.BorderSize = 0
        Me.cmdNotasFiscais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdNotasFiscais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasFiscais.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNotasFiscais.ForeColor = System.Drawing.Color.White
        Me.cmdNotasFiscais.Image = My.Resources.Resources.procura
        Me.cmdNotasFiscais.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdNotasFiscais.Location = New System.Drawing.Point(176, 384)
        Me.cmdNotasFiscais.Name = "cmdNotasFiscais"
        Me.cmdNotasFiscais.Size = New System.Drawing.Size(200, 80)
        Me.cmdNotasFiscais.TabIndex = 80
        Me.cmdNotasFiscais.Text = "Consulta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notas Fiscais"
        Me.cmdNotasFiscais.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdNotasFiscais.UseVisualStyleBackColor = False
        Me.cmdNotasFiscais.Visible = False
        '
        'cmdProdForn
        '
        Me.cmdProdForn.BackColor = System.Drawing.Color.Gray
        Me.cmdProdForn.FlatAppearance.BorderSize = 0
        Me.cmdProdForn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdProdForn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdForn.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProdForn.ForeColor = System.Drawing.Color.White
        Me.cmdProdForn.Image = My.Resources.Resources.maximizar
        Me.cmdProdForn.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdProdForn.Location = New System.Drawing.Point(8, 152)
        Me.cmdProdForn.Name = "cmdProdForn"
        Me.cmdProdForn.Size = New System.Drawing.Size(200, 80)
        Me.cmdProdForn.TabIndex = 81
        Me.cmdProdForn.Text = "Produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "x" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fornecedores" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdProdForn.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdProdForn.UseVisualStyleBackColor = False
        '
        'cmdKw
        '
        Me.cmdKw.BackColor = System.Drawing.Color.DarkRed
        Me.cmdKw.FlatAppearance.BorderSize = 0
        Me.cmdKw.FlatAppearance.MouseOverBackColor = System.Drawing.Color.IndianRed
        Me.cmdKw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKw.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKw.ForeColor = System.Drawing.Color.White
        Me.cmdKw.Image = My.Resources.Resources.KWinfo2
        Me.cmdKw.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdKw.Location = New System.Drawing.Point(214, 238)
        Me.cmdKw.Name = "cmdKw"
        Me.cmdKw.Size = New System.Drawing.Size(200, 80)
        Me.cmdKw.TabIndex = 82
        Me.cmdKw.Text = "Integração"
        Me.cmdKw.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdKw.UseVisualStyleBackColor = False
        Me.cmdKw.Visible = False
        '
        'f_Produtos_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.cmdKw)
        Me.Controls.Add(Me.cmdProdForn)
        Me.Controls.Add(Me.cmdNotasFiscais)
        Me.Controls.Add(Me.cmdCaixa)
        Me.Controls.Add(Me.cmdIntegracao)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cmdMaximizar)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.cmdEditar)
        Me.Controls.Add(Me.cmdFilizola)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Produtos_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdFilizola As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmdEditar As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdMaximizar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdIntegracao As System.Windows.Forms.Button
    Friend WithEvents cmdCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdNotasFiscais As System.Windows.Forms.Button
    Friend WithEvents cmdProdForn As System.Windows.Forms.Button
    Friend WithEvents cmdKw As System.Windows.Forms.Button
End Class
