<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuConsultas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuConsultas))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCompras = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.cmdVendas = New System.Windows.Forms.Button()
        Me.cmdCaixa = New System.Windows.Forms.Button()
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.cmdDRE = New System.Windows.Forms.Button()
        Me.cmdNotasFiscais = New System.Windows.Forms.Button()
        Me.cmdCVendas = New System.Windows.Forms.Button()
        Me.cmdSair = New PN_BotaoFlat()
        Me.cmdDemonstrativo = New System.Windows.Forms.Button()
        Me.cmdCentroCusto = New System.Windows.Forms.Button()
        Me.cmdCondicional = New System.Windows.Forms.Button()
        Me.cmdConsVDet = New System.Windows.Forms.Button()
        Me.cmdCliPontos = New System.Windows.Forms.Button()
        Me.cmdPagamentos = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(591, 196)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 180
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(111, 98)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(341, 46)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Consultas e relatórios"
        '
        'cmdCompras
        '
        Me.cmdCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.cmdCompras.FlatAppearance.BorderSize = 0
        Me.cmdCompras.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.cmdCompras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCompras.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCompras.ForeColor = System.Drawing.Color.White
        Me.cmdCompras.Image = My.Resources.Resources.Caminhao
        Me.cmdCompras.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCompras.Location = New System.Drawing.Point(120, 458)
        Me.cmdCompras.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCompras.Name = "cmdCompras"
        Me.cmdCompras.Size = New System.Drawing.Size(213, 148)
        Me.cmdCompras.TabIndex = 187
        Me.cmdCompras.Text = "Compras"
        Me.cmdCompras.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCompras.UseVisualStyleBackColor = False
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
        Me.cmdReceber.Location = New System.Drawing.Point(120, 303)
        Me.cmdReceber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(213, 148)
        Me.cmdReceber.TabIndex = 186
        Me.cmdReceber.Text = "Receber"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        '
        'cmdVendas
        '
        Me.cmdVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdVendas.FlatAppearance.BorderSize = 0
        Me.cmdVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdVendas.ForeColor = System.Drawing.Color.White
        Me.cmdVendas.Image = My.Resources.Resources.Faturamento
        Me.cmdVendas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdVendas.Location = New System.Drawing.Point(120, 146)
        Me.cmdVendas.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdVendas.Name = "cmdVendas"
        Me.cmdVendas.Size = New System.Drawing.Size(213, 148)
        Me.cmdVendas.TabIndex = 185
        Me.cmdVendas.Text = "Operações" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "realizadas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdVendas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdVendas.UseVisualStyleBackColor = False
        '
        'cmdCaixa
        '
        Me.cmdCaixa.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdCaixa.FlatAppearance.BorderSize = 0
        Me.cmdCaixa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixa.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCaixa.ForeColor = System.Drawing.Color.White
        Me.cmdCaixa.Image = My.Resources.Resources.Caixa
        Me.cmdCaixa.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCaixa.Location = New System.Drawing.Point(563, 149)
        Me.cmdCaixa.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCaixa.Name = "cmdCaixa"
        Me.cmdCaixa.Size = New System.Drawing.Size(213, 148)
        Me.cmdCaixa.TabIndex = 184
        Me.cmdCaixa.Text = "Meu caixa"
        Me.cmdCaixa.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCaixa.UseVisualStyleBackColor = False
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
        Me.cmdPagar.Location = New System.Drawing.Point(341, 303)
        Me.cmdPagar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(213, 148)
        Me.cmdPagar.TabIndex = 183
        Me.cmdPagar.Text = "Pagar"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.UseVisualStyleBackColor = False
        '
        'cmdDRE
        '
        Me.cmdDRE.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdDRE.FlatAppearance.BorderSize = 0
        Me.cmdDRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDRE.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdDRE.ForeColor = System.Drawing.Color.White
        Me.cmdDRE.Image = My.Resources.Resources.Grafico
        Me.cmdDRE.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdDRE.Location = New System.Drawing.Point(1005, 458)
        Me.cmdDRE.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDRE.Name = "cmdDRE"
        Me.cmdDRE.Size = New System.Drawing.Size(213, 148)
        Me.cmdDRE.TabIndex = 188
        Me.cmdDRE.Text = "DRE"
        Me.cmdDRE.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdDRE.UseVisualStyleBackColor = False
        Me.cmdDRE.Visible = False
        '
        'cmdNotasFiscais
        '
        Me.cmdNotasFiscais.BackColor = System.Drawing.Color.Gray
        Me.cmdNotasFiscais.FlatAppearance.BorderSize = 0
        Me.cmdNotasFiscais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdNotasFiscais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasFiscais.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNotasFiscais.ForeColor = System.Drawing.Color.White
        Me.cmdNotasFiscais.Image = My.Resources.Resources.NFe_B
        Me.cmdNotasFiscais.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdNotasFiscais.Location = New System.Drawing.Point(341, 149)
        Me.cmdNotasFiscais.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNotasFiscais.Name = "cmdNotasFiscais"
        Me.cmdNotasFiscais.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.cmdNotasFiscais.Size = New System.Drawing.Size(213, 148)
        Me.cmdNotasFiscais.TabIndex = 189
        Me.cmdNotasFiscais.Text = "Documentos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fiscais"
        Me.cmdNotasFiscais.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdNotasFiscais.UseVisualStyleBackColor = False
        '
        'cmdCVendas
        '
        Me.cmdCVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdCVendas.FlatAppearance.BorderSize = 0
        Me.cmdCVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCVendas.ForeColor = System.Drawing.Color.White
        Me.cmdCVendas.Image = My.Resources.Resources.Faturamento
        Me.cmdCVendas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCVendas.Location = New System.Drawing.Point(341, 458)
        Me.cmdCVendas.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCVendas.Name = "cmdCVendas"
        Me.cmdCVendas.Size = New System.Drawing.Size(213, 148)
        Me.cmdCVendas.TabIndex = 190
        Me.cmdCVendas.Text = "Vendas Mês"
        Me.cmdCVendas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCVendas.UseVisualStyleBackColor = False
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
        Me.cmdSair.Location = New System.Drawing.Point(1200, 74)
        Me.cmdSair.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Seta_D_Preta
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Seta_D_B
        Me.cmdSair.Size = New System.Drawing.Size(60, 54)
        Me.cmdSair.TabIndex = 181
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdDemonstrativo
        '
        Me.cmdDemonstrativo.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdDemonstrativo.FlatAppearance.BorderSize = 0
        Me.cmdDemonstrativo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdDemonstrativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDemonstrativo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDemonstrativo.ForeColor = System.Drawing.Color.White
        Me.cmdDemonstrativo.Image = My.Resources.Resources.Folder_B
        Me.cmdDemonstrativo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdDemonstrativo.Location = New System.Drawing.Point(563, 304)
        Me.cmdDemonstrativo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDemonstrativo.Name = "cmdDemonstrativo"
        Me.cmdDemonstrativo.Size = New System.Drawing.Size(213, 148)
        Me.cmdDemonstrativo.TabIndex = 191
        Me.cmdDemonstrativo.Text = "Arquivo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Demonstrativo de Caixa"
        Me.cmdDemonstrativo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdDemonstrativo.UseVisualStyleBackColor = False
        '
        'cmdCentroCusto
        '
        Me.cmdCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdCentroCusto.FlatAppearance.BorderSize = 0
        Me.cmdCentroCusto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCentroCusto.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCentroCusto.ForeColor = System.Drawing.Color.White
        Me.cmdCentroCusto.Image = My.Resources.Resources.Calendario
        Me.cmdCentroCusto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCentroCusto.Location = New System.Drawing.Point(784, 304)
        Me.cmdCentroCusto.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCentroCusto.Name = "cmdCentroCusto"
        Me.cmdCentroCusto.Size = New System.Drawing.Size(213, 148)
        Me.cmdCentroCusto.TabIndex = 192
        Me.cmdCentroCusto.Text = "Eventos"
        Me.cmdCentroCusto.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCentroCusto.UseVisualStyleBackColor = False
        Me.cmdCentroCusto.Visible = False
        '
        'cmdCondicional
        '
        Me.cmdCondicional.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCondicional.FlatAppearance.BorderSize = 0
        Me.cmdCondicional.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdCondicional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCondicional.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCondicional.ForeColor = System.Drawing.Color.White
        Me.cmdCondicional.Image = My.Resources.Resources.Faturamento
        Me.cmdCondicional.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCondicional.Location = New System.Drawing.Point(784, 150)
        Me.cmdCondicional.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCondicional.Name = "cmdCondicional"
        Me.cmdCondicional.Size = New System.Drawing.Size(213, 148)
        Me.cmdCondicional.TabIndex = 193
        Me.cmdCondicional.Text = "Condicional"
        Me.cmdCondicional.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCondicional.UseVisualStyleBackColor = False
        Me.cmdCondicional.Visible = False
        '
        'cmdConsVDet
        '
        Me.cmdConsVDet.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdConsVDet.FlatAppearance.BorderSize = 0
        Me.cmdConsVDet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsVDet.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdConsVDet.ForeColor = System.Drawing.Color.White
        Me.cmdConsVDet.Image = My.Resources.Resources.Faturamento
        Me.cmdConsVDet.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdConsVDet.Location = New System.Drawing.Point(563, 459)
        Me.cmdConsVDet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConsVDet.Name = "cmdConsVDet"
        Me.cmdConsVDet.Size = New System.Drawing.Size(213, 148)
        Me.cmdConsVDet.TabIndex = 194
        Me.cmdConsVDet.Text = "Vendas Detalhamento"
        Me.cmdConsVDet.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdConsVDet.UseVisualStyleBackColor = False
        '
        'cmdCliPontos
        '
        Me.cmdCliPontos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCliPontos.FlatAppearance.BorderSize = 0
        Me.cmdCliPontos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdCliPontos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCliPontos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdCliPontos.ForeColor = System.Drawing.Color.White
        Me.cmdCliPontos.Image = My.Resources.Resources.Clientes
        Me.cmdCliPontos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdCliPontos.Location = New System.Drawing.Point(1005, 304)
        Me.cmdCliPontos.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCliPontos.Name = "cmdCliPontos"
        Me.cmdCliPontos.Size = New System.Drawing.Size(213, 148)
        Me.cmdCliPontos.TabIndex = 195
        Me.cmdCliPontos.Text = "Clientes  x" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pontuação"
        Me.cmdCliPontos.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCliPontos.UseVisualStyleBackColor = False
        Me.cmdCliPontos.Visible = False
        '
        'cmdPagamentos
        '
        Me.cmdPagamentos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdPagamentos.FlatAppearance.BorderSize = 0
        Me.cmdPagamentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamentos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmdPagamentos.ForeColor = System.Drawing.Color.White
        Me.cmdPagamentos.Image = My.Resources.Resources.Faturamento
        Me.cmdPagamentos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPagamentos.Location = New System.Drawing.Point(784, 459)
        Me.cmdPagamentos.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPagamentos.Name = "cmdPagamentos"
        Me.cmdPagamentos.Size = New System.Drawing.Size(213, 148)
        Me.cmdPagamentos.TabIndex = 196
        Me.cmdPagamentos.Text = "Vendas Pagamentos"
        Me.cmdPagamentos.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagamentos.UseVisualStyleBackColor = False
        '
        'f_MenuConsultas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1296, 629)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPagamentos)
        Me.Controls.Add(Me.cmdCliPontos)
        Me.Controls.Add(Me.cmdConsVDet)
        Me.Controls.Add(Me.cmdCondicional)
        Me.Controls.Add(Me.cmdCentroCusto)
        Me.Controls.Add(Me.cmdDemonstrativo)
        Me.Controls.Add(Me.cmdCVendas)
        Me.Controls.Add(Me.cmdNotasFiscais)
        Me.Controls.Add(Me.cmdDRE)
        Me.Controls.Add(Me.cmdCompras)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdVendas)
        Me.Controls.Add(Me.cmdCaixa)
        Me.Controls.Add(Me.cmdPagar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "f_MenuConsultas"
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCompras As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents cmdVendas As System.Windows.Forms.Button
    Friend WithEvents cmdCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
    Friend WithEvents cmdDRE As System.Windows.Forms.Button
    Friend WithEvents cmdNotasFiscais As System.Windows.Forms.Button
    Friend WithEvents cmdCVendas As System.Windows.Forms.Button
    Friend WithEvents cmdDemonstrativo As System.Windows.Forms.Button
    Friend WithEvents cmdCentroCusto As System.Windows.Forms.Button
    Friend WithEvents cmdCondicional As System.Windows.Forms.Button
    Friend WithEvents cmdConsVDet As System.Windows.Forms.Button
    Friend WithEvents cmdCliPontos As System.Windows.Forms.Button
    Friend WithEvents cmdPagamentos As System.Windows.Forms.Button
End Class
