Partial Class f_Pagamentos
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdPagamentoD As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdPagamentoP As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdPagamentoC As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdPagamentoT As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblValorPagar As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents grdPgtos As System.Windows.Forms.DataGridView
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblComando As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblJuros As System.Windows.Forms.Label
    Friend WithEvents cmdConfig As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblAcrescimoTotal As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDescMaxPrz As System.Windows.Forms.TextBox
    Friend WithEvents txtAcrescimo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelConfigPrazo As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdCancelDin As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGravaDin As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDescMaxDin As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtParcelas As System.Windows.Forms.TextBox
    Friend WithEvents cboFC As System.Windows.Forms.ComboBox
    Friend WithEvents grdVencimentos As System.Windows.Forms.DataGridView
    Friend WithEvents Parcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorPrazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtChequeValor As System.Windows.Forms.TextBox
    Friend WithEvents lblTrocoCheque As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents fraConfigCartao As System.Windows.Forms.Panel
    Friend WithEvents LblTitPlanoContas As System.Windows.Forms.Label
    Friend WithEvents txtCJuros As System.Windows.Forms.TextBox
    Friend WithEvents cmdConfirmaCartao As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCartaoParc As System.Windows.Forms.TextBox
    Friend WithEvents txtCartaoValor As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTipoCD As System.Windows.Forms.ComboBox
    Friend WithEvents cboBandeira As System.Windows.Forms.ComboBox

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdPagamentoD = New ZenteVio.PN_BotaoFlat()
        Me.cmdPagamentoP = New ZenteVio.PN_BotaoFlat()
        Me.cmdPagamentoC = New ZenteVio.PN_BotaoFlat()
        Me.cmdPagamentoT = New ZenteVio.PN_BotaoFlat()
        Me.lblValorPagar = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.LblComando = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblJuros = New System.Windows.Forms.Label()
        Me.cmdConfig = New ZenteVio.PN_BotaoFlat()
        Me.lblAcrescimoTotal = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDescMaxPrz = New System.Windows.Forms.TextBox()
        Me.txtAcrescimo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdCancelConfigPrazo = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmdCancelDin = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravaDin = New ZenteVio.PN_BotaoFlat()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDescMaxDin = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtParcelas = New System.Windows.Forms.TextBox()
        Me.cboFC = New System.Windows.Forms.ComboBox()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPrazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtChequeValor = New System.Windows.Forms.TextBox()
        Me.lblTrocoCheque = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.fraConfigCartao = New System.Windows.Forms.Panel()
        Me.LblTitPlanoContas = New System.Windows.Forms.Label()
        Me.txtCJuros = New System.Windows.Forms.TextBox()
        Me.cmdConfirmaCartao = New ZenteVio.PN_BotaoFlat()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCartaoParc = New System.Windows.Forms.TextBox()
        Me.txtCartaoValor = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboTipoCD = New System.Windows.Forms.ComboBox()
        Me.cboBandeira = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtDinheiro = New System.Windows.Forms.TextBox()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tabPgto = New ZenteVio.PN_Tab()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.Creditos = New System.Windows.Forms.TabPage()
        Me.txtCredito = New System.Windows.Forms.TextBox()
        Me.lblCredito = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdCreditos = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmdCondEsp = New ZenteVio.PN_BotaoFlat()
        Me.lblDisponivel = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblCredUtilizado = New System.Windows.Forms.Label()
        Me.cmdConfirma = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.lblDocumento = New System.Windows.Forms.Label()
        Me.lblVlrParcCartao = New System.Windows.Forms.Label()
        Me.lblVlrParcPrz = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.txtValeCredito = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.LblValorPago = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.txtValorConvenio = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboConvenio = New System.Windows.Forms.ComboBox()
        Me.cmdConvenio = New ZenteVio.PN_BotaoFlat()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.grdVencCartoes = New System.Windows.Forms.DataGridView()
        Me.crtCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrtVencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrtValorPrazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.cboMoedas = New System.Windows.Forms.ComboBox()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorOriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblDolar = New System.Windows.Forms.Label()
        Me.LblPeso = New System.Windows.Forms.Label()
        Me.LblReais = New System.Windows.Forms.Label()
        Me.cmdPIX = New ZenteVio.PN_BotaoFlat()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.cmdPgtoPIX = New ZenteVio.PN_BotaoFlat()
        Me.txtPIX = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.picPIX = New System.Windows.Forms.PictureBox()
        Me.barTitulo.SuspendLayout()
        Me.tabPgto.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.fraConfigCartao.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Creditos.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVencCartoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPIX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Valor a pagar"
        '
        'lblValorPagar
        '
        Me.lblValorPagar.AutoSize = True
        Me.lblValorPagar.Location = New System.Drawing.Point(117, 67)
        Me.lblValorPagar.Name = "lblValorPagar"
        Me.lblValorPagar.Size = New System.Drawing.Size(36, 17)
        Me.lblValorPagar.TabIndex = 1
        Me.lblValorPagar.Text = "0,00"
        Me.lblValorPagar.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        '
        'cboMoedas
        '
        Me.cboMoedas.Items.AddRange(New Object() {"Real", "Peso", "Dólar"})
        Me.cboMoedas.Location = New System.Drawing.Point(253, 67)
        Me.cboMoedas.Name = "cboMoedas"
        Me.cboMoedas.Size = New System.Drawing.Size(160, 23)
        Me.cboMoedas.TabIndex = 2
        Me.cboMoedas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMoedas.Visible = False
        '
        'LblReais
        '
        Me.LblReais.AutoSize = True
        Me.LblReais.Location = New System.Drawing.Point(419, 67)
        Me.LblReais.Name = "LblReais"
        Me.LblReais.Size = New System.Drawing.Size(20, 17)
        Me.LblReais.TabIndex = 3
        Me.LblReais.Text = ""
        Me.LblReais.Visible = False
        '
        'LblPeso
        '
        Me.LblPeso.AutoSize = True
        Me.LblPeso.Location = New System.Drawing.Point(445, 67)
        Me.LblPeso.Name = "LblPeso"
        Me.LblPeso.Size = New System.Drawing.Size(20, 17)
        Me.LblPeso.TabIndex = 4
        Me.LblPeso.Text = ""
        Me.LblPeso.Visible = False
        '
        'LblDolar
        '
        Me.LblDolar.AutoSize = True
        Me.LblDolar.Location = New System.Drawing.Point(471, 67)
        Me.LblDolar.Name = "LblDolar"
        Me.LblDolar.Size = New System.Drawing.Size(20, 17)
        Me.LblDolar.TabIndex = 5
        Me.LblDolar.Text = ""
        Me.LblDolar.Visible = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Location = New System.Drawing.Point(8, 96)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(20, 17)
        Me.lblCliente.TabIndex = 6
        Me.lblCliente.Text = ""
        '
        'lblDocumento
        '
        Me.lblDocumento.AutoSize = True
        Me.lblDocumento.Location = New System.Drawing.Point(80, 96)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(20, 17)
        Me.lblDocumento.TabIndex = 7
        Me.lblDocumento.Text = ""
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoSize = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(200, 96)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(20, 17)
        Me.lblCentroCusto.TabIndex = 8
        Me.lblCentroCusto.Text = ""
        '
        'cmdPagamentoD
        '
        Me.cmdPagamentoD.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamentoD.Location = New System.Drawing.Point(8, 119)
        Me.cmdPagamentoD.Name = "cmdPagamentoD"
        Me.cmdPagamentoD.Size = New System.Drawing.Size(80, 30)
        Me.cmdPagamentoD.TabIndex = 9
        Me.cmdPagamentoD.Text = "Dinheiro"
        Me.cmdPagamentoD.UseVisualStyleBackColor = False
        '
        'cmdPagamentoT
        '
        Me.cmdPagamentoT.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamentoT.Location = New System.Drawing.Point(94, 119)
        Me.cmdPagamentoT.Name = "cmdPagamentoT"
        Me.cmdPagamentoT.Size = New System.Drawing.Size(64, 30)
        Me.cmdPagamentoT.TabIndex = 10
        Me.cmdPagamentoT.Text = "Cartão"
        Me.cmdPagamentoT.UseVisualStyleBackColor = False
        '
        'cmdPagamentoC
        '
        Me.cmdPagamentoC.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamentoC.Location = New System.Drawing.Point(164, 119)
        Me.cmdPagamentoC.Name = "cmdPagamentoC"
        Me.cmdPagamentoC.Size = New System.Drawing.Size(64, 30)
        Me.cmdPagamentoC.TabIndex = 11
        Me.cmdPagamentoC.Text = "Cheque"
        Me.cmdPagamentoC.UseVisualStyleBackColor = False
        '
        'cmdPagamentoP
        '
        Me.cmdPagamentoP.BackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPagamentoP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagamentoP.Location = New System.Drawing.Point(234, 119)
        Me.cmdPagamentoP.Name = "cmdPagamentoP"
        Me.cmdPagamentoP.Size = New System.Drawing.Size(72, 30)
        Me.cmdPagamentoP.TabIndex = 12
        Me.cmdPagamentoP.Text = "a Prazo"
        Me.cmdPagamentoP.UseVisualStyleBackColor = False
        '
        'cmdPIX
        '
        Me.cmdPIX.BackColor = System.Drawing.Color.Transparent
        Me.cmdPIX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPIX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPIX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPIX.Location = New System.Drawing.Point(312, 119)
        Me.cmdPIX.Name = "cmdPIX"
        Me.cmdPIX.Size = New System.Drawing.Size(60, 30)
        Me.cmdPIX.TabIndex = 13
        Me.cmdPIX.Text = "PIX"
        Me.cmdPIX.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(378, 119)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(112, 30)
        Me.PN_BotaoFlat4.TabIndex = 14
        Me.PN_BotaoFlat4.Text = "Vale Crédito"
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        '
        'cmdConvenio
        '
        Me.cmdConvenio.BackColor = System.Drawing.Color.Transparent
        Me.cmdConvenio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConvenio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConvenio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConvenio.Location = New System.Drawing.Point(496, 119)
        Me.cmdConvenio.Name = "cmdConvenio"
        Me.cmdConvenio.Size = New System.Drawing.Size(80, 30)
        Me.cmdConvenio.TabIndex = 15
        Me.cmdConvenio.Text = "Convênio"
        Me.cmdConvenio.UseVisualStyleBackColor = False
        Me.cmdConvenio.Visible = False
        '
        'cmdCreditos
        '
        Me.cmdCreditos.BackColor = System.Drawing.Color.Transparent
        Me.cmdCreditos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCreditos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCreditos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCreditos.Location = New System.Drawing.Point(8, 155)
        Me.cmdCreditos.Name = "cmdCreditos"
        Me.cmdCreditos.Size = New System.Drawing.Size(80, 30)
        Me.cmdCreditos.TabIndex = 16
        Me.cmdCreditos.Text = "Créditos"
        Me.cmdCreditos.UseVisualStyleBackColor = False
        Me.cmdCreditos.Visible = False
        '
        'cmdCondEsp
        '
        Me.cmdCondEsp.BackColor = System.Drawing.Color.Transparent
        Me.cmdCondEsp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCondEsp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCondEsp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCondEsp.Location = New System.Drawing.Point(94, 155)
        Me.cmdCondEsp.Name = "cmdCondEsp"
        Me.cmdCondEsp.Size = New System.Drawing.Size(128, 30)
        Me.cmdCondEsp.TabIndex = 17
        Me.cmdCondEsp.Text = "Cond. Especial"
        Me.cmdCondEsp.UseVisualStyleBackColor = False
        Me.cmdCondEsp.Visible = False
        '
        'tabPgto
        '
        Me.tabPgto.Controls.Add(Me.TabPage1)
        Me.tabPgto.Controls.Add(Me.TabPage2)
        Me.tabPgto.Controls.Add(Me.TabPage3)
        Me.tabPgto.Controls.Add(Me.TabPage4)
        Me.tabPgto.Controls.Add(Me.TabPage5)
        Me.tabPgto.Controls.Add(Me.TabPage6)
        Me.tabPgto.Controls.Add(Me.Creditos)
        Me.tabPgto.Controls.Add(Me.TabPage7)
        Me.tabPgto.Controls.Add(Me.TabPage8)
        Me.tabPgto.Controls.Add(Me.TabPage9)
        Me.tabPgto.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabPgto.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabPgto.Location = New System.Drawing.Point(8, 191)
        Me.tabPgto.Name = "tabPgto"
        Me.tabPgto.Size = New System.Drawing.Size(604, 262)
        Me.tabPgto.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtDinheiro)
        Me.TabPage1.Controls.Add(Me.cmdConfirma)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(596, 38)
        Me.TabPage1.TabIndex = 19
        Me.TabPage1.Text = "Dinheiro"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 17)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Dinheiro"
        '
        'txtDinheiro
        '
        Me.txtDinheiro.Location = New System.Drawing.Point(78, 6)
        Me.txtDinheiro.Name = "txtDinheiro"
        Me.txtDinheiro.Size = New System.Drawing.Size(120, 23)
        Me.txtDinheiro.TabIndex = 21
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.BorderSize = 0
        Me.cmdConfirma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirma.Image = My.Resources.Resources.Check_B
        Me.cmdConfirma.Location = New System.Drawing.Point(204, 6)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfirma.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfirma.Size = New System.Drawing.Size(26, 26)
        Me.cmdConfirma.TabIndex = 22
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.cboTipoCD)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.cboBandeira)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtCartaoValor)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtCartaoParc)
        Me.TabPage2.Controls.Add(Me.lblVlrParcCartao)
        Me.TabPage2.Controls.Add(Me.cmdConfirmaCartao)
        Me.TabPage2.Controls.Add(Me.fraConfigCartao)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(596, 109)
        Me.TabPage2.TabIndex = 23
        Me.TabPage2.Text = "Cartão"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Tipo"
        '
        'cboTipoCD
        '
        Me.cboTipoCD.Items.AddRange(New Object() {"Débito", "Crédito", "Parcelado"})
        Me.cboTipoCD.Location = New System.Drawing.Point(48, 6)
        Me.cboTipoCD.Name = "cboTipoCD"
        Me.cboTipoCD.Size = New System.Drawing.Size(160, 23)
        Me.cboTipoCD.TabIndex = 25
        Me.cboTipoCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(214, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 17)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Bandeira"
        '
        'cboBandeira
        '
        Me.cboBandeira.Location = New System.Drawing.Point(286, 6)
        Me.cboBandeira.Name = "cboBandeira"
        Me.cboBandeira.Size = New System.Drawing.Size(160, 23)
        Me.cboBandeira.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Valor"
        '
        'txtCartaoValor
        '
        Me.txtCartaoValor.Location = New System.Drawing.Point(55, 35)
        Me.txtCartaoValor.Name = "txtCartaoValor"
        Me.txtCartaoValor.Size = New System.Drawing.Size(120, 23)
        Me.txtCartaoValor.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(181, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Parcelas"
        '
        'txtCartaoParc
        '
        Me.txtCartaoParc.Location = New System.Drawing.Point(253, 35)
        Me.txtCartaoParc.Name = "txtCartaoParc"
        Me.txtCartaoParc.Size = New System.Drawing.Size(120, 23)
        Me.txtCartaoParc.TabIndex = 31
        Me.txtCartaoParc.Enabled = False
        '
        'lblVlrParcCartao
        '
        Me.lblVlrParcCartao.AutoSize = True
        Me.lblVlrParcCartao.Location = New System.Drawing.Point(379, 35)
        Me.lblVlrParcCartao.Name = "lblVlrParcCartao"
        Me.lblVlrParcCartao.Size = New System.Drawing.Size(20, 17)
        Me.lblVlrParcCartao.TabIndex = 32
        Me.lblVlrParcCartao.Text = ""
        '
        'cmdConfirmaCartao
        '
        Me.cmdConfirmaCartao.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaCartao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaCartao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaCartao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmaCartao.Location = New System.Drawing.Point(475, 35)
        Me.cmdConfirmaCartao.Name = "cmdConfirmaCartao"
        Me.cmdConfirmaCartao.Size = New System.Drawing.Size(88, 30)
        Me.cmdConfirmaCartao.TabIndex = 33
        Me.cmdConfirmaCartao.Text = "Confirmar"
        Me.cmdConfirmaCartao.UseVisualStyleBackColor = False
        '
        'fraConfigCartao
        '
        Me.fraConfigCartao.Controls.Add(Me.LblTitPlanoContas)
        Me.fraConfigCartao.Controls.Add(Me.txtCJuros)
        Me.fraConfigCartao.Location = New System.Drawing.Point(6, 71)
        Me.fraConfigCartao.Name = "fraConfigCartao"
        Me.fraConfigCartao.Size = New System.Drawing.Size(300, 32)
        Me.fraConfigCartao.TabIndex = 34
        Me.fraConfigCartao.Visible = False
        '
        'LblTitPlanoContas
        '
        Me.LblTitPlanoContas.AutoSize = True
        Me.LblTitPlanoContas.Location = New System.Drawing.Point(3, 3)
        Me.LblTitPlanoContas.Name = "LblTitPlanoContas"
        Me.LblTitPlanoContas.Size = New System.Drawing.Size(73, 17)
        Me.LblTitPlanoContas.TabIndex = 35
        Me.LblTitPlanoContas.Text = "Juros (%)"
        '
        'txtCJuros
        '
        Me.txtCJuros.Location = New System.Drawing.Point(82, 3)
        Me.txtCJuros.Name = "txtCJuros"
        Me.txtCJuros.Size = New System.Drawing.Size(120, 23)
        Me.txtCJuros.TabIndex = 36
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtChequeValor)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.lblTrocoCheque)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(596, 35)
        Me.TabPage3.TabIndex = 37
        Me.TabPage3.Text = "Cheque"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 17)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Valor do cheque"
        '
        'txtChequeValor
        '
        Me.txtChequeValor.Location = New System.Drawing.Point(130, 6)
        Me.txtChequeValor.Name = "txtChequeValor"
        Me.txtChequeValor.Size = New System.Drawing.Size(120, 23)
        Me.txtChequeValor.TabIndex = 39
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(256, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Troco"
        '
        'lblTrocoCheque
        '
        Me.lblTrocoCheque.AutoSize = True
        Me.lblTrocoCheque.Location = New System.Drawing.Point(305, 6)
        Me.lblTrocoCheque.Name = "lblTrocoCheque"
        Me.lblTrocoCheque.Size = New System.Drawing.Size(36, 17)
        Me.lblTrocoCheque.TabIndex = 41
        Me.lblTrocoCheque.Text = "0,00"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.cboFC)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.txtParcelas)
        Me.TabPage4.Controls.Add(Me.lblVlrParcPrz)
        Me.TabPage4.Controls.Add(Me.grdVencimentos)
        Me.TabPage4.Controls.Add(Me.grdVencCartoes)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.txtObservacao)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(596, 228)
        Me.TabPage4.TabIndex = 42
        Me.TabPage4.Text = "a Prazo"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 17)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Cobrança"
        '
        'cboFC
        '
        Me.cboFC.Items.AddRange(New Object() {"Carteira", "Boleto", "Cheque", "Duplicata", "Promissória"})
        Me.cboFC.Location = New System.Drawing.Point(78, 6)
        Me.cboFC.Name = "cboFC"
        Me.cboFC.Size = New System.Drawing.Size(160, 23)
        Me.cboFC.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(244, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 17)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Parcelas"
        '
        'txtParcelas
        '
        Me.txtParcelas.Location = New System.Drawing.Point(316, 6)
        Me.txtParcelas.Name = "txtParcelas"
        Me.txtParcelas.Size = New System.Drawing.Size(120, 23)
        Me.txtParcelas.TabIndex = 46
        '
        'lblVlrParcPrz
        '
        Me.lblVlrParcPrz.AutoSize = True
        Me.lblVlrParcPrz.Location = New System.Drawing.Point(442, 6)
        Me.lblVlrParcPrz.Name = "lblVlrParcPrz"
        Me.lblVlrParcPrz.Size = New System.Drawing.Size(20, 17)
        Me.lblVlrParcPrz.TabIndex = 47
        Me.lblVlrParcPrz.Text = ""
        '
        'grdVencimentos
        '
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Prazo, Me.Vencimento, Me.ValorPrazo})
        Me.grdVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencimentos.RowHeadersWidth = 25
        Me.grdVencimentos.Location = New System.Drawing.Point(6, 35)
        Me.grdVencimentos.Name = "grdVencimentos"
        Me.grdVencimentos.Size = New System.Drawing.Size(580, 90)
        Me.grdVencimentos.TabIndex = 48
        Me.grdVencimentos.AllowUserToAddRows = False
        '
        'grdVencCartoes
        '
        Me.grdVencCartoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.crtCodigo, Me.DataGridViewTextBoxColumn2, Me.CrtVencimento, Me.CrtValorPrazo})
        Me.grdVencCartoes.BackgroundColor = System.Drawing.Color.White
        Me.grdVencCartoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVencCartoes.RowHeadersWidth = 25
        Me.grdVencCartoes.Location = New System.Drawing.Point(6, 131)
        Me.grdVencCartoes.Name = "grdVencCartoes"
        Me.grdVencCartoes.Size = New System.Drawing.Size(580, 45)
        Me.grdVencCartoes.TabIndex = 49
        Me.grdVencCartoes.AllowUserToAddRows = False
        Me.grdVencCartoes.ReadOnly = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 182)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(81, 17)
        Me.Label55.TabIndex = 50
        Me.Label55.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 182)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(440, 40)
        Me.txtObservacao.TabIndex = 51
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.txtDescMaxDin)
        Me.TabPage5.Controls.Add(Me.cmdGravaDin)
        Me.TabPage5.Controls.Add(Me.cmdCancelDin)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(596, 42)
        Me.TabPage5.TabIndex = 52
        Me.TabPage5.Text = "Config. Dinheiro"
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(238, 17)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "Desconto máximo em dinheiro (%)"
        '
        'txtDescMaxDin
        '
        Me.txtDescMaxDin.Location = New System.Drawing.Point(250, 6)
        Me.txtDescMaxDin.Name = "txtDescMaxDin"
        Me.txtDescMaxDin.Size = New System.Drawing.Size(120, 23)
        Me.txtDescMaxDin.TabIndex = 54
        '
        'cmdGravaDin
        '
        Me.cmdGravaDin.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravaDin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravaDin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravaDin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravaDin.Location = New System.Drawing.Point(376, 6)
        Me.cmdGravaDin.Name = "cmdGravaDin"
        Me.cmdGravaDin.Size = New System.Drawing.Size(64, 30)
        Me.cmdGravaDin.TabIndex = 55
        Me.cmdGravaDin.Text = "Gravar"
        Me.cmdGravaDin.UseVisualStyleBackColor = False
        '
        'cmdCancelDin
        '
        Me.cmdCancelDin.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelDin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelDin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelDin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelDin.Location = New System.Drawing.Point(446, 6)
        Me.cmdCancelDin.Name = "cmdCancelDin"
        Me.cmdCancelDin.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelDin.TabIndex = 56
        Me.cmdCancelDin.Text = "Cancelar"
        Me.cmdCancelDin.UseVisualStyleBackColor = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.txtDescMaxPrz)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.txtAcrescimo)
        Me.TabPage6.Controls.Add(Me.cmdGravar)
        Me.TabPage6.Controls.Add(Me.cmdCancelConfigPrazo)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(596, 71)
        Me.TabPage6.TabIndex = 57
        Me.TabPage6.Text = "Config. Prazo"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(208, 17)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Desconto máximo a prazo (%)"
        '
        'txtDescMaxPrz
        '
        Me.txtDescMaxPrz.Location = New System.Drawing.Point(220, 6)
        Me.txtDescMaxPrz.Name = "txtDescMaxPrz"
        Me.txtDescMaxPrz.Size = New System.Drawing.Size(120, 23)
        Me.txtDescMaxPrz.TabIndex = 59
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(346, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 17)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "Acréscimo (%)"
        '
        'txtAcrescimo
        '
        Me.txtAcrescimo.Location = New System.Drawing.Point(455, 6)
        Me.txtAcrescimo.Name = "txtAcrescimo"
        Me.txtAcrescimo.Size = New System.Drawing.Size(120, 23)
        Me.txtAcrescimo.TabIndex = 61
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Location = New System.Drawing.Point(6, 35)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(64, 30)
        Me.cmdGravar.TabIndex = 62
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'cmdCancelConfigPrazo
        '
        Me.cmdCancelConfigPrazo.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelConfigPrazo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelConfigPrazo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelConfigPrazo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelConfigPrazo.Location = New System.Drawing.Point(76, 35)
        Me.cmdCancelConfigPrazo.Name = "cmdCancelConfigPrazo"
        Me.cmdCancelConfigPrazo.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelConfigPrazo.TabIndex = 63
        Me.cmdCancelConfigPrazo.Text = "Cancelar"
        Me.cmdCancelConfigPrazo.UseVisualStyleBackColor = False
        '
        'Creditos
        '
        Me.Creditos.Controls.Add(Me.Label20)
        Me.Creditos.Controls.Add(Me.lblCredito)
        Me.Creditos.Controls.Add(Me.Label21)
        Me.Creditos.Controls.Add(Me.lblDisponivel)
        Me.Creditos.Controls.Add(Me.Label22)
        Me.Creditos.Controls.Add(Me.lblCredUtilizado)
        Me.Creditos.Controls.Add(Me.Label23)
        Me.Creditos.Controls.Add(Me.txtCredito)
        Me.Creditos.Controls.Add(Me.PN_BotaoFlat1)
        Me.Creditos.Name = "Creditos"
        Me.Creditos.Size = New System.Drawing.Size(596, 65)
        Me.Creditos.TabIndex = 64
        Me.Creditos.Text = "Créditos"
        Me.Creditos.AutoScroll = True
        Me.Creditos.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 17)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Créditos"
        '
        'lblCredito
        '
        Me.lblCredito.AutoSize = True
        Me.lblCredito.Location = New System.Drawing.Point(78, 6)
        Me.lblCredito.Name = "lblCredito"
        Me.lblCredito.Size = New System.Drawing.Size(36, 17)
        Me.lblCredito.TabIndex = 66
        Me.lblCredito.Text = "0,00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(174, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 17)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Disponível"
        '
        'lblDisponivel
        '
        Me.lblDisponivel.AutoSize = True
        Me.lblDisponivel.Location = New System.Drawing.Point(261, 6)
        Me.lblDisponivel.Name = "lblDisponivel"
        Me.lblDisponivel.Size = New System.Drawing.Size(36, 17)
        Me.lblDisponivel.TabIndex = 68
        Me.lblDisponivel.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(357, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 17)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Utilizado"
        '
        'lblCredUtilizado
        '
        Me.lblCredUtilizado.AutoSize = True
        Me.lblCredUtilizado.Location = New System.Drawing.Point(436, 6)
        Me.lblCredUtilizado.Name = "lblCredUtilizado"
        Me.lblCredUtilizado.Size = New System.Drawing.Size(36, 17)
        Me.lblCredUtilizado.TabIndex = 70
        Me.lblCredUtilizado.Text = "0,00"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 29)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 17)
        Me.Label23.TabIndex = 71
        Me.Label23.Text = "Valor"
        '
        'txtCredito
        '
        Me.txtCredito.Location = New System.Drawing.Point(55, 29)
        Me.txtCredito.Name = "txtCredito"
        Me.txtCredito.Size = New System.Drawing.Size(120, 23)
        Me.txtCredito.TabIndex = 72
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(181, 29)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(88, 30)
        Me.PN_BotaoFlat1.TabIndex = 73
        Me.PN_BotaoFlat1.Text = "Confirmar"
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label24)
        Me.TabPage7.Controls.Add(Me.txtValeCredito)
        Me.TabPage7.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage7.Controls.Add(Me.TextBox2)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(596, 42)
        Me.TabPage7.TabIndex = 74
        Me.TabPage7.Text = "Vale Crédito"
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 17)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "Vale crédito"
        '
        'txtValeCredito
        '
        Me.txtValeCredito.Location = New System.Drawing.Point(108, 6)
        Me.txtValeCredito.Name = "txtValeCredito"
        Me.txtValeCredito.Size = New System.Drawing.Size(120, 23)
        Me.txtValeCredito.TabIndex = 76
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(234, 6)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(88, 30)
        Me.PN_BotaoFlat3.TabIndex = 77
        Me.PN_BotaoFlat3.Text = "Confirmar"
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(328, 6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        Me.TextBox2.TabIndex = 78
        Me.TextBox2.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.cboConvenio)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.txtValorConvenio)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat5)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(596, 71)
        Me.TabPage8.TabIndex = 79
        Me.TabPage8.Text = "Convênio"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cboConvenio
        '
        Me.cboConvenio.Location = New System.Drawing.Point(6, 6)
        Me.cboConvenio.Name = "cboConvenio"
        Me.cboConvenio.Size = New System.Drawing.Size(300, 23)
        Me.cboConvenio.TabIndex = 80
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 35)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 17)
        Me.Label25.TabIndex = 81
        Me.Label25.Text = "Valor"
        '
        'txtValorConvenio
        '
        Me.txtValorConvenio.Location = New System.Drawing.Point(55, 35)
        Me.txtValorConvenio.Name = "txtValorConvenio"
        Me.txtValorConvenio.Size = New System.Drawing.Size(120, 23)
        Me.txtValorConvenio.TabIndex = 82
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(181, 35)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(88, 30)
        Me.PN_BotaoFlat5.TabIndex = 83
        Me.PN_BotaoFlat5.Text = "Confirmar"
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.txtPIX)
        Me.TabPage9.Controls.Add(Me.cmdPgtoPIX)
        Me.TabPage9.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage9.Controls.Add(Me.picPIX)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(596, 198)
        Me.TabPage9.TabIndex = 84
        Me.TabPage9.Text = "PIX"
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'txtPIX
        '
        Me.txtPIX.Location = New System.Drawing.Point(6, 6)
        Me.txtPIX.Name = "txtPIX"
        Me.txtPIX.Size = New System.Drawing.Size(120, 23)
        Me.txtPIX.TabIndex = 85
        '
        'cmdPgtoPIX
        '
        Me.cmdPgtoPIX.BackColor = System.Drawing.Color.Transparent
        Me.cmdPgtoPIX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPgtoPIX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPgtoPIX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPgtoPIX.Location = New System.Drawing.Point(132, 6)
        Me.cmdPgtoPIX.Name = "cmdPgtoPIX"
        Me.cmdPgtoPIX.Size = New System.Drawing.Size(88, 30)
        Me.cmdPgtoPIX.TabIndex = 86
        Me.cmdPgtoPIX.Text = "Confirmar"
        Me.cmdPgtoPIX.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(226, 6)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(72, 30)
        Me.PN_BotaoFlat2.TabIndex = 87
        Me.PN_BotaoFlat2.Text = "QR Code"
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        '
        'picPIX
        '
        Me.picPIX.Location = New System.Drawing.Point(6, 42)
        Me.picPIX.Name = "picPIX"
        Me.picPIX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPIX.Size = New System.Drawing.Size(150, 150)
        Me.picPIX.TabIndex = 88
        Me.picPIX.TabStop = False
        '
        'grdPgtos
        '
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Descricao, Me.Valor, Me.ValorOriginal, Me.CD})
        Me.grdPgtos.BackgroundColor = System.Drawing.Color.White
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgtos.RowHeadersWidth = 25
        Me.grdPgtos.Location = New System.Drawing.Point(8, 459)
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.Size = New System.Drawing.Size(596, 100)
        Me.grdPgtos.TabIndex = 89
        Me.grdPgtos.AllowUserToAddRows = False
        Me.grdPgtos.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 565)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 17)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Total"
        '
        'lblValorTotal
        '
        Me.lblValorTotal.AutoSize = True
        Me.lblValorTotal.Location = New System.Drawing.Point(57, 565)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Size = New System.Drawing.Size(36, 17)
        Me.lblValorTotal.TabIndex = 91
        Me.lblValorTotal.Text = "0,00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(153, 565)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 17)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Pago"
        '
        'LblValorPago
        '
        Me.LblValorPago.AutoSize = True
        Me.LblValorPago.Location = New System.Drawing.Point(195, 565)
        Me.LblValorPago.Name = "LblValorPago"
        Me.LblValorPago.Size = New System.Drawing.Size(36, 17)
        Me.LblValorPago.TabIndex = 93
        Me.LblValorPago.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(291, 565)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Troco"
        '
        'lblTroco
        '
        Me.lblTroco.AutoSize = True
        Me.lblTroco.Location = New System.Drawing.Point(340, 565)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(36, 17)
        Me.lblTroco.TabIndex = 95
        Me.lblTroco.Text = "0,00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 588)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 17)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Juros"
        '
        'lblJuros
        '
        Me.lblJuros.AutoSize = True
        Me.lblJuros.Location = New System.Drawing.Point(57, 588)
        Me.lblJuros.Name = "lblJuros"
        Me.lblJuros.Size = New System.Drawing.Size(36, 17)
        Me.lblJuros.TabIndex = 97
        Me.lblJuros.Text = "0,00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(153, 588)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 17)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "Acréscimo"
        '
        'lblAcrescimoTotal
        '
        Me.lblAcrescimoTotal.AutoSize = True
        Me.lblAcrescimoTotal.Location = New System.Drawing.Point(232, 588)
        Me.lblAcrescimoTotal.Name = "lblAcrescimoTotal"
        Me.lblAcrescimoTotal.Size = New System.Drawing.Size(36, 17)
        Me.lblAcrescimoTotal.TabIndex = 99
        Me.lblAcrescimoTotal.Text = "0,00"
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Controls.Add(Me.cmdConfig)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(620, 59)
        Me.barTitulo.TabIndex = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(80, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Pagamento"
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.BorderSize = 0
        Me.cmdConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Image = My.Resources.Resources.Config_b
        Me.cmdConfig.Location = New System.Drawing.Point(159, 9)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.PN_ImageOff = My.Resources.Resources.Config_b
        Me.cmdConfig.PN_ImageOn = My.Resources.Resources.Config_p
        Me.cmdConfig.Size = New System.Drawing.Size(40, 40)
        Me.cmdConfig.TabIndex = 102
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(571, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(43, 43)
        Me.cmdSair.TabIndex = 103
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.LblComando)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 613)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(620, 52)
        Me.barRodape.TabIndex = 104
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Cancelar
        Me.cmdCancelar.Location = New System.Drawing.Point(3, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.cancel_p
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 105
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'LblComando
        '
        Me.LblComando.AutoSize = True
        Me.LblComando.ForeColor = System.Drawing.Color.White
        Me.LblComando.Location = New System.Drawing.Point(49, 3)
        Me.LblComando.Name = "LblComando"
        Me.LblComando.Size = New System.Drawing.Size(28, 17)
        Me.LblComando.TabIndex = 106
        Me.LblComando.Text = "---"
        Me.LblComando.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Parcela
        '
        Me.Parcela.HeaderText = "Parcela"
        Me.Parcela.Name = "Parcela"
        '
        'Prazo
        '
        Me.Prazo.HeaderText = "Prazo"
        Me.Prazo.Name = "Prazo"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'ValorPrazo
        '
        Me.ValorPrazo.HeaderText = "Valor"
        Me.ValorPrazo.Name = "ValorPrazo"
        '
        'crtCodigo
        '
        Me.crtCodigo.HeaderText = "Código"
        Me.crtCodigo.Name = "crtCodigo"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Parcela"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'CrtVencimento
        '
        Me.CrtVencimento.HeaderText = "Vencimento"
        Me.CrtVencimento.Name = "CrtVencimento"
        '
        'CrtValorPrazo
        '
        Me.CrtValorPrazo.HeaderText = "Valor"
        Me.CrtValorPrazo.Name = "CrtValorPrazo"
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'ValorOriginal
        '
        Me.ValorOriginal.HeaderText = "Valor original"
        Me.ValorOriginal.Name = "ValorOriginal"
        '
        'CD
        '
        Me.CD.HeaderText = "CD"
        Me.CD.Name = "CD"
        '
        'f_Pagamentos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(620, 665)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblValorPagar)
        Me.Controls.Add(Me.cboMoedas)
        Me.Controls.Add(Me.LblReais)
        Me.Controls.Add(Me.LblPeso)
        Me.Controls.Add(Me.LblDolar)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblDocumento)
        Me.Controls.Add(Me.lblCentroCusto)
        Me.Controls.Add(Me.cmdPagamentoD)
        Me.Controls.Add(Me.cmdPagamentoT)
        Me.Controls.Add(Me.cmdPagamentoC)
        Me.Controls.Add(Me.cmdPagamentoP)
        Me.Controls.Add(Me.cmdPIX)
        Me.Controls.Add(Me.PN_BotaoFlat4)
        Me.Controls.Add(Me.cmdConvenio)
        Me.Controls.Add(Me.cmdCreditos)
        Me.Controls.Add(Me.cmdCondEsp)
        Me.Controls.Add(Me.tabPgto)
        Me.Controls.Add(Me.grdPgtos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblValorTotal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblValorPago)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTroco)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblJuros)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAcrescimoTotal)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.barRodape)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Pagamentos"
        Me.ShowInTaskbar = False
        Me.Text = "Pagamentos"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Creditos.ResumeLayout(False)
        Me.Creditos.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.fraConfigCartao.ResumeLayout(False)
        Me.fraConfigCartao.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabPgto.ResumeLayout(False)
        Me.tabPgto.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVencCartoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPIX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
