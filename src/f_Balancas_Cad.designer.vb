Partial Class f_Balancas_Cad
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Balancas_Cad))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.tabI = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSite = New ZenteVio.PN_BotaoFlat()
        Me.cmdToledo = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdGerar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdTabBaixar = New ZenteVio.PN_BotaoFlat()
        Me.LblUpDown = New System.Windows.Forms.Label()
        Me.cmdEnviar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LblCaminhoKW = New System.Windows.Forms.Label()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.lblValorPrazo = New System.Windows.Forms.Label()
        Me.lblTotICMSN = New System.Windows.Forms.Label()
        Me.lblTotBaseICMSN = New System.Windows.Forms.Label()
        Me.txtNumeroSerie = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTotalFinal = New System.Windows.Forms.Label()
        Me.cmdDataXML = New System.Windows.Forms.DateTimePicker()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustoMedio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Despesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DespesaCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Divisor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Margem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sugestao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PGravar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM_XML = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST_ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiferencaICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST_PIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PISCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblChaveNFe = New System.Windows.Forms.Label()
        Me.lblTotalProdutos = New System.Windows.Forms.Label()
        Me.txtNotaFiscal = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdKWVendas = New ZenteVio.PN_BotaoFlat()
        Me.cmdKWExp = New ZenteVio.PN_BotaoFlat()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lblStatusBridge = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picUpload = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblBDRepair = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cmdStatus = New System.Windows.Forms.Button()
        Me.grdVendas = New System.Windows.Forms.DataGridView()
        Me.Sistema = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LMsg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Link = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.barRodape.SuspendLayout()
        Me.barTitulo.SuspendLayout()
        Me.tabI.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 481)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 26)
        Me.barRodape.TabIndex = 101
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(40, 3)
        Me.LblStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(28, 21)
        Me.LblStatus.TabIndex = 269
        Me.LblStatus.Text = "---"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 3)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(197, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Integração"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.Label10)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(268, 23)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 30)
        Me.Label10.TabIndex = 235
        Me.Label10.Text = "v.2"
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
        Me.imgIcon.Image = My.Resources.Resources.atualizar_b
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'tabI
        '
        Me.tabI.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabI.Controls.Add(Me.TabPage1)
        Me.tabI.Controls.Add(Me.TabPage2)
        Me.tabI.Controls.Add(Me.TabPage3)
        Me.tabI.Controls.Add(Me.TabPage4)
        Me.tabI.Controls.Add(Me.TabPage5)
        Me.tabI.Controls.Add(Me.TabPage6)
        Me.tabI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabI.Location = New System.Drawing.Point(0, 59)
        Me.tabI.Name = "tabI"
        Me.tabI.SelectedIndex = 0
        Me.tabI.Size = New System.Drawing.Size(886, 422)
        Me.tabI.TabIndex = 214
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmdSite)
        Me.TabPage1.Controls.Add(Me.cmdToledo)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdGerar)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(886, 409)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(28, 283)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Check_B
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Check_P
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(141, 39)
        Me.PN_BotaoFlat1.TabIndex = 234
        Me.PN_BotaoFlat1.Text = "Gertec"
        Me.PN_BotaoFlat1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(23, 234)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(303, 30)
        Me.Label6.TabIndex = 233
        Me.Label6.Text = "Gerar arquivo para busca preço"
        '
        'cmdSite
        '
        Me.cmdSite.BackColor = System.Drawing.Color.Transparent
        Me.cmdSite.FlatAppearance.BorderSize = 0
        Me.cmdSite.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSite.Image = CType(resources.GetObject("cmdSite.Image"), System.Drawing.Image)
        Me.cmdSite.Location = New System.Drawing.Point(542, 145)
        Me.cmdSite.Name = "cmdSite"
        Me.cmdSite.PN_ImageOff = My.Resources.Resources.updown_b
        Me.cmdSite.PN_ImageOn = My.Resources.Resources.updown_p
        Me.cmdSite.Size = New System.Drawing.Size(41, 42)
        Me.cmdSite.TabIndex = 232
        Me.cmdSite.UseVisualStyleBackColor = False
        Me.cmdSite.Visible = False
        '
        'cmdToledo
        '
        Me.cmdToledo.BackColor = System.Drawing.Color.Transparent
        Me.cmdToledo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdToledo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdToledo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdToledo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdToledo.ForeColor = System.Drawing.Color.White
        Me.cmdToledo.Image = My.Resources.Resources.toledo
        Me.cmdToledo.Location = New System.Drawing.Point(219, 107)
        Me.cmdToledo.Name = "cmdToledo"
        Me.cmdToledo.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdToledo.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdToledo.Size = New System.Drawing.Size(245, 66)
        Me.cmdToledo.TabIndex = 214
        Me.cmdToledo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdToledo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(23, 52)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 30)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "Gerar arquivo para balanças"
        '
        'cmdGerar
        '
        Me.cmdGerar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGerar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdGerar.ForeColor = System.Drawing.Color.White
        Me.cmdGerar.Image = CType(resources.GetObject("cmdGerar.Image"), System.Drawing.Image)
        Me.cmdGerar.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdGerar.Location = New System.Drawing.Point(28, 107)
        Me.cmdGerar.Name = "cmdGerar"
        Me.cmdGerar.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdGerar.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdGerar.Size = New System.Drawing.Size(141, 39)
        Me.cmdGerar.TabIndex = 213
        Me.cmdGerar.Text = "Filizola"
        Me.cmdGerar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdGerar.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.cmdTabBaixar)
        Me.TabPage2.Controls.Add(Me.LblUpDown)
        Me.TabPage2.Controls.Add(Me.cmdEnviar)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(886, 409)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'cmdTabBaixar
        '
        Me.cmdTabBaixar.BackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatAppearance.BorderSize = 0
        Me.cmdTabBaixar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTabBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTabBaixar.Image = CType(resources.GetObject("cmdTabBaixar.Image"), System.Drawing.Image)
        Me.cmdTabBaixar.Location = New System.Drawing.Point(426, 209)
        Me.cmdTabBaixar.Name = "cmdTabBaixar"
        Me.cmdTabBaixar.PN_ImageOff = My.Resources.Resources.Down_b
        Me.cmdTabBaixar.PN_ImageOn = My.Resources.Resources.Down_p
        Me.cmdTabBaixar.Size = New System.Drawing.Size(41, 41)
        Me.cmdTabBaixar.TabIndex = 269
        Me.cmdTabBaixar.UseVisualStyleBackColor = False
        '
        'LblUpDown
        '
        Me.LblUpDown.AutoSize = True
        Me.LblUpDown.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUpDown.ForeColor = System.Drawing.Color.White
        Me.LblUpDown.Location = New System.Drawing.Point(233, 152)
        Me.LblUpDown.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblUpDown.Name = "LblUpDown"
        Me.LblUpDown.Size = New System.Drawing.Size(339, 30)
        Me.LblUpDown.TabIndex = 268
        Me.LblUpDown.Text = "Enviar para o servidor hospedagem"
        '
        'cmdEnviar
        '
        Me.cmdEnviar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatAppearance.BorderSize = 0
        Me.cmdEnviar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviar.Image = CType(resources.GetObject("cmdEnviar.Image"), System.Drawing.Image)
        Me.cmdEnviar.Location = New System.Drawing.Point(345, 210)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdEnviar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdEnviar.Size = New System.Drawing.Size(40, 40)
        Me.cmdEnviar.TabIndex = 267
        Me.cmdEnviar.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.cmdDataIni)
        Me.TabPage3.Controls.Add(Me.cmdDataFim)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.LblCaminhoKW)
        Me.TabPage3.Controls.Add(Me.pb1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.cmdKWVendas)
        Me.TabPage3.Controls.Add(Me.cmdKWExp)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage3.Size = New System.Drawing.Size(886, 409)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "KW"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(99, 223)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(96, 20)
        Me.cmdDataIni.TabIndex = 311
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(99, 247)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(96, 20)
        Me.cmdDataFim.TabIndex = 310
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(96, 196)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 15)
        Me.Label5.TabIndex = 309
        Me.Label5.Text = "Processamento de vendas"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(41, 352)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 15)
        Me.Label33.TabIndex = 307
        Me.Label33.Text = "Caminho do servidor KW"
        '
        'LblCaminhoKW
        '
        Me.LblCaminhoKW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCaminhoKW.AutoSize = True
        Me.LblCaminhoKW.BackColor = System.Drawing.Color.Transparent
        Me.LblCaminhoKW.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCaminhoKW.ForeColor = System.Drawing.Color.White
        Me.LblCaminhoKW.Location = New System.Drawing.Point(63, 367)
        Me.LblCaminhoKW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblCaminhoKW.Name = "LblCaminhoKW"
        Me.LblCaminhoKW.Size = New System.Drawing.Size(17, 15)
        Me.LblCaminhoKW.TabIndex = 306
        Me.LblCaminhoKW.Text = "--"
        '
        'pb1
        '
        Me.pb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(44, 385)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(360, 7)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 305
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(96, 102)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 15)
        Me.Label4.TabIndex = 231
        Me.Label4.Text = "Gerar arquivos KW"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtCPF)
        Me.Panel1.Controls.Add(Me.lblValorPrazo)
        Me.Panel1.Controls.Add(Me.lblTotICMSN)
        Me.Panel1.Controls.Add(Me.lblTotBaseICMSN)
        Me.Panel1.Controls.Add(Me.txtNumeroSerie)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblTotalFinal)
        Me.Panel1.Controls.Add(Me.cmdDataXML)
        Me.Panel1.Controls.Add(Me.grdProd)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LblChaveNFe)
        Me.Panel1.Controls.Add(Me.lblTotalProdutos)
        Me.Panel1.Controls.Add(Me.txtNotaFiscal)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(416, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(449, 394)
        Me.Panel1.TabIndex = 232
        Me.Panel1.Visible = False
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(288, 29)
        Me.txtCPF.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(68, 27)
        Me.txtCPF.TabIndex = 235
        Me.txtCPF.Visible = False
        '
        'lblValorPrazo
        '
        Me.lblValorPrazo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblValorPrazo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblValorPrazo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblValorPrazo.ForeColor = System.Drawing.Color.Black
        Me.lblValorPrazo.Location = New System.Drawing.Point(355, 26)
        Me.lblValorPrazo.Name = "lblValorPrazo"
        Me.lblValorPrazo.Size = New System.Drawing.Size(58, 27)
        Me.lblValorPrazo.TabIndex = 234
        Me.lblValorPrazo.Text = "0,00"
        Me.lblValorPrazo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValorPrazo.Visible = False
        '
        'lblTotICMSN
        '
        Me.lblTotICMSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotICMSN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotICMSN.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblTotICMSN.ForeColor = System.Drawing.Color.Black
        Me.lblTotICMSN.Location = New System.Drawing.Point(232, 79)
        Me.lblTotICMSN.Name = "lblTotICMSN"
        Me.lblTotICMSN.Size = New System.Drawing.Size(58, 27)
        Me.lblTotICMSN.TabIndex = 233
        Me.lblTotICMSN.Text = "0,00"
        Me.lblTotICMSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotICMSN.Visible = False
        '
        'lblTotBaseICMSN
        '
        Me.lblTotBaseICMSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotBaseICMSN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotBaseICMSN.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblTotBaseICMSN.ForeColor = System.Drawing.Color.Black
        Me.lblTotBaseICMSN.Location = New System.Drawing.Point(154, 78)
        Me.lblTotBaseICMSN.Name = "lblTotBaseICMSN"
        Me.lblTotBaseICMSN.Size = New System.Drawing.Size(58, 27)
        Me.lblTotBaseICMSN.TabIndex = 232
        Me.lblTotBaseICMSN.Text = "0,00"
        Me.lblTotBaseICMSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotBaseICMSN.Visible = False
        '
        'txtNumeroSerie
        '
        Me.txtNumeroSerie.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroSerie.Location = New System.Drawing.Point(62, 22)
        Me.txtNumeroSerie.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtNumeroSerie.Name = "txtNumeroSerie"
        Me.txtNumeroSerie.Size = New System.Drawing.Size(68, 27)
        Me.txtNumeroSerie.TabIndex = 231
        Me.txtNumeroSerie.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(151, 337)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 15)
        Me.Label8.TabIndex = 222
        Me.Label8.Text = "Total Nota Fiscal"
        '
        'lblTotalFinal
        '
        Me.lblTotalFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalFinal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblTotalFinal.ForeColor = System.Drawing.Color.Black
        Me.lblTotalFinal.Location = New System.Drawing.Point(150, 355)
        Me.lblTotalFinal.Name = "lblTotalFinal"
        Me.lblTotalFinal.Size = New System.Drawing.Size(120, 27)
        Me.lblTotalFinal.TabIndex = 223
        Me.lblTotalFinal.Text = "0,00"
        Me.lblTotalFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDataXML
        '
        Me.cmdDataXML.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataXML.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataXML.Location = New System.Drawing.Point(42, 298)
        Me.cmdDataXML.Name = "cmdDataXML"
        Me.cmdDataXML.Size = New System.Drawing.Size(96, 20)
        Me.cmdDataXML.TabIndex = 228
        '
        'grdProd
        '
        Me.grdProd.AllowUserToOrderColumns = True
        Me.grdProd.AllowUserToResizeRows = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdProd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.grdProd.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoProduto, Me.CodBarras, Me.CodigoFornecedor, Me.Descricao, Me.Quantidade, Me.Estoque, Me.CustoMedio, Me.Unidade, Me.ValorUnitario, Me.Total, Me.Desconto, Me.Despesa, Me.DespesaCC, Me.Frete, Me.Divisor1, Me.Custo, Me.Margem, Me.Venda, Me.Sugestao, Me.PGravar, Me.NCM_XML, Me.CST_ICMS, Me.BaseICMSNormal, Me.PercICMSNormal, Me.ValorICMSNormal, Me.DiferencaICMS, Me.BaseICMSST, Me.PercICMSST, Me.ValorICMSST, Me.PercIPI, Me.ValorIPI, Me.CST_PIS, Me.PISCofins, Me.ValorPIS, Me.ValorCofins, Me.CFOP, Me.Operacao})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProd.DefaultCellStyle = DataGridViewCellStyle32
        Me.grdProd.EnableHeadersVisualStyles = False
        Me.grdProd.Location = New System.Drawing.Point(18, 130)
        Me.grdProd.MultiSelect = False
        Me.grdProd.Name = "grdProd"
        Me.grdProd.RowHeadersVisible = False
        Me.grdProd.RowTemplate.Height = 24
        Me.grdProd.Size = New System.Drawing.Size(412, 153)
        Me.grdProd.TabIndex = 219
        Me.grdProd.Visible = False
        '
        'CodigoProduto
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodigoProduto.DefaultCellStyle = DataGridViewCellStyle28
        Me.CodigoProduto.HeaderText = "Cód. Prod."
        Me.CodigoProduto.Name = "CodigoProduto"
        Me.CodigoProduto.Width = 80
        '
        'CodBarras
        '
        Me.CodBarras.HeaderText = "Cód. Barras"
        Me.CodBarras.Name = "CodBarras"
        Me.CodBarras.Width = 80
        '
        'CodigoFornecedor
        '
        Me.CodigoFornecedor.HeaderText = "Cód. N.F."
        Me.CodigoFornecedor.Name = "CodigoFornecedor"
        Me.CodigoFornecedor.Visible = False
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.Width = 30
        '
        'Quantidade
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantidade.DefaultCellStyle = DataGridViewCellStyle29
        Me.Quantidade.HeaderText = "Quant."
        Me.Quantidade.Name = "Quantidade"
        Me.Quantidade.Width = 50
        '
        'Estoque
        '
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        Me.Estoque.Visible = False
        '
        'CustoMedio
        '
        Me.CustoMedio.HeaderText = "CustoMedio"
        Me.CustoMedio.Name = "CustoMedio"
        Me.CustoMedio.Visible = False
        '
        'Unidade
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Unidade.DefaultCellStyle = DataGridViewCellStyle30
        Me.Unidade.HeaderText = "Unid."
        Me.Unidade.Name = "Unidade"
        Me.Unidade.ReadOnly = True
        Me.Unidade.Width = 50
        '
        'ValorUnitario
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValorUnitario.DefaultCellStyle = DataGridViewCellStyle31
        Me.ValorUnitario.HeaderText = "Vlr. Unit."
        Me.ValorUnitario.Name = "ValorUnitario"
        Me.ValorUnitario.ReadOnly = True
        Me.ValorUnitario.Width = 80
        '
        'Total
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Total.DefaultCellStyle = DataGridViewCellStyle49
        Me.Total.HeaderText = "Subtotal"
        Me.Total.Name = "Total"
        '
        'Desconto
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "C2"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.Desconto.DefaultCellStyle = DataGridViewCellStyle50
        Me.Desconto.HeaderText = "Descontos"
        Me.Desconto.Name = "Desconto"
        Me.Desconto.Visible = False
        '
        'Despesa
        '
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle51.Format = "C2"
        DataGridViewCellStyle51.NullValue = Nothing
        Me.Despesa.DefaultCellStyle = DataGridViewCellStyle51
        Me.Despesa.HeaderText = "Despesas"
        Me.Despesa.Name = "Despesa"
        Me.Despesa.Width = 80
        '
        'DespesaCC
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "C2"
        Me.DespesaCC.DefaultCellStyle = DataGridViewCellStyle52
        Me.DespesaCC.HeaderText = "Despesa C.C."
        Me.DespesaCC.Name = "DespesaCC"
        Me.DespesaCC.Width = 90
        '
        'Frete
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "C2"
        DataGridViewCellStyle53.NullValue = Nothing
        Me.Frete.DefaultCellStyle = DataGridViewCellStyle53
        Me.Frete.HeaderText = "Frete"
        Me.Frete.Name = "Frete"
        Me.Frete.Width = 80
        '
        'Divisor1
        '
        Me.Divisor1.HeaderText = "---"
        Me.Divisor1.Name = "Divisor1"
        Me.Divisor1.ReadOnly = True
        Me.Divisor1.Width = 15
        '
        'Custo
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Custo.DefaultCellStyle = DataGridViewCellStyle54
        Me.Custo.HeaderText = "Custo"
        Me.Custo.Name = "Custo"
        Me.Custo.ReadOnly = True
        Me.Custo.Width = 80
        '
        'Margem
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Margem.DefaultCellStyle = DataGridViewCellStyle55
        Me.Margem.HeaderText = "Margem"
        Me.Margem.Name = "Margem"
        Me.Margem.ReadOnly = True
        Me.Margem.Width = 60
        '
        'Venda
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Venda.DefaultCellStyle = DataGridViewCellStyle56
        Me.Venda.HeaderText = "Venda"
        Me.Venda.Name = "Venda"
        Me.Venda.ReadOnly = True
        Me.Venda.Width = 80
        '
        'Sugestao
        '
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Sugestao.DefaultCellStyle = DataGridViewCellStyle57
        Me.Sugestao.HeaderText = "Sugestão"
        Me.Sugestao.Name = "Sugestao"
        Me.Sugestao.ReadOnly = True
        Me.Sugestao.Width = 80
        '
        'PGravar
        '
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PGravar.DefaultCellStyle = DataGridViewCellStyle58
        Me.PGravar.HeaderText = "Vlr. Gravar"
        Me.PGravar.Name = "PGravar"
        Me.PGravar.Visible = False
        Me.PGravar.Width = 80
        '
        'NCM_XML
        '
        Me.NCM_XML.HeaderText = "NCM Forn."
        Me.NCM_XML.Name = "NCM_XML"
        Me.NCM_XML.ReadOnly = True
        Me.NCM_XML.Visible = False
        '
        'CST_ICMS
        '
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CST_ICMS.DefaultCellStyle = DataGridViewCellStyle59
        Me.CST_ICMS.HeaderText = "CST"
        Me.CST_ICMS.Name = "CST_ICMS"
        Me.CST_ICMS.ReadOnly = True
        Me.CST_ICMS.Visible = False
        Me.CST_ICMS.Width = 50
        '
        'BaseICMSNormal
        '
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "C2"
        DataGridViewCellStyle60.NullValue = Nothing
        Me.BaseICMSNormal.DefaultCellStyle = DataGridViewCellStyle60
        Me.BaseICMSNormal.HeaderText = "Base ICMS"
        Me.BaseICMSNormal.Name = "BaseICMSNormal"
        Me.BaseICMSNormal.ReadOnly = True
        Me.BaseICMSNormal.Visible = False
        Me.BaseICMSNormal.Width = 80
        '
        'PercICMSNormal
        '
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.NullValue = Nothing
        Me.PercICMSNormal.DefaultCellStyle = DataGridViewCellStyle61
        Me.PercICMSNormal.HeaderText = "% ICMS"
        Me.PercICMSNormal.Name = "PercICMSNormal"
        Me.PercICMSNormal.ReadOnly = True
        Me.PercICMSNormal.Visible = False
        Me.PercICMSNormal.Width = 60
        '
        'ValorICMSNormal
        '
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.Format = "C2"
        DataGridViewCellStyle62.NullValue = Nothing
        Me.ValorICMSNormal.DefaultCellStyle = DataGridViewCellStyle62
        Me.ValorICMSNormal.HeaderText = "ICMS R$"
        Me.ValorICMSNormal.Name = "ValorICMSNormal"
        Me.ValorICMSNormal.ReadOnly = True
        Me.ValorICMSNormal.Visible = False
        Me.ValorICMSNormal.Width = 80
        '
        'DiferencaICMS
        '
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle63.Format = "C2"
        Me.DiferencaICMS.DefaultCellStyle = DataGridViewCellStyle63
        Me.DiferencaICMS.HeaderText = "<> ICMS Est."
        Me.DiferencaICMS.Name = "DiferencaICMS"
        Me.DiferencaICMS.ReadOnly = True
        Me.DiferencaICMS.Width = 80
        '
        'BaseICMSST
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.Format = "C2"
        DataGridViewCellStyle64.NullValue = Nothing
        Me.BaseICMSST.DefaultCellStyle = DataGridViewCellStyle64
        Me.BaseICMSST.HeaderText = "Base ST"
        Me.BaseICMSST.Name = "BaseICMSST"
        Me.BaseICMSST.ReadOnly = True
        Me.BaseICMSST.Visible = False
        Me.BaseICMSST.Width = 80
        '
        'PercICMSST
        '
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PercICMSST.DefaultCellStyle = DataGridViewCellStyle65
        Me.PercICMSST.HeaderText = "% ST"
        Me.PercICMSST.Name = "PercICMSST"
        Me.PercICMSST.ReadOnly = True
        Me.PercICMSST.Visible = False
        Me.PercICMSST.Width = 60
        '
        'ValorICMSST
        '
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Format = "C2"
        DataGridViewCellStyle66.NullValue = Nothing
        Me.ValorICMSST.DefaultCellStyle = DataGridViewCellStyle66
        Me.ValorICMSST.HeaderText = "Subst. R$"
        Me.ValorICMSST.Name = "ValorICMSST"
        Me.ValorICMSST.ReadOnly = True
        Me.ValorICMSST.Visible = False
        Me.ValorICMSST.Width = 80
        '
        'PercIPI
        '
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PercIPI.DefaultCellStyle = DataGridViewCellStyle67
        Me.PercIPI.HeaderText = "% IPI"
        Me.PercIPI.Name = "PercIPI"
        Me.PercIPI.ReadOnly = True
        Me.PercIPI.Visible = False
        Me.PercIPI.Width = 60
        '
        'ValorIPI
        '
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle68.Format = "C2"
        DataGridViewCellStyle68.NullValue = Nothing
        Me.ValorIPI.DefaultCellStyle = DataGridViewCellStyle68
        Me.ValorIPI.HeaderText = "IPI R$"
        Me.ValorIPI.Name = "ValorIPI"
        Me.ValorIPI.ReadOnly = True
        Me.ValorIPI.Visible = False
        Me.ValorIPI.Width = 80
        '
        'CST_PIS
        '
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CST_PIS.DefaultCellStyle = DataGridViewCellStyle69
        Me.CST_PIS.HeaderText = "CST"
        Me.CST_PIS.Name = "CST_PIS"
        Me.CST_PIS.ReadOnly = True
        Me.CST_PIS.Visible = False
        Me.CST_PIS.Width = 50
        '
        'PISCofins
        '
        Me.PISCofins.HeaderText = "PIS/Cofins"
        Me.PISCofins.Name = "PISCofins"
        '
        'ValorPIS
        '
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle70.Format = "C2"
        DataGridViewCellStyle70.NullValue = Nothing
        Me.ValorPIS.DefaultCellStyle = DataGridViewCellStyle70
        Me.ValorPIS.HeaderText = "PIS R$"
        Me.ValorPIS.Name = "ValorPIS"
        Me.ValorPIS.ReadOnly = True
        Me.ValorPIS.Visible = False
        Me.ValorPIS.Width = 80
        '
        'ValorCofins
        '
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle71.Format = "C2"
        DataGridViewCellStyle71.NullValue = Nothing
        Me.ValorCofins.DefaultCellStyle = DataGridViewCellStyle71
        Me.ValorCofins.HeaderText = "Cofins R$"
        Me.ValorCofins.Name = "ValorCofins"
        Me.ValorCofins.ReadOnly = True
        Me.ValorCofins.Visible = False
        Me.ValorCofins.Width = 80
        '
        'CFOP
        '
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CFOP.DefaultCellStyle = DataGridViewCellStyle72
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        Me.CFOP.ReadOnly = True
        Me.CFOP.Visible = False
        Me.CFOP.Width = 80
        '
        'Operacao
        '
        Me.Operacao.HeaderText = "Operação"
        Me.Operacao.Name = "Operacao"
        Me.Operacao.ReadOnly = True
        Me.Operacao.Visible = False
        Me.Operacao.Width = 200
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(213, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 229
        Me.Label3.Text = "Data Emissão"
        Me.Label3.Visible = False
        '
        'LblChaveNFe
        '
        Me.LblChaveNFe.BackColor = System.Drawing.Color.Transparent
        Me.LblChaveNFe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblChaveNFe.ForeColor = System.Drawing.Color.White
        Me.LblChaveNFe.Location = New System.Drawing.Point(285, 78)
        Me.LblChaveNFe.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblChaveNFe.Name = "LblChaveNFe"
        Me.LblChaveNFe.Size = New System.Drawing.Size(145, 30)
        Me.LblChaveNFe.TabIndex = 230
        Me.LblChaveNFe.Text = "XML NFe"
        Me.LblChaveNFe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblChaveNFe.Visible = False
        '
        'lblTotalProdutos
        '
        Me.lblTotalProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotalProdutos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblTotalProdutos.ForeColor = System.Drawing.Color.Black
        Me.lblTotalProdutos.Location = New System.Drawing.Point(14, 79)
        Me.lblTotalProdutos.Name = "lblTotalProdutos"
        Me.lblTotalProdutos.Size = New System.Drawing.Size(116, 27)
        Me.lblTotalProdutos.TabIndex = 225
        Me.lblTotalProdutos.Text = "0,00"
        Me.lblTotalProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalProdutos.Visible = False
        '
        'txtNotaFiscal
        '
        Me.txtNotaFiscal.Enabled = False
        Me.txtNotaFiscal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotaFiscal.Location = New System.Drawing.Point(42, 356)
        Me.txtNotaFiscal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtNotaFiscal.Name = "txtNotaFiscal"
        Me.txtNotaFiscal.Size = New System.Drawing.Size(88, 27)
        Me.txtNotaFiscal.TabIndex = 227
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(15, 61)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 15)
        Me.Label16.TabIndex = 224
        Me.Label16.Text = "Total Produtos"
        Me.Label16.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(38, 339)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "Nº Nota Fiscal"
        '
        'cmdKWVendas
        '
        Me.cmdKWVendas.BackColor = System.Drawing.Color.Transparent
        Me.cmdKWVendas.FlatAppearance.BorderSize = 0
        Me.cmdKWVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdKWVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdKWVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKWVendas.Image = CType(resources.GetObject("cmdKWVendas.Image"), System.Drawing.Image)
        Me.cmdKWVendas.Location = New System.Drawing.Point(44, 192)
        Me.cmdKWVendas.Name = "cmdKWVendas"
        Me.cmdKWVendas.PN_ImageOff = My.Resources.Resources.KWinfo2
        Me.cmdKWVendas.PN_ImageOn = My.Resources.Resources.KWinfo2mo
        Me.cmdKWVendas.Size = New System.Drawing.Size(42, 42)
        Me.cmdKWVendas.TabIndex = 308
        Me.cmdKWVendas.UseVisualStyleBackColor = False
        '
        'cmdKWExp
        '
        Me.cmdKWExp.BackColor = System.Drawing.Color.Transparent
        Me.cmdKWExp.FlatAppearance.BorderSize = 0
        Me.cmdKWExp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdKWExp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdKWExp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKWExp.Image = CType(resources.GetObject("cmdKWExp.Image"), System.Drawing.Image)
        Me.cmdKWExp.Location = New System.Drawing.Point(44, 75)
        Me.cmdKWExp.Name = "cmdKWExp"
        Me.cmdKWExp.PN_ImageOff = My.Resources.Resources.KWinfo2
        Me.cmdKWExp.PN_ImageOn = My.Resources.Resources.KWinfo2mo
        Me.cmdKWExp.Size = New System.Drawing.Size(42, 42)
        Me.cmdKWExp.TabIndex = 231
        Me.cmdKWExp.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.lblStatusBridge)
        Me.TabPage4.Controls.Add(Me.PictureBox3)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.picUpload)
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage4.Size = New System.Drawing.Size(886, 409)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Serv. Bridge"
        '
        'lblStatusBridge
        '
        Me.lblStatusBridge.AutoSize = True
        Me.lblStatusBridge.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusBridge.ForeColor = System.Drawing.Color.White
        Me.lblStatusBridge.Location = New System.Drawing.Point(38, 260)
        Me.lblStatusBridge.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStatusBridge.Name = "lblStatusBridge"
        Me.lblStatusBridge.Size = New System.Drawing.Size(25, 32)
        Me.lblStatusBridge.TabIndex = 270
        Me.lblStatusBridge.Text = "-"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.servidor_cloud
        Me.PictureBox3.Location = New System.Drawing.Point(313, 68)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(96, 95)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.TemianlP
        Me.PictureBox2.Location = New System.Drawing.Point(76, 68)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 95)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'picUpload
        '
        Me.picUpload.Image = My.Resources.Resources.loader
        Me.picUpload.Location = New System.Drawing.Point(0, 4)
        Me.picUpload.Name = "picUpload"
        Me.picUpload.Size = New System.Drawing.Size(482, 233)
        Me.picUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUpload.TabIndex = 0
        Me.picUpload.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.PictureBox4)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Controls.Add(Me.LblBDRepair)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage5.Size = New System.Drawing.Size(886, 409)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "BD Repair"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(288, 63)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(314, 30)
        Me.Label7.TabIndex = 274
        Me.Label7.Text = "Manutenção do banco de dados"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(439, 124)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(96, 95)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 273
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(337, 124)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 95)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 272
        Me.PictureBox1.TabStop = False
        '
        'LblBDRepair
        '
        Me.LblBDRepair.AutoSize = True
        Me.LblBDRepair.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBDRepair.ForeColor = System.Drawing.Color.White
        Me.LblBDRepair.Location = New System.Drawing.Point(287, 279)
        Me.LblBDRepair.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblBDRepair.Name = "LblBDRepair"
        Me.LblBDRepair.Size = New System.Drawing.Size(25, 32)
        Me.LblBDRepair.TabIndex = 271
        Me.LblBDRepair.Text = "-"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.cmdStatus)
        Me.TabPage6.Controls.Add(Me.grdVendas)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.PictureBox5)
        Me.TabPage6.Location = New System.Drawing.Point(0, -4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage6.Size = New System.Drawing.Size(886, 409)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        '
        'cmdStatus
        '
        Me.cmdStatus.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.cmdStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatus.ForeColor = System.Drawing.Color.White
        Me.cmdStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdStatus.Location = New System.Drawing.Point(461, 66)
        Me.cmdStatus.Name = "cmdStatus"
        Me.cmdStatus.Size = New System.Drawing.Size(344, 42)
        Me.cmdStatus.TabIndex = 346
        Me.cmdStatus.Text = "Aguarde, carregando ..."
        Me.cmdStatus.UseVisualStyleBackColor = False
        '
        'grdVendas
        '
        Me.grdVendas.AllowUserToAddRows = False
        Me.grdVendas.AllowUserToDeleteRows = False
        Me.grdVendas.AllowUserToResizeColumns = False
        Me.grdVendas.AllowUserToResizeRows = False
        Me.grdVendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.grdVendas.ColumnHeadersHeight = 35
        Me.grdVendas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sistema, Me.Vencimento, Me.Valor, Me.Situacao, Me.Pagamento, Me.LMsg, Me.Link})
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle74.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVendas.DefaultCellStyle = DataGridViewCellStyle74
        Me.grdVendas.EnableHeadersVisualStyles = False
        Me.grdVendas.Location = New System.Drawing.Point(28, 127)
        Me.grdVendas.MultiSelect = False
        Me.grdVendas.Name = "grdVendas"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.grdVendas.RowHeadersVisible = False
        Me.grdVendas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.grdVendas.RowsDefaultCellStyle = DataGridViewCellStyle76
        Me.grdVendas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVendas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdVendas.ShowEditingIcon = False
        Me.grdVendas.Size = New System.Drawing.Size(819, 253)
        Me.grdVendas.TabIndex = 281
        '
        'Sistema
        '
        Me.Sistema.DataPropertyName = "CSistema"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Sistema.DefaultCellStyle = DataGridViewCellStyle77
        Me.Sistema.HeaderText = "Sistema"
        Me.Sistema.Name = "Sistema"
        Me.Sistema.ReadOnly = True
        '
        'Vencimento
        '
        Me.Vencimento.DataPropertyName = "Vencimento"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Vencimento.DefaultCellStyle = DataGridViewCellStyle78
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        Me.Vencimento.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "ValorParcela"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle79.Format = "C2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle79
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 110
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Situacao.DefaultCellStyle = DataGridViewCellStyle80
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DataPagamento"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Pagamento.DefaultCellStyle = DataGridViewCellStyle81
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.ReadOnly = True
        '
        'LMsg
        '
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LMsg.DefaultCellStyle = DataGridViewCellStyle82
        Me.LMsg.HeaderText = ""
        Me.LMsg.Name = "LMsg"
        Me.LMsg.ReadOnly = True
        Me.LMsg.Width = 150
        '
        'Link
        '
        Me.Link.DataPropertyName = "Masaas_PDF"
        Me.Link.HeaderText = "Boleto"
        Me.Link.Name = "Link"
        Me.Link.ReadOnly = True
        Me.Link.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Link.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Link.Width = 300
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(146, 78)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(284, 30)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = "Relação de boletos VeltaTia"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(28, 39)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(96, 69)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 275
        Me.PictureBox5.TabStop = False
        '
        'f_Balancas_Cad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(886, 507)
        Me.Controls.Add(Me.tabI)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Balancas_Cad"
        Me.ShowInTaskbar = False
        Me.Text = "Grupo Fiscal"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.tabI.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
