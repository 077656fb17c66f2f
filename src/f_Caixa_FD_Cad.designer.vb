Partial Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Caixa_FD_Cad))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblCaixaDescricao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.LblSituacao = New System.Windows.Forms.Label()
        Me.lblCaixaCod = New System.Windows.Forms.Label()
        Me.fraCaixaPadrao = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdConfiguraCaixaLocal = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.txtSequencia = New System.Windows.Forms.TextBox()
        Me.cmdDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkSequencia = New System.Windows.Forms.CheckBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.pnlCotacoes = New System.Windows.Forms.Panel()
        Me.cmdCotacao = New ZenteVio.PN_BotaoFlat()
        Me.txtDolar = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdFechar = New ZenteVio.PN_BotaoFlat()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdDetalhar = New ZenteVio.PN_BotaoFlat()
        Me.tabRet = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnES = New System.Windows.Forms.Panel()
        Me.cmdFPgto = New ZenteVio.PN_BotaoFlat()
        Me.cboItensRet = New System.Windows.Forms.ComboBox()
        Me.LblTipoES = New System.Windows.Forms.Label()
        Me.cmdConfirma = New ZenteVio.PN_BotaoFlat()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRetirada = New ZenteVio.PN_BotaoFlat()
        Me.cmdEntrar = New ZenteVio.PN_BotaoFlat()
        Me.LblTitCaixaOD = New System.Windows.Forms.Label()
        Me.lblCodCaixaDest = New System.Windows.Forms.Label()
        Me.lblCaixaDestino = New System.Windows.Forms.Label()
        Me.cmdCaixaFindDest = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtObsQuebra = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDinheiro = New System.Windows.Forms.Label()
        Me.lblDiferenca = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtValorContado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdQuebra = New ZenteVio.PN_BotaoFlat()
        Me.cmdTransferencias = New ZenteVio.PN_BotaoFlat()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.txtAbertura = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdAbrir = New ZenteVio.PN_BotaoFlat()
        Me.pnlTotais = New System.Windows.Forms.Panel()
        Me.lblDinheiroLiq = New System.Windows.Forms.Label()
        Me.lblQuebraSobra = New System.Windows.Forms.Label()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.CodigoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotalDia = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.cboOrigem = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSql = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblTotalDet = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboPgtos = New System.Windows.Forms.ComboBox()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorTXT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdImprimirDet = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCaixaFind = New ZenteVio.PN_BotaoFlat()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCaixaPadrao.SuspendLayout()
        Me.pnlCotacoes.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tabRet.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnES.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlTotais.SuspendLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(479, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Fechamento Diário de Caixa"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Caixa
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 172
        Me.picIcone.TabStop = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Image = CType(resources.GetObject("cmdMinimizar.Image"), System.Drawing.Image)
        Me.cmdMinimizar.Location = New System.Drawing.Point(784, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.TabIndex = 171
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(835, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.Silver
        Me.lblID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblID.Location = New System.Drawing.Point(617, 30)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(38, 20)
        Me.lblID.TabIndex = 189
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'lblCaixaDescricao
        '
        Me.lblCaixaDescricao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDescricao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCaixaDescricao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCaixaDescricao.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDescricao.Location = New System.Drawing.Point(18, 98)
        Me.lblCaixaDescricao.Name = "lblCaixaDescricao"
        Me.lblCaixaDescricao.Size = New System.Drawing.Size(309, 27)
        Me.lblCaixaDescricao.TabIndex = 193
        Me.lblCaixaDescricao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(15, 83)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "Caixa"
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 22)
        Me.barRodape.TabIndex = 197
        Me.barRodape.Text = "StatusStrip1"
        '
        'LblSituacao
        '
        Me.LblSituacao.BackColor = System.Drawing.Color.Transparent
        Me.LblSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSituacao.ForeColor = System.Drawing.Color.White
        Me.LblSituacao.Location = New System.Drawing.Point(223, 125)
        Me.LblSituacao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblSituacao.Name = "LblSituacao"
        Me.LblSituacao.Size = New System.Drawing.Size(104, 15)
        Me.LblSituacao.TabIndex = 198
        Me.LblSituacao.Text = "Aberto"
        Me.LblSituacao.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCaixaCod
        '
        Me.lblCaixaCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblCaixaCod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCaixaCod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaixaCod.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaCod.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCaixaCod.Location = New System.Drawing.Point(192, 83)
        Me.lblCaixaCod.Name = "lblCaixaCod"
        Me.lblCaixaCod.Size = New System.Drawing.Size(39, 15)
        Me.lblCaixaCod.TabIndex = 226
        Me.lblCaixaCod.Text = "001"
        Me.lblCaixaCod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCaixaCod.Visible = False
        '
        'fraCaixaPadrao
        '
        Me.fraCaixaPadrao.Controls.Add(Me.Label8)
        Me.fraCaixaPadrao.Controls.Add(Me.cmdConfiguraCaixaLocal)
        Me.fraCaixaPadrao.ForeColor = System.Drawing.Color.Yellow
        Me.fraCaixaPadrao.Location = New System.Drawing.Point(527, 83)
        Me.fraCaixaPadrao.Name = "fraCaixaPadrao"
        Me.fraCaixaPadrao.Size = New System.Drawing.Size(338, 137)
        Me.fraCaixaPadrao.TabIndex = 216
        Me.fraCaixaPadrao.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 31)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(379, 21)
        Me.Label8.TabIndex = 215
        Me.Label8.Text = "Definir este caixa como padrão para este computador"
        '
        'cmdConfiguraCaixaLocal
        '
        Me.cmdConfiguraCaixaLocal.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfiguraCaixaLocal.FlatAppearance.BorderSize = 0
        Me.cmdConfiguraCaixaLocal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfiguraCaixaLocal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfiguraCaixaLocal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfiguraCaixaLocal.Image = CType(resources.GetObject("cmdConfiguraCaixaLocal.Image"), System.Drawing.Image)
        Me.cmdConfiguraCaixaLocal.Location = New System.Drawing.Point(175, 82)
        Me.cmdConfiguraCaixaLocal.Name = "cmdConfiguraCaixaLocal"
        Me.cmdConfiguraCaixaLocal.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfiguraCaixaLocal.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfiguraCaixaLocal.Size = New System.Drawing.Size(44, 45)
        Me.cmdConfiguraCaixaLocal.TabIndex = 214
        Me.cmdConfiguraCaixaLocal.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(514, 486)
        Me.LblStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(340, 15)
        Me.LblStatus.TabIndex = 227
        Me.LblStatus.Text = "..."
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSequencia
        '
        Me.txtSequencia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(583, 100)
        Me.txtSequencia.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.Size = New System.Drawing.Size(72, 27)
        Me.txtSequencia.TabIndex = 264
        Me.txtSequencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDate
        '
        Me.cmdDate.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDate.Location = New System.Drawing.Point(458, 101)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.Size = New System.Drawing.Size(95, 20)
        Me.cmdDate.TabIndex = 198
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(456, 83)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 15)
        Me.Label1.TabIndex = 199
        Me.Label1.Text = "Data do Caixa"
        '
        'chkSequencia
        '
        Me.chkSequencia.AutoSize = True
        Me.chkSequencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSequencia.ForeColor = System.Drawing.Color.White
        Me.chkSequencia.Location = New System.Drawing.Point(583, 83)
        Me.chkSequencia.Name = "chkSequencia"
        Me.chkSequencia.Size = New System.Drawing.Size(80, 19)
        Me.chkSequencia.TabIndex = 265
        Me.chkSequencia.Text = "Sequência"
        Me.chkSequencia.UseVisualStyleBackColor = True
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUsuario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.ForeColor = System.Drawing.Color.Black
        Me.lblUsuario.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUsuario.Location = New System.Drawing.Point(51, 61)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(21, 17)
        Me.lblUsuario.TabIndex = 266
        Me.lblUsuario.Text = "---"
        Me.lblUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUsuario.Visible = False
        '
        'pnlCotacoes
        '
        Me.pnlCotacoes.Controls.Add(Me.cmdCotacao)
        Me.pnlCotacoes.Controls.Add(Me.txtDolar)
        Me.pnlCotacoes.Controls.Add(Me.Label19)
        Me.pnlCotacoes.Controls.Add(Me.txtPeso)
        Me.pnlCotacoes.Controls.Add(Me.Label18)
        Me.pnlCotacoes.Controls.Add(Me.Label17)
        Me.pnlCotacoes.ForeColor = System.Drawing.Color.Yellow
        Me.pnlCotacoes.Location = New System.Drawing.Point(661, 64)
        Me.pnlCotacoes.Name = "pnlCotacoes"
        Me.pnlCotacoes.Size = New System.Drawing.Size(220, 85)
        Me.pnlCotacoes.TabIndex = 217
        Me.pnlCotacoes.Visible = False
        '
        'cmdCotacao
        '
        Me.cmdCotacao.BackColor = System.Drawing.Color.Transparent
        Me.cmdCotacao.FlatAppearance.BorderSize = 0
        Me.cmdCotacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCotacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCotacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCotacao.Image = CType(resources.GetObject("cmdCotacao.Image"), System.Drawing.Image)
        Me.cmdCotacao.Location = New System.Drawing.Point(185, 42)
        Me.cmdCotacao.Name = "cmdCotacao"
        Me.cmdCotacao.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdCotacao.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdCotacao.Size = New System.Drawing.Size(28, 28)
        Me.cmdCotacao.TabIndex = 220
        Me.cmdCotacao.UseVisualStyleBackColor = False
        '
        'txtDolar
        '
        Me.txtDolar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDolar.Location = New System.Drawing.Point(94, 56)
        Me.txtDolar.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDolar.Name = "txtDolar"
        Me.txtDolar.Size = New System.Drawing.Size(86, 27)
        Me.txtDolar.TabIndex = 219
        Me.txtDolar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(52, 61)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 15)
        Me.Label19.TabIndex = 218
        Me.Label19.Text = "Dólar"
        '
        'txtPeso
        '
        Me.txtPeso.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeso.Location = New System.Drawing.Point(94, 28)
        Me.txtPeso.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(86, 27)
        Me.txtPeso.TabIndex = 217
        Me.txtPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(52, 33)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 15)
        Me.Label18.TabIndex = 216
        Me.Label18.Text = "Peso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(10, 12)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 21)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Cotações"
        '
        'tab1
        '
        Me.tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.ItemSize = New System.Drawing.Size(62, 12)
        Me.tab1.Location = New System.Drawing.Point(12, 144)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(861, 336)
        Me.tab1.TabIndex = 196
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.cmdFechar)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.cmdDetalhar)
        Me.TabPage3.Controls.Add(Me.tabRet)
        Me.TabPage3.Controls.Add(Me.cmdTransferencias)
        Me.TabPage3.Controls.Add(Me.cmdImprimir)
        Me.TabPage3.Controls.Add(Me.txtAbertura)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.cmdAbrir)
        Me.TabPage3.Controls.Add(Me.pnlTotais)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(861, 329)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Geral"
        '
        'cmdFechar
        '
        Me.cmdFechar.BackColor = System.Drawing.Color.Transparent
        Me.cmdFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFechar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdFechar.ForeColor = System.Drawing.Color.White
        Me.cmdFechar.Image = CType(resources.GetObject("cmdFechar.Image"), System.Drawing.Image)
        Me.cmdFechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFechar.Location = New System.Drawing.Point(671, 27)
        Me.cmdFechar.Name = "cmdFechar"
        Me.cmdFechar.PN_ImageOff = My.Resources.Resources.Caixa
        Me.cmdFechar.PN_ImageOn = My.Resources.Resources.caixa_v
        Me.cmdFechar.Size = New System.Drawing.Size(146, 33)
        Me.cmdFechar.TabIndex = 262
        Me.cmdFechar.Text = "Encerrar o caixa"
        Me.cmdFechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdFechar.UseVisualStyleBackColor = False
        Me.cmdFechar.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(52, 314)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 15)
        Me.Label15.TabIndex = 261
        Me.Label15.Text = "Detalhar"
        Me.Label15.Visible = False
        '
        'cmdDetalhar
        '
        Me.cmdDetalhar.BackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.BorderSize = 0
        Me.cmdDetalhar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDetalhar.Image = CType(resources.GetObject("cmdDetalhar.Image"), System.Drawing.Image)
        Me.cmdDetalhar.Location = New System.Drawing.Point(11, 293)
        Me.cmdDetalhar.Name = "cmdDetalhar"
        Me.cmdDetalhar.PN_ImageOff = My.Resources.Resources.list_p
        Me.cmdDetalhar.PN_ImageOn = My.Resources.Resources.list_b
        Me.cmdDetalhar.Size = New System.Drawing.Size(36, 33)
        Me.cmdDetalhar.TabIndex = 260
        Me.cmdDetalhar.UseVisualStyleBackColor = False
        '
        'tabRet
        '
        Me.tabRet.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabRet.Controls.Add(Me.TabPage1)
        Me.tabRet.Controls.Add(Me.TabPage2)
        Me.tabRet.Location = New System.Drawing.Point(433, 66)
        Me.tabRet.Name = "tabRet"
        Me.tabRet.SelectedIndex = 0
        Me.tabRet.Size = New System.Drawing.Size(423, 265)
        Me.tabRet.TabIndex = 259
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.pnES)
        Me.TabPage1.Controls.Add(Me.cmdRetirada)
        Me.TabPage1.Controls.Add(Me.cmdEntrar)
        Me.TabPage1.Controls.Add(Me.LblTitCaixaOD)
        Me.TabPage1.Controls.Add(Me.lblCodCaixaDest)
        Me.TabPage1.Controls.Add(Me.lblCaixaDestino)
        Me.TabPage1.Controls.Add(Me.cmdCaixaFindDest)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(423, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'pnES
        '
        Me.pnES.Controls.Add(Me.cmdFPgto)
        Me.pnES.Controls.Add(Me.cboItensRet)
        Me.pnES.Controls.Add(Me.LblTipoES)
        Me.pnES.Controls.Add(Me.cmdConfirma)
        Me.pnES.Controls.Add(Me.txtMotivo)
        Me.pnES.Controls.Add(Me.Label6)
        Me.pnES.Controls.Add(Me.txtValor)
        Me.pnES.Controls.Add(Me.Label2)
        Me.pnES.ForeColor = System.Drawing.Color.Yellow
        Me.pnES.Location = New System.Drawing.Point(3, 132)
        Me.pnES.Name = "pnES"
        Me.pnES.Size = New System.Drawing.Size(417, 117)
        Me.pnES.TabIndex = 205
        Me.pnES.Visible = False
        '
        'cmdFPgto
        '
        Me.cmdFPgto.BackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatAppearance.BorderSize = 0
        Me.cmdFPgto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFPgto.Image = CType(resources.GetObject("cmdFPgto.Image"), System.Drawing.Image)
        Me.cmdFPgto.Location = New System.Drawing.Point(284, 58)
        Me.cmdFPgto.Name = "cmdFPgto"
        Me.cmdFPgto.PN_ImageOff = My.Resources.Resources.Caixa
        Me.cmdFPgto.PN_ImageOn = My.Resources.Resources.caixa_v
        Me.cmdFPgto.Size = New System.Drawing.Size(33, 33)
        Me.cmdFPgto.TabIndex = 224
        Me.cmdFPgto.UseVisualStyleBackColor = False
        '
        'cboItensRet
        '
        Me.cboItensRet.BackColor = System.Drawing.Color.White
        Me.cboItensRet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItensRet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboItensRet.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItensRet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboItensRet.FormattingEnabled = True
        Me.cboItensRet.Location = New System.Drawing.Point(133, 7)
        Me.cboItensRet.Margin = New System.Windows.Forms.Padding(2)
        Me.cboItensRet.Name = "cboItensRet"
        Me.cboItensRet.Size = New System.Drawing.Size(263, 28)
        Me.cboItensRet.TabIndex = 216
        '
        'LblTipoES
        '
        Me.LblTipoES.AutoSize = True
        Me.LblTipoES.BackColor = System.Drawing.Color.Transparent
        Me.LblTipoES.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoES.ForeColor = System.Drawing.Color.White
        Me.LblTipoES.Location = New System.Drawing.Point(7, 9)
        Me.LblTipoES.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTipoES.Name = "LblTipoES"
        Me.LblTipoES.Size = New System.Drawing.Size(233, 21)
        Me.LblTipoES.TabIndex = 215
        Me.LblTipoES.Text = "Retirada de caixa - Transferência"
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.BorderSize = 0
        Me.cmdConfirma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirma.Image = CType(resources.GetObject("cmdConfirma.Image"), System.Drawing.Image)
        Me.cmdConfirma.Location = New System.Drawing.Point(353, 45)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfirma.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfirma.Size = New System.Drawing.Size(44, 45)
        Me.cmdConfirma.TabIndex = 214
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(11, 64)
        Me.txtMotivo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(172, 27)
        Me.txtMotivo.TabIndex = 213
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 46)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 15)
        Me.Label6.TabIndex = 212
        Me.Label6.Text = "Motivo (opcional)"
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor.Location = New System.Drawing.Point(187, 64)
        Me.txtValor.Margin = New System.Windows.Forms.Padding(2)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(86, 27)
        Me.txtValor.TabIndex = 211
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(184, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 210
        Me.Label2.Text = "Valor"
        '
        'cmdRetirada
        '
        Me.cmdRetirada.BackColor = System.Drawing.Color.Transparent
        Me.cmdRetirada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRetirada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRetirada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRetirada.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdRetirada.ForeColor = System.Drawing.Color.White
        Me.cmdRetirada.Image = CType(resources.GetObject("cmdRetirada.Image"), System.Drawing.Image)
        Me.cmdRetirada.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRetirada.Location = New System.Drawing.Point(190, 24)
        Me.cmdRetirada.Name = "cmdRetirada"
        Me.cmdRetirada.PN_ImageOff = My.Resources.Resources.Pagar_B
        Me.cmdRetirada.PN_ImageOn = My.Resources.Resources.Pagar_B
        Me.cmdRetirada.Size = New System.Drawing.Size(210, 33)
        Me.cmdRetirada.TabIndex = 201
        Me.cmdRetirada.Text = "Fazer retirada de caixa   "
        Me.cmdRetirada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRetirada.UseVisualStyleBackColor = False
        '
        'cmdEntrar
        '
        Me.cmdEntrar.BackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEntrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEntrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdEntrar.ForeColor = System.Drawing.Color.White
        Me.cmdEntrar.Image = CType(resources.GetObject("cmdEntrar.Image"), System.Drawing.Image)
        Me.cmdEntrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEntrar.Location = New System.Drawing.Point(190, 24)
        Me.cmdEntrar.Name = "cmdEntrar"
        Me.cmdEntrar.PN_ImageOff = My.Resources.Resources.Pagar_B
        Me.cmdEntrar.PN_ImageOn = My.Resources.Resources.Pagar_B
        Me.cmdEntrar.Size = New System.Drawing.Size(210, 33)
        Me.cmdEntrar.TabIndex = 213
        Me.cmdEntrar.Text = "Entrar com valor adicional"
        Me.cmdEntrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEntrar.UseVisualStyleBackColor = False
        '
        'LblTitCaixaOD
        '
        Me.LblTitCaixaOD.AutoSize = True
        Me.LblTitCaixaOD.BackColor = System.Drawing.Color.Transparent
        Me.LblTitCaixaOD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitCaixaOD.ForeColor = System.Drawing.Color.White
        Me.LblTitCaixaOD.Location = New System.Drawing.Point(3, 64)
        Me.LblTitCaixaOD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTitCaixaOD.Name = "LblTitCaixaOD"
        Me.LblTitCaixaOD.Size = New System.Drawing.Size(79, 15)
        Me.LblTitCaixaOD.TabIndex = 227
        Me.LblTitCaixaOD.Text = "Caixa Origem"
        '
        'lblCodCaixaDest
        '
        Me.lblCodCaixaDest.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblCodCaixaDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCodCaixaDest.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCaixaDest.ForeColor = System.Drawing.Color.Black
        Me.lblCodCaixaDest.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCodCaixaDest.Location = New System.Drawing.Point(88, 13)
        Me.lblCodCaixaDest.Name = "lblCodCaixaDest"
        Me.lblCodCaixaDest.Size = New System.Drawing.Size(39, 15)
        Me.lblCodCaixaDest.TabIndex = 230
        Me.lblCodCaixaDest.Text = "001"
        Me.lblCodCaixaDest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCodCaixaDest.Visible = False
        '
        'lblCaixaDestino
        '
        Me.lblCaixaDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDestino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCaixaDestino.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCaixaDestino.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDestino.Location = New System.Drawing.Point(6, 79)
        Me.lblCaixaDestino.Name = "lblCaixaDestino"
        Me.lblCaixaDestino.Size = New System.Drawing.Size(270, 27)
        Me.lblCaixaDestino.TabIndex = 228
        Me.lblCaixaDestino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCaixaFindDest
        '
        Me.cmdCaixaFindDest.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFindDest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindDest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFindDest.Image = CType(resources.GetObject("cmdCaixaFindDest.Image"), System.Drawing.Image)
        Me.cmdCaixaFindDest.Location = New System.Drawing.Point(282, 82)
        Me.cmdCaixaFindDest.Name = "cmdCaixaFindDest"
        Me.cmdCaixaFindDest.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFindDest.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFindDest.Size = New System.Drawing.Size(24, 22)
        Me.cmdCaixaFindDest.TabIndex = 229
        Me.cmdCaixaFindDest.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtObsQuebra)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.lblDinheiro)
        Me.TabPage2.Controls.Add(Me.lblDiferenca)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtValorContado)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.cmdQuebra)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(423, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(11, 114)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 21)
        Me.Label14.TabIndex = 234
        Me.Label14.Text = "Somente dinheiro"
        '
        'txtObsQuebra
        '
        Me.txtObsQuebra.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObsQuebra.Location = New System.Drawing.Point(221, 164)
        Me.txtObsQuebra.Margin = New System.Windows.Forms.Padding(2)
        Me.txtObsQuebra.Name = "txtObsQuebra"
        Me.txtObsQuebra.Size = New System.Drawing.Size(124, 27)
        Me.txtObsQuebra.TabIndex = 233
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(218, 146)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 15)
        Me.Label12.TabIndex = 232
        Me.Label12.Text = "Observação"
        '
        'lblDinheiro
        '
        Me.lblDinheiro.BackColor = System.Drawing.Color.Transparent
        Me.lblDinheiro.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblDinheiro.ForeColor = System.Drawing.Color.White
        Me.lblDinheiro.Location = New System.Drawing.Point(359, 31)
        Me.lblDinheiro.Name = "lblDinheiro"
        Me.lblDinheiro.Size = New System.Drawing.Size(40, 21)
        Me.lblDinheiro.TabIndex = 231
        Me.lblDinheiro.Text = "R$ 9.999,99"
        Me.lblDinheiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDinheiro.Visible = False
        '
        'lblDiferenca
        '
        Me.lblDiferenca.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDiferenca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDiferenca.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblDiferenca.ForeColor = System.Drawing.Color.Black
        Me.lblDiferenca.Location = New System.Drawing.Point(137, 163)
        Me.lblDiferenca.Name = "lblDiferenca"
        Me.lblDiferenca.Size = New System.Drawing.Size(72, 27)
        Me.lblDiferenca.TabIndex = 230
        Me.lblDiferenca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(138, 146)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 15)
        Me.Label13.TabIndex = 229
        Me.Label13.Text = "Diferença"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(11, 54)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(270, 21)
        Me.Label9.TabIndex = 219
        Me.Label9.Text = "Diferença de Caixa  (sobra ou quebra)"
        '
        'txtValorContado
        '
        Me.txtValorContado.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorContado.Location = New System.Drawing.Point(15, 163)
        Me.txtValorContado.Margin = New System.Windows.Forms.Padding(2)
        Me.txtValorContado.Name = "txtValorContado"
        Me.txtValorContado.Size = New System.Drawing.Size(109, 27)
        Me.txtValorContado.TabIndex = 217
        Me.txtValorContado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(12, 146)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 15)
        Me.Label10.TabIndex = 216
        Me.Label10.Text = "Valor físico contado"
        '
        'cmdQuebra
        '
        Me.cmdQuebra.BackColor = System.Drawing.Color.Transparent
        Me.cmdQuebra.FlatAppearance.BorderSize = 0
        Me.cmdQuebra.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdQuebra.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdQuebra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuebra.Image = CType(resources.GetObject("cmdQuebra.Image"), System.Drawing.Image)
        Me.cmdQuebra.Location = New System.Drawing.Point(359, 146)
        Me.cmdQuebra.Name = "cmdQuebra"
        Me.cmdQuebra.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdQuebra.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdQuebra.Size = New System.Drawing.Size(44, 45)
        Me.cmdQuebra.TabIndex = 218
        Me.cmdQuebra.UseVisualStyleBackColor = False
        '
        'cmdTransferencias
        '
        Me.cmdTransferencias.BackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatAppearance.BorderSize = 0
        Me.cmdTransferencias.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTransferencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTransferencias.Image = CType(resources.GetObject("cmdTransferencias.Image"), System.Drawing.Image)
        Me.cmdTransferencias.Location = New System.Drawing.Point(349, 299)
        Me.cmdTransferencias.Name = "cmdTransferencias"
        Me.cmdTransferencias.PN_ImageOff = My.Resources.Resources.Diferente_p
        Me.cmdTransferencias.PN_ImageOn = My.Resources.Resources.Diferente_l
        Me.cmdTransferencias.Size = New System.Drawing.Size(39, 32)
        Me.cmdTransferencias.TabIndex = 258
        Me.cmdTransferencias.UseVisualStyleBackColor = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(186, 292)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.Size = New System.Drawing.Size(39, 39)
        Me.cmdImprimir.TabIndex = 214
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'txtAbertura
        '
        Me.txtAbertura.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbertura.Location = New System.Drawing.Point(561, 32)
        Me.txtAbertura.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAbertura.Name = "txtAbertura"
        Me.txtAbertura.Size = New System.Drawing.Size(93, 27)
        Me.txtAbertura.TabIndex = 197
        Me.txtAbertura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(557, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 15)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "Troco Inicial (R$)"
        '
        'cmdAbrir
        '
        Me.cmdAbrir.BackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrir.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdAbrir.ForeColor = System.Drawing.Color.White
        Me.cmdAbrir.Image = CType(resources.GetObject("cmdAbrir.Image"), System.Drawing.Image)
        Me.cmdAbrir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAbrir.Location = New System.Drawing.Point(671, 27)
        Me.cmdAbrir.Name = "cmdAbrir"
        Me.cmdAbrir.PN_ImageOff = My.Resources.Resources.Caixa
        Me.cmdAbrir.PN_ImageOn = My.Resources.Resources.caixa_v
        Me.cmdAbrir.Size = New System.Drawing.Size(146, 33)
        Me.cmdAbrir.TabIndex = 194
        Me.cmdAbrir.Text = "Abrir o caixa"
        Me.cmdAbrir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAbrir.UseVisualStyleBackColor = False
        '
        'pnlTotais
        '
        Me.pnlTotais.Controls.Add(Me.lblDinheiroLiq)
        Me.pnlTotais.Controls.Add(Me.lblQuebraSobra)
        Me.pnlTotais.Controls.Add(Me.LblProcessando)
        Me.pnlTotais.Controls.Add(Me.grdPgtos)
        Me.pnlTotais.Controls.Add(Me.LblTotalDia)
        Me.pnlTotais.Controls.Add(Me.Label4)
        Me.pnlTotais.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTotais.Location = New System.Drawing.Point(3, 3)
        Me.pnlTotais.Name = "pnlTotais"
        Me.pnlTotais.Size = New System.Drawing.Size(855, 287)
        Me.pnlTotais.TabIndex = 231
        '
        'lblDinheiroLiq
        '
        Me.lblDinheiroLiq.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblDinheiroLiq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDinheiroLiq.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDinheiroLiq.ForeColor = System.Drawing.Color.Black
        Me.lblDinheiroLiq.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDinheiroLiq.Location = New System.Drawing.Point(439, 12)
        Me.lblDinheiroLiq.Name = "lblDinheiroLiq"
        Me.lblDinheiroLiq.Size = New System.Drawing.Size(82, 24)
        Me.lblDinheiroLiq.TabIndex = 232
        Me.lblDinheiroLiq.Text = "--"
        Me.lblDinheiroLiq.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDinheiroLiq.Visible = False
        '
        'lblQuebraSobra
        '
        Me.lblQuebraSobra.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblQuebraSobra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQuebraSobra.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuebraSobra.ForeColor = System.Drawing.Color.Black
        Me.lblQuebraSobra.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblQuebraSobra.Location = New System.Drawing.Point(439, 43)
        Me.lblQuebraSobra.Name = "lblQuebraSobra"
        Me.lblQuebraSobra.Size = New System.Drawing.Size(82, 24)
        Me.lblQuebraSobra.TabIndex = 231
        Me.lblQuebraSobra.Text = "--"
        Me.lblQuebraSobra.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblQuebraSobra.Visible = False
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(13, 4)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(99, 19)
        Me.LblProcessando.TabIndex = 206
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'grdPgtos
        '
        Me.grdPgtos.AllowUserToAddRows = False
        Me.grdPgtos.AllowUserToDeleteRows = False
        Me.grdPgtos.AllowUserToOrderColumns = True
        Me.grdPgtos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdPgtos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPgtos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdPgtos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPgtos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoPagamento, Me.Descricao, Me.Quantidade, Me.Valor})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPgtos.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdPgtos.EnableHeadersVisualStyles = False
        Me.grdPgtos.Location = New System.Drawing.Point(12, 25)
        Me.grdPgtos.MultiSelect = False
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.ReadOnly = True
        Me.grdPgtos.RowHeadersVisible = False
        Me.grdPgtos.RowTemplate.Height = 24
        Me.grdPgtos.Size = New System.Drawing.Size(421, 231)
        Me.grdPgtos.TabIndex = 200
        '
        'CodigoPagamento
        '
        Me.CodigoPagamento.DataPropertyName = "CodigoPagamento"
        Me.CodigoPagamento.Frozen = True
        Me.CodigoPagamento.HeaderText = "Codigo"
        Me.CodigoPagamento.Name = "CodigoPagamento"
        Me.CodigoPagamento.ReadOnly = True
        Me.CodigoPagamento.Visible = False
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "Pagamento"
        Me.Descricao.Frozen = True
        Me.Descricao.HeaderText = "Forma de Pagamento"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.Width = 230
        '
        'Quantidade
        '
        Me.Quantidade.DataPropertyName = "Quantidade"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantidade.DefaultCellStyle = DataGridViewCellStyle11
        Me.Quantidade.HeaderText = "Qtd"
        Me.Quantidade.Name = "Quantidade"
        Me.Quantidade.ReadOnly = True
        Me.Quantidade.Width = 50
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "C2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle12
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 120
        '
        'LblTotalDia
        '
        Me.LblTotalDia.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalDia.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalDia.ForeColor = System.Drawing.Color.White
        Me.LblTotalDia.Location = New System.Drawing.Point(285, 261)
        Me.LblTotalDia.Name = "LblTotalDia"
        Me.LblTotalDia.Size = New System.Drawing.Size(109, 21)
        Me.LblTotalDia.TabIndex = 210
        Me.LblTotalDia.Text = "R$ 9.999,99"
        Me.LblTotalDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(153, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 21)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "Total dos valores : "
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.cmdDataFim)
        Me.TabPage4.Controls.Add(Me.cmdDataIni)
        Me.TabPage4.Controls.Add(Me.cboOrigem)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.txtSql)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.LblTotalDet)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.cboPgtos)
        Me.TabPage4.Controls.Add(Me.grdDet)
        Me.TabPage4.Controls.Add(Me.cmdImprimirDet)
        Me.TabPage4.Controls.Add(Me.cmdCancelar)
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(861, 329)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "TabPage4"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(490, 22)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataFim.TabIndex = 268
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(389, 22)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataIni.TabIndex = 266
        '
        'cboOrigem
        '
        Me.cboOrigem.BackColor = System.Drawing.Color.White
        Me.cboOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrigem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboOrigem.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrigem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboOrigem.FormattingEnabled = True
        Me.cboOrigem.Location = New System.Drawing.Point(20, 25)
        Me.cboOrigem.Margin = New System.Windows.Forms.Padding(2)
        Me.cboOrigem.Name = "cboOrigem"
        Me.cboOrigem.Size = New System.Drawing.Size(141, 28)
        Me.cboOrigem.TabIndex = 217
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.LightGray
        Me.Label16.Location = New System.Drawing.Point(387, 4)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 15)
        Me.Label16.TabIndex = 267
        Me.Label16.Text = "Entre"
        '
        'txtSql
        '
        Me.txtSql.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSql.Location = New System.Drawing.Point(623, 26)
        Me.txtSql.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSql.Name = "txtSql"
        Me.txtSql.Size = New System.Drawing.Size(204, 27)
        Me.txtSql.TabIndex = 216
        Me.txtSql.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(491, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 21)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Saldo deste(s) pagamento(s) : "
        '
        'LblTotalDet
        '
        Me.LblTotalDet.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalDet.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalDet.ForeColor = System.Drawing.Color.White
        Me.LblTotalDet.Location = New System.Drawing.Point(694, 276)
        Me.LblTotalDet.Name = "LblTotalDet"
        Me.LblTotalDet.Size = New System.Drawing.Size(122, 21)
        Me.LblTotalDet.TabIndex = 211
        Me.LblTotalDet.Text = "R$ 9.999,99"
        Me.LblTotalDet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(5, 4)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(213, 15)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Detalhamento da forma de pagamento"
        '
        'cboPgtos
        '
        Me.cboPgtos.BackColor = System.Drawing.Color.White
        Me.cboPgtos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPgtos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboPgtos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPgtos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboPgtos.FormattingEnabled = True
        Me.cboPgtos.Location = New System.Drawing.Point(173, 25)
        Me.cboPgtos.Margin = New System.Windows.Forms.Padding(2)
        Me.cboPgtos.Name = "cboPgtos"
        Me.cboPgtos.Size = New System.Drawing.Size(198, 28)
        Me.cboPgtos.TabIndex = 203
        '
        'grdDet
        '
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.AllowUserToDeleteRows = False
        Me.grdDet.AllowUserToOrderColumns = True
        Me.grdDet.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdDet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdDet.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colData, Me.Hora, Me.Origem, Me.Pagamento, Me.DC, Me.Complemento, Me.Documento, Me.ValorTXT, Me.Saldo})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdDet.DefaultCellStyle = DataGridViewCellStyle21
        Me.grdDet.EnableHeadersVisualStyles = False
        Me.grdDet.Location = New System.Drawing.Point(6, 59)
        Me.grdDet.MultiSelect = False
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.RowHeadersVisible = False
        Me.grdDet.RowTemplate.Height = 24
        Me.grdDet.Size = New System.Drawing.Size(834, 214)
        Me.grdDet.TabIndex = 201
        '
        'colData
        '
        Me.colData.DataPropertyName = "DataM"
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.ReadOnly = True
        Me.colData.Width = 60
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "HoraTXT"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Hora.DefaultCellStyle = DataGridViewCellStyle22
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.Width = 70
        '
        'Origem
        '
        Me.Origem.DataPropertyName = "OrigemPagamento"
        Me.Origem.HeaderText = "Origem"
        Me.Origem.Name = "Origem"
        Me.Origem.ReadOnly = True
        Me.Origem.Width = 70
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DescricaoPagamento"
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.ReadOnly = True
        Me.Pagamento.Width = 135
        '
        'DC
        '
        Me.DC.DataPropertyName = "TipoCD"
        Me.DC.HeaderText = "D/C"
        Me.DC.Name = "DC"
        Me.DC.ReadOnly = True
        Me.DC.Width = 45
        '
        'Complemento
        '
        Me.Complemento.DataPropertyName = "Complemento"
        Me.Complemento.HeaderText = "Complemento"
        Me.Complemento.Name = "Complemento"
        Me.Complemento.ReadOnly = True
        Me.Complemento.Width = 220
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "DocumentoOrigem"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        Me.Documento.ReadOnly = True
        Me.Documento.Width = 105
        '
        'ValorTXT
        '
        Me.ValorTXT.DataPropertyName = "Valor"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "C2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.ValorTXT.DefaultCellStyle = DataGridViewCellStyle23
        Me.ValorTXT.HeaderText = "Valor"
        Me.ValorTXT.Name = "ValorTXT"
        Me.ValorTXT.ReadOnly = True
        '
        'Saldo
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "C2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle24
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Width = 120
        '
        'cmdImprimirDet
        '
        Me.cmdImprimirDet.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirDet.FlatAppearance.BorderSize = 0
        Me.cmdImprimirDet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirDet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirDet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirDet.Image = CType(resources.GetObject("cmdImprimirDet.Image"), System.Drawing.Image)
        Me.cmdImprimirDet.Location = New System.Drawing.Point(177, 284)
        Me.cmdImprimirDet.Name = "cmdImprimirDet"
        Me.cmdImprimirDet.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirDet.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirDet.Size = New System.Drawing.Size(39, 39)
        Me.cmdImprimirDet.TabIndex = 215
        Me.cmdImprimirDet.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(6, 289)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(39, 34)
        Me.cmdCancelar.TabIndex = 202
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdCaixaFind
        '
        Me.cmdCaixaFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFind.Image = CType(resources.GetObject("cmdCaixaFind.Image"), System.Drawing.Image)
        Me.cmdCaixaFind.Location = New System.Drawing.Point(337, 97)
        Me.cmdCaixaFind.Name = "cmdCaixaFind"
        Me.cmdCaixaFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCaixaFind.TabIndex = 194
        Me.cmdCaixaFind.UseVisualStyleBackColor = False
        '
        'f_Caixa_FD_Cad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.pnlCotacoes)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.txtSequencia)
        Me.Controls.Add(Me.chkSequencia)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.fraCaixaPadrao)
        Me.Controls.Add(Me.lblCaixaCod)
        Me.Controls.Add(Me.LblSituacao)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.cmdCaixaFind)
        Me.Controls.Add(Me.lblCaixaDescricao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdDate)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Caixa_FD_Cad"
        Me.ShowInTaskbar = False
        Me.Text = "Cad. Produtos"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCaixaPadrao.ResumeLayout(False)
        Me.fraCaixaPadrao.PerformLayout()
        Me.pnlCotacoes.ResumeLayout(False)
        Me.pnlCotacoes.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tabRet.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnES.ResumeLayout(False)
        Me.pnES.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlTotais.ResumeLayout(False)
        Me.pnlTotais.PerformLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
