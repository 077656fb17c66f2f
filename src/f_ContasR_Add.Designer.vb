Partial Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdClientesAdd As PN_BotaoFlat
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdTassociada As PN_BotaoFlat
    Friend WithEvents LblTab As System.Windows.Forms.Label
    Friend WithEvents cmdHistorico As PN_BotaoFlat
    Friend WithEvents cmdAberto As PN_BotaoFlat
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdVoltaProdutos As PN_BotaoFlat
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grdPagas As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdFPgto As PN_BotaoFlat
    Friend WithEvents cmdProdutos As PN_BotaoFlat
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents lblTotalPagar As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdAbertas As System.Windows.Forms.DataGridView
    Friend WithEvents cmdBaixar As PN_BotaoFlat
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grdVencimentos As System.Windows.Forms.DataGridView
    Friend WithEvents fraPC As System.Windows.Forms.Panel
    Friend WithEvents LblTitPlanoContas As System.Windows.Forms.Label
    Friend WithEvents cmdPCFind As PN_BotaoFlat
    Friend WithEvents LblTitCentroCusto As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdClientesAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
        Me.LblTab = New System.Windows.Forms.Label()
        Me.cmdHistorico = New ZenteVio.PN_BotaoFlat()
        Me.cmdAberto = New ZenteVio.PN_BotaoFlat()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdDate = New System.Windows.Forms.DateTimePicker()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdVoltaProdutos = New ZenteVio.PN_BotaoFlat()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdPagas = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdFPgto = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.lblTotalPagar = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdAbertas = New System.Windows.Forms.DataGridView()
        Me.cmdBaixar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.fraPC = New System.Windows.Forms.Panel()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdDataPgto = New System.Windows.Forms.DateTimePicker()
        Me.lblCaixaCod = New System.Windows.Forms.Label()
        Me.cmdCaixaFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDescricao = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblValorExtenso = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.lblCEP = New System.Windows.Forms.Label()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.lblDuplicata = New System.Windows.Forms.Label()
        Me.cmdImprimeDup = New ZenteVio.PN_BotaoFlat()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDesfazerPago = New ZenteVio.PN_BotaoFlat()
        Me.DataInc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Baixar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodParticipanteAb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFaturamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentoAB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VencimentoAb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acrescimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParcelaAb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCEditavel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BigKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotalPagos = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Id_ChavePg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParticipanteH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VencimentoH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorParcelaH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPagoH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPC.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblID)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(288, 50)
        Me.lblTitulo.Text = "Contas a Receber"
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Location = New System.Drawing.Point(835, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(43, 43)
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Location = New System.Drawing.Point(614, 30)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(38, 20)
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Location = New System.Drawing.Point(784, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Faturamento
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcone.TabStop = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 558)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 22)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.Text = "Cliente"
        Me.Label1.TabIndex = 1
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCliente.Location = New System.Drawing.Point(10, 88)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 23)
        Me.txtCliente.TabIndex = 3
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Location = New System.Drawing.Point(110, 88)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        Me.cmdClientesFind.TabIndex = 5
        '
        'cmdClientesAdd
        '
        Me.cmdClientesAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.BorderSize = 0
        Me.cmdClientesAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesAdd.Location = New System.Drawing.Point(148, 88)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdClientesAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        Me.cmdClientesAdd.TabIndex = 7
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(186, 88)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(300, 20)
        Me.lblCliente.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(496, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 18)
        Me.Label14.Text = "CPF / CNPJ"
        Me.Label14.TabIndex = 11
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPF.Location = New System.Drawing.Point(496, 88)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 13
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdNew.ForeColor = System.Drawing.Color.White
        Me.cmdNew.Location = New System.Drawing.Point(10, 120)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(90, 30)
        Me.cmdNew.Text = "Incluir"
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.cmdNew.TabIndex = 15
        '
        'cmdAberto
        '
        Me.cmdAberto.BackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAberto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAberto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAberto.ForeColor = System.Drawing.Color.White
        Me.cmdAberto.Location = New System.Drawing.Point(110, 120)
        Me.cmdAberto.Name = "cmdAberto"
        Me.cmdAberto.Size = New System.Drawing.Size(90, 30)
        Me.cmdAberto.Text = "Em aberto"
        Me.cmdAberto.UseVisualStyleBackColor = False
        Me.cmdAberto.TabIndex = 17
        '
        'cmdHistorico
        '
        Me.cmdHistorico.BackColor = System.Drawing.Color.Transparent
        Me.cmdHistorico.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdHistorico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHistorico.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdHistorico.ForeColor = System.Drawing.Color.White
        Me.cmdHistorico.Location = New System.Drawing.Point(210, 120)
        Me.cmdHistorico.Name = "cmdHistorico"
        Me.cmdHistorico.Size = New System.Drawing.Size(90, 30)
        Me.cmdHistorico.Text = "Recebidas"
        Me.cmdHistorico.UseVisualStyleBackColor = False
        Me.cmdHistorico.TabIndex = 19
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdTassociada.ForeColor = System.Drawing.Color.White
        Me.cmdTassociada.Location = New System.Drawing.Point(310, 120)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.Size = New System.Drawing.Size(120, 30)
        Me.cmdTassociada.Text = "Tab. associada"
        Me.cmdTassociada.UseVisualStyleBackColor = False
        Me.cmdTassociada.TabIndex = 21
        '
        'LblTab
        '
        Me.LblTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTab.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTab.ForeColor = System.Drawing.Color.Black
        Me.LblTab.Location = New System.Drawing.Point(620, 70)
        Me.LblTab.Name = "LblTab"
        Me.LblTab.Size = New System.Drawing.Size(250, 20)
        Me.LblTab.Text = "Inclusão de Contas"
        Me.LblTab.TabIndex = 23
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblVencidas)
        Me.Panel1.Controls.Add(Me.cmdDate)
        Me.Panel1.Controls.Add(Me.cmdDataFim)
        Me.Panel1.Location = New System.Drawing.Point(532, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(345, 36)
        Me.Panel1.TabIndex = 24
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(10, 10)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(80, 20)
        Me.LblVencidas.Text = "Período"
        Me.LblVencidas.TabIndex = 26
        '
        'cmdDate
        '
        Me.cmdDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDate.Location = New System.Drawing.Point(100, 10)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.Size = New System.Drawing.Size(110, 23)
        Me.cmdDate.TabIndex = 28
        Me.cmdDate.ShowCheckBox = True
        Me.cmdDate.Checked = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(220, 10)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(110, 23)
        Me.cmdDataFim.TabIndex = 30
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Checked = False
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Location = New System.Drawing.Point(10, 154)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(864, 370)
        Me.tab1.TabIndex = 31
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.txtDocumento)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.cboTipo)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblValorTotal)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.fraPC)
        Me.TabPage3.Controls.Add(Me.grdVencimentos)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(856, 362)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.Text = "Documento"
        Me.Label2.TabIndex = 34
        '
        'txtDocumento
        '
        Me.txtDocumento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDocumento.Location = New System.Drawing.Point(10, 28)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(110, 23)
        Me.txtDocumento.TabIndex = 36
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(130, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 18)
        Me.Label11.Text = "Tipo de cobrança"
        Me.Label11.TabIndex = 38
        '
        'cboTipo
        '
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipo.Items.AddRange(New Object() {"A Vista (pago)", "Boletos", "Carnê", "Cheque", "Crédito concedido", "Débito automático", "Depósito Banc.", "Duplicata", "Nota promissória", "Outros"})
        Me.cboTipo.Location = New System.Drawing.Point(130, 28)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(200, 23)
        Me.cboTipo.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(340, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.Text = "Valor total"
        Me.Label5.TabIndex = 42
        '
        'lblValorTotal
        '
        Me.lblValorTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblValorTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblValorTotal.ForeColor = System.Drawing.Color.Black
        Me.lblValorTotal.Location = New System.Drawing.Point(340, 28)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Size = New System.Drawing.Size(110, 20)
        Me.lblValorTotal.Text = "0,00"
        Me.lblValorTotal.TabIndex = 44
        Me.lblValorTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 18)
        Me.Label6.Text = "Vencimentos"
        Me.Label6.TabIndex = 46
        '
        'fraPC
        '
        Me.fraPC.Controls.Add(Me.LblTitPlanoContas)
        Me.fraPC.Controls.Add(Me.txtPContas)
        Me.fraPC.Controls.Add(Me.cmdPCFind)
        Me.fraPC.Controls.Add(Me.lblPlanoContas)
        Me.fraPC.Controls.Add(Me.LblTitCentroCusto)
        Me.fraPC.Controls.Add(Me.txtCCusto)
        Me.fraPC.Controls.Add(Me.cmdCCFind)
        Me.fraPC.Controls.Add(Me.lblCentroCusto)
        Me.fraPC.Location = New System.Drawing.Point(580, 10)
        Me.fraPC.Name = "fraPC"
        Me.fraPC.Size = New System.Drawing.Size(260, 200)
        Me.fraPC.TabIndex = 47
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(10, 10)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(111, 18)
        Me.LblTitPlanoContas.Text = "Plano de contas"
        Me.LblTitPlanoContas.TabIndex = 49
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(10, 28)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 51
        '
        'cmdPCFind
        '
        Me.cmdPCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.BorderSize = 0
        Me.cmdPCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind.Location = New System.Drawing.Point(131, 28)
        Me.cmdPCFind.Name = "cmdPCFind"
        Me.cmdPCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdPCFind.UseVisualStyleBackColor = False
        Me.cmdPCFind.TabIndex = 53
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(10, 78)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(230, 20)
        Me.lblPlanoContas.TabIndex = 55
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTitCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(10, 103)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(111, 18)
        Me.LblTitCentroCusto.Text = "Centro de custo"
        Me.LblTitCentroCusto.TabIndex = 57
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(10, 121)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 59
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Location = New System.Drawing.Point(131, 121)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind.UseVisualStyleBackColor = False
        Me.cmdCCFind.TabIndex = 61
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(10, 171)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(230, 20)
        Me.lblCentroCusto.TabIndex = 63
        '
        'grdVencimentos
        '
        Me.grdVencimentos.AllowUserToResizeRows = False
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataInc, Me.Parcela, Me.Documento, Me.Prazo, Me.Vencimento, Me.Valor, Me.Observacao, Me.Id})
        Me.grdVencimentos.Location = New System.Drawing.Point(10, 80)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Size = New System.Drawing.Size(560, 270)
        Me.grdVencimentos.TabIndex = 64
        '
        'DataInc
        '
        Me.DataInc.HeaderText = "Inclusão"
        Me.DataInc.Name = "DataInc"
        '
        'Parcela
        '
        Me.Parcela.HeaderText = "Parcela"
        Me.Parcela.Name = "Parcela"
        '
        'Documento
        '
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        '
        'Prazo
        '
        Me.Prazo.HeaderText = "Prazo (dias)"
        Me.Prazo.Name = "Prazo"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'Observacao
        '
        Me.Observacao.HeaderText = "Observação"
        Me.Observacao.Name = "Observacao"
        '
        'Id
        '
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.chkTodas)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.cmdDataPgto)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.lblCaixaCod)
        Me.TabPage4.Controls.Add(Me.cmdCaixaFind)
        Me.TabPage4.Controls.Add(Me.lblCaixaDescricao)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.lblTotalPagar)
        Me.TabPage4.Controls.Add(Me.cmdBaixar)
        Me.TabPage4.Controls.Add(Me.cmdFPgto)
        Me.TabPage4.Controls.Add(Me.cmdProdutos)
        Me.TabPage4.Controls.Add(Me.cmdImprimeDup)
        Me.TabPage4.Controls.Add(Me.LblProcessando)
        Me.TabPage4.Controls.Add(Me.grdAbertas)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(856, 362)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 65
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(10, 10)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(90, 20)
        Me.chkTodas.Text = "Todas"
        Me.chkTodas.TabIndex = 67
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(110, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 18)
        Me.Label15.Text = "Data do pagamento"
        Me.Label15.TabIndex = 69
        '
        'cmdDataPgto
        '
        Me.cmdDataPgto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataPgto.Location = New System.Drawing.Point(110, 28)
        Me.cmdDataPgto.Name = "cmdDataPgto"
        Me.cmdDataPgto.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataPgto.TabIndex = 71
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(245, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 18)
        Me.Label13.Text = "Caixa"
        Me.Label13.TabIndex = 73
        '
        'lblCaixaCod
        '
        Me.lblCaixaCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaCod.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaCod.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaCod.Location = New System.Drawing.Point(245, 28)
        Me.lblCaixaCod.Name = "lblCaixaCod"
        Me.lblCaixaCod.Size = New System.Drawing.Size(50, 20)
        Me.lblCaixaCod.TabIndex = 75
        Me.lblCaixaCod.Visible = False
        '
        'cmdCaixaFind
        '
        Me.cmdCaixaFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFind.Location = New System.Drawing.Point(305, 28)
        Me.cmdCaixaFind.Name = "cmdCaixaFind"
        Me.cmdCaixaFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCaixaFind.UseVisualStyleBackColor = False
        Me.cmdCaixaFind.TabIndex = 77
        '
        'lblCaixaDescricao
        '
        Me.lblCaixaDescricao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaDescricao.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDescricao.Location = New System.Drawing.Point(343, 28)
        Me.lblCaixaDescricao.Name = "lblCaixaDescricao"
        Me.lblCaixaDescricao.Size = New System.Drawing.Size(250, 20)
        Me.lblCaixaDescricao.TabIndex = 79
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 18)
        Me.Label8.Text = "Total a receber"
        Me.Label8.TabIndex = 81
        '
        'lblTotalPagar
        '
        Me.lblTotalPagar.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalPagar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotalPagar.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPagar.Location = New System.Drawing.Point(10, 78)
        Me.lblTotalPagar.Name = "lblTotalPagar"
        Me.lblTotalPagar.Size = New System.Drawing.Size(110, 20)
        Me.lblTotalPagar.Text = "0,00"
        Me.lblTotalPagar.TabIndex = 83
        Me.lblTotalPagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBaixar
        '
        Me.cmdBaixar.BackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBaixar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdBaixar.ForeColor = System.Drawing.Color.White
        Me.cmdBaixar.Location = New System.Drawing.Point(131, 60)
        Me.cmdBaixar.Name = "cmdBaixar"
        Me.cmdBaixar.Size = New System.Drawing.Size(90, 30)
        Me.cmdBaixar.Text = "Baixar"
        Me.cmdBaixar.UseVisualStyleBackColor = False
        Me.cmdBaixar.TabIndex = 85
        '
        'cmdFPgto
        '
        Me.cmdFPgto.BackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFPgto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFPgto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFPgto.ForeColor = System.Drawing.Color.White
        Me.cmdFPgto.Location = New System.Drawing.Point(231, 60)
        Me.cmdFPgto.Name = "cmdFPgto"
        Me.cmdFPgto.Size = New System.Drawing.Size(144, 30)
        Me.cmdFPgto.Text = "Formas de pagto."
        Me.cmdFPgto.UseVisualStyleBackColor = False
        Me.cmdFPgto.TabIndex = 87
        Me.cmdFPgto.Visible = False
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdutos.ForeColor = System.Drawing.Color.White
        Me.cmdProdutos.Location = New System.Drawing.Point(385, 60)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.Size = New System.Drawing.Size(90, 30)
        Me.cmdProdutos.Text = "Produtos"
        Me.cmdProdutos.UseVisualStyleBackColor = False
        Me.cmdProdutos.TabIndex = 89
        Me.cmdProdutos.Visible = False
        '
        'cmdImprimeDup
        '
        Me.cmdImprimeDup.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeDup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeDup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimeDup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimeDup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimeDup.ForeColor = System.Drawing.Color.White
        Me.cmdImprimeDup.Location = New System.Drawing.Point(485, 60)
        Me.cmdImprimeDup.Name = "cmdImprimeDup"
        Me.cmdImprimeDup.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimeDup.Text = "Duplicata"
        Me.cmdImprimeDup.UseVisualStyleBackColor = False
        Me.cmdImprimeDup.TabIndex = 91
        Me.cmdImprimeDup.Visible = False
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(585, 78)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = ""
        Me.LblProcessando.TabIndex = 93
        '
        'grdAbertas
        '
        Me.grdAbertas.AllowUserToResizeRows = False
        Me.grdAbertas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAbertas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_Chave, Me.Baixar, Me.CodParticipanteAb, Me.Fornecedor, Me.DataFaturamento, Me.DocumentoAB, Me.VencimentoAb, Me.ValorParcela, Me.Desconto, Me.Acrescimo, Me.ParcelaAb, Me.TipoConta, Me.PCEditavel, Me.CPlanoContas, Me.PlanoContas, Me.CCentroCusto, Me.CentroCusto, Me.DataGridViewTextBoxColumn2, Me.Empresa, Me.DataGridViewTextBoxColumn6, Me.Id_referencia, Me.BigKey})
        Me.grdAbertas.Location = New System.Drawing.Point(10, 103)
        Me.grdAbertas.Name = "grdAbertas"
        Me.grdAbertas.RowHeadersWidth = 25
        Me.grdAbertas.Size = New System.Drawing.Size(836, 250)
        Me.grdAbertas.TabIndex = 94
        Me.grdAbertas.AllowUserToAddRows = False
        '
        'Id_Chave
        '
        Me.Id_Chave.DataPropertyName = "Id_Chave"
        Me.Id_Chave.HeaderText = "ID"
        Me.Id_Chave.Name = "Id_Chave"
        Me.Id_Chave.Visible = False
        '
        'Baixar
        '
        Me.Baixar.HeaderText = "Baixar"
        Me.Baixar.Name = "Baixar"
        '
        'CodParticipanteAb
        '
        Me.CodParticipanteAb.DataPropertyName = "CodigoParticipante"
        Me.CodParticipanteAb.HeaderText = "Cód."
        Me.CodParticipanteAb.Name = "CodParticipanteAb"
        Me.CodParticipanteAb.Visible = False
        '
        'Fornecedor
        '
        Me.Fornecedor.DataPropertyName = "Participante"
        Me.Fornecedor.HeaderText = "Cliente"
        Me.Fornecedor.Name = "Fornecedor"
        Me.Fornecedor.ReadOnly = True
        '
        'DataFaturamento
        '
        Me.DataFaturamento.DataPropertyName = "DataFaturamento"
        Me.DataFaturamento.HeaderText = "Faturamento"
        Me.DataFaturamento.Name = "DataFaturamento"
        '
        'DocumentoAB
        '
        Me.DocumentoAB.DataPropertyName = "NumeroDocumento"
        Me.DocumentoAB.HeaderText = "Documento"
        Me.DocumentoAB.Name = "DocumentoAB"
        Me.DocumentoAB.ReadOnly = True
        '
        'VencimentoAb
        '
        Me.VencimentoAb.DataPropertyName = "Vencimento"
        Me.VencimentoAb.HeaderText = "Vencimento"
        Me.VencimentoAb.Name = "VencimentoAb"
        Me.VencimentoAb.ReadOnly = True
        '
        'ValorParcela
        '
        Me.ValorParcela.DataPropertyName = "ValorParcela"
        Me.ValorParcela.HeaderText = "Valor"
        Me.ValorParcela.Name = "ValorParcela"
        Me.ValorParcela.ReadOnly = True
        '
        'Desconto
        '
        Me.Desconto.HeaderText = "Desconto"
        Me.Desconto.Name = "Desconto"
        '
        'Acrescimo
        '
        Me.Acrescimo.HeaderText = "Acréscimo"
        Me.Acrescimo.Name = "Acrescimo"
        '
        'ParcelaAb
        '
        Me.ParcelaAb.DataPropertyName = "Parcela"
        Me.ParcelaAb.HeaderText = "Parcela"
        Me.ParcelaAb.Name = "ParcelaAb"
        '
        'TipoConta
        '
        Me.TipoConta.DataPropertyName = "TipoCobranca"
        Me.TipoConta.HeaderText = "Tipo"
        Me.TipoConta.Name = "TipoConta"
        '
        'PCEditavel
        '
        Me.PCEditavel.HeaderText = "PCEditavel"
        Me.PCEditavel.Name = "PCEditavel"
        Me.PCEditavel.Visible = False
        '
        'CPlanoContas
        '
        Me.CPlanoContas.DataPropertyName = "CPlanoContas"
        Me.CPlanoContas.HeaderText = "Cód. PC"
        Me.CPlanoContas.Name = "CPlanoContas"
        Me.CPlanoContas.Visible = False
        '
        'PlanoContas
        '
        Me.PlanoContas.DataPropertyName = "PlanoContas"
        Me.PlanoContas.HeaderText = "Plano de contas"
        Me.PlanoContas.Name = "PlanoContas"
        '
        'CCentroCusto
        '
        Me.CCentroCusto.DataPropertyName = "CCentroCusto"
        Me.CCentroCusto.HeaderText = "Cód. CC"
        Me.CCentroCusto.Name = "CCentroCusto"
        Me.CCentroCusto.Visible = False
        '
        'CentroCusto
        '
        Me.CentroCusto.DataPropertyName = "CentroCusto"
        Me.CentroCusto.HeaderText = "Centro de custo"
        Me.CentroCusto.Name = "CentroCusto"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Observacao"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Observação"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Id_referencia
        '
        Me.Id_referencia.DataPropertyName = "Id_Referencia"
        Me.Id_referencia.HeaderText = "Referência"
        Me.Id_referencia.Name = "Id_referencia"
        Me.Id_referencia.Visible = False
        '
        'BigKey
        '
        Me.BigKey.DataPropertyName = "BigKey"
        Me.BigKey.HeaderText = "BigKey"
        Me.BigKey.Name = "BigKey"
        Me.BigKey.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.lblTotalPagos)
        Me.TabPage1.Controls.Add(Me.cmdDesfazerPago)
        Me.TabPage1.Controls.Add(Me.grdPagas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(856, 362)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 95
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.Text = "Total recebido"
        Me.Label4.TabIndex = 97
        '
        'lblTotalPagos
        '
        Me.lblTotalPagos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalPagos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTotalPagos.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPagos.Location = New System.Drawing.Point(10, 28)
        Me.lblTotalPagos.Name = "lblTotalPagos"
        Me.lblTotalPagos.Size = New System.Drawing.Size(110, 20)
        Me.lblTotalPagos.Text = "0,00"
        Me.lblTotalPagos.TabIndex = 99
        Me.lblTotalPagos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDesfazerPago
        '
        Me.cmdDesfazerPago.BackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDesfazerPago.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdDesfazerPago.ForeColor = System.Drawing.Color.White
        Me.cmdDesfazerPago.Location = New System.Drawing.Point(130, 10)
        Me.cmdDesfazerPago.Name = "cmdDesfazerPago"
        Me.cmdDesfazerPago.Size = New System.Drawing.Size(176, 30)
        Me.cmdDesfazerPago.Text = "Desfazer recebimento"
        Me.cmdDesfazerPago.UseVisualStyleBackColor = False
        Me.cmdDesfazerPago.TabIndex = 101
        '
        'grdPagas
        '
        Me.grdPagas.AllowUserToResizeRows = False
        Me.grdPagas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPagas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_ChavePg, Me.SituacaoH, Me.ParticipanteH, Me.VencimentoH, Me.ValorParcelaH, Me.Pagamento, Me.ValorPagoH, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.grdPagas.Location = New System.Drawing.Point(10, 53)
        Me.grdPagas.Name = "grdPagas"
        Me.grdPagas.RowHeadersWidth = 25
        Me.grdPagas.Size = New System.Drawing.Size(836, 300)
        Me.grdPagas.TabIndex = 102
        Me.grdPagas.AllowUserToAddRows = False
        Me.grdPagas.ReadOnly = True
        Me.grdPagas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Id_ChavePg
        '
        Me.Id_ChavePg.DataPropertyName = "Id_Chave"
        Me.Id_ChavePg.HeaderText = "ID"
        Me.Id_ChavePg.Name = "Id_ChavePg"
        Me.Id_ChavePg.Visible = False
        '
        'SituacaoH
        '
        Me.SituacaoH.DataPropertyName = "Situacao"
        Me.SituacaoH.HeaderText = "Situação"
        Me.SituacaoH.Name = "SituacaoH"
        '
        'ParticipanteH
        '
        Me.ParticipanteH.DataPropertyName = "Participante"
        Me.ParticipanteH.HeaderText = "Cliente"
        Me.ParticipanteH.Name = "ParticipanteH"
        '
        'VencimentoH
        '
        Me.VencimentoH.DataPropertyName = "Vencimento"
        Me.VencimentoH.HeaderText = "Vencimento"
        Me.VencimentoH.Name = "VencimentoH"
        '
        'ValorParcelaH
        '
        Me.ValorParcelaH.DataPropertyName = "ValorParcela"
        Me.ValorParcelaH.HeaderText = "Valor"
        Me.ValorParcelaH.Name = "ValorParcelaH"
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DataPagamento"
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        '
        'ValorPagoH
        '
        Me.ValorPagoH.DataPropertyName = "ValorRecebido"
        Me.ValorPagoH.HeaderText = "Valor pago"
        Me.ValorPagoH.Name = "ValorPagoH"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "NumeroDocumento"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Documento"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Parcela"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Parcela"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "TipoCobranca"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Cobrança"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Observacao"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Observação"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.cmdVoltaProdutos)
        Me.TabPage2.Controls.Add(Me.grdProd)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(856, 362)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(836, 18)
        Me.Label3.Text = "Produtos da venda"
        Me.Label3.TabIndex = 105
        '
        'cmdVoltaProdutos
        '
        Me.cmdVoltaProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdVoltaProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltaProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltaProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVoltaProdutos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdVoltaProdutos.ForeColor = System.Drawing.Color.White
        Me.cmdVoltaProdutos.Location = New System.Drawing.Point(10, 10)
        Me.cmdVoltaProdutos.Name = "cmdVoltaProdutos"
        Me.cmdVoltaProdutos.Size = New System.Drawing.Size(90, 30)
        Me.cmdVoltaProdutos.Text = "Voltar"
        Me.cmdVoltaProdutos.UseVisualStyleBackColor = False
        Me.cmdVoltaProdutos.TabIndex = 107
        '
        'grdProd
        '
        Me.grdProd.AllowUserToResizeRows = False
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.CodigoProduto, Me.Descricao, Me.Quantidade, Me.Unidade, Me.ValorUnitario, Me.Total})
        Me.grdProd.Location = New System.Drawing.Point(10, 63)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Size = New System.Drawing.Size(836, 290)
        Me.grdProd.TabIndex = 108
        Me.grdProd.AllowUserToAddRows = False
        Me.grdProd.ReadOnly = True
        '
        'IDChave
        '
        Me.IDChave.HeaderText = "ID"
        Me.IDChave.Name = "IDChave"
        Me.IDChave.Visible = False
        Me.IDChave.DataPropertyName = "Id"
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "Código"
        Me.CodigoProduto.Name = "CodigoProduto"
        Me.CodigoProduto.DataPropertyName = "CodigoProduto"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.DataPropertyName = "Descricao"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Quantidade"
        Me.Quantidade.Name = "Quantidade"
        Me.Quantidade.DataPropertyName = "Quantidade"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Unidade"
        Me.Unidade.Name = "Unidade"
        Me.Unidade.DataPropertyName = "Unidade"
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "Vl. unit."
        Me.ValorUnitario.Name = "ValorUnitario"
        Me.ValorUnitario.DataPropertyName = "ValorUnitario"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.DataPropertyName = "Subtotal"
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(10, 528)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 110
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(110, 528)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 112
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdExcluir.ForeColor = System.Drawing.Color.White
        Me.cmdExcluir.Location = New System.Drawing.Point(210, 528)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(90, 30)
        Me.cmdExcluir.Text = "Excluir"
        Me.cmdExcluir.UseVisualStyleBackColor = False
        Me.cmdExcluir.TabIndex = 114
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimir.ForeColor = System.Drawing.Color.White
        Me.cmdImprimir.Location = New System.Drawing.Point(310, 528)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.TabIndex = 116
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(560, 533)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(300, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 118
        '
        'lblEndereco
        '
        Me.lblEndereco.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblEndereco.ForeColor = System.Drawing.Color.Black
        Me.lblEndereco.Location = New System.Drawing.Point(0, 0)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(1, 1)
        Me.lblEndereco.TabIndex = 120
        Me.lblEndereco.Visible = False
        '
        'lblBairro
        '
        Me.lblBairro.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblBairro.ForeColor = System.Drawing.Color.Black
        Me.lblBairro.Location = New System.Drawing.Point(0, 0)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(1, 1)
        Me.lblBairro.TabIndex = 122
        Me.lblBairro.Visible = False
        '
        'lblMunicipio
        '
        Me.lblMunicipio.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblMunicipio.ForeColor = System.Drawing.Color.Black
        Me.lblMunicipio.Location = New System.Drawing.Point(0, 0)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(1, 1)
        Me.lblMunicipio.TabIndex = 124
        Me.lblMunicipio.Visible = False
        '
        'lblUF
        '
        Me.lblUF.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblUF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblUF.ForeColor = System.Drawing.Color.Black
        Me.lblUF.Location = New System.Drawing.Point(0, 0)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(1, 1)
        Me.lblUF.TabIndex = 126
        Me.lblUF.Visible = False
        '
        'lblCEP
        '
        Me.lblCEP.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCEP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCEP.ForeColor = System.Drawing.Color.Black
        Me.lblCEP.Location = New System.Drawing.Point(0, 0)
        Me.lblCEP.Name = "lblCEP"
        Me.lblCEP.Size = New System.Drawing.Size(1, 1)
        Me.lblCEP.TabIndex = 128
        Me.lblCEP.Visible = False
        '
        'lblDuplicata
        '
        Me.lblDuplicata.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDuplicata.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblDuplicata.ForeColor = System.Drawing.Color.Black
        Me.lblDuplicata.Location = New System.Drawing.Point(0, 0)
        Me.lblDuplicata.Name = "lblDuplicata"
        Me.lblDuplicata.Size = New System.Drawing.Size(1, 1)
        Me.lblDuplicata.TabIndex = 130
        Me.lblDuplicata.Visible = False
        '
        'LblValorExtenso
        '
        Me.LblValorExtenso.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblValorExtenso.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblValorExtenso.ForeColor = System.Drawing.Color.Black
        Me.LblValorExtenso.Location = New System.Drawing.Point(0, 0)
        Me.LblValorExtenso.Name = "LblValorExtenso"
        Me.LblValorExtenso.Size = New System.Drawing.Size(1, 1)
        Me.LblValorExtenso.TabIndex = 132
        Me.LblValorExtenso.Visible = False
        '
        'ToolTip1
        '
        '
        'f_ContasR_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 580)
        Me.Controls.Add(Me.LblValorExtenso)
        Me.Controls.Add(Me.lblDuplicata)
        Me.Controls.Add(Me.lblCEP)
        Me.Controls.Add(Me.lblUF)
        Me.Controls.Add(Me.lblMunicipio)
        Me.Controls.Add(Me.lblBairro)
        Me.Controls.Add(Me.lblEndereco)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LblTab)
        Me.Controls.Add(Me.cmdTassociada)
        Me.Controls.Add(Me.cmdHistorico)
        Me.Controls.Add(Me.cmdAberto)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_ContasR_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contas a Receber"
        Me.tab1.ResumeLayout(False)
        Me.fraPC.ResumeLayout(False)
        Me.fraPC.PerformLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
