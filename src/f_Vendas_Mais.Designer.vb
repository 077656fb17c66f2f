<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Vendas_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Vendas_Mais))
        Me.cmdConsVendaDia = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdMaximizar = New System.Windows.Forms.Button()
        Me.cmdOrcamento = New System.Windows.Forms.Button()
        Me.cmdConsVendasResumo = New System.Windows.Forms.Button()
        Me.cmdCaixa = New System.Windows.Forms.Button()
        Me.cmdNotasFiscais = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.barTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdConsVendaDia
        '
        Me.cmdConsVendaDia.BackColor = System.Drawing.Color.Gray
        Me.cmdConsVendaDia.FlatAppearance.BorderSize = 0
        Me.cmdConsVendaDia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdConsVendaDia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsVendaDia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsVendaDia.ForeColor = System.Drawing.Color.White
        Me.cmdConsVendaDia.Image = My.Resources.Resources.procura
        Me.cmdConsVendaDia.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdConsVendaDia.Location = New System.Drawing.Point(8, 66)
        Me.cmdConsVendaDia.Name = "cmdConsVendaDia"
        Me.cmdConsVendaDia.Size = New System.Drawing.Size(200, 80)
        Me.cmdConsVendaDia.TabIndex = 6
        Me.cmdConsVendaDia.Text = "Consulta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vendas Detalhamento"
        Me.cmdConsVendaDia.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConsVendaDia.UseVisualStyleBackColor = False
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
        Me.Button4.Location = New System.Drawing.Point(214, 324)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(200, 114)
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
        Me.cmdReceber.Location = New System.Drawing.Point(214, 238)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(200, 70)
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
        Me.Label1.Size = New System.Drawing.Size(256, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Vendas, telas relacionadas"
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
        '
        'cmdOrcamento
        '
        Me.cmdOrcamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdOrcamento.FlatAppearance.BorderSize = 0
        Me.cmdOrcamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdOrcamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOrcamento.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOrcamento.ForeColor = System.Drawing.Color.White
        Me.cmdOrcamento.Image = My.Resources.Resources.Faturamento
        Me.cmdOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdOrcamento.Location = New System.Drawing.Point(8, 298)
        Me.cmdOrcamento.Name = "cmdOrcamento"
        Me.cmdOrcamento.Size = New System.Drawing.Size(200, 80)
        Me.cmdOrcamento.TabIndex = 76
        Me.cmdOrcamento.Text = "Orçamentos"
        Me.cmdOrcamento.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdOrcamento.UseVisualStyleBackColor = False
        '
        'cmdConsVendasResumo
        '
        Me.cmdConsVendasResumo.BackColor = System.Drawing.Color.Gray
        Me.cmdConsVendasResumo.FlatAppearance.BorderSize = 0
        Me.cmdConsVendasResumo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdConsVendasResumo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsVendasResumo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsVendasResumo.ForeColor = System.Drawing.Color.White
        Me.cmdConsVendasResumo.Image = My.Resources.Resources.procura
        Me.cmdConsVendasResumo.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdConsVendasResumo.Location = New System.Drawing.Point(214, 66)
        Me.cmdConsVendasResumo.Name = "cmdConsVendasResumo"
        Me.cmdConsVendasResumo.Size = New System.Drawing.Size(200, 80)
        Me.cmdConsVendasResumo.TabIndex = 78
        Me.cmdConsVendasResumo.Text = "Resumo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Faturamento do Dia"
        Me.cmdConsVendasResumo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConsVendasResumo.UseVisualStyleBackColor = False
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
        Me.cmdCaixa.Location = New System.Drawing.Point(214, 152)
        Me.cmdCaixa.Name = "cmdCaixa"
        Me.cmdCaixa.Size = New System.Drawing.Size(200, 80)
        Me.cmdCaixa.TabIndex = 79
        Me.cmdCaixa.Text = "Meu caixa"
        Me.cmdCaixa.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCaixa.UseVisualStyleBackColor = False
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
        Me.cmdNotasFiscais.Location = New System.Drawing.Point(8, 152)
        Me.cmdNotasFiscais.Name = "cmdNotasFiscais"
        Me.cmdNotasFiscais.Size = New System.Drawing.Size(200, 80)
        Me.cmdNotasFiscais.TabIndex = 80
        Me.cmdNotasFiscais.Text = "Consulta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notas Fiscais"
        Me.cmdNotasFiscais.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdNotasFiscais.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.procura
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button1.Location = New System.Drawing.Point(8, 238)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 54)
        Me.Button1.TabIndex = 81
        Me.Button1.Text = "Consulta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vendas do Dia"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'f_Vendas_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdNotasFiscais)
        Me.Controls.Add(Me.cmdCaixa)
        Me.Controls.Add(Me.cmdConsVendasResumo)
        Me.Controls.Add(Me.cmdOrcamento)
        Me.Controls.Add(Me.cmdMaximizar)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdConsVendaDia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Vendas_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdConsVendaDia As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdMaximizar As System.Windows.Forms.Button
    Friend WithEvents cmdOrcamento As System.Windows.Forms.Button
    Friend WithEvents cmdConsVendasResumo As System.Windows.Forms.Button
    Friend WithEvents cmdCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdNotasFiscais As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
