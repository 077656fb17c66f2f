Partial Class f_ContasP_Add
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdClientesAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdClientesFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdTassociada As ZenteVio.PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblTab As System.Windows.Forms.Label
    Friend WithEvents cmdHistorico As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdAberto As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdNew As ZenteVio.PN_BotaoFlat
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents geral As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents grdVencimentos As System.Windows.Forms.DataGridView
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdBaixar As ZenteVio.PN_BotaoFlat
    Friend WithEvents grdAbertas As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotalPagar As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grdPagas As System.Windows.Forms.DataGridView
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents tabVP As ZenteVio.PN_Tab
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents cmdCaixaFindL As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCaixaDescricaoL As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSaldoCx As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.LblTab = New System.Windows.Forms.Label()
        Me.cmdHistorico = New ZenteVio.PN_BotaoFlat()
        Me.cmdAberto = New ZenteVio.PN_BotaoFlat()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.geral = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdBaixar = New ZenteVio.PN_BotaoFlat()
        Me.grdAbertas = New System.Windows.Forms.DataGridView()
        Me.lblTotalPagar = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdDate = New System.Windows.Forms.DateTimePicker()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdPagas = New System.Windows.Forms.DataGridView()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.tabVP = New ZenteVio.PN_Tab()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cmdCaixaFindL = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDescricaoL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSaldoCx = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCaixaFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDescricao = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblCaixaCod = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.fraPC = New System.Windows.Forms.Panel()
        Me.fraPC2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdPCFind2 = New ZenteVio.PN_BotaoFlat()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdCCFind2 = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto2 = New System.Windows.Forms.TextBox()
        Me.lblPlanoContas2 = New System.Windows.Forms.Label()
        Me.lblCentroCusto2 = New System.Windows.Forms.Label()
        Me.txtPContas2 = New System.Windows.Forms.TextBox()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdDataPgto = New System.Windows.Forms.DateTimePicker()
        Me.lblIDRef = New System.Windows.Forms.Label()
        Me.cmdDesfazerPago = New ZenteVio.PN_BotaoFlat()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboTipoOC = New System.Windows.Forms.ComboBox()
        Me.LblCaixaVinculadoInc = New System.Windows.Forms.Label()
        Me.LblCaixaVinculado = New System.Windows.Forms.Label()
        Me.lblCodCaixaPDV = New System.Windows.Forms.Label()
        Me.Id_ChavePg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PgCedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HPCEditavel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCodPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HPlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoLoja = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Baixar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodigoParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VencimentoAb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acrescimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentoAB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodPlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCEditavel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodCentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentroCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmMaos = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbObservacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BigKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.geral.SuspendLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVP.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.fraPC.SuspendLayout()
        Me.fraPC2.SuspendLayout()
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
        Me.lblTitulo.Size = New System.Drawing.Size(252, 50)
        Me.lblTitulo.Text = "Contas a Pagar"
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
        Me.picIcone.Image = My.Resources.Resources.Pagar_B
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
        Me.Label1.Text = "Fornecedor"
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
        Me.cmdHistorico.Text = "Pagas"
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
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(440, 120)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat1.Text = "Imprimir"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 23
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
        Me.LblTab.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblVencidas)
        Me.Panel1.Controls.Add(Me.cmdDate)
        Me.Panel1.Controls.Add(Me.cmdDataFim)
        Me.Panel1.Location = New System.Drawing.Point(532, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(345, 36)
        Me.Panel1.TabIndex = 26
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(10, 10)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(80, 20)
        Me.LblVencidas.Text = "Vencidas entre"
        Me.LblVencidas.TabIndex = 28
        Me.LblVencidas.Visible = False
        '
        'cmdDate
        '
        Me.cmdDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDate.Location = New System.Drawing.Point(100, 10)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.Size = New System.Drawing.Size(110, 23)
        Me.cmdDate.TabIndex = 30
        Me.cmdDate.Visible = False
        Me.cmdDate.ShowCheckBox = True
        Me.cmdDate.Checked = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(220, 10)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(110, 23)
        Me.cmdDataFim.TabIndex = 32
        Me.cmdDataFim.Visible = False
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Checked = False
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.geral)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Location = New System.Drawing.Point(10, 154)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(864, 370)
        Me.tab1.TabIndex = 33
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'geral
        '
        Me.geral.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.geral.Controls.Add(Me.Label2)
        Me.geral.Controls.Add(Me.txtDocumento)
        Me.geral.Controls.Add(Me.Label11)
        Me.geral.Controls.Add(Me.cboTipo)
        Me.geral.Controls.Add(Me.Label16)
        Me.geral.Controls.Add(Me.cboTipoOC)
        Me.geral.Controls.Add(Me.Label4)
        Me.geral.Controls.Add(Me.txtValor)
        Me.geral.Controls.Add(Me.Label6)
        Me.geral.Controls.Add(Me.lblValorTotal)
        Me.geral.Controls.Add(Me.Label12)
        Me.geral.Controls.Add(Me.txtObservacao)
        Me.geral.Controls.Add(Me.fraPC)
        Me.geral.Controls.Add(Me.tabVP)
        Me.geral.Location = New System.Drawing.Point(4, 22)
        Me.geral.Name = "geral"
        Me.geral.Padding = New System.Windows.Forms.Padding(3)
        Me.geral.Size = New System.Drawing.Size(856, 362)
        Me.geral.UseVisualStyleBackColor = False
        Me.geral.TabIndex = 34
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
        Me.Label2.TabIndex = 36
        '
        'txtDocumento
        '
        Me.txtDocumento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDocumento.Location = New System.Drawing.Point(10, 28)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(110, 23)
        Me.txtDocumento.TabIndex = 38
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(130, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 18)
        Me.Label11.Text = "Tipo de cobrança"
        Me.Label11.TabIndex = 40
        '
        'cboTipo
        '
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipo.Items.AddRange(New Object() {"A Vista (pago)", "Boletos", "Carnê", "Cheque", "Crédito concedido", "Débito automático", "Depósito Banc.", "Duplicata", "Nota promissória", "Outros"})
        Me.cboTipo.Location = New System.Drawing.Point(130, 28)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(160, 23)
        Me.cboTipo.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(300, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 18)
        Me.Label16.Text = "Tipo"
        Me.Label16.TabIndex = 44
        '
        'cboTipoOC
        '
        Me.cboTipoOC.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboTipoOC.Items.AddRange(New Object() {"C - Conta", "O - Orçamento"})
        Me.cboTipoOC.Location = New System.Drawing.Point(300, 28)
        Me.cboTipoOC.Name = "cboTipoOC"
        Me.cboTipoOC.Size = New System.Drawing.Size(130, 23)
        Me.cboTipoOC.TabIndex = 46
        Me.cboTipoOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(440, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.Text = "Valor"
        Me.Label4.TabIndex = 48
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValor.Location = New System.Drawing.Point(440, 28)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(110, 23)
        Me.txtValor.TabIndex = 50
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(560, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.Text = "Valor total"
        Me.Label6.TabIndex = 52
        '
        'lblValorTotal
        '
        Me.lblValorTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblValorTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblValorTotal.ForeColor = System.Drawing.Color.Black
        Me.lblValorTotal.Location = New System.Drawing.Point(560, 28)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Size = New System.Drawing.Size(110, 20)
        Me.lblValorTotal.Text = "0,00"
        Me.lblValorTotal.TabIndex = 54
        Me.lblValorTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(10, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(250, 18)
        Me.Label12.Text = "Observação"
        Me.Label12.TabIndex = 56
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtObservacao.Location = New System.Drawing.Point(10, 74)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(250, 23)
        Me.txtObservacao.TabIndex = 58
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
        Me.fraPC.Location = New System.Drawing.Point(580, 100)
        Me.fraPC.Name = "fraPC"
        Me.fraPC.Size = New System.Drawing.Size(260, 200)
        Me.fraPC.TabIndex = 59
        Me.fraPC.Visible = False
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
        Me.LblTitPlanoContas.TabIndex = 61
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(10, 28)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 63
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
        Me.cmdPCFind.TabIndex = 65
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(10, 78)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(230, 20)
        Me.lblPlanoContas.TabIndex = 67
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
        Me.LblTitCentroCusto.TabIndex = 69
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(10, 121)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 71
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
        Me.cmdCCFind.TabIndex = 73
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(10, 171)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(230, 20)
        Me.lblCentroCusto.TabIndex = 75
        '
        'tabVP
        '
        Me.tabVP.Controls.Add(Me.TabPage6)
        Me.tabVP.Controls.Add(Me.TabPage7)
        Me.tabVP.Location = New System.Drawing.Point(10, 100)
        Me.tabVP.Name = "tabVP"
        Me.tabVP.SelectedIndex = 0
        Me.tabVP.Size = New System.Drawing.Size(560, 260)
        Me.tabVP.TabIndex = 76
        Me.tabVP.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabVP.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.grdVencimentos)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(552, 252)
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.TabIndex = 77
        '
        'grdVencimentos
        '
        Me.grdVencimentos.AllowUserToResizeRows = False
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Documento, Me.Prazo, Me.Vencimento, Me.Valor, Me.Observacao, Me.CodigoLoja})
        Me.grdVencimentos.Location = New System.Drawing.Point(10, 10)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Size = New System.Drawing.Size(530, 230)
        Me.grdVencimentos.TabIndex = 78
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
        'CodigoLoja
        '
        Me.CodigoLoja.HeaderText = "Loja"
        Me.CodigoLoja.Name = "CodigoLoja"
        Me.CodigoLoja.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Controls.Add(Me.lblCodCaixaPDV)
        Me.TabPage7.Controls.Add(Me.cmdCaixaFindL)
        Me.TabPage7.Controls.Add(Me.lblCaixaDescricaoL)
        Me.TabPage7.Controls.Add(Me.LblCaixaVinculadoInc)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.lblSaldoCx)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(552, 252)
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.TabIndex = 79
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 18)
        Me.Label3.Text = "Caixa do pagamento"
        Me.Label3.TabIndex = 81
        '
        'lblCodCaixaPDV
        '
        Me.lblCodCaixaPDV.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCodCaixaPDV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCodCaixaPDV.ForeColor = System.Drawing.Color.Black
        Me.lblCodCaixaPDV.Location = New System.Drawing.Point(10, 28)
        Me.lblCodCaixaPDV.Name = "lblCodCaixaPDV"
        Me.lblCodCaixaPDV.Size = New System.Drawing.Size(110, 20)
        Me.lblCodCaixaPDV.Text = ""
        Me.lblCodCaixaPDV.TabIndex = 83
        '
        'cmdCaixaFindL
        '
        Me.cmdCaixaFindL.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindL.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFindL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFindL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFindL.Location = New System.Drawing.Point(152, 28)
        Me.cmdCaixaFindL.Name = "cmdCaixaFindL"
        Me.cmdCaixaFindL.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFindL.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFindL.Size = New System.Drawing.Size(28, 27)
        Me.cmdCaixaFindL.UseVisualStyleBackColor = False
        Me.cmdCaixaFindL.TabIndex = 85
        '
        'lblCaixaDescricaoL
        '
        Me.lblCaixaDescricaoL.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDescricaoL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaDescricaoL.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDescricaoL.Location = New System.Drawing.Point(190, 28)
        Me.lblCaixaDescricaoL.Name = "lblCaixaDescricaoL"
        Me.lblCaixaDescricaoL.Size = New System.Drawing.Size(250, 20)
        Me.lblCaixaDescricaoL.TabIndex = 87
        '
        'LblCaixaVinculadoInc
        '
        Me.LblCaixaVinculadoInc.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblCaixaVinculadoInc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblCaixaVinculadoInc.ForeColor = System.Drawing.Color.Black
        Me.LblCaixaVinculadoInc.Location = New System.Drawing.Point(10, 78)
        Me.LblCaixaVinculadoInc.Name = "LblCaixaVinculadoInc"
        Me.LblCaixaVinculadoInc.Size = New System.Drawing.Size(150, 20)
        Me.LblCaixaVinculadoInc.Text = "Caixa vinculado ao PDV"
        Me.LblCaixaVinculadoInc.TabIndex = 89
        Me.LblCaixaVinculadoInc.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(170, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 18)
        Me.Label9.Text = "Saldo do caixa"
        Me.Label9.TabIndex = 91
        '
        'lblSaldoCx
        '
        Me.lblSaldoCx.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblSaldoCx.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblSaldoCx.ForeColor = System.Drawing.Color.Black
        Me.lblSaldoCx.Location = New System.Drawing.Point(170, 78)
        Me.lblSaldoCx.Name = "lblSaldoCx"
        Me.lblSaldoCx.Size = New System.Drawing.Size(110, 20)
        Me.lblSaldoCx.Text = ""
        Me.lblSaldoCx.TabIndex = 93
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
        Me.TabPage4.Controls.Add(Me.LblCaixaVinculado)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.lblTotalPagar)
        Me.TabPage4.Controls.Add(Me.cmdBaixar)
        Me.TabPage4.Controls.Add(Me.lblIDRef)
        Me.TabPage4.Controls.Add(Me.fraPC2)
        Me.TabPage4.Controls.Add(Me.grdAbertas)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(856, 362)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 94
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
        Me.chkTodas.TabIndex = 96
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
        Me.Label15.TabIndex = 98
        '
        'cmdDataPgto
        '
        Me.cmdDataPgto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataPgto.Location = New System.Drawing.Point(110, 28)
        Me.cmdDataPgto.Name = "cmdDataPgto"
        Me.cmdDataPgto.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataPgto.TabIndex = 100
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
        Me.Label13.TabIndex = 102
        '
        'lblCaixaCod
        '
        Me.lblCaixaCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaCod.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaCod.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaCod.Location = New System.Drawing.Point(245, 28)
        Me.lblCaixaCod.Name = "lblCaixaCod"
        Me.lblCaixaCod.Size = New System.Drawing.Size(50, 20)
        Me.lblCaixaCod.TabIndex = 104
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
        Me.cmdCaixaFind.TabIndex = 106
        '
        'lblCaixaDescricao
        '
        Me.lblCaixaDescricao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCaixaDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCaixaDescricao.ForeColor = System.Drawing.Color.Black
        Me.lblCaixaDescricao.Location = New System.Drawing.Point(343, 28)
        Me.lblCaixaDescricao.Name = "lblCaixaDescricao"
        Me.lblCaixaDescricao.Size = New System.Drawing.Size(220, 20)
        Me.lblCaixaDescricao.TabIndex = 108
        '
        'LblCaixaVinculado
        '
        Me.LblCaixaVinculado.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblCaixaVinculado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblCaixaVinculado.ForeColor = System.Drawing.Color.Black
        Me.LblCaixaVinculado.Location = New System.Drawing.Point(573, 28)
        Me.LblCaixaVinculado.Name = "LblCaixaVinculado"
        Me.LblCaixaVinculado.Size = New System.Drawing.Size(150, 20)
        Me.LblCaixaVinculado.Text = "Caixa vinculado ao PDV"
        Me.LblCaixaVinculado.TabIndex = 110
        Me.LblCaixaVinculado.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.Text = "Total a pagar"
        Me.Label8.TabIndex = 112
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
        Me.lblTotalPagar.TabIndex = 114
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
        Me.cmdBaixar.Location = New System.Drawing.Point(130, 60)
        Me.cmdBaixar.Name = "cmdBaixar"
        Me.cmdBaixar.Size = New System.Drawing.Size(90, 30)
        Me.cmdBaixar.Text = "Baixar"
        Me.cmdBaixar.UseVisualStyleBackColor = False
        Me.cmdBaixar.TabIndex = 116
        '
        'lblIDRef
        '
        Me.lblIDRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblIDRef.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblIDRef.ForeColor = System.Drawing.Color.Black
        Me.lblIDRef.Location = New System.Drawing.Point(230, 78)
        Me.lblIDRef.Name = "lblIDRef"
        Me.lblIDRef.Size = New System.Drawing.Size(1, 1)
        Me.lblIDRef.Text = ""
        Me.lblIDRef.TabIndex = 118
        Me.lblIDRef.Visible = False
        '
        'fraPC2
        '
        Me.fraPC2.Controls.Add(Me.Label7)
        Me.fraPC2.Controls.Add(Me.txtPContas2)
        Me.fraPC2.Controls.Add(Me.cmdPCFind2)
        Me.fraPC2.Controls.Add(Me.lblPlanoContas2)
        Me.fraPC2.Controls.Add(Me.Label10)
        Me.fraPC2.Controls.Add(Me.txtCCusto2)
        Me.fraPC2.Controls.Add(Me.cmdCCFind2)
        Me.fraPC2.Controls.Add(Me.lblCentroCusto2)
        Me.fraPC2.Location = New System.Drawing.Point(10, 103)
        Me.fraPC2.Name = "fraPC2"
        Me.fraPC2.Size = New System.Drawing.Size(836, 62)
        Me.fraPC2.TabIndex = 119
        Me.fraPC2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 18)
        Me.Label7.Text = "Plano de contas"
        Me.Label7.TabIndex = 121
        '
        'txtPContas2
        '
        Me.txtPContas2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas2.Location = New System.Drawing.Point(10, 28)
        Me.txtPContas2.Name = "txtPContas2"
        Me.txtPContas2.Size = New System.Drawing.Size(90, 23)
        Me.txtPContas2.TabIndex = 123
        '
        'cmdPCFind2
        '
        Me.cmdPCFind2.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind2.FlatAppearance.BorderSize = 0
        Me.cmdPCFind2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind2.Location = New System.Drawing.Point(131, 28)
        Me.cmdPCFind2.Name = "cmdPCFind2"
        Me.cmdPCFind2.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind2.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind2.Size = New System.Drawing.Size(28, 27)
        Me.cmdPCFind2.UseVisualStyleBackColor = False
        Me.cmdPCFind2.TabIndex = 125
        '
        'lblPlanoContas2
        '
        Me.lblPlanoContas2.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas2.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas2.Location = New System.Drawing.Point(169, 28)
        Me.lblPlanoContas2.Name = "lblPlanoContas2"
        Me.lblPlanoContas2.Size = New System.Drawing.Size(200, 20)
        Me.lblPlanoContas2.TabIndex = 127
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(379, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 18)
        Me.Label10.Text = "Centro de custo"
        Me.Label10.TabIndex = 129
        '
        'txtCCusto2
        '
        Me.txtCCusto2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto2.Location = New System.Drawing.Point(379, 28)
        Me.txtCCusto2.Name = "txtCCusto2"
        Me.txtCCusto2.Size = New System.Drawing.Size(90, 23)
        Me.txtCCusto2.TabIndex = 131
        '
        'cmdCCFind2
        '
        Me.cmdCCFind2.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind2.FlatAppearance.BorderSize = 0
        Me.cmdCCFind2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind2.Location = New System.Drawing.Point(500, 28)
        Me.cmdCCFind2.Name = "cmdCCFind2"
        Me.cmdCCFind2.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind2.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind2.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind2.UseVisualStyleBackColor = False
        Me.cmdCCFind2.TabIndex = 133
        '
        'lblCentroCusto2
        '
        Me.lblCentroCusto2.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto2.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto2.Location = New System.Drawing.Point(538, 28)
        Me.lblCentroCusto2.Name = "lblCentroCusto2"
        Me.lblCentroCusto2.Size = New System.Drawing.Size(200, 20)
        Me.lblCentroCusto2.TabIndex = 135
        '
        'grdAbertas
        '
        Me.grdAbertas.AllowUserToResizeRows = False
        Me.grdAbertas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAbertas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Id_Chave, Me.Baixar, Me.CodigoParticipante, Me.Fornecedor, Me.DocumentoAB, Me.DataGridViewTextBoxColumn1, Me.VencimentoAb, Me.ValorParcela, Me.Desconto, Me.Acrescimo, Me.TipoConta, Me.CodPlanoContas, Me.PCEditavel, Me.PlanoContas, Me.CodCentroCusto, Me.CentroCusto, Me.DataGridViewTextBoxColumn2, Me.EmMaos, Me.Empresa, Me.AbObservacao, Me.TipoOR, Me.BigKey})
        Me.grdAbertas.Location = New System.Drawing.Point(10, 170)
        Me.grdAbertas.Name = "grdAbertas"
        Me.grdAbertas.RowHeadersWidth = 25
        Me.grdAbertas.Size = New System.Drawing.Size(836, 185)
        Me.grdAbertas.TabIndex = 136
        Me.grdAbertas.AllowUserToAddRows = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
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
        'CodigoParticipante
        '
        Me.CodigoParticipante.DataPropertyName = "CodigoParticipante"
        Me.CodigoParticipante.HeaderText = "Cód."
        Me.CodigoParticipante.Name = "CodigoParticipante"
        Me.CodigoParticipante.Visible = False
        '
        'Fornecedor
        '
        Me.Fornecedor.DataPropertyName = "Participante"
        Me.Fornecedor.HeaderText = "Fornecedor"
        Me.Fornecedor.Name = "Fornecedor"
        Me.Fornecedor.ReadOnly = True
        '
        'DocumentoAB
        '
        Me.DocumentoAB.DataPropertyName = "NumeroDocumento"
        Me.DocumentoAB.HeaderText = "Documento"
        Me.DocumentoAB.Name = "DocumentoAB"
        Me.DocumentoAB.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Parcela"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Parcela"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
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
        'TipoConta
        '
        Me.TipoConta.DataPropertyName = "TipoCobranca"
        Me.TipoConta.HeaderText = "Cobrança"
        Me.TipoConta.Name = "TipoConta"
        '
        'CodPlanoContas
        '
        Me.CodPlanoContas.DataPropertyName = "CPlanoContas"
        Me.CodPlanoContas.HeaderText = "Cód. PC"
        Me.CodPlanoContas.Name = "CodPlanoContas"
        Me.CodPlanoContas.Visible = False
        '
        'PCEditavel
        '
        Me.PCEditavel.HeaderText = "PCEditavel"
        Me.PCEditavel.Name = "PCEditavel"
        Me.PCEditavel.Visible = False
        '
        'PlanoContas
        '
        Me.PlanoContas.DataPropertyName = "PlanoContas"
        Me.PlanoContas.HeaderText = "Plano de contas"
        Me.PlanoContas.Name = "PlanoContas"
        Me.PlanoContas.Visible = False
        Me.PlanoContas.ReadOnly = True
        '
        'CodCentroCusto
        '
        Me.CodCentroCusto.DataPropertyName = "CCentroCusto"
        Me.CodCentroCusto.HeaderText = "Cód. CC"
        Me.CodCentroCusto.Name = "CodCentroCusto"
        Me.CodCentroCusto.Visible = False
        '
        'CentroCusto
        '
        Me.CentroCusto.DataPropertyName = "CentroCusto"
        Me.CentroCusto.HeaderText = "Centro de custo"
        Me.CentroCusto.Name = "CentroCusto"
        Me.CentroCusto.Visible = False
        Me.CentroCusto.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DataFaturamento"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Faturamento"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'EmMaos
        '
        Me.EmMaos.DataPropertyName = "BoletoMaos"
        Me.EmMaos.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.EmMaos.HeaderText = "Em mãos"
        Me.EmMaos.Name = "EmMaos"
        Me.EmMaos.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        '
        'AbObservacao
        '
        Me.AbObservacao.DataPropertyName = "Observacao"
        Me.AbObservacao.HeaderText = "Observação"
        Me.AbObservacao.Name = "AbObservacao"
        '
        'TipoOR
        '
        Me.TipoOR.DataPropertyName = "TipoOC"
        Me.TipoOR.HeaderText = "Tipo"
        Me.TipoOR.Name = "TipoOR"
        Me.TipoOR.Visible = False
        '
        'BigKey
        '
        Me.BigKey.DataPropertyName = "BigKey"
        Me.BigKey.HeaderText = "Big Key"
        Me.BigKey.Name = "BigKey"
        Me.BigKey.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.grdPagas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(856, 362)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 137
        '
        'grdPagas
        '
        Me.grdPagas.AllowUserToResizeRows = False
        Me.grdPagas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPagas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_ChavePg, Me.PgCedente, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn12, Me.Pagamento, Me.ValorPgto, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn14, Me.HPCEditavel, Me.HCodPC, Me.HPlanoContas, Me.DataGridViewTextBoxColumn16})
        Me.grdPagas.Location = New System.Drawing.Point(10, 10)
        Me.grdPagas.Name = "grdPagas"
        Me.grdPagas.RowHeadersWidth = 25
        Me.grdPagas.Size = New System.Drawing.Size(836, 340)
        Me.grdPagas.TabIndex = 138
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
        'PgCedente
        '
        Me.PgCedente.DataPropertyName = "Participante"
        Me.PgCedente.HeaderText = "Fornecedor"
        Me.PgCedente.Name = "PgCedente"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "NumeroDocumento"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Documento"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Vencimento"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Vencimento"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "ValorParcela"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Valor"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DataPagamento"
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        '
        'ValorPgto
        '
        Me.ValorPgto.DataPropertyName = "ValorRecebido"
        Me.ValorPgto.HeaderText = "Valor pago"
        Me.ValorPgto.Name = "ValorPgto"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Parcela"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Parcela"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "TipoCobranca"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Cobrança"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'HPCEditavel
        '
        Me.HPCEditavel.HeaderText = "PCEditavel"
        Me.HPCEditavel.Name = "HPCEditavel"
        Me.HPCEditavel.Visible = False
        '
        'HCodPC
        '
        Me.HCodPC.DataPropertyName = "CPlanoContas"
        Me.HCodPC.HeaderText = "Cód. PC"
        Me.HCodPC.Name = "HCodPC"
        Me.HCodPC.Visible = False
        '
        'HPlanoContas
        '
        Me.HPlanoContas.DataPropertyName = "PlanoContas"
        Me.HPlanoContas.HeaderText = "Plano de contas"
        Me.HPlanoContas.Name = "HPlanoContas"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Observacao"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Observação"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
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
        Me.cmdGravar.TabIndex = 140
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
        Me.cmdCancelar.TabIndex = 142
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
        Me.cmdExcluir.TabIndex = 144
        Me.cmdExcluir.Visible = False
        '
        'cmdDesfazerPago
        '
        Me.cmdDesfazerPago.BackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDesfazerPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDesfazerPago.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdDesfazerPago.ForeColor = System.Drawing.Color.White
        Me.cmdDesfazerPago.Location = New System.Drawing.Point(310, 528)
        Me.cmdDesfazerPago.Name = "cmdDesfazerPago"
        Me.cmdDesfazerPago.Size = New System.Drawing.Size(160, 30)
        Me.cmdDesfazerPago.Text = "Desfazer pagamento"
        Me.cmdDesfazerPago.UseVisualStyleBackColor = False
        Me.cmdDesfazerPago.TabIndex = 146
        Me.cmdDesfazerPago.Visible = False
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(560, 533)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.TabIndex = 148
        Me.LblProcessando.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(540, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 18)
        Me.Label5.Text = ""
        Me.Label5.TabIndex = 150
        '
        'f_ContasP_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 580)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.cmdDesfazerPago)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LblTab)
        Me.Controls.Add(Me.PN_BotaoFlat1)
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
        Me.Name = "f_ContasP_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contas a Pagar"
        Me.fraPC2.ResumeLayout(False)
        Me.fraPC2.PerformLayout()
        Me.fraPC.ResumeLayout(False)
        Me.fraPC.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.tabVP.ResumeLayout(False)
        CType(Me.grdPagas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdAbertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.geral.ResumeLayout(False)
        Me.geral.PerformLayout()
        Me.tab1.ResumeLayout(False)
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
