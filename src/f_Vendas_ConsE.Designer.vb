Partial Class f_Vendas_ConsE
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitulo As Label
    Friend WithEvents barTitulo As Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents LblProcessando As Label
    Friend WithEvents picIcone As PictureBox
    Friend WithEvents grdDet As DataGridView
    Friend WithEvents grdPgtos As DataGridView
    Friend WithEvents CodigoPagamento As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents cmdAbrir As PN_BotaoFlat
    Friend WithEvents cmdAnular As PN_BotaoFlat
    Friend WithEvents lblCodigoOperacao As Label
    Friend WithEvents cmdOperacaoFind As PN_BotaoFlat
    Friend WithEvents lblOperacao As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents grdProd As DataGridView
    Friend WithEvents IDChave As DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As DataGridViewTextBoxColumn
    Friend WithEvents Unidade As DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Total As DataGridViewTextBoxColumn
    Friend WithEvents ICMS As DataGridViewTextBoxColumn
    Friend WithEvents GrupoFiscal As DataGridViewTextBoxColumn
    Friend WithEvents barRodape As Panel
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents cmdZeraNumeracao As PN_BotaoFlat
    Friend WithEvents Label2 As Label
    Friend WithEvents LblTotalDia As Label
    Friend WithEvents cmdCancelOperacao As PN_BotaoFlat
    Friend WithEvents LblTAnulados As Label
    Friend WithEvents LblAnulados As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents cmdFiltros As PN_BotaoFlat
    Friend WithEvents txtCPF As MaskedTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents lblCliente As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblCaixaCod As Label
    Friend WithEvents cmdCaixaFind As PN_BotaoFlat
    Friend WithEvents lblCaixaDescricao As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdDataFim As DateTimePicker
    Friend WithEvents cmdDataIni As DateTimePicker
    Friend WithEvents cmdProdutos As PN_BotaoFlat
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label5 As Label
    Friend WithEvents grdProd2 As DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents LblTotalProd As Label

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
        Me.cmdNotasLote = New ZenteVio.PN_BotaoFlat()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboHoraSaida = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdDataSaida = New System.Windows.Forms.DateTimePicker()
        Me.lblTranspMunicipio = New System.Windows.Forms.Label()
        Me.lblTranspEndereco = New System.Windows.Forms.Label()
        Me.lblTranspUF = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdFindTransp = New ZenteVio.PN_BotaoFlat()
        Me.cmdAddTransp = New ZenteVio.PN_BotaoFlat()
        Me.txtTransportadora = New System.Windows.Forms.TextBox()
        Me.lblTransportadora = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTranspCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPlaca = New System.Windows.Forms.TextBox()
        Me.cboFrete = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grdLote = New System.Windows.Forms.DataGridView()
        Me.cmdImprimirLote = New ZenteVio.PN_BotaoFlat()
        Me.LblLoteStatus = New System.Windows.Forms.Label()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.chkDestinatario = New System.Windows.Forms.CheckBox()
        Me.LoteId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoteHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoteCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoteTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoteNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoteSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblTotalGrupo = New System.Windows.Forms.Label()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.grdG = New System.Windows.Forms.DataGridView()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.CodigoGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtHoraIni = New System.Windows.Forms.DateTimePicker()
        Me.dtHoraFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdProdutosFind = New ZenteVio.PN_BotaoFlat()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.fraVendedor = New System.Windows.Forms.Panel()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.lblCodVendedor = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chkContigencia = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.grdPgto = New System.Windows.Forms.DataGridView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblTotPgtos = New System.Windows.Forms.Label()
        Me.CodPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.grdPgtos = New System.Windows.Forms.DataGridView()
        Me.CodigoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAbrir = New ZenteVio.PN_BotaoFlat()
        Me.cmdAnular = New ZenteVio.PN_BotaoFlat()
        Me.lblCodigoOperacao = New System.Windows.Forms.Label()
        Me.cmdOperacaoFind = New ZenteVio.PN_BotaoFlat()
        Me.lblOperacao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdZeraNumeracao = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTotalDia = New System.Windows.Forms.Label()
        Me.cmdCancelOperacao = New ZenteVio.PN_BotaoFlat()
        Me.LblTAnulados = New System.Windows.Forms.Label()
        Me.LblAnulados = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdFiltros = New ZenteVio.PN_BotaoFlat()
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCaixaCod = New System.Windows.Forms.Label()
        Me.cmdCaixaFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCaixaDescricao = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdProd2 = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblTotalProd = New System.Windows.Forms.Label()
        Me.TotalPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkNFeAuto = New System.Windows.Forms.CheckBox()
        Me.chkNFCeAuto = New System.Windows.Forms.CheckBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.grdVendedor = New System.Windows.Forms.DataGridView()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblTotVendedores = New System.Windows.Forms.Label()
        Me.cmdVendedores = New ZenteVio.PN_BotaoFlat()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblTotLucro = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblTotCusto = New System.Windows.Forms.Label()
        Me.cmdConfigProd = New ZenteVio.PN_BotaoFlat()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkUCusto = New System.Windows.Forms.CheckBox()
        Me.cmdConfirmaConfig = New ZenteVio.PN_BotaoFlat()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoBarras2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtotal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustoMed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lucro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.optTipoCM = New System.Windows.Forms.RadioButton()
        Me.optTipoUC = New System.Windows.Forms.RadioButton()
        Me.cboPgtos = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkNaoContigencia = New System.Windows.Forms.CheckBox()
        Me.cmdFindForn = New ZenteVio.PN_BotaoFlat()
        Me.txtFornecedor = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblFornecedor = New System.Windows.Forms.Label()
        Me.CodigoVdx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fraCC = New System.Windows.Forms.Panel()
        Me.LblTitCentroCusto = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChaveNFCe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caixa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MotivoCancelamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartVd = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.fraVendedor.SuspendLayout()
        Me.fraCC.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdLote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVendedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage5)
        Me.tab1.Controls.Add(Me.TabPage6)
        Me.tab1.Controls.Add(Me.TabPage7)
        Me.tab1.Controls.Add(Me.TabPage8)
        Me.tab1.Controls.Add(Me.TabPage9)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 67)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 370)
        Me.tab1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdDet)
        Me.TabPage3.Controls.Add(Me.chkTodas)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.LblTotalDia)
        Me.TabPage3.Controls.Add(Me.LblTAnulados)
        Me.TabPage3.Controls.Add(Me.LblAnulados)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 349)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Vendas"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdDet
        '
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Seleciona, Me.Data, Me.Hora, Me.CodigoCliente, Me.Cliente, Me.Desconto, Me.TotalVenda, Me.CodigoVendedor, Me.NFCe, Me.ChaveNFCe, Me.NFe, Me.Vendedor, Me.Situacao, Me.SituacaoNF, Me.Caixa, Me.Operacao, Me.MotivoCancelamento})
        Me.grdDet.BackgroundColor = System.Drawing.Color.White
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.RowHeadersWidth = 25
        Me.grdDet.Location = New System.Drawing.Point(6, 6)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.Size = New System.Drawing.Size(852, 310)
        Me.grdDet.TabIndex = 2
        Me.grdDet.AllowUserToAddRows = False
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Location = New System.Drawing.Point(6, 322)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(59, 21)
        Me.chkTodas.TabIndex = 3
        Me.chkTodas.Text = "Todas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 322)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Total"
        '
        'LblTotalDia
        '
        Me.LblTotalDia.AutoSize = True
        Me.LblTotalDia.Location = New System.Drawing.Point(120, 322)
        Me.LblTotalDia.Name = "LblTotalDia"
        Me.LblTotalDia.Size = New System.Drawing.Size(36, 17)
        Me.LblTotalDia.TabIndex = 5
        Me.LblTotalDia.Text = "0,00"
        '
        'LblTAnulados
        '
        Me.LblTAnulados.AutoSize = True
        Me.LblTAnulados.Location = New System.Drawing.Point(216, 322)
        Me.LblTAnulados.Name = "LblTAnulados"
        Me.LblTAnulados.Size = New System.Drawing.Size(66, 17)
        Me.LblTAnulados.TabIndex = 6
        Me.LblTAnulados.Text = "Anulados"
        Me.LblTAnulados.Visible = False
        '
        'LblAnulados
        '
        Me.LblAnulados.AutoSize = True
        Me.LblAnulados.Location = New System.Drawing.Point(288, 322)
        Me.LblAnulados.Name = "LblAnulados"
        Me.LblAnulados.Size = New System.Drawing.Size(36, 17)
        Me.LblAnulados.TabIndex = 7
        Me.LblAnulados.Text = "0,00"
        Me.LblAnulados.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grdProd)
        Me.TabPage4.Controls.Add(Me.grdPgtos)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(860, 318)
        Me.TabPage4.TabIndex = 8
        Me.TabPage4.Text = "Itens"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grdProd
        '
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.CodigoProduto, Me.CodBarras, Me.DataGridViewTextBoxColumn1, Me.Quantidade, Me.Unidade, Me.ValorUnitario, Me.DataGridViewTextBoxColumn2, Me.Total, Me.ICMS, Me.GrupoFiscal})
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Location = New System.Drawing.Point(6, 6)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.Size = New System.Drawing.Size(852, 180)
        Me.grdProd.TabIndex = 9
        Me.grdProd.AllowUserToAddRows = False
        '
        'grdPgtos
        '
        Me.grdPgtos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoPagamento, Me.Descricao, Me.Valor})
        Me.grdPgtos.BackgroundColor = System.Drawing.Color.White
        Me.grdPgtos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgtos.RowHeadersWidth = 25
        Me.grdPgtos.Location = New System.Drawing.Point(6, 192)
        Me.grdPgtos.Name = "grdPgtos"
        Me.grdPgtos.Size = New System.Drawing.Size(400, 120)
        Me.grdPgtos.TabIndex = 10
        Me.grdPgtos.AllowUserToAddRows = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.cmdDataIni)
        Me.TabPage1.Controls.Add(Me.dtHoraIni)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmdDataFim)
        Me.TabPage1.Controls.Add(Me.dtHoraFim)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtCliente)
        Me.TabPage1.Controls.Add(Me.cmdClientesFind)
        Me.TabPage1.Controls.Add(Me.lblCliente)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtCPF)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lblCodigoOperacao)
        Me.TabPage1.Controls.Add(Me.cmdOperacaoFind)
        Me.TabPage1.Controls.Add(Me.lblOperacao)
        Me.TabPage1.Controls.Add(Me.cmdCancelOperacao)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.lblCaixaCod)
        Me.TabPage1.Controls.Add(Me.cmdCaixaFind)
        Me.TabPage1.Controls.Add(Me.lblCaixaDescricao)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.txtProduto)
        Me.TabPage1.Controls.Add(Me.cmdProdutosFind)
        Me.TabPage1.Controls.Add(Me.lblProduto)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage1.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage1.Controls.Add(Me.lblGrupo)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtFornecedor)
        Me.TabPage1.Controls.Add(Me.cmdFindForn)
        Me.TabPage1.Controls.Add(Me.lblFornecedor)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.cboPgtos)
        Me.TabPage1.Controls.Add(Me.fraVendedor)
        Me.TabPage1.Controls.Add(Me.fraCC)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtObservacao)
        Me.TabPage1.Controls.Add(Me.chkContigencia)
        Me.TabPage1.Controls.Add(Me.chkNaoContigencia)
        Me.TabPage1.Controls.Add(Me.chkNFCeAuto)
        Me.TabPage1.Controls.Add(Me.chkNFeAuto)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(860, 364)
        Me.TabPage1.TabIndex = 11
        Me.TabPage1.Text = "Filtros"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 17)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Data inicial"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(108, 6)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 13
        Me.cmdDataIni.ShowCheckBox = True
        '
        'dtHoraIni
        '
        Me.dtHoraIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtHoraIni.Location = New System.Drawing.Point(214, 6)
        Me.dtHoraIni.Name = "dtHoraIni"
        Me.dtHoraIni.Size = New System.Drawing.Size(100, 23)
        Me.dtHoraIni.TabIndex = 14
        Me.dtHoraIni.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraIni.ShowUpDown = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Data final"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(407, 6)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 16
        Me.cmdDataFim.ShowCheckBox = True
        '
        'dtHoraFim
        '
        Me.dtHoraFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtHoraFim.Location = New System.Drawing.Point(513, 6)
        Me.dtHoraFim.Name = "dtHoraFim"
        Me.dtHoraFim.Size = New System.Drawing.Size(100, 23)
        Me.dtHoraFim.TabIndex = 17
        Me.dtHoraFim.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraFim.ShowUpDown = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(70, 35)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(120, 23)
        Me.txtCliente.TabIndex = 19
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
        Me.cmdClientesFind.TabIndex = 20
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        '
        'lblCliente
        '
        Me.lblCliente.AutoEllipsis = True
        Me.lblCliente.Location = New System.Drawing.Point(228, 35)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(200, 17)
        Me.lblCliente.TabIndex = 21
        Me.lblCliente.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(434, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(506, 35)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(120, 23)
        Me.txtCPF.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Operação"
        '
        'lblCodigoOperacao
        '
        Me.lblCodigoOperacao.AutoSize = True
        Me.lblCodigoOperacao.Location = New System.Drawing.Point(78, 67)
        Me.lblCodigoOperacao.Name = "lblCodigoOperacao"
        Me.lblCodigoOperacao.Size = New System.Drawing.Size(20, 17)
        Me.lblCodigoOperacao.TabIndex = 25
        Me.lblCodigoOperacao.Text = ""
        '
        'cmdOperacaoFind
        '
        Me.cmdOperacaoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.BorderSize = 0
        Me.cmdOperacaoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOperacaoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOperacaoFind.Image = My.Resources.Resources.procura
        Me.cmdOperacaoFind.Location = New System.Drawing.Point(104, 67)
        Me.cmdOperacaoFind.Name = "cmdOperacaoFind"
        Me.cmdOperacaoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdOperacaoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdOperacaoFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdOperacaoFind.TabIndex = 26
        Me.cmdOperacaoFind.UseVisualStyleBackColor = False
        '
        'lblOperacao
        '
        Me.lblOperacao.AutoEllipsis = True
        Me.lblOperacao.Location = New System.Drawing.Point(136, 67)
        Me.lblOperacao.Name = "lblOperacao"
        Me.lblOperacao.Size = New System.Drawing.Size(200, 17)
        Me.lblOperacao.TabIndex = 27
        Me.lblOperacao.Text = ""
        '
        'cmdCancelOperacao
        '
        Me.cmdCancelOperacao.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOperacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOperacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOperacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelOperacao.Location = New System.Drawing.Point(342, 67)
        Me.cmdCancelOperacao.Name = "cmdCancelOperacao"
        Me.cmdCancelOperacao.Size = New System.Drawing.Size(26, 26)
        Me.cmdCancelOperacao.TabIndex = 28
        Me.cmdCancelOperacao.Text = "X"
        Me.cmdCancelOperacao.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Caixa"
        '
        'lblCaixaCod
        '
        Me.lblCaixaCod.AutoSize = True
        Me.lblCaixaCod.Location = New System.Drawing.Point(55, 99)
        Me.lblCaixaCod.Name = "lblCaixaCod"
        Me.lblCaixaCod.Size = New System.Drawing.Size(20, 17)
        Me.lblCaixaCod.TabIndex = 30
        Me.lblCaixaCod.Text = ""
        '
        'cmdCaixaFind
        '
        Me.cmdCaixaFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.BorderSize = 0
        Me.cmdCaixaFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCaixaFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCaixaFind.Image = My.Resources.Resources.procura
        Me.cmdCaixaFind.Location = New System.Drawing.Point(81, 99)
        Me.cmdCaixaFind.Name = "cmdCaixaFind"
        Me.cmdCaixaFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCaixaFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCaixaFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdCaixaFind.TabIndex = 31
        Me.cmdCaixaFind.UseVisualStyleBackColor = False
        '
        'lblCaixaDescricao
        '
        Me.lblCaixaDescricao.AutoSize = True
        Me.lblCaixaDescricao.Location = New System.Drawing.Point(113, 99)
        Me.lblCaixaDescricao.Name = "lblCaixaDescricao"
        Me.lblCaixaDescricao.Size = New System.Drawing.Size(20, 17)
        Me.lblCaixaDescricao.TabIndex = 32
        Me.lblCaixaDescricao.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 17)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Produto"
        '
        'txtProduto
        '
        Me.txtProduto.Location = New System.Drawing.Point(70, 131)
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(120, 23)
        Me.txtProduto.TabIndex = 34
        '
        'cmdProdutosFind
        '
        Me.cmdProdutosFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.BorderSize = 0
        Me.cmdProdutosFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosFind.Image = My.Resources.Resources.procura
        Me.cmdProdutosFind.Location = New System.Drawing.Point(196, 131)
        Me.cmdProdutosFind.Name = "cmdProdutosFind"
        Me.cmdProdutosFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProdutosFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProdutosFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdProdutosFind.TabIndex = 35
        Me.cmdProdutosFind.UseVisualStyleBackColor = False
        '
        'lblProduto
        '
        Me.lblProduto.AutoSize = True
        Me.lblProduto.Location = New System.Drawing.Point(228, 131)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(20, 17)
        Me.lblProduto.TabIndex = 36
        Me.lblProduto.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 17)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Grupo"
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Location = New System.Drawing.Point(55, 163)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(120, 23)
        Me.txtGrupoInterno.TabIndex = 38
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Image = My.Resources.Resources.procura
        Me.cmdGrupoFind.Location = New System.Drawing.Point(181, 163)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdGrupoFind.TabIndex = 39
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        '
        'lblGrupo
        '
        Me.lblGrupo.AutoSize = True
        Me.lblGrupo.Location = New System.Drawing.Point(213, 163)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(20, 17)
        Me.lblGrupo.TabIndex = 40
        Me.lblGrupo.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 195)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 17)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "Fornecedor"
        '
        'txtFornecedor
        '
        Me.txtFornecedor.Location = New System.Drawing.Point(93, 195)
        Me.txtFornecedor.Name = "txtFornecedor"
        Me.txtFornecedor.Size = New System.Drawing.Size(120, 23)
        Me.txtFornecedor.TabIndex = 42
        '
        'cmdFindForn
        '
        Me.cmdFindForn.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatAppearance.BorderSize = 0
        Me.cmdFindForn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindForn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindForn.Image = My.Resources.Resources.procura
        Me.cmdFindForn.Location = New System.Drawing.Point(219, 195)
        Me.cmdFindForn.Name = "cmdFindForn"
        Me.cmdFindForn.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindForn.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindForn.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindForn.TabIndex = 43
        Me.cmdFindForn.UseVisualStyleBackColor = False
        '
        'lblFornecedor
        '
        Me.lblFornecedor.AutoSize = True
        Me.lblFornecedor.Location = New System.Drawing.Point(251, 195)
        Me.lblFornecedor.Name = "lblFornecedor"
        Me.lblFornecedor.Size = New System.Drawing.Size(20, 17)
        Me.lblFornecedor.TabIndex = 44
        Me.lblFornecedor.Text = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 227)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(81, 17)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "Pagamentos"
        '
        'cboPgtos
        '
        Me.cboPgtos.Items.AddRange(New Object() {"Todas", "Dinheiro", "Cartão", "Cheque", "a Prazo"})
        Me.cboPgtos.Location = New System.Drawing.Point(93, 227)
        Me.cboPgtos.Name = "cboPgtos"
        Me.cboPgtos.Size = New System.Drawing.Size(160, 23)
        Me.cboPgtos.TabIndex = 46
        Me.cboPgtos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'fraVendedor
        '
        Me.fraVendedor.Controls.Add(Me.Label38)
        Me.fraVendedor.Controls.Add(Me.cboVendedor)
        Me.fraVendedor.Controls.Add(Me.lblCodVendedor)
        Me.fraVendedor.Location = New System.Drawing.Point(259, 227)
        Me.fraVendedor.Name = "fraVendedor"
        Me.fraVendedor.Size = New System.Drawing.Size(273, 33)
        Me.fraVendedor.TabIndex = 47
        Me.fraVendedor.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 17)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "Vendedor"
        '
        'cboVendedor
        '
        Me.cboVendedor.Location = New System.Drawing.Point(75, 3)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(160, 23)
        Me.cboVendedor.TabIndex = 49
        '
        'lblCodVendedor
        '
        Me.lblCodVendedor.AutoSize = True
        Me.lblCodVendedor.Location = New System.Drawing.Point(241, 3)
        Me.lblCodVendedor.Name = "lblCodVendedor"
        Me.lblCodVendedor.Size = New System.Drawing.Size(20, 17)
        Me.lblCodVendedor.TabIndex = 50
        Me.lblCodVendedor.Text = ""
        '
        'fraCC
        '
        Me.fraCC.Controls.Add(Me.LblTitCentroCusto)
        Me.fraCC.Controls.Add(Me.txtCCusto)
        Me.fraCC.Controls.Add(Me.cmdCCFind)
        Me.fraCC.Controls.Add(Me.lblCentroCusto)
        Me.fraCC.Location = New System.Drawing.Point(6, 266)
        Me.fraCC.Name = "fraCC"
        Me.fraCC.Size = New System.Drawing.Size(517, 36)
        Me.fraCC.TabIndex = 51
        Me.fraCC.Visible = False
        '
        'LblTitCentroCusto
        '
        Me.LblTitCentroCusto.AutoSize = True
        Me.LblTitCentroCusto.Location = New System.Drawing.Point(3, 3)
        Me.LblTitCentroCusto.Name = "LblTitCentroCusto"
        Me.LblTitCentroCusto.Size = New System.Drawing.Size(118, 17)
        Me.LblTitCentroCusto.TabIndex = 52
        Me.LblTitCentroCusto.Text = "Centro de custo"
        '
        'txtCCusto
        '
        Me.txtCCusto.Location = New System.Drawing.Point(127, 3)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(120, 23)
        Me.txtCCusto.TabIndex = 53
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Image = My.Resources.Resources.procura
        Me.cmdCCFind.Location = New System.Drawing.Point(253, 3)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdCCFind.TabIndex = 54
        Me.cmdCCFind.UseVisualStyleBackColor = False
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.AutoEllipsis = True
        Me.lblCentroCusto.Location = New System.Drawing.Point(285, 3)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(226, 17)
        Me.lblCentroCusto.TabIndex = 55
        Me.lblCentroCusto.Text = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 308)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 17)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 308)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(400, 23)
        Me.txtObservacao.TabIndex = 57
        '
        'chkContigencia
        '
        Me.chkContigencia.AutoSize = True
        Me.chkContigencia.Location = New System.Drawing.Point(6, 337)
        Me.chkContigencia.Name = "chkContigencia"
        Me.chkContigencia.Size = New System.Drawing.Size(129, 21)
        Me.chkContigencia.TabIndex = 58
        Me.chkContigencia.Text = "Só contingência"
        '
        'chkNaoContigencia
        '
        Me.chkNaoContigencia.AutoSize = True
        Me.chkNaoContigencia.Location = New System.Drawing.Point(141, 337)
        Me.chkNaoContigencia.Name = "chkNaoContigencia"
        Me.chkNaoContigencia.Size = New System.Drawing.Size(136, 21)
        Me.chkNaoContigencia.TabIndex = 59
        Me.chkNaoContigencia.Text = "Sem contingência"
        '
        'chkNFCeAuto
        '
        Me.chkNFCeAuto.AutoSize = True
        Me.chkNFCeAuto.Location = New System.Drawing.Point(283, 337)
        Me.chkNFCeAuto.Name = "chkNFCeAuto"
        Me.chkNFCeAuto.Size = New System.Drawing.Size(143, 21)
        Me.chkNFCeAuto.TabIndex = 60
        Me.chkNFCeAuto.Text = "NFC-e autorizadas"
        '
        'chkNFeAuto
        '
        Me.chkNFeAuto.AutoSize = True
        Me.chkNFeAuto.Location = New System.Drawing.Point(432, 337)
        Me.chkNFeAuto.Name = "chkNFeAuto"
        Me.chkNFeAuto.Size = New System.Drawing.Size(136, 21)
        Me.chkNFeAuto.TabIndex = 61
        Me.chkNFeAuto.Text = "NF-e autorizadas"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdProd2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.LblTotalProd)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.LblTotCusto)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.LblTotLucro)
        Me.TabPage2.Controls.Add(Me.cmdConfigProd)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(860, 358)
        Me.TabPage2.TabIndex = 62
        Me.TabPage2.Text = "Produtos"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdProd2
        '
        Me.grdProd2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.CodigoProduto2, Me.CodigoBarras2, Me.Descricao2, Me.Estoque, Me.Quantidade2, Me.Unidade2, Me.ValorUnitario2, Me.Subtotal2, Me.Custo, Me.CustoMed, Me.Lucro})
        Me.grdProd2.BackgroundColor = System.Drawing.Color.White
        Me.grdProd2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd2.RowHeadersWidth = 25
        Me.grdProd2.Location = New System.Drawing.Point(6, 6)
        Me.grdProd2.Name = "grdProd2"
        Me.grdProd2.Size = New System.Drawing.Size(852, 310)
        Me.grdProd2.TabIndex = 63
        Me.grdProd2.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 322)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 17)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Produtos vendidos"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(145, 322)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Total"
        '
        'LblTotalProd
        '
        Me.LblTotalProd.AutoSize = True
        Me.LblTotalProd.Location = New System.Drawing.Point(194, 322)
        Me.LblTotalProd.Name = "LblTotalProd"
        Me.LblTotalProd.Size = New System.Drawing.Size(36, 17)
        Me.LblTotalProd.TabIndex = 66
        Me.LblTotalProd.Text = "0,00"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(290, 322)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 17)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Custo"
        '
        'LblTotCusto
        '
        Me.LblTotCusto.AutoSize = True
        Me.LblTotCusto.Location = New System.Drawing.Point(339, 322)
        Me.LblTotCusto.Name = "LblTotCusto"
        Me.LblTotCusto.Size = New System.Drawing.Size(36, 17)
        Me.LblTotCusto.TabIndex = 68
        Me.LblTotCusto.Text = "0,00"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(435, 322)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 17)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "Lucro"
        '
        'LblTotLucro
        '
        Me.LblTotLucro.AutoSize = True
        Me.LblTotLucro.Location = New System.Drawing.Point(484, 322)
        Me.LblTotLucro.Name = "LblTotLucro"
        Me.LblTotLucro.Size = New System.Drawing.Size(36, 17)
        Me.LblTotLucro.TabIndex = 70
        Me.LblTotLucro.Text = "0,00"
        '
        'cmdConfigProd
        '
        Me.cmdConfigProd.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfigProd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfigProd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfigProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfigProd.Location = New System.Drawing.Point(580, 322)
        Me.cmdConfigProd.Name = "cmdConfigProd"
        Me.cmdConfigProd.Size = New System.Drawing.Size(96, 30)
        Me.cmdConfigProd.TabIndex = 71
        Me.cmdConfigProd.Text = "Configurar"
        Me.cmdConfigProd.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grdLote)
        Me.TabPage5.Controls.Add(Me.chkDestinatario)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.cboHoraSaida)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.cmdDataSaida)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.cboFrete)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.txtTranspCNPJ)
        Me.TabPage5.Controls.Add(Me.cmdFindTransp)
        Me.TabPage5.Controls.Add(Me.cmdAddTransp)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.txtTransportadora)
        Me.TabPage5.Controls.Add(Me.lblTransportadora)
        Me.TabPage5.Controls.Add(Me.lblTranspEndereco)
        Me.TabPage5.Controls.Add(Me.lblTranspMunicipio)
        Me.TabPage5.Controls.Add(Me.lblTranspUF)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.txtPlaca)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.cmdImprimirLote)
        Me.TabPage5.Controls.Add(Me.LblLoteStatus)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(860, 324)
        Me.TabPage5.TabIndex = 72
        Me.TabPage5.Text = "NF-e em lote"
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'grdLote
        '
        Me.grdLote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LoteId, Me.LoteHora, Me.LoteCliente, Me.LoteTotal, Me.LoteNFe, Me.LoteSituacao, Me.Observacao})
        Me.grdLote.BackgroundColor = System.Drawing.Color.White
        Me.grdLote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLote.RowHeadersWidth = 25
        Me.grdLote.Location = New System.Drawing.Point(6, 6)
        Me.grdLote.Name = "grdLote"
        Me.grdLote.Size = New System.Drawing.Size(852, 190)
        Me.grdLote.TabIndex = 73
        Me.grdLote.AllowUserToAddRows = False
        '
        'chkDestinatario
        '
        Me.chkDestinatario.AutoSize = True
        Me.chkDestinatario.Location = New System.Drawing.Point(6, 202)
        Me.chkDestinatario.Name = "chkDestinatario"
        Me.chkDestinatario.Size = New System.Drawing.Size(108, 21)
        Me.chkDestinatario.TabIndex = 74
        Me.chkDestinatario.Text = "Destinatário"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(120, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 17)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Hora saída"
        '
        'cboHoraSaida
        '
        Me.cboHoraSaida.Location = New System.Drawing.Point(207, 202)
        Me.cboHoraSaida.Name = "cboHoraSaida"
        Me.cboHoraSaida.Size = New System.Drawing.Size(160, 23)
        Me.cboHoraSaida.TabIndex = 76
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(373, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "Data saída"
        '
        'cmdDataSaida
        '
        Me.cmdDataSaida.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataSaida.Location = New System.Drawing.Point(460, 202)
        Me.cmdDataSaida.Name = "cmdDataSaida"
        Me.cmdDataSaida.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataSaida.TabIndex = 78
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(566, 202)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 17)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "Frete"
        '
        'cboFrete
        '
        Me.cboFrete.Items.AddRange(New Object() {"0 - Emitente", "1 - Destinatário", "2 - Terceiros", "9 - Sem frete"})
        Me.cboFrete.Location = New System.Drawing.Point(615, 202)
        Me.cboFrete.Name = "cboFrete"
        Me.cboFrete.Size = New System.Drawing.Size(160, 23)
        Me.cboFrete.TabIndex = 80
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 231)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 17)
        Me.Label12.TabIndex = 81
        Me.Label12.Text = "CNPJ Transp."
        '
        'txtTranspCNPJ
        '
        Me.txtTranspCNPJ.Location = New System.Drawing.Point(108, 231)
        Me.txtTranspCNPJ.Name = "txtTranspCNPJ"
        Me.txtTranspCNPJ.Size = New System.Drawing.Size(120, 23)
        Me.txtTranspCNPJ.TabIndex = 82
        '
        'cmdFindTransp
        '
        Me.cmdFindTransp.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatAppearance.BorderSize = 0
        Me.cmdFindTransp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindTransp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindTransp.Image = My.Resources.Resources.procura
        Me.cmdFindTransp.Location = New System.Drawing.Point(234, 231)
        Me.cmdFindTransp.Name = "cmdFindTransp"
        Me.cmdFindTransp.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindTransp.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindTransp.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindTransp.TabIndex = 83
        Me.cmdFindTransp.UseVisualStyleBackColor = False
        '
        'cmdAddTransp
        '
        Me.cmdAddTransp.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.BorderSize = 0
        Me.cmdAddTransp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAddTransp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddTransp.Image = My.Resources.Resources.Add
        Me.cmdAddTransp.Location = New System.Drawing.Point(266, 231)
        Me.cmdAddTransp.Name = "cmdAddTransp"
        Me.cmdAddTransp.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdAddTransp.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdAddTransp.Size = New System.Drawing.Size(26, 26)
        Me.cmdAddTransp.TabIndex = 84
        Me.cmdAddTransp.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(298, 231)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 17)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "Transportadora"
        '
        'txtTransportadora
        '
        Me.txtTransportadora.Location = New System.Drawing.Point(415, 231)
        Me.txtTransportadora.Name = "txtTransportadora"
        Me.txtTransportadora.Size = New System.Drawing.Size(120, 23)
        Me.txtTransportadora.TabIndex = 86
        '
        'lblTransportadora
        '
        Me.lblTransportadora.AutoEllipsis = True
        Me.lblTransportadora.Location = New System.Drawing.Point(541, 231)
        Me.lblTransportadora.Name = "lblTransportadora"
        Me.lblTransportadora.Size = New System.Drawing.Size(313, 17)
        Me.lblTransportadora.TabIndex = 87
        Me.lblTransportadora.Text = ""
        '
        'lblTranspEndereco
        '
        Me.lblTranspEndereco.AutoEllipsis = True
        Me.lblTranspEndereco.Location = New System.Drawing.Point(6, 263)
        Me.lblTranspEndereco.Name = "lblTranspEndereco"
        Me.lblTranspEndereco.Size = New System.Drawing.Size(280, 17)
        Me.lblTranspEndereco.TabIndex = 88
        Me.lblTranspEndereco.Text = ""
        '
        'lblTranspMunicipio
        '
        Me.lblTranspMunicipio.AutoEllipsis = True
        Me.lblTranspMunicipio.Location = New System.Drawing.Point(292, 263)
        Me.lblTranspMunicipio.Name = "lblTranspMunicipio"
        Me.lblTranspMunicipio.Size = New System.Drawing.Size(170, 17)
        Me.lblTranspMunicipio.TabIndex = 89
        Me.lblTranspMunicipio.Text = ""
        '
        'lblTranspUF
        '
        Me.lblTranspUF.AutoSize = True
        Me.lblTranspUF.Location = New System.Drawing.Point(468, 263)
        Me.lblTranspUF.Name = "lblTranspUF"
        Me.lblTranspUF.Size = New System.Drawing.Size(20, 17)
        Me.lblTranspUF.TabIndex = 90
        Me.lblTranspUF.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(494, 263)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Placa"
        '
        'txtPlaca
        '
        Me.txtPlaca.Location = New System.Drawing.Point(543, 263)
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.Size = New System.Drawing.Size(120, 23)
        Me.txtPlaca.TabIndex = 92
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(669, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 17)
        Me.Label11.TabIndex = 93
        Me.Label11.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(695, 263)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 17)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = ""
        '
        'cmdImprimirLote
        '
        Me.cmdImprimirLote.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirLote.FlatAppearance.BorderSize = 0
        Me.cmdImprimirLote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirLote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimirLote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirLote.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimirLote.Location = New System.Drawing.Point(6, 292)
        Me.cmdImprimirLote.Name = "cmdImprimirLote"
        Me.cmdImprimirLote.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimirLote.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimirLote.Size = New System.Drawing.Size(26, 26)
        Me.cmdImprimirLote.TabIndex = 95
        Me.cmdImprimirLote.UseVisualStyleBackColor = False
        '
        'LblLoteStatus
        '
        Me.LblLoteStatus.AutoSize = True
        Me.LblLoteStatus.Location = New System.Drawing.Point(38, 292)
        Me.LblLoteStatus.Name = "LblLoteStatus"
        Me.LblLoteStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblLoteStatus.TabIndex = 96
        Me.LblLoteStatus.Text = ""
        Me.LblLoteStatus.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.grdG)
        Me.TabPage6.Controls.Add(Me.Chart1)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.LblTotalGrupo)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(860, 345)
        Me.TabPage6.TabIndex = 97
        Me.TabPage6.Text = "Grupos"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'grdG
        '
        Me.grdG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoGrupo, Me.Grupo, Me.ValorGrupo})
        Me.grdG.BackgroundColor = System.Drawing.Color.White
        Me.grdG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdG.RowHeadersWidth = 25
        Me.grdG.Location = New System.Drawing.Point(6, 6)
        Me.grdG.Name = "grdG"
        Me.grdG.Size = New System.Drawing.Size(420, 310)
        Me.grdG.TabIndex = 98
        Me.grdG.AllowUserToAddRows = False
        Me.grdG.ReadOnly = True
        '
        'Chart1
        '
        Me.Chart1.Location = New System.Drawing.Point(432, 6)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("ChartArea1"))
        Me.Chart1.Size = New System.Drawing.Size(420, 310)
        Me.Chart1.TabIndex = 99
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 322)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 17)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Total"
        '
        'LblTotalGrupo
        '
        Me.LblTotalGrupo.AutoSize = True
        Me.LblTotalGrupo.Location = New System.Drawing.Point(55, 322)
        Me.LblTotalGrupo.Name = "LblTotalGrupo"
        Me.LblTotalGrupo.Size = New System.Drawing.Size(36, 17)
        Me.LblTotalGrupo.TabIndex = 101
        Me.LblTotalGrupo.Text = "0,00"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grdPgto)
        Me.TabPage7.Controls.Add(Me.Chart2)
        Me.TabPage7.Controls.Add(Me.Label22)
        Me.TabPage7.Controls.Add(Me.LblTotPgtos)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(860, 345)
        Me.TabPage7.TabIndex = 102
        Me.TabPage7.Text = "Pagamentos"
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'grdPgto
        '
        Me.grdPgto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodPagamento, Me.Pagamento, Me.TotalPgto})
        Me.grdPgto.BackgroundColor = System.Drawing.Color.White
        Me.grdPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPgto.RowHeadersWidth = 25
        Me.grdPgto.Location = New System.Drawing.Point(6, 6)
        Me.grdPgto.Name = "grdPgto"
        Me.grdPgto.Size = New System.Drawing.Size(420, 310)
        Me.grdPgto.TabIndex = 103
        Me.grdPgto.AllowUserToAddRows = False
        Me.grdPgto.ReadOnly = True
        '
        'Chart2
        '
        Me.Chart2.Location = New System.Drawing.Point(432, 6)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(420, 310)
        Me.Chart2.TabIndex = 104
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 322)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 17)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "Total"
        '
        'LblTotPgtos
        '
        Me.LblTotPgtos.AutoSize = True
        Me.LblTotPgtos.Location = New System.Drawing.Point(55, 322)
        Me.LblTotPgtos.Name = "LblTotPgtos"
        Me.LblTotPgtos.Size = New System.Drawing.Size(36, 17)
        Me.LblTotPgtos.TabIndex = 106
        Me.LblTotPgtos.Text = "0,00"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.grdVendedor)
        Me.TabPage8.Controls.Add(Me.ChartVd)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.LblTotVendedores)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(860, 345)
        Me.TabPage8.TabIndex = 107
        Me.TabPage8.Text = "Vendedores"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'grdVendedor
        '
        Me.grdVendedor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoVdx, Me.vdVendedor, Me.vdValor})
        Me.grdVendedor.BackgroundColor = System.Drawing.Color.White
        Me.grdVendedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVendedor.RowHeadersWidth = 25
        Me.grdVendedor.Location = New System.Drawing.Point(6, 6)
        Me.grdVendedor.Name = "grdVendedor"
        Me.grdVendedor.Size = New System.Drawing.Size(420, 310)
        Me.grdVendedor.TabIndex = 108
        Me.grdVendedor.AllowUserToAddRows = False
        Me.grdVendedor.ReadOnly = True
        '
        'ChartVd
        '
        Me.ChartVd.Location = New System.Drawing.Point(432, 6)
        Me.ChartVd.Name = "ChartVd"
        Me.ChartVd.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("ChartArea1"))
        Me.ChartVd.Size = New System.Drawing.Size(420, 310)
        Me.ChartVd.TabIndex = 109
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 322)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 17)
        Me.Label23.TabIndex = 110
        Me.Label23.Text = "Total"
        '
        'LblTotVendedores
        '
        Me.LblTotVendedores.AutoSize = True
        Me.LblTotVendedores.Location = New System.Drawing.Point(55, 322)
        Me.LblTotVendedores.Name = "LblTotVendedores"
        Me.LblTotVendedores.Size = New System.Drawing.Size(36, 17)
        Me.LblTotVendedores.TabIndex = 111
        Me.LblTotVendedores.Text = "0,00"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label26)
        Me.TabPage9.Controls.Add(Me.chkUCusto)
        Me.TabPage9.Controls.Add(Me.optTipoUC)
        Me.TabPage9.Controls.Add(Me.optTipoCM)
        Me.TabPage9.Controls.Add(Me.cmdConfirmaConfig)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(860, 119)
        Me.TabPage9.TabIndex = 112
        Me.TabPage9.Text = "Configurações"
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(291, 17)
        Me.Label26.TabIndex = 113
        Me.Label26.Text = "Mostrar custos na consulta de produtos"
        '
        'chkUCusto
        '
        Me.chkUCusto.AutoSize = True
        Me.chkUCusto.Location = New System.Drawing.Point(6, 29)
        Me.chkUCusto.Name = "chkUCusto"
        Me.chkUCusto.Size = New System.Drawing.Size(115, 21)
        Me.chkUCusto.TabIndex = 114
        Me.chkUCusto.Text = "Mostrar custo"
        '
        'optTipoUC
        '
        Me.optTipoUC.AutoSize = True
        Me.optTipoUC.Location = New System.Drawing.Point(6, 56)
        Me.optTipoUC.Name = "optTipoUC"
        Me.optTipoUC.Size = New System.Drawing.Size(108, 21)
        Me.optTipoUC.TabIndex = 115
        Me.optTipoUC.Text = "Último custo"
        Me.optTipoUC.Checked = True
        '
        'optTipoCM
        '
        Me.optTipoCM.AutoSize = True
        Me.optTipoCM.Location = New System.Drawing.Point(120, 56)
        Me.optTipoCM.Name = "optTipoCM"
        Me.optTipoCM.Size = New System.Drawing.Size(101, 21)
        Me.optTipoCM.TabIndex = 116
        Me.optTipoCM.Text = "Custo médio"
        '
        'cmdConfirmaConfig
        '
        Me.cmdConfirmaConfig.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirmaConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmaConfig.Location = New System.Drawing.Point(6, 83)
        Me.cmdConfirmaConfig.Name = "cmdConfirmaConfig"
        Me.cmdConfirmaConfig.Size = New System.Drawing.Size(88, 30)
        Me.cmdConfirmaConfig.TabIndex = 117
        Me.cmdConfirmaConfig.Text = "Confirmar"
        Me.cmdConfirmaConfig.UseVisualStyleBackColor = False
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdZeraNumeracao)
        Me.barTitulo.Controls.Add(Me.cmdExcluir)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 118
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 119
        Me.picIcone.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(360, 50)
        Me.lblTitulo.TabIndex = 120
        Me.lblTitulo.Text = "Consulta de Vendas"
        '
        'cmdZeraNumeracao
        '
        Me.cmdZeraNumeracao.BackColor = System.Drawing.Color.Transparent
        Me.cmdZeraNumeracao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdZeraNumeracao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdZeraNumeracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZeraNumeracao.Location = New System.Drawing.Point(440, 14)
        Me.cmdZeraNumeracao.Name = "cmdZeraNumeracao"
        Me.cmdZeraNumeracao.Size = New System.Drawing.Size(136, 30)
        Me.cmdZeraNumeracao.TabIndex = 121
        Me.cmdZeraNumeracao.Text = "Zerar numeração"
        Me.cmdZeraNumeracao.UseVisualStyleBackColor = False
        Me.cmdZeraNumeracao.Visible = False
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Location = New System.Drawing.Point(582, 14)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(72, 30)
        Me.cmdExcluir.TabIndex = 122
        Me.cmdExcluir.Text = "Excluir"
        Me.cmdExcluir.UseVisualStyleBackColor = False
        Me.cmdExcluir.Visible = False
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
        Me.cmdMinimizar.TabIndex = 123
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
        Me.cmdSair.TabIndex = 124
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdAbrir)
        Me.barRodape.Controls.Add(Me.cmdAnular)
        Me.barRodape.Controls.Add(Me.cmdFiltros)
        Me.barRodape.Controls.Add(Me.cmdProdutos)
        Me.barRodape.Controls.Add(Me.cmdNotasLote)
        Me.barRodape.Controls.Add(Me.cmdGrupos)
        Me.barRodape.Controls.Add(Me.cmdVendedores)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.LblProcessando)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 125
        '
        'cmdAbrir
        '
        Me.cmdAbrir.BackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrir.Location = New System.Drawing.Point(3, 3)
        Me.cmdAbrir.Name = "cmdAbrir"
        Me.cmdAbrir.Size = New System.Drawing.Size(60, 30)
        Me.cmdAbrir.TabIndex = 126
        Me.cmdAbrir.Text = "Abrir"
        Me.cmdAbrir.UseVisualStyleBackColor = False
        '
        'cmdAnular
        '
        Me.cmdAnular.BackColor = System.Drawing.Color.Transparent
        Me.cmdAnular.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAnular.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAnular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnular.Location = New System.Drawing.Point(69, 3)
        Me.cmdAnular.Name = "cmdAnular"
        Me.cmdAnular.Size = New System.Drawing.Size(64, 30)
        Me.cmdAnular.TabIndex = 127
        Me.cmdAnular.Text = "Anular"
        Me.cmdAnular.UseVisualStyleBackColor = False
        '
        'cmdFiltros
        '
        Me.cmdFiltros.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltros.Location = New System.Drawing.Point(139, 3)
        Me.cmdFiltros.Name = "cmdFiltros"
        Me.cmdFiltros.Size = New System.Drawing.Size(72, 30)
        Me.cmdFiltros.TabIndex = 128
        Me.cmdFiltros.Text = "Filtros"
        Me.cmdFiltros.UseVisualStyleBackColor = False
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Location = New System.Drawing.Point(217, 3)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.Size = New System.Drawing.Size(80, 30)
        Me.cmdProdutos.TabIndex = 129
        Me.cmdProdutos.Text = "Produtos"
        Me.cmdProdutos.UseVisualStyleBackColor = False
        '
        'cmdNotasLote
        '
        Me.cmdNotasLote.BackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNotasLote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotasLote.Location = New System.Drawing.Point(303, 3)
        Me.cmdNotasLote.Name = "cmdNotasLote"
        Me.cmdNotasLote.Size = New System.Drawing.Size(112, 30)
        Me.cmdNotasLote.TabIndex = 130
        Me.cmdNotasLote.Text = "NF-e em lote"
        Me.cmdNotasLote.UseVisualStyleBackColor = False
        '
        'cmdGrupos
        '
        Me.cmdGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupos.Location = New System.Drawing.Point(421, 3)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.Size = New System.Drawing.Size(64, 30)
        Me.cmdGrupos.TabIndex = 131
        Me.cmdGrupos.Text = "Grupos"
        Me.cmdGrupos.UseVisualStyleBackColor = False
        '
        'cmdVendedores
        '
        Me.cmdVendedores.BackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendedores.Location = New System.Drawing.Point(491, 3)
        Me.cmdVendedores.Name = "cmdVendedores"
        Me.cmdVendedores.Size = New System.Drawing.Size(96, 30)
        Me.cmdVendedores.TabIndex = 132
        Me.cmdVendedores.Text = "Vendedores"
        Me.cmdVendedores.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Location = New System.Drawing.Point(593, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(64, 30)
        Me.cmdCancelar.TabIndex = 133
        Me.cmdCancelar.Text = "Voltar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.Location = New System.Drawing.Point(663, 3)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(40, 40)
        Me.cmdImprimir.TabIndex = 134
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.Visible = False
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(709, 3)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(111, 17)
        Me.LblProcessando.TabIndex = 135
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.Visible = False
        '
        'LoteId
        '
        Me.LoteId.HeaderText = "ID"
        Me.LoteId.Name = "LoteId"
        '
        'LoteHora
        '
        Me.LoteHora.HeaderText = "Hora"
        Me.LoteHora.Name = "LoteHora"
        '
        'LoteCliente
        '
        Me.LoteCliente.HeaderText = "Cliente"
        Me.LoteCliente.Name = "LoteCliente"
        '
        'LoteTotal
        '
        Me.LoteTotal.HeaderText = "Total"
        Me.LoteTotal.Name = "LoteTotal"
        '
        'LoteNFe
        '
        Me.LoteNFe.HeaderText = "NF-e"
        Me.LoteNFe.Name = "LoteNFe"
        '
        'LoteSituacao
        '
        Me.LoteSituacao.HeaderText = "Situação"
        Me.LoteSituacao.Name = "LoteSituacao"
        '
        'Observacao
        '
        Me.Observacao.HeaderText = "Observação"
        Me.Observacao.Name = "Observacao"
        '
        'ToolTip1
        '
        '
        'CodigoGrupo
        '
        Me.CodigoGrupo.DataPropertyName = "Codigo"
        Me.CodigoGrupo.HeaderText = "Código"
        Me.CodigoGrupo.Name = "CodigoGrupo"
        '
        'Grupo
        '
        Me.Grupo.DataPropertyName = "grupo"
        Me.Grupo.HeaderText = "Grupo"
        Me.Grupo.Name = "Grupo"
        '
        'ValorGrupo
        '
        Me.ValorGrupo.DataPropertyName = "Valor"
        Me.ValorGrupo.HeaderText = "Valor"
        Me.ValorGrupo.Name = "ValorGrupo"
        '
        'CodPagamento
        '
        Me.CodPagamento.DataPropertyName = "CodigoPagamento"
        Me.CodPagamento.HeaderText = "Código"
        Me.CodPagamento.Name = "CodPagamento"
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DescricaoPagamento"
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        '
        'CodigoPagamento
        '
        Me.CodigoPagamento.HeaderText = "Código"
        Me.CodigoPagamento.Name = "CodigoPagamento"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Pagamento"
        Me.Descricao.Name = "Descricao"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'IDChave
        '
        Me.IDChave.HeaderText = "ID Chave"
        Me.IDChave.Name = "IDChave"
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "Codigo Produto"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'CodBarras
        '
        Me.CodBarras.HeaderText = "Cod Barras"
        Me.CodBarras.Name = "CodBarras"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Quantidade"
        Me.Quantidade.Name = "Quantidade"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Unidade"
        Me.Unidade.Name = "Unidade"
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "Valor Unitario"
        Me.ValorUnitario.Name = "ValorUnitario"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Desconto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'Total
        '
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'ICMS
        '
        Me.ICMS.HeaderText = "ICMS"
        Me.ICMS.Name = "ICMS"
        '
        'GrupoFiscal
        '
        Me.GrupoFiscal.HeaderText = "Grupo Fiscal"
        Me.GrupoFiscal.Name = "GrupoFiscal"
        '
        'TotalPgto
        '
        Me.TotalPgto.DataPropertyName = "ValorTotal"
        Me.TotalPgto.HeaderText = "Total"
        Me.TotalPgto.Name = "TotalPgto"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'CodigoProduto2
        '
        Me.CodigoProduto2.DataPropertyName = "codigoproduto"
        Me.CodigoProduto2.HeaderText = "Código"
        Me.CodigoProduto2.Name = "CodigoProduto2"
        '
        'CodigoBarras2
        '
        Me.CodigoBarras2.DataPropertyName = "codigobarrasP"
        Me.CodigoBarras2.HeaderText = "Cód. Barras"
        Me.CodigoBarras2.Name = "CodigoBarras2"
        '
        'Descricao2
        '
        Me.Descricao2.DataPropertyName = "descricao"
        Me.Descricao2.HeaderText = "Descrição"
        Me.Descricao2.Name = "Descricao2"
        '
        'Estoque
        '
        Me.Estoque.DataPropertyName = "estoque"
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'Quantidade2
        '
        Me.Quantidade2.DataPropertyName = "quantidade"
        Me.Quantidade2.HeaderText = "Qtd"
        Me.Quantidade2.Name = "Quantidade2"
        '
        'Unidade2
        '
        Me.Unidade2.DataPropertyName = "unidade"
        Me.Unidade2.HeaderText = "Un."
        Me.Unidade2.Name = "Unidade2"
        '
        'ValorUnitario2
        '
        Me.ValorUnitario2.DataPropertyName = "valorunitario"
        Me.ValorUnitario2.HeaderText = "Valor Unit."
        Me.ValorUnitario2.Name = "ValorUnitario2"
        '
        'Subtotal2
        '
        Me.Subtotal2.DataPropertyName = "subtotal"
        Me.Subtotal2.HeaderText = "Subtotal"
        Me.Subtotal2.Name = "Subtotal2"
        '
        'Custo
        '
        Me.Custo.DataPropertyName = "Custo"
        Me.Custo.HeaderText = "Custo"
        Me.Custo.Name = "Custo"
        '
        'CustoMed
        '
        Me.CustoMed.DataPropertyName = "CustoMed"
        Me.CustoMed.HeaderText = "Custo médio"
        Me.CustoMed.Name = "CustoMed"
        '
        'Lucro
        '
        Me.Lucro.DataPropertyName = "LucroV"
        Me.Lucro.HeaderText = "Lucro"
        Me.Lucro.Name = "Lucro"
        '
        'CodigoVdx
        '
        Me.CodigoVdx.DataPropertyName = "CodigoVendedor"
        Me.CodigoVdx.HeaderText = "Código"
        Me.CodigoVdx.Name = "CodigoVdx"
        '
        'vdVendedor
        '
        Me.vdVendedor.DataPropertyName = "Vendedor"
        Me.vdVendedor.HeaderText = "Vendedor"
        Me.vdVendedor.Name = "vdVendedor"
        '
        'vdValor
        '
        Me.vdValor.DataPropertyName = "Valor"
        Me.vdValor.HeaderText = "Valor"
        Me.vdValor.Name = "vdValor"
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id_Chave"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = ""
        Me.Seleciona.Name = "Seleciona"
        '
        'Data
        '
        Me.Data.DataPropertyName = "Data"
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "HoraTXT"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "Cód."
        Me.CodigoCliente.Name = "CodigoCliente"
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        '
        'Desconto
        '
        Me.Desconto.DataPropertyName = "Desconto"
        Me.Desconto.HeaderText = "Desconto"
        Me.Desconto.Name = "Desconto"
        '
        'TotalVenda
        '
        Me.TotalVenda.DataPropertyName = "TotalVenda"
        Me.TotalVenda.HeaderText = "Total"
        Me.TotalVenda.Name = "TotalVenda"
        '
        'CodigoVendedor
        '
        Me.CodigoVendedor.DataPropertyName = "CodigoVendedor"
        Me.CodigoVendedor.HeaderText = "Cód. Vend."
        Me.CodigoVendedor.Name = "CodigoVendedor"
        '
        'NFCe
        '
        Me.NFCe.DataPropertyName = "N_CupomFiscal"
        Me.NFCe.HeaderText = "NFC-e"
        Me.NFCe.Name = "NFCe"
        '
        'ChaveNFCe
        '
        Me.ChaveNFCe.DataPropertyName = "N_ChaveNFCe"
        Me.ChaveNFCe.HeaderText = "Chave NFC-e"
        Me.ChaveNFCe.Name = "ChaveNFCe"
        '
        'NFe
        '
        Me.NFe.DataPropertyName = "N_NFe"
        Me.NFe.HeaderText = "NF-e"
        Me.NFe.Name = "NFe"
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "Vendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        '
        'SituacaoNF
        '
        Me.SituacaoNF.DataPropertyName = "SituacaoNF"
        Me.SituacaoNF.HeaderText = "Sit. NF"
        Me.SituacaoNF.Name = "SituacaoNF"
        '
        'Caixa
        '
        Me.Caixa.DataPropertyName = "caixa"
        Me.Caixa.HeaderText = "Caixa"
        Me.Caixa.Name = "Caixa"
        '
        'Operacao
        '
        Me.Operacao.DataPropertyName = "operacao"
        Me.Operacao.HeaderText = "Operação"
        Me.Operacao.Name = "Operacao"
        '
        'MotivoCancelamento
        '
        Me.MotivoCancelamento.DataPropertyName = "MotivoCancelamento"
        Me.MotivoCancelamento.HeaderText = "Motivo cancelamento"
        Me.MotivoCancelamento.Name = "MotivoCancelamento"
        '
        'f_Vendas_ConsE
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.barRodape)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Vendas_ConsE"
        Me.ShowInTaskbar = False
        Me.Text = "Consulta de Vendas"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.fraCC.ResumeLayout(False)
        Me.fraCC.PerformLayout()
        Me.fraVendedor.ResumeLayout(False)
        Me.fraVendedor.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdLote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPgto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPgtos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVendedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
