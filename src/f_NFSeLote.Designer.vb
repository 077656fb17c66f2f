<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_NFSeLote
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents grdLote As System.Windows.Forms.DataGridView
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTotalContas As System.Windows.Forms.Label
    Friend WithEvents cmdFiltros As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdNotasLote As ZenteVio.PN_BotaoFlat
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtServico As System.Windows.Forms.TextBox
    Friend WithEvents cmdPesquisa As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdProdutosFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblCNAE As System.Windows.Forms.Label
    Friend WithEvents lblCodPrefeitura As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents cboUF As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmdClientesFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtValorFim As System.Windows.Forms.TextBox
    Friend WithEvents txtValorIni As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblTitPlanoContas As System.Windows.Forms.Label
    Friend WithEvents cmdPCFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblTitCentroCusto As System.Windows.Forms.Label
    Friend WithEvents cmdCCFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtCCusto As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanoContas As System.Windows.Forms.Label
    Friend WithEvents lblCentroCusto As System.Windows.Forms.Label
    Friend WithEvents txtPContas As System.Windows.Forms.TextBox
    Friend WithEvents txtBoleto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Seleciona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Id_Conta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Retido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Endereco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bairro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Municipio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodMunicipio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkRPSPend As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAtualizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdReenviar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents LblProximos As System.Windows.Forms.Label
    Friend WithEvents cmdNotasLote50 As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdAtualizaGeral As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblTotNEnv As System.Windows.Forms.Label
    Friend WithEvents LblTotPendentes As System.Windows.Forms.Label
    Friend WithEvents LblTotAutorizados As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Label28 As Label
	Friend WithEvents txtISSQN As TextBox
	Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
	Friend WithEvents Label29 As Label

    Dim varShow As Boolean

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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.grdLote = New System.Windows.Forms.DataGridView()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTotalContas = New System.Windows.Forms.Label()
        Me.cmdFiltros = New ZenteVio.PN_BotaoFlat()
        Me.cmdNotasLote = New ZenteVio.PN_BotaoFlat()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtServico = New System.Windows.Forms.TextBox()
        Me.cmdPesquisa = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblCNAE = New System.Windows.Forms.Label()
        Me.lblCodPrefeitura = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboMunicipio = New System.Windows.Forms.ComboBox()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtValorFim = New System.Windows.Forms.TextBox()
        Me.txtValorIni = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.txtBoleto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Id_Conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bairro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Municipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodMunicipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkRPSPend = New System.Windows.Forms.CheckBox()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdReenviar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.LblProximos = New System.Windows.Forms.Label()
        Me.cmdNotasLote50 = New ZenteVio.PN_BotaoFlat()
        Me.cmdAtualizaGeral = New ZenteVio.PN_BotaoFlat()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblTotNEnv = New System.Windows.Forms.Label()
        Me.LblTotPendentes = New System.Windows.Forms.Label()
        Me.LblTotAutorizados = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtISSQN = New System.Windows.Forms.TextBox()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 67)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 370)
        Me.tab1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdLote)
        Me.TabPage3.Controls.Add(Me.chkTodas)
        Me.TabPage3.Controls.Add(Me.chkRPSPend)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.LblTotalContas)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.LblTotal)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.LblTotAutorizados)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.LblTotPendentes)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.LblTotNEnv)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.LblProximos)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.txtISSQN)
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 345)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Lote"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdLote
        '
        Me.grdLote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Seleciona, Me.Id_Conta, Me.Situacao, Me.RPS, Me.CodigoCliente, Me.Cliente, Me.Valor, Me.Retido, Me.CPF, Me.Endereco, Me.Numero, Me.Bairro, Me.CEP, Me.Municipio, Me.Email, Me.CodMunicipio})
        Me.grdLote.BackgroundColor = System.Drawing.Color.White
        Me.grdLote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLote.RowHeadersWidth = 25
        Me.grdLote.Location = New System.Drawing.Point(6, 6)
        Me.grdLote.Name = "grdLote"
        Me.grdLote.Size = New System.Drawing.Size(852, 270)
        Me.grdLote.TabIndex = 2
        Me.grdLote.AllowUserToAddRows = False
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Location = New System.Drawing.Point(6, 282)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(59, 21)
        Me.chkTodas.TabIndex = 3
        Me.chkTodas.Text = "Todas"
        '
        'chkRPSPend
        '
        Me.chkRPSPend.AutoSize = True
        Me.chkRPSPend.Location = New System.Drawing.Point(71, 282)
        Me.chkRPSPend.Name = "chkRPSPend"
        Me.chkRPSPend.Size = New System.Drawing.Size(136, 21)
        Me.chkRPSPend.TabIndex = 4
        Me.chkRPSPend.Text = "Só RPS pendentes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(213, 282)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Total"
        '
        'LblTotalContas
        '
        Me.LblTotalContas.AutoSize = True
        Me.LblTotalContas.Location = New System.Drawing.Point(262, 282)
        Me.LblTotalContas.Name = "LblTotalContas"
        Me.LblTotalContas.Size = New System.Drawing.Size(36, 17)
        Me.LblTotalContas.TabIndex = 6
        Me.LblTotalContas.Text = "0,00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(350, 282)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 17)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Contas"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(407, 282)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(20, 17)
        Me.LblTotal.TabIndex = 8
        Me.LblTotal.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(441, 282)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 17)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Autorizadas"
        '
        'LblTotAutorizados
        '
        Me.LblTotAutorizados.AutoSize = True
        Me.LblTotAutorizados.Location = New System.Drawing.Point(535, 282)
        Me.LblTotAutorizados.Name = "LblTotAutorizados"
        Me.LblTotAutorizados.Size = New System.Drawing.Size(20, 17)
        Me.LblTotAutorizados.TabIndex = 10
        Me.LblTotAutorizados.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(569, 282)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 17)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Pendentes"
        '
        'LblTotPendentes
        '
        Me.LblTotPendentes.AutoSize = True
        Me.LblTotPendentes.Location = New System.Drawing.Point(648, 282)
        Me.LblTotPendentes.Name = "LblTotPendentes"
        Me.LblTotPendentes.Size = New System.Drawing.Size(20, 17)
        Me.LblTotPendentes.TabIndex = 12
        Me.LblTotPendentes.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(682, 282)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 17)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Não enviadas"
        '
        'LblTotNEnv
        '
        Me.LblTotNEnv.AutoSize = True
        Me.LblTotNEnv.Location = New System.Drawing.Point(784, 282)
        Me.LblTotNEnv.Name = "LblTotNEnv"
        Me.LblTotNEnv.Size = New System.Drawing.Size(20, 17)
        Me.LblTotNEnv.TabIndex = 14
        Me.LblTotNEnv.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(299, 309)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 17)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Próximos"
        '
        'LblProximos
        '
        Me.LblProximos.AutoSize = True
        Me.LblProximos.Location = New System.Drawing.Point(371, 309)
        Me.LblProximos.Name = "LblProximos"
        Me.LblProximos.Size = New System.Drawing.Size(20, 17)
        Me.LblProximos.TabIndex = 16
        Me.LblProximos.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 309)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 17)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "ISSQN (%)"
        '
        'txtISSQN
        '
        Me.txtISSQN.Location = New System.Drawing.Point(85, 309)
        Me.txtISSQN.Name = "txtISSQN"
        Me.txtISSQN.Size = New System.Drawing.Size(60, 23)
        Me.txtISSQN.TabIndex = 18
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(151, 309)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(64, 30)
        Me.PN_BotaoFlat1.TabIndex = 19
        Me.PN_BotaoFlat1.Text = "Gravar"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(221, 309)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 17)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(247, 309)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 17)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = ""
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(273, 309)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(20, 17)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.cmdDataIni)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.cmdDataFim)
        Me.TabPage4.Controls.Add(Me.LblVencidas)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.cboTipo)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.txtCliente)
        Me.TabPage4.Controls.Add(Me.cmdClientesFind)
        Me.TabPage4.Controls.Add(Me.lblCliente)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.txtCPF)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.txtDocumento)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.txtBoleto)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.txtValorIni)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.txtValorFim)
        Me.TabPage4.Controls.Add(Me.LblTitPlanoContas)
        Me.TabPage4.Controls.Add(Me.txtPContas)
        Me.TabPage4.Controls.Add(Me.cmdPCFind)
        Me.TabPage4.Controls.Add(Me.lblPlanoContas)
        Me.TabPage4.Controls.Add(Me.LblTitCentroCusto)
        Me.TabPage4.Controls.Add(Me.txtCCusto)
        Me.TabPage4.Controls.Add(Me.cmdCCFind)
        Me.TabPage4.Controls.Add(Me.lblCentroCusto)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.txtProduto)
        Me.TabPage4.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage4.Controls.Add(Me.txtServico)
        Me.TabPage4.Controls.Add(Me.lblCNAE)
        Me.TabPage4.Controls.Add(Me.lblCodPrefeitura)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.cboUF)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.cboMunicipio)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.cmdPesquisa)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 257)
        Me.TabPage4.TabIndex = 23
        Me.TabPage4.Text = "Filtros"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Vencimento de"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(115, 6)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 25
        Me.cmdDataIni.ShowCheckBox = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(221, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 17)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "até"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(255, 6)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 27
        Me.cmdDataFim.ShowCheckBox = True
        '
        'LblVencidas
        '
        Me.LblVencidas.AutoSize = True
        Me.LblVencidas.Location = New System.Drawing.Point(361, 6)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(20, 17)
        Me.LblVencidas.TabIndex = 28
        Me.LblVencidas.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(387, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 17)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Tipo"
        '
        'cboTipo
        '
        Me.cboTipo.Items.AddRange(New Object() {"Todas", "Em aberto", "Pagas"})
        Me.cboTipo.Location = New System.Drawing.Point(429, 6)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(160, 23)
        Me.cboTipo.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(70, 35)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(120, 23)
        Me.txtCliente.TabIndex = 32
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = My.Resources.Resources.procura
        Me.cmdClientesFind.Location = New System.Drawing.Point(196, 35)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdClientesFind.TabIndex = 33
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Location = New System.Drawing.Point(228, 35)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(20, 17)
        Me.lblCliente.TabIndex = 34
        Me.lblCliente.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(254, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(326, 35)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(120, 23)
        Me.txtCPF.TabIndex = 36
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 17)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Documento"
        '
        'txtDocumento
        '
        Me.txtDocumento.Location = New System.Drawing.Point(85, 67)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(120, 23)
        Me.txtDocumento.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(211, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 17)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Boleto"
        '
        'txtBoleto
        '
        Me.txtBoleto.Location = New System.Drawing.Point(268, 67)
        Me.txtBoleto.Name = "txtBoleto"
        Me.txtBoleto.Size = New System.Drawing.Size(120, 23)
        Me.txtBoleto.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(394, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 17)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Valor de"
        '
        'txtValorIni
        '
        Me.txtValorIni.Location = New System.Drawing.Point(466, 67)
        Me.txtValorIni.Name = "txtValorIni"
        Me.txtValorIni.Size = New System.Drawing.Size(120, 23)
        Me.txtValorIni.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(592, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 17)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "até"
        '
        'txtValorFim
        '
        Me.txtValorFim.Location = New System.Drawing.Point(626, 67)
        Me.txtValorFim.Name = "txtValorFim"
        Me.txtValorFim.Size = New System.Drawing.Size(120, 23)
        Me.txtValorFim.TabIndex = 44
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.AutoSize = True
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(6, 96)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(118, 17)
        Me.LblTitPlanoContas.TabIndex = 45
        Me.LblTitPlanoContas.Text = "Plano de contas"
        '
        'txtPContas
        '
        Me.txtPContas.Location = New System.Drawing.Point(130, 96)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(120, 23)
        Me.txtPContas.TabIndex = 46
        '
        'cmdPCFind
        '
        Me.cmdPCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.BorderSize = 0
        Me.cmdPCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind.Image = My.Resources.Resources.procura
        Me.cmdPCFind.Location = New System.Drawing.Point(256, 96)
        Me.cmdPCFind.Name = "cmdPCFind"
        Me.cmdPCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdPCFind.TabIndex = 47
        Me.cmdPCFind.UseVisualStyleBackColor = False
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.AutoSize = True
        Me.lblPlanoContas.Location = New System.Drawing.Point(288, 96)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(20, 17)
        Me.lblPlanoContas.TabIndex = 48
        Me.lblPlanoContas.Text = ""
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.AutoSize = True
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(6, 128)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(118, 17)
        Me.LblTitCentroCusto.TabIndex = 49
        Me.LblTitCentroCusto.Text = "Centro de custo"
        '
        'txtCCusto
        '
        Me.txtCCusto.Location = New System.Drawing.Point(130, 128)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(120, 23)
        Me.txtCCusto.TabIndex = 50
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Image = My.Resources.Resources.procura
        Me.cmdCCFind.Location = New System.Drawing.Point(256, 128)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdCCFind.TabIndex = 51
        Me.cmdCCFind.UseVisualStyleBackColor = False
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoSize = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(288, 128)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(20, 17)
        Me.lblCentroCusto.TabIndex = 52
        Me.lblCentroCusto.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 17)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "Serviço"
        '
        'txtProduto
        '
        Me.txtProduto.Location = New System.Drawing.Point(70, 160)
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(120, 23)
        Me.txtProduto.TabIndex = 54
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(196, 160)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 55
        Me.cmdProdutosFind.UseVisualStyleBackColor = False
        '
        'txtServico
        '
        Me.txtServico.Location = New System.Drawing.Point(228, 160)
        Me.txtServico.Name = "txtServico"
        Me.txtServico.Size = New System.Drawing.Size(200, 23)
        Me.txtServico.TabIndex = 56
        '
        'lblCNAE
        '
        Me.lblCNAE.AutoSize = True
        Me.lblCNAE.Location = New System.Drawing.Point(434, 160)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(20, 17)
        Me.lblCNAE.TabIndex = 57
        Me.lblCNAE.Text = ""
        '
        'lblCodPrefeitura
        '
        Me.lblCodPrefeitura.AutoSize = True
        Me.lblCodPrefeitura.Location = New System.Drawing.Point(530, 160)
        Me.lblCodPrefeitura.Name = "lblCodPrefeitura"
        Me.lblCodPrefeitura.Size = New System.Drawing.Size(20, 17)
        Me.lblCodPrefeitura.TabIndex = 58
        Me.lblCodPrefeitura.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 17)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "UF"
        '
        'cboUF
        '
        Me.cboUF.Location = New System.Drawing.Point(33, 192)
        Me.cboUF.Name = "cboUF"
        Me.cboUF.Size = New System.Drawing.Size(160, 23)
        Me.cboUF.TabIndex = 60
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(199, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Município"
        '
        'cboMunicipio
        '
        Me.cboMunicipio.Location = New System.Drawing.Point(278, 192)
        Me.cboMunicipio.Name = "cboMunicipio"
        Me.cboMunicipio.Size = New System.Drawing.Size(160, 23)
        Me.cboMunicipio.TabIndex = 62
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(444, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(470, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 17)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(496, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 17)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(522, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 17)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(548, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 17)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(574, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 17)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(600, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 17)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = ""
        '
        'cmdPesquisa
        '
        Me.cmdPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisa.Location = New System.Drawing.Point(6, 221)
        Me.cmdPesquisa.Name = "cmdPesquisa"
        Me.cmdPesquisa.Size = New System.Drawing.Size(88, 30)
        Me.cmdPesquisa.TabIndex = 70
        Me.cmdPesquisa.Text = "Pesquisar"
        Me.cmdPesquisa.UseVisualStyleBackColor = False
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 71
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 72
        Me.picIcone.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(260, 50)
        Me.lblTitulo.TabIndex = 73
        Me.lblTitulo.Text = "NFS-e em lote"
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Image = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.Location = New System.Drawing.Point(792, 9)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(40, 40)
        Me.cmdMinimizar.TabIndex = 74
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(838, 9)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(40, 40)
        Me.cmdSair.TabIndex = 75
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdFiltros)
        Me.barRodape.Controls.Add(Me.cmdNotasLote)
        Me.barRodape.Controls.Add(Me.cmdNotasLote50)
        Me.barRodape.Controls.Add(Me.cmdAtualizar)
        Me.barRodape.Controls.Add(Me.cmdAtualizaGeral)
        Me.barRodape.Controls.Add(Me.cmdReenviar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblProcessando)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 76
        '
        'cmdFiltros
        '
        Me.cmdFiltros.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltros.Location = New System.Drawing.Point(3, 3)
        Me.cmdFiltros.Name = "cmdFiltros"
        Me.cmdFiltros.Size = New System.Drawing.Size(72, 30)
        Me.cmdFiltros.TabIndex = 77
        Me.cmdFiltros.Text = "Filtros"
        Me.cmdFiltros.UseVisualStyleBackColor = False
        '
        'cmdNotasLote
        '
        Me.cmdNotasLote.BackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasLote.Location = New System.Drawing.Point(81, 3)
        Me.cmdNotasLote.Name = "cmdNotasLote"
        Me.cmdNotasLote.Size = New System.Drawing.Size(112, 30)
        Me.cmdNotasLote.TabIndex = 78
        Me.cmdNotasLote.Text = "Enviar NFS-e"
        Me.cmdNotasLote.UseVisualStyleBackColor = False
        '
        'cmdNotasLote50
        '
        Me.cmdNotasLote50.BackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasLote50.Location = New System.Drawing.Point(199, 3)
        Me.cmdNotasLote50.Name = "cmdNotasLote50"
        Me.cmdNotasLote50.Size = New System.Drawing.Size(88, 30)
        Me.cmdNotasLote50.TabIndex = 79
        Me.cmdNotasLote50.Text = "Enviar 50"
        Me.cmdNotasLote50.UseVisualStyleBackColor = False
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Location = New System.Drawing.Point(293, 3)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.Size = New System.Drawing.Size(120, 30)
        Me.cmdAtualizar.TabIndex = 80
        Me.cmdAtualizar.Text = "Consultar RPS"
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        '
        'cmdAtualizaGeral
        '
        Me.cmdAtualizaGeral.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizaGeral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizaGeral.Location = New System.Drawing.Point(419, 3)
        Me.cmdAtualizaGeral.Name = "cmdAtualizaGeral"
        Me.cmdAtualizaGeral.Size = New System.Drawing.Size(136, 30)
        Me.cmdAtualizaGeral.TabIndex = 81
        Me.cmdAtualizaGeral.Text = "Atualizar todas"
        Me.cmdAtualizaGeral.UseVisualStyleBackColor = False
        '
        'cmdReenviar
        '
        Me.cmdReenviar.BackColor = System.Drawing.Color.Transparent
        Me.cmdReenviar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdReenviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdReenviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReenviar.Location = New System.Drawing.Point(561, 3)
        Me.cmdReenviar.Name = "cmdReenviar"
        Me.cmdReenviar.Size = New System.Drawing.Size(80, 30)
        Me.cmdReenviar.TabIndex = 82
        Me.cmdReenviar.Text = "Reenviar"
        Me.cmdReenviar.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Location = New System.Drawing.Point(647, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(128, 30)
        Me.cmdCancelar.TabIndex = 83
        Me.cmdCancelar.Text = "Cancelar NFS-e"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(781, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblStatus.TabIndex = 84
        Me.LblStatus.Text = ""
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(3, 35)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(111, 17)
        Me.LblProcessando.TabIndex = 85
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.Visible = False
        '
        'ToolTip1
        '
        '
        'Id
        '
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = ""
        Me.Seleciona.Name = "Seleciona"
        '
        'Id_Conta
        '
        Me.Id_Conta.HeaderText = "Conta"
        Me.Id_Conta.Name = "Id_Conta"
        '
        'Situacao
        '
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        '
        'RPS
        '
        Me.RPS.HeaderText = "RPS"
        Me.RPS.Name = "RPS"
        '
        'CodigoCliente
        '
        Me.CodigoCliente.HeaderText = "Cód."
        Me.CodigoCliente.Name = "CodigoCliente"
        '
        'Cliente
        '
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'Retido
        '
        Me.Retido.HeaderText = "Retido"
        Me.Retido.Name = "Retido"
        '
        'CPF
        '
        Me.CPF.HeaderText = "CPF"
        Me.CPF.Name = "CPF"
        '
        'Endereco
        '
        Me.Endereco.HeaderText = "Endereço"
        Me.Endereco.Name = "Endereco"
        '
        'Numero
        '
        Me.Numero.HeaderText = "Número"
        Me.Numero.Name = "Numero"
        '
        'Bairro
        '
        Me.Bairro.HeaderText = "Bairro"
        Me.Bairro.Name = "Bairro"
        '
        'CEP
        '
        Me.CEP.HeaderText = "CEP"
        Me.CEP.Name = "CEP"
        '
        'Municipio
        '
        Me.Municipio.HeaderText = "Município"
        Me.Municipio.Name = "Municipio"
        '
        'Email
        '
        Me.Email.HeaderText = "E-mail"
        Me.Email.Name = "Email"
        '
        'CodMunicipio
        '
        Me.CodMunicipio.HeaderText = "Cód. Mun."
        Me.CodMunicipio.Name = "CodMunicipio"
        '
        'f_NFSeLote
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.barRodape)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_NFSeLote"
        Me.ShowInTaskbar = False
        Me.Text = "NFS-e em lote"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
