<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_MenuCadastros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_MenuCadastros))
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.cmdOutros = New System.Windows.Forms.Button()
        Me.cmdProdutos = New System.Windows.Forms.Button()
        Me.cmdCompras = New System.Windows.Forms.Button()
        Me.cmdReceber = New System.Windows.Forms.Button()
        Me.cmdClientes = New System.Windows.Forms.Button()
        Me.cmdVendas = New System.Windows.Forms.Button()
        Me.cmdCaixa = New System.Windows.Forms.Button()
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdOrcamento = New System.Windows.Forms.Button()
        Me.cmdCondicional = New System.Windows.Forms.Button()
        Me.cmdTroca = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMensais = New System.Windows.Forms.Button()
        Me.cmdNFSe = New System.Windows.Forms.Button()
        Me.cmdPreVenda = New System.Windows.Forms.Button()
        Me.cmdOS = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.LblTitulo.Location = New System.Drawing.Point(83, 80)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(428, 37)
        Me.LblTitulo.TabIndex = 11
        Me.LblTitulo.Text = "Inclusões, cadastros e lançamentos"
        '
        'cmdOutros
        '
        Me.cmdOutros.BackColor = System.Drawing.Color.DimGray
        Me.cmdOutros.FlatAppearance.BorderSize = 0
        Me.cmdOutros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.cmdOutros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOutros.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOutros.ForeColor = System.Drawing.Color.White
        Me.cmdOutros.Image = My.Resources.Resources.Editar
        Me.cmdOutros.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdOutros.Location = New System.Drawing.Point(90, 372)
        Me.cmdOutros.Name = "cmdOutros"
        Me.cmdOutros.Size = New System.Drawing.Size(160, 120)
        Me.cmdOutros.TabIndex = 25
        Me.cmdOutros.Text = "Outros cadastros, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "usuários," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "minha empresa" & _
            "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdOutros.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdOutros.UseVisualStyleBackColor = False
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdProdutos.FlatAppearance.BorderSize = 0
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProdutos.ForeColor = System.Drawing.Color.White
        Me.cmdProdutos.Image = My.Resources.Resources.produto
        Me.cmdProdutos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdProdutos.Location = New System.Drawing.Point(90, 120)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.Size = New System.Drawing.Size(160, 120)
        Me.cmdProdutos.TabIndex = 24
        Me.cmdProdutos.Text = "Cadastrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "um produto"
        Me.cmdProdutos.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdProdutos.UseVisualStyleBackColor = False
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
        Me.cmdCompras.Location = New System.Drawing.Point(270, 372)
        Me.cmdCompras.Name = "cmdCompras"
        Me.cmdCompras.Size = New System.Drawing.Size(160, 120)
        Me.cmdCompras.TabIndex = 23
        Me.cmdCompras.Text = "Lançar uma compra"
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
        Me.cmdReceber.Location = New System.Drawing.Point(270, 246)
        Me.cmdReceber.Name = "cmdReceber"
        Me.cmdReceber.Size = New System.Drawing.Size(160, 120)
        Me.cmdReceber.TabIndex = 22
        Me.cmdReceber.Text = "Incluir ou liquidar uma conta a receber"
        Me.cmdReceber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdReceber.UseVisualStyleBackColor = False
        '
        'cmdClientes
        '
        Me.cmdClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdClientes.FlatAppearance.BorderSize = 0
        Me.cmdClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClientes.ForeColor = System.Drawing.Color.White
        Me.cmdClientes.Image = My.Resources.Resources.Clientes
        Me.cmdClientes.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdClientes.Location = New System.Drawing.Point(90, 246)
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(160, 120)
        Me.cmdClientes.TabIndex = 21
        Me.cmdClientes.Text = "Cadastrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cliente," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "fornecedor"
        Me.cmdClientes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdClientes.UseVisualStyleBackColor = False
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
        Me.cmdVendas.Location = New System.Drawing.Point(270, 120)
        Me.cmdVendas.Name = "cmdVendas"
        Me.cmdVendas.Size = New System.Drawing.Size(326, 120)
        Me.cmdVendas.TabIndex = 20
        Me.cmdVendas.Text = "Lançar uma venda" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Emissão de Cupom Fiscal, NF-e"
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
        Me.cmdCaixa.Location = New System.Drawing.Point(436, 246)
        Me.cmdCaixa.Name = "cmdCaixa"
        Me.cmdCaixa.Size = New System.Drawing.Size(160, 120)
        Me.cmdCaixa.TabIndex = 19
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
        Me.cmdPagar.Location = New System.Drawing.Point(436, 372)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(160, 120)
        Me.cmdPagar.TabIndex = 17
        Me.cmdPagar.Text = "Incluir ou liquidar uma conta a pagar"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quadros
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 171
        Me.PictureBox1.TabStop = False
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
        Me.cmdOrcamento.Location = New System.Drawing.Point(602, 120)
        Me.cmdOrcamento.Name = "cmdOrcamento"
        Me.cmdOrcamento.Size = New System.Drawing.Size(160, 120)
        Me.cmdOrcamento.TabIndex = 172
        Me.cmdOrcamento.Text = "Orçamentos"
        Me.cmdOrcamento.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdOrcamento.UseVisualStyleBackColor = False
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
        Me.cmdCondicional.Location = New System.Drawing.Point(768, 121)
        Me.cmdCondicional.Name = "cmdCondicional"
        Me.cmdCondicional.Size = New System.Drawing.Size(160, 120)
        Me.cmdCondicional.TabIndex = 173
        Me.cmdCondicional.Text = "Condicional"
        Me.cmdCondicional.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdCondicional.UseVisualStyleBackColor = False
        Me.cmdCondicional.Visible = False
        '
        'cmdTroca
        '
        Me.cmdTroca.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdTroca.FlatAppearance.BorderSize = 0
        Me.cmdTroca.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdTroca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTroca.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTroca.ForeColor = System.Drawing.Color.White
        Me.cmdTroca.Image = My.Resources.Resources.updown_b
        Me.cmdTroca.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdTroca.Location = New System.Drawing.Point(602, 60)
        Me.cmdTroca.Name = "cmdTroca"
        Me.cmdTroca.Size = New System.Drawing.Size(160, 54)
        Me.cmdTroca.TabIndex = 174
        Me.cmdTroca.Text = "Troca"
        Me.cmdTroca.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdTroca.UseVisualStyleBackColor = False
        Me.cmdTroca.Visible = False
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
        Me.cmdSair.TabIndex = 170
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdMensais
        '
        Me.cmdMensais.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdMensais.FlatAppearance.BorderSize = 0
        Me.cmdMensais.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdMensais.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMensais.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMensais.ForeColor = System.Drawing.Color.White
        Me.cmdMensais.Image = My.Resources.Resources.Calendario
        Me.cmdMensais.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdMensais.Location = New System.Drawing.Point(602, 247)
        Me.cmdMensais.Name = "cmdMensais"
        Me.cmdMensais.Size = New System.Drawing.Size(160, 120)
        Me.cmdMensais.TabIndex = 175
        Me.cmdMensais.Text = "Mensalidades"
        Me.cmdMensais.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdMensais.UseVisualStyleBackColor = False
        '
        'cmdNFSe
        '
        Me.cmdNFSe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdNFSe.FlatAppearance.BorderSize = 0
        Me.cmdNFSe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNFSe.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNFSe.ForeColor = System.Drawing.Color.White
        Me.cmdNFSe.Image = My.Resources.Resources.NFe_B
        Me.cmdNFSe.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdNFSe.Location = New System.Drawing.Point(602, 372)
        Me.cmdNFSe.Name = "cmdNFSe"
        Me.cmdNFSe.Size = New System.Drawing.Size(160, 120)
        Me.cmdNFSe.TabIndex = 176
        Me.cmdNFSe.Text = "Serviços / NFS-e"
        Me.cmdNFSe.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdNFSe.UseVisualStyleBackColor = False
        '
        'cmdPreVenda
        '
        Me.cmdPreVenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPreVenda.FlatAppearance.BorderSize = 0
        Me.cmdPreVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdPreVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPreVenda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreVenda.ForeColor = System.Drawing.Color.White
        Me.cmdPreVenda.Image = My.Resources.Resources.Calendario
        Me.cmdPreVenda.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPreVenda.Location = New System.Drawing.Point(768, 247)
        Me.cmdPreVenda.Name = "cmdPreVenda"
        Me.cmdPreVenda.Size = New System.Drawing.Size(160, 120)
        Me.cmdPreVenda.TabIndex = 177
        Me.cmdPreVenda.Text = "Pré-venda"
        Me.cmdPreVenda.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPreVenda.UseVisualStyleBackColor = False
        Me.cmdPreVenda.Visible = False
        '
        'cmdOS
        '
        Me.cmdOS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdOS.FlatAppearance.BorderSize = 0
        Me.cmdOS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.cmdOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOS.ForeColor = System.Drawing.Color.White
        Me.cmdOS.Image = My.Resources.Resources.OS
        Me.cmdOS.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdOS.Location = New System.Drawing.Point(768, 372)
        Me.cmdOS.Name = "cmdOS"
        Me.cmdOS.Size = New System.Drawing.Size(160, 120)
        Me.cmdOS.TabIndex = 178
        Me.cmdOS.Text = "Ordem de Serviço"
        Me.cmdOS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdOS.UseVisualStyleBackColor = False
        Me.cmdOS.Visible = False
        '
        'f_MenuCadastros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(972, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOS)
        Me.Controls.Add(Me.cmdPreVenda)
        Me.Controls.Add(Me.cmdNFSe)
        Me.Controls.Add(Me.cmdMensais)
        Me.Controls.Add(Me.cmdTroca)
        Me.Controls.Add(Me.cmdCondicional)
        Me.Controls.Add(Me.cmdOrcamento)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdOutros)
        Me.Controls.Add(Me.cmdProdutos)
        Me.Controls.Add(Me.cmdCompras)
        Me.Controls.Add(Me.cmdReceber)
        Me.Controls.Add(Me.cmdClientes)
        Me.Controls.Add(Me.cmdVendas)
        Me.Controls.Add(Me.cmdCaixa)
        Me.Controls.Add(Me.cmdPagar)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_MenuCadastros"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "f_MenuHome"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdPagar As System.Windows.Forms.Button
    Friend WithEvents cmdCaixa As System.Windows.Forms.Button
    Friend WithEvents cmdVendas As System.Windows.Forms.Button
    Friend WithEvents cmdClientes As System.Windows.Forms.Button
    Friend WithEvents cmdReceber As System.Windows.Forms.Button
    Friend WithEvents cmdCompras As System.Windows.Forms.Button
    Friend WithEvents cmdProdutos As System.Windows.Forms.Button
    Friend WithEvents cmdOutros As System.Windows.Forms.Button
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOrcamento As System.Windows.Forms.Button
    Friend WithEvents cmdCondicional As System.Windows.Forms.Button
    Friend WithEvents cmdTroca As System.Windows.Forms.Button
    Friend WithEvents cmdMensais As System.Windows.Forms.Button
    Friend WithEvents cmdNFSe As System.Windows.Forms.Button
    Friend WithEvents cmdPreVenda As System.Windows.Forms.Button
    Friend WithEvents cmdOS As Button
End Class
