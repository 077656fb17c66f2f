Partial Class f_SPED2
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_SPED2))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblNomeFantasia = New System.Windows.Forms.Label()
        Me.LblVersaoCO = New System.Windows.Forms.Label()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.LblPesquisa = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdRelatorios = New ZenteVio.PN_BotaoFlat()
        Me.cmdEmail = New ZenteVio.PN_BotaoFlat()
        Me.cmdSPED = New ZenteVio.PN_BotaoFlat()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LblTempo = New System.Windows.Forms.Label()
        Me.chkInc0200 = New System.Windows.Forms.CheckBox()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.grdErros = New System.Windows.Forms.DataGridView()
        Me.errCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.errErro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.errCorrecao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdVerificaNCM = New ZenteVio.PN_BotaoFlat()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkBackUp = New System.Windows.Forms.CheckBox()
        Me.cmdDataEstoque = New System.Windows.Forms.DateTimePicker()
        Me.chkEstoque = New System.Windows.Forms.CheckBox()
        Me.fraImpostos = New System.Windows.Forms.Panel()
        Me.lblTotalEstoque = New System.Windows.Forms.Label()
        Me.lblICMSCredito = New System.Windows.Forms.Label()
        Me.lblICMSDebito = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.LblBasePISt = New System.Windows.Forms.Label()
        Me.LblBasePISi = New System.Windows.Forms.Label()
        Me.LblBasePISCred = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.cmdSPED_PVA = New ZenteVio.PN_BotaoFlat()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.LblMes = New System.Windows.Forms.Label()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.cmdSPED_PIS = New ZenteVio.PN_BotaoFlat()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grdM105_M505 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn10 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.M105_CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M105_Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdE210 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.E210UF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E210Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grd200 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chk200 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Produto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoAnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoEx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Genero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodServico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AliquotaICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grd190 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chk190 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodigoUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grd150 = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chk150 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InscricaoEstadual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Municipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suframa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bairro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabBaixar = New System.Windows.Forms.TabPage()
        Me.grdC190E = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EC190CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190BaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190ValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190BaseICMSNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EC190Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdC170E = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ESequencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECodProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMovEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECSTICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECodNaturezaOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPercICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPeriodoApuracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECSTIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EEnquadraIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EBaseIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EBasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQtdPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPIS_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EBaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQtdCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECofins_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EpValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdC100E = New System.Windows.Forms.DataGridView()
        Me.EId_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EEmitente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ETipoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDataEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EAbatimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorProdutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ETipoFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorSeguro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorDespesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorPISST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EValorCofinsST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdC175S = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn9 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SC175CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175CSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175BasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175PercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175ValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175CSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175BaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175PercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC175ValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SContaAnalitica175 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdC190S = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SC190CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190BaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190ValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190BaseICMSNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC190Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdC170S = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SSequencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCodProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SMovEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCSTICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCodNaturezaOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPercICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPeriodoApuracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCSTIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEnquadraIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SBaseIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SBasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SQtdPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPIS_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SBaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SQtdCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCofins_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdC100S = New System.Windows.Forms.DataGridView()
        Me.SId_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEmitente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STipoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDataEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SAbatimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorProdutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STipoFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorSeguro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorDespesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorPISST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SValorCofinsST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grdH010 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.H000 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HPropriedade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HComplemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HValorIR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDataIC = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkTributar = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.tabEcac = New ZenteVio.PN_Tab()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.chkAjustaXML = New System.Windows.Forms.CheckBox()
        Me.PN_BotaoFlat16 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat15 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat6 = New ZenteVio.PN_BotaoFlat()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblCaminhoNFe = New System.Windows.Forms.Label()
        Me.OptNFe = New System.Windows.Forms.RadioButton()
        Me.grdEventos = New System.Windows.Forms.DataGridView()
        Me.Evento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.optNFCe = New System.Windows.Forms.RadioButton()
        Me.LblEcac = New System.Windows.Forms.Label()
        Me.chkGeraSEPDAuto = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblResConferencia = New System.Windows.Forms.Label()
        Me.LblTotalNFCe = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblQtdNFCe = New System.Windows.Forms.Label()
        Me.LblDataFinalSistema = New System.Windows.Forms.Label()
        Me.LblEcacTotal = New System.Windows.Forms.Label()
        Me.cmdFindFolder = New ZenteVio.PN_BotaoFlat()
        Me.LblEcacQtd = New System.Windows.Forms.Label()
        Me.cmdVerificaEcac = New ZenteVio.PN_BotaoFlat()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblDataFinalEcac = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblArquivoEcac = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.chkCalcICMSNull = New System.Windows.Forms.CheckBox()
        Me.chkICMS = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat7 = New ZenteVio.PN_BotaoFlat()
        Me.chkIncluirNFCe = New System.Windows.Forms.CheckBox()
        Me.chkNFeEmitidas = New System.Windows.Forms.CheckBox()
        Me.chkIncluirVendas = New System.Windows.Forms.CheckBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.chkConfereXMLBD = New System.Windows.Forms.CheckBox()
        Me.chkNFCeKw = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tabConsDocs = New ZenteVio.PN_Tab()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.optEntrCST = New System.Windows.Forms.RadioButton()
        Me.optEntrForn = New System.Windows.Forms.RadioButton()
        Me.grdCFOP = New System.Windows.Forms.DataGridView()
        Me.EntrFornCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntrValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PN_BotaoFlat19 = New ZenteVio.PN_BotaoFlat()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.grdNFeEnt = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEntrFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEntNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEntData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEntValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotalEnt = New System.Windows.Forms.Label()
        Me.LblQtdEnt = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.grdEcac = New System.Windows.Forms.DataGridView()
        Me.ecacData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ecacSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblNFCeBase = New System.Windows.Forms.Label()
        Me.LblNFCeICMS = New System.Windows.Forms.Label()
        Me.LblNFCeValorTotal = New System.Windows.Forms.Label()
        Me.LblQtdNFCeBD = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat14 = New ZenteVio.PN_BotaoFlat()
        Me.grdNFCe = New System.Windows.Forms.DataGridView()
        Me.NFCeIdChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFCeICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkExcluirBDNFCe = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat13 = New ZenteVio.PN_BotaoFlat()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.LblTotBaseNFeS = New System.Windows.Forms.Label()
        Me.LblTotICMSNFeS = New System.Windows.Forms.Label()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grdNFeS = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeSICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.LblQtdNFeS = New System.Windows.Forms.Label()
        Me.LblTotalNFeS = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.grdNFeE = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeECliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeENumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFeEValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotalNFeE = New System.Windows.Forms.Label()
        Me.LblQtdNFeE = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblMigTotSQtd = New System.Windows.Forms.Label()
        Me.LblMigTotSBase = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblMigTotSICMS = New System.Windows.Forms.Label()
        Me.LblMigTotSTotal = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat18 = New ZenteVio.PN_BotaoFlat()
        Me.LblMigQtd = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblMigBase = New System.Windows.Forms.Label()
        Me.LblMigICMS = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat12 = New ZenteVio.PN_BotaoFlat()
        Me.LblMigTotal = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat11 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat17 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat8 = New ZenteVio.PN_BotaoFlat()
        Me.LblMigNFeEQtd = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat10 = New ZenteVio.PN_BotaoFlat()
        Me.LblMigNFeEBase = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat9 = New ZenteVio.PN_BotaoFlat()
        Me.LblMigNFeEICMS = New System.Windows.Forms.Label()
        Me.LblMigNFeETotal = New System.Windows.Forms.Label()
        Me.LblMigNFeSQtd = New System.Windows.Forms.Label()
        Me.LblMigNFeSBase = New System.Windows.Forms.Label()
        Me.LblMigNFeSICMS = New System.Windows.Forms.Label()
        Me.LblMigNFeSTotal = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LblMigNFCeQtd = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LblMigNFCeBase = New System.Windows.Forms.Label()
        Me.LblMigNFCeICMS = New System.Windows.Forms.Label()
        Me.LblMigNFCeTotal = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barRodape.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdErros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraImpostos.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdM105_M505, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdE210, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd190, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd150, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBaixar.SuspendLayout()
        CType(Me.grdC190E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdC170E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdC100E, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdC175S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdC190S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdC170S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdC100S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.grdH010, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.tabEcac.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.grdEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.tabConsDocs.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.grdCFOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNFeEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.grdEcac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNFCe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        CType(Me.grdNFeS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        CType(Me.grdNFeE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(84, 6)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(135, 62)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "SPED"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblNomeFantasia)
        Me.barTitulo.Controls.Add(Me.LblVersaoCO)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1800, 73)
        Me.barTitulo.TabIndex = 102
        '
        'lblNomeFantasia
        '
        Me.lblNomeFantasia.AutoSize = True
        Me.lblNomeFantasia.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFantasia.ForeColor = System.Drawing.Color.White
        Me.lblNomeFantasia.Location = New System.Drawing.Point(288, 38)
        Me.lblNomeFantasia.Name = "lblNomeFantasia"
        Me.lblNomeFantasia.Size = New System.Drawing.Size(38, 23)
        Me.lblNomeFantasia.TabIndex = 202
        Me.lblNomeFantasia.Text = "2.01"
        '
        'LblVersaoCO
        '
        Me.LblVersaoCO.AutoSize = True
        Me.LblVersaoCO.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersaoCO.ForeColor = System.Drawing.Color.White
        Me.LblVersaoCO.Location = New System.Drawing.Point(225, 38)
        Me.LblVersaoCO.Name = "LblVersaoCO"
        Me.LblVersaoCO.Size = New System.Drawing.Size(38, 23)
        Me.LblVersaoCO.TabIndex = 201
        Me.LblVersaoCO.Text = "2.01"
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Sped_b
        Me.picIcone.Location = New System.Drawing.Point(16, 11)
        Me.picIcone.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(69, 47)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.TabIndex = 175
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
        Me.cmdMinimizar.Location = New System.Drawing.Point(1667, 6)
        Me.cmdMinimizar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(57, 53)
        Me.cmdMinimizar.TabIndex = 171
        Me.cmdMinimizar.UseVisualStyleBackColor = False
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
        Me.cmdSair.Location = New System.Drawing.Point(1733, 6)
        Me.cmdSair.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(56, 52)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'LblPesquisa
        '
        Me.LblPesquisa.AutoSize = True
        Me.LblPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.LblPesquisa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblPesquisa.ForeColor = System.Drawing.Color.White
        Me.LblPesquisa.Location = New System.Drawing.Point(487, 21)
        Me.LblPesquisa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPesquisa.Name = "LblPesquisa"
        Me.LblPesquisa.Size = New System.Drawing.Size(17, 23)
        Me.LblPesquisa.TabIndex = 207
        Me.LblPesquisa.Text = "-"
        Me.LblPesquisa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.LblPesquisa)
        Me.barRodape.Controls.Add(Me.cmdRelatorios)
        Me.barRodape.Controls.Add(Me.cmdEmail)
        Me.barRodape.Controls.Add(Me.cmdSPED)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 631)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1800, 64)
        Me.barRodape.TabIndex = 214
        '
        'cmdRelatorios
        '
        Me.cmdRelatorios.BackColor = System.Drawing.Color.Transparent
        Me.cmdRelatorios.FlatAppearance.BorderSize = 0
        Me.cmdRelatorios.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRelatorios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRelatorios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRelatorios.Image = CType(resources.GetObject("cmdRelatorios.Image"), System.Drawing.Image)
        Me.cmdRelatorios.Location = New System.Drawing.Point(187, 6)
        Me.cmdRelatorios.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdRelatorios.Name = "cmdRelatorios"
        Me.cmdRelatorios.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdRelatorios.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdRelatorios.Size = New System.Drawing.Size(49, 46)
        Me.cmdRelatorios.TabIndex = 248
        Me.cmdRelatorios.UseVisualStyleBackColor = False
        '
        'cmdEmail
        '
        Me.cmdEmail.BackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatAppearance.BorderSize = 0
        Me.cmdEmail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEmail.Image = CType(resources.GetObject("cmdEmail.Image"), System.Drawing.Image)
        Me.cmdEmail.Location = New System.Drawing.Point(101, 9)
        Me.cmdEmail.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.PN_ImageOff = My.Resources.Resources.Contabilidade_b
        Me.cmdEmail.PN_ImageOn = My.Resources.Resources.Contabilidade_p
        Me.cmdEmail.Size = New System.Drawing.Size(75, 49)
        Me.cmdEmail.TabIndex = 247
        Me.cmdEmail.UseVisualStyleBackColor = False
        '
        'cmdSPED
        '
        Me.cmdSPED.BackColor = System.Drawing.Color.Transparent
        Me.cmdSPED.FlatAppearance.BorderSize = 0
        Me.cmdSPED.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSPED.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSPED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSPED.Image = CType(resources.GetObject("cmdSPED.Image"), System.Drawing.Image)
        Me.cmdSPED.Location = New System.Drawing.Point(32, 7)
        Me.cmdSPED.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSPED.Name = "cmdSPED"
        Me.cmdSPED.PN_ImageOff = My.Resources.Resources.Sped_b
        Me.cmdSPED.PN_ImageOn = My.Resources.Resources.sped_p
        Me.cmdSPED.Size = New System.Drawing.Size(59, 43)
        Me.cmdSPED.TabIndex = 246
        Me.cmdSPED.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'tab1
        '
        Me.tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.tabBaixar)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage5)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage6)
        Me.tab1.Controls.Add(Me.TabPage7)
        Me.tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab1.ItemSize = New System.Drawing.Size(62, 12)
        Me.tab1.Location = New System.Drawing.Point(0, 73)
        Me.tab1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(1800, 558)
        Me.tab1.TabIndex = 196
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.LblTempo)
        Me.TabPage3.Controls.Add(Me.chkInc0200)
        Me.TabPage3.Controls.Add(Me.pb1)
        Me.TabPage3.Controls.Add(Me.grdErros)
        Me.TabPage3.Controls.Add(Me.cmdVerificaNCM)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.chkBackUp)
        Me.TabPage3.Controls.Add(Me.cmdDataEstoque)
        Me.TabPage3.Controls.Add(Me.chkEstoque)
        Me.TabPage3.Controls.Add(Me.fraImpostos)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.LblStatus)
        Me.TabPage3.Controls.Add(Me.cmdSPED_PVA)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.LblProcessando)
        Me.TabPage3.Controls.Add(Me.LblMes)
        Me.TabPage3.Controls.Add(Me.cmdMesAno)
        Me.TabPage3.Controls.Add(Me.cmdSPED_PIS)
        Me.TabPage3.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(1802, 553)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Geral"
        '
        'LblTempo
        '
        Me.LblTempo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblTempo.AutoSize = True
        Me.LblTempo.BackColor = System.Drawing.Color.Transparent
        Me.LblTempo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblTempo.ForeColor = System.Drawing.Color.White
        Me.LblTempo.Location = New System.Drawing.Point(244, 479)
        Me.LblTempo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTempo.Name = "LblTempo"
        Me.LblTempo.Size = New System.Drawing.Size(72, 23)
        Me.LblTempo.TabIndex = 306
        Me.LblTempo.Text = "00:00:00"
        Me.LblTempo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTempo.Visible = False
        '
        'chkInc0200
        '
        Me.chkInc0200.AutoSize = True
        Me.chkInc0200.Checked = True
        Me.chkInc0200.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInc0200.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInc0200.ForeColor = System.Drawing.Color.White
        Me.chkInc0200.Location = New System.Drawing.Point(116, 257)
        Me.chkInc0200.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkInc0200.Name = "chkInc0200"
        Me.chkInc0200.Size = New System.Drawing.Size(204, 24)
        Me.chkInc0200.TabIndex = 305
        Me.chkInc0200.Text = "Incluir último campo 0200"
        Me.chkInc0200.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(75, 532)
        Me.pb1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(480, 9)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 304
        Me.pb1.Visible = False
        '
        'grdErros
        '
        Me.grdErros.AllowUserToAddRows = False
        Me.grdErros.AllowUserToDeleteRows = False
        Me.grdErros.AllowUserToResizeColumns = False
        Me.grdErros.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Silver
        Me.grdErros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdErros.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdErros.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdErros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdErros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdErros.ColumnHeadersHeight = 35
        Me.grdErros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdErros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.errCodigo, Me.errErro, Me.errCorrecao})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdErros.DefaultCellStyle = DataGridViewCellStyle16
        Me.grdErros.EnableHeadersVisualStyles = False
        Me.grdErros.Location = New System.Drawing.Point(632, 192)
        Me.grdErros.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdErros.MultiSelect = False
        Me.grdErros.Name = "grdErros"
        Me.grdErros.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdErros.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdErros.RowHeadersVisible = False
        Me.grdErros.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdErros.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdErros.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdErros.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdErros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdErros.ShowEditingIcon = False
        Me.grdErros.Size = New System.Drawing.Size(1105, 350)
        Me.grdErros.TabIndex = 302
        Me.grdErros.Visible = False
        '
        'errCodigo
        '
        Me.errCodigo.HeaderText = "errCodigo"
        Me.errCodigo.Name = "errCodigo"
        Me.errCodigo.ReadOnly = True
        Me.errCodigo.Visible = False
        '
        'errErro
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.NullValue = Nothing
        Me.errErro.DefaultCellStyle = DataGridViewCellStyle21
        Me.errErro.HeaderText = "Erro / aviso"
        Me.errErro.Name = "errErro"
        Me.errErro.ReadOnly = True
        Me.errErro.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.errErro.Width = 450
        '
        'errCorrecao
        '
        DataGridViewCellStyle22.NullValue = Nothing
        Me.errCorrecao.DefaultCellStyle = DataGridViewCellStyle22
        Me.errCorrecao.HeaderText = "Sugestão de correção"
        Me.errCorrecao.Name = "errCorrecao"
        Me.errCorrecao.ReadOnly = True
        Me.errCorrecao.Width = 350
        '
        'cmdVerificaNCM
        '
        Me.cmdVerificaNCM.BackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaNCM.FlatAppearance.BorderSize = 0
        Me.cmdVerificaNCM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaNCM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaNCM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVerificaNCM.Image = CType(resources.GetObject("cmdVerificaNCM.Image"), System.Drawing.Image)
        Me.cmdVerificaNCM.Location = New System.Drawing.Point(287, 361)
        Me.cmdVerificaNCM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdVerificaNCM.Name = "cmdVerificaNCM"
        Me.cmdVerificaNCM.PN_ImageOff = My.Resources.Resources.check2_b
        Me.cmdVerificaNCM.PN_ImageOn = My.Resources.Resources.check2_p
        Me.cmdVerificaNCM.Size = New System.Drawing.Size(41, 42)
        Me.cmdVerificaNCM.TabIndex = 261
        Me.cmdVerificaNCM.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(71, 382)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 23)
        Me.Label13.TabIndex = 260
        Me.Label13.Text = "Verificar avisos de NCM's"
        '
        'chkBackUp
        '
        Me.chkBackUp.AutoSize = True
        Me.chkBackUp.Checked = True
        Me.chkBackUp.CheckState = System.Windows.Forms.CheckState.Checked
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'chkBackUp
        '
        Me.chkBackUp.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Me.chkBackUp.ForeColor = Color.White
        Me.chkBackUp.Location = New Point(75, 418)
        Me.chkBackUp.Margin = New Padding(3, 2, 3, 2)
        Me.chkBackUp.Name = "chkBackUp"
        Me.chkBackUp.Size = New Size(229, 24)
        Me.chkBackUp.TabIndex = 258
        Me.chkBackUp.Text = "Fazer cópia do SPED (backup)"
        Me.chkBackUp.UseVisualStyleBackColor = True
        '
        'cmdDataEstoque
        '
        Me.cmdDataEstoque.CalendarMonthBackground = SystemColors.Window
        Me.cmdDataEstoque.Checked = False
        Me.cmdDataEstoque.Format = DateTimePickerFormat.Custom
        Me.cmdDataEstoque.Location = New Point(289, 256)
        Me.cmdDataEstoque.Margin = New Padding(4)
        Me.cmdDataEstoque.Name = "cmdDataEstoque"
        Me.cmdDataEstoque.Size = New Size(141, 22)
        Me.cmdDataEstoque.TabIndex = 257
        '
        'chkEstoque
        '
        Me.chkEstoque.AutoSize = True
        Me.chkEstoque.Checked = True
        Me.chkEstoque.CheckState = CheckState.Checked
        Me.chkEstoque.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Me.chkEstoque.ForeColor = Color.White
        Me.chkEstoque.Location = New Point(115, 256)
        Me.chkEstoque.Margin = New Padding(3, 2, 3, 2)
        Me.chkEstoque.Name = "chkEstoque"
        Me.chkEstoque.Size = New Size(156, 24)
        Me.chkEstoque.TabIndex = 256
        Me.chkEstoque.Text = "Incluir estoque de :"
        Me.chkEstoque.UseVisualStyleBackColor = True
        '
        'fraImpostos
        '
        Me.fraImpostos.AutoScroll = True
        Me.fraImpostos.BorderStyle = BorderStyle.FixedSingle
        Me.fraImpostos.Controls.Add(Me.lblTotalEstoque)
        Me.fraImpostos.Controls.Add(Me.lblICMSCredito)
        Me.fraImpostos.Controls.Add(Me.lblICMSDebito)
        Me.fraImpostos.Controls.Add(Me.cmdDataIni)
        Me.fraImpostos.Controls.Add(Me.cmdDataFim)
        Me.fraImpostos.Controls.Add(Me.LblBasePISt)
        Me.fraImpostos.Controls.Add(Me.LblBasePISi)
        Me.fraImpostos.Controls.Add(Me.LblBasePISCred)
        Me.fraImpostos.ForeColor = Color.White
        Me.fraImpostos.Location = New Point(227, 89)
        Me.fraImpostos.Margin = New Padding(4)
        Me.fraImpostos.Name = "fraImpostos"
        Me.fraImpostos.Size = New Size(467, 98)
        Me.fraImpostos.TabIndex = 255
        Me.fraImpostos.Visible = False
        '
        'lblTotalEstoque
        '
        Me.lblTotalEstoque.AutoSize = True
        Me.lblTotalEstoque.BackColor = Color.Transparent
        Me.lblTotalEstoque.Font = New Font("Segoe UI", 10F)
        Me.lblTotalEstoque.ForeColor = Color.White
        Me.lblTotalEstoque.Location = New Point(195, 167)
        Me.lblTotalEstoque.Margin = New Padding(4, 0, 4, 0)
        Me.lblTotalEstoque.Name = "lblTotalEstoque"
        Me.lblTotalEstoque.Size = New Size(41, 23)
        Me.lblTotalEstoque.TabIndex = 255
        Me.lblTotalEstoque.Text = "0,00"
        Me.lblTotalEstoque.TextAlign = ContentAlignment.MiddleRight
        '
        'lblICMSCredito
        '
        Me.lblICMSCredito.AutoSize = True
        Me.lblICMSCredito.BackColor = Color.Transparent
        Me.lblICMSCredito.Font = New Font("Segoe UI", 10F)
        Me.lblICMSCredito.ForeColor = Color.White
        Me.lblICMSCredito.Location = New Point(115, 126)
        Me.lblICMSCredito.Margin = New Padding(4, 0, 4, 0)
        Me.lblICMSCredito.Name = "lblICMSCredito"
        Me.lblICMSCredito.Size = New Size(41, 23)
        Me.lblICMSCredito.TabIndex = 245
        Me.lblICMSCredito.Text = "0,00"
        Me.lblICMSCredito.TextAlign = ContentAlignment.MiddleRight
        '
        'lblICMSDebito
        '
        Me.lblICMSDebito.AutoSize = True
        Me.lblICMSDebito.BackColor = Color.Transparent
        Me.lblICMSDebito.Font = New Font("Segoe UI", 10F)
        Me.lblICMSDebito.ForeColor = Color.White
        Me.lblICMSDebito.Location = New Point(115, 149)
        Me.lblICMSDebito.Margin = New Padding(4, 0, 4, 0)
        Me.lblICMSDebito.Name = "lblICMSDebito"
        Me.lblICMSDebito.Size = New Size(41, 23)
        Me.lblICMSDebito.TabIndex = 246
        Me.lblICMSDebito.Text = "0,00"
        Me.lblICMSDebito.TextAlign = ContentAlignment.MiddleRight
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = SystemColors.Window
        Me.cmdDataIni.Format = DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New Point(644, 20)
        Me.cmdDataIni.Margin = New Padding(4)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New Size(125, 22)
        Me.cmdDataIni.TabIndex = 252
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = SystemColors.Window
        Me.cmdDataFim.Format = DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New Point(779, 20)
        Me.cmdDataFim.Margin = New Padding(4)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New Size(125, 22)
        Me.cmdDataFim.TabIndex = 253
        '
        'LblBasePISt
        '
        Me.LblBasePISt.AutoSize = True
        Me.LblBasePISt.BackColor = Color.Transparent
        Me.LblBasePISt.Font = New Font("Segoe UI", 10F)
        Me.LblBasePISt.ForeColor = Color.White
        Me.LblBasePISt.Location = New Point(267, 28)
        Me.LblBasePISt.Margin = New Padding(4, 0, 4, 0)
        Me.LblBasePISt.Name = "LblBasePISt"
        Me.LblBasePISt.Size = New Size(41, 23)
        Me.LblBasePISt.TabIndex = 249
        Me.LblBasePISt.Text = "0,00"
        Me.LblBasePISt.TextAlign = ContentAlignment.MiddleRight
        '
        'LblBasePISi
        '
        Me.LblBasePISi.AutoSize = True
        Me.LblBasePISi.BackColor = Color.Transparent
        Me.LblBasePISi.Font = New Font("Segoe UI", 10F)
        Me.LblBasePISi.ForeColor = Color.White
        Me.LblBasePISi.Location = New Point(267, 52)
        Me.LblBasePISi.Margin = New Padding(4, 0, 4, 0)
        Me.LblBasePISi.Name = "LblBasePISi"
        Me.LblBasePISi.Size = New Size(41, 23)
        Me.LblBasePISi.TabIndex = 250
        Me.LblBasePISi.Text = "0,00"
        Me.LblBasePISi.TextAlign = ContentAlignment.MiddleRight
        '
        'LblBasePISCred
        '
        Me.LblBasePISCred.AutoSize = True
        Me.LblBasePISCred.BackColor = Color.Transparent
        Me.LblBasePISCred.Font = New Font("Segoe UI", 10F)
        Me.LblBasePISCred.ForeColor = Color.White
        Me.LblBasePISCred.Location = New Point(163, 28)
        Me.LblBasePISCred.Margin = New Padding(4, 0, 4, 0)
        Me.LblBasePISCred.Name = "LblBasePISCred"
        Me.LblBasePISCred.Size = New Size(41, 23)
        Me.LblBasePISCred.TabIndex = 251
        Me.LblBasePISCred.Text = "0,00"
        Me.LblBasePISCred.TextAlign = ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = Color.Transparent
        Me.Label1.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Me.Label1.ForeColor = Color.White
        Me.Label1.Location = New Point(69, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(285, 32)
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "Gerar arquivo SPED Fiscal"
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = Color.Transparent
        Me.LblStatus.Font = New Font("Segoe UI", 10F)
        Me.LblStatus.ForeColor = Color.White
        Me.LblStatus.Location = New Point(72, 497)
        Me.LblStatus.Margin = New Padding(4, 0, 4, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New Size(928, 23)
        Me.LblStatus.TabIndex = 244
        Me.LblStatus.Text = "-"
        Me.LblStatus.TextAlign = ContentAlignment.MiddleLeft
        '
        'cmdSPED_PVA
        '
        Me.cmdSPED_PVA.BackColor = Color.Transparent
        Me.cmdSPED_PVA.FlatAppearance.BorderSize = 0
        Me.cmdSPED_PVA.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.cmdSPED_PVA.FlatAppearance.MouseOverBackColor = Color.Transparent
        Me.cmdSPED_PVA.FlatStyle = FlatStyle.Flat
        Me.cmdSPED_PVA.Location = New Point(488, 219)
        Me.cmdSPED_PVA.Margin = New Padding(4)
        Me.cmdSPED_PVA.Name = "cmdSPED_PVA"
        Me.cmdSPED_PVA.PN_ImageOff = My.Resources.Resources.Sped_b
        Me.cmdSPED_PVA.PN_ImageOn = My.Resources.Resources.sped_p
        Me.cmdSPED_PVA.Size = New Size(67, 44)
        Me.cmdSPED_PVA.TabIndex = 239
        Me.cmdSPED_PVA.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = Color.Transparent
        Me.Label6.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Me.Label6.ForeColor = Color.White
        Me.Label6.Location = New Point(69, 299)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Size(375, 32)
        Me.Label6.TabIndex = 238
        Me.Label6.Text = "Gerar arquivo SPED Contribuições"
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = Color.Transparent
        Me.LblProcessando.Font = New Font("Segoe UI", 10F)
        Me.LblProcessando.ForeColor = Color.White
        Me.LblProcessando.Location = New Point(72, 473)
        Me.LblProcessando.Margin = New Padding(4, 0, 4, 0)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New Size(123, 23)
        Me.LblProcessando.TabIndex = 206
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'LblMes
        '
        Me.LblMes.AutoSize = True
        Me.LblMes.BackColor = Color.Transparent
        Me.LblMes.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Me.LblMes.ForeColor = Color.White
        Me.LblMes.Location = New Point(71, 107)
        Me.LblMes.Name = "LblMes"
        Me.LblMes.Size = New Size(127, 20)
        Me.LblMes.TabIndex = 237
        Me.LblMes.Text = "Mês de referência"
        '
        'cmdMesAno
        '
        Me.cmdMesAno.CalendarMonthBackground = SystemColors.Window
        Me.cmdMesAno.Checked = False
        Me.cmdMesAno.Format = DateTimePickerFormat.Custom
        Me.cmdMesAno.Location = New Point(76, 125)
        Me.cmdMesAno.Margin = New Padding(4)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New Size(141, 22)
        Me.cmdMesAno.TabIndex = 236
        '
        'cmdSPED_PIS
        '
        Me.cmdSPED_PIS.BackColor = Color.Transparent
        Me.cmdSPED_PIS.FlatAppearance.BorderSize = 0
        Me.cmdSPED_PIS.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.cmdSPED_PIS.FlatAppearance.MouseOverBackColor = Color.Transparent
        Me.cmdSPED_PIS.FlatStyle = FlatStyle.Flat
        Me.cmdSPED_PIS.Location = New Point(488, 285)
        Me.cmdSPED_PIS.Margin = New Padding(4)
        Me.cmdSPED_PIS.Name = "cmdSPED_PIS"
        Me.cmdSPED_PIS.PN_ImageOff = My.Resources.Resources.Sped_b
        Me.cmdSPED_PIS.PN_ImageOn = My.Resources.Resources.sped_p
        Me.cmdSPED_PIS.Size = New Size(67, 44)
        Me.cmdSPED_PIS.TabIndex = 237
        Me.cmdSPED_PIS.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        Me.TabPage4.Controls.Add(Me.grdM105_M505)
        Me.TabPage4.Controls.Add(Me.grdE210)
        Me.TabPage4.Controls.Add(Me.grd200)
        Me.TabPage4.Controls.Add(Me.grd190)
        Me.TabPage4.Controls.Add(Me.grd150)
        Me.TabPage4.Location = New Point(-1, -5)
        Me.TabPage4.Margin = New Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New Padding(4)
        Me.TabPage4.Size = New Size(1150, 465)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "150-200"
        '
        'grdM105_M505
        '
        Me.grdM105_M505.AllowUserToAddRows = False
        Me.grdM105_M505.AllowUserToDeleteRows = False
        Me.grdM105_M505.AllowUserToOrderColumns = True
        Me.grdM105_M505.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdM105_M505.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.grdM105_M505.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdM105_M505.BorderStyle = BorderStyle.None
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle1.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle1.ForeColor = Color.White
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.True
        Me.grdM105_M505.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdM105_M505.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdM105_M505.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewCheckBoxColumn10, Me.M105_CST, Me.M105_Valor})
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle2.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle2.ForeColor = Color.Black
        DataGridViewCellStyle2.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle2.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.False
        Me.grdM105_M505.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdM105_M505.EnableHeadersVisualStyles = False
        Me.grdM105_M505.Location = New Point(791, 192)
        Me.grdM105_M505.Margin = New Padding(4)
        Me.grdM105_M505.MultiSelect = False
        Me.grdM105_M505.Name = "grdM105_M505"
        Me.grdM105_M505.RowHeadersVisible = False
        Me.grdM105_M505.RowTemplate.Height = 24
        Me.grdM105_M505.Size = New Size(331, 92)
        Me.grdM105_M505.TabIndex = 212
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewCheckBoxColumn10
        '
        Me.DataGridViewCheckBoxColumn10.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn10.Name = "DataGridViewCheckBoxColumn10"
        Me.DataGridViewCheckBoxColumn10.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn10.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn10.Width = 28
        '
        'M105_CST
        '
        Me.M105_CST.HeaderText = "M105_CST"
        Me.M105_CST.Name = "M105_CST"
        '
        'M105_Valor
        '
        Me.M105_Valor.HeaderText = "M105_Valor"
        Me.M105_Valor.Name = "M105_Valor"
        '
        'grdE210
        '
        Me.grdE210.AllowUserToAddRows = False
        Me.grdE210.AllowUserToDeleteRows = False
        Me.grdE210.AllowUserToOrderColumns = True
        Me.grdE210.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdE210.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdE210.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdE210.BorderStyle = BorderStyle.None
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle4.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle4.ForeColor = Color.White
        DataGridViewCellStyle4.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = DataGridViewTriState.True
        Me.grdE210.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdE210.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdE210.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewCheckBoxColumn8, Me.E210UF, Me.E210Valor})
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle5.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle5.ForeColor = Color.Black
        DataGridViewCellStyle5.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle5.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle5.WrapMode = DataGridViewTriState.False
        Me.grdE210.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdE210.EnableHeadersVisualStyles = False
        Me.grdE210.Location = New Point(385, 192)
        Me.grdE210.Margin = New Padding(4)
        Me.grdE210.MultiSelect = False
        Me.grdE210.Name = "grdE210"
        Me.grdE210.RowHeadersVisible = False
        Me.grdE210.RowTemplate.Height = 24
        Me.grdE210.Size = New Size(331, 92)
        Me.grdE210.TabIndex = 211
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewCheckBoxColumn8
        '
        Me.DataGridViewCheckBoxColumn8.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn8.Name = "DataGridViewCheckBoxColumn8"
        Me.DataGridViewCheckBoxColumn8.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn8.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn8.Width = 28
        '
        'E210UF
        '
        Me.E210UF.HeaderText = "E210UF"
        Me.E210UF.Name = "E210UF"
        '
        'E210Valor
        '
        Me.E210Valor.HeaderText = "E210Valor"
        Me.E210Valor.Name = "E210Valor"
        '
        'grd200
        '
        Me.grd200.AllowUserToAddRows = False
        Me.grd200.AllowUserToDeleteRows = False
        Me.grd200.AllowUserToOrderColumns = True
        Me.grd200.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grd200.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grd200.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grd200.BorderStyle = BorderStyle.None
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle7.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle7.ForeColor = Color.White
        DataGridViewCellStyle7.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = DataGridViewTriState.True
        Me.grd200.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grd200.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd200.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.chk200, Me.CodigoProduto, Me.Produto, Me.CodigoBarras, Me.CodigoAnt, Me.Unidade, Me.TipoItem, Me.NCM, Me.CodigoEx, Me.Genero, Me.CodServico, Me.AliquotaICMS})
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle8.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle8.ForeColor = Color.Black
        DataGridViewCellStyle8.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle8.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle8.WrapMode = DataGridViewTriState.False
        Me.grd200.DefaultCellStyle = DataGridViewCellStyle8
        Me.grd200.EnableHeadersVisualStyles = False
        Me.grd200.Location = New Point(12, 292)
        Me.grd200.Margin = New Padding(4)
        Me.grd200.MultiSelect = False
        Me.grd200.Name = "grd200"
        Me.grd200.RowHeadersVisible = False
        Me.grd200.RowTemplate.Height = 24
        Me.grd200.Size = New Size(1109, 162)
        Me.grd200.TabIndex = 210
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'chk200
        '
        Me.chk200.HeaderText = "Sel."
        Me.chk200.Name = "chk200"
        Me.chk200.Resizable = DataGridViewTriState.True
        Me.chk200.SortMode = DataGridViewColumnSortMode.Automatic
        Me.chk200.Width = 28
        '
        'CodigoProduto
        '
        Me.CodigoProduto.HeaderText = "CodigoProduto"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'Produto
        '
        Me.Produto.HeaderText = "Produto"
        Me.Produto.Name = "Produto"
        '
        'CodigoBarras
        '
        Me.CodigoBarras.HeaderText = "CodigoBarras"
        Me.CodigoBarras.Name = "CodigoBarras"
        '
        'CodigoAnt
        '
        Me.CodigoAnt.HeaderText = "Cod. Anterior"
        Me.CodigoAnt.Name = "CodigoAnt"
        '
        'Unidade
        '
        Me.Unidade.HeaderText = "Unidade"
        Me.Unidade.Name = "Unidade"
        '
        'TipoItem
        '
        Me.TipoItem.HeaderText = "TipoItem"
        Me.TipoItem.Name = "TipoItem"
        '
        'NCM
        '
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        '
        'CodigoEx
        '
        Me.CodigoEx.HeaderText = "CodigoEx"
        Me.CodigoEx.Name = "CodigoEx"
        '
        'Genero
        '
        Me.Genero.HeaderText = "Genero"
        Me.Genero.Name = "Genero"
        '
        'CodServico
        '
        Me.CodServico.HeaderText = "CodServico"
        Me.CodServico.Name = "CodServico"
        '
        'AliquotaICMS
        '
        Me.AliquotaICMS.HeaderText = "AliquotaICMS"
        Me.AliquotaICMS.Name = "AliquotaICMS"
        '
        'grd190
        '
        Me.grd190.AllowUserToAddRows = False
        Me.grd190.AllowUserToDeleteRows = False
        Me.grd190.AllowUserToOrderColumns = True
        Me.grd190.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grd190.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grd190.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grd190.BorderStyle = BorderStyle.None
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle10.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle10.ForeColor = Color.White
        DataGridViewCellStyle10.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = DataGridViewTriState.True
        Me.grd190.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grd190.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd190.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.chk190, Me.CodigoUnidade, Me.Descricao})
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle11.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle11.ForeColor = Color.Black
        DataGridViewCellStyle11.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle11.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle11.WrapMode = DataGridViewTriState.False
        Me.grd190.DefaultCellStyle = DataGridViewCellStyle11
        Me.grd190.EnableHeadersVisualStyles = False
        Me.grd190.Location = New Point(12, 192)
        Me.grd190.Margin = New Padding(4)
        Me.grd190.MultiSelect = False
        Me.grd190.Name = "grd190"
        Me.grd190.RowHeadersVisible = False
        Me.grd190.RowTemplate.Height = 24
        Me.grd190.Size = New Size(331, 92)
        Me.grd190.TabIndex = 209
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'chk190
        '
        Me.chk190.HeaderText = "Sel."
        Me.chk190.Name = "chk190"
        Me.chk190.Resizable = DataGridViewTriState.True
        Me.chk190.SortMode = DataGridViewColumnSortMode.Automatic
        Me.chk190.Width = 28
        '
        'CodigoUnidade
        '
        Me.CodigoUnidade.HeaderText = "Codigo"
        Me.CodigoUnidade.Name = "CodigoUnidade"
        '
        'Descricao
        '
        Me.Descricao.HeaderText = "Descricao"
        Me.Descricao.Name = "Descricao"
        '
        'grd150
        '
        Me.grd150.AllowUserToAddRows = False
        Me.grd150.AllowUserToDeleteRows = False
        Me.grd150.AllowUserToOrderColumns = True
        Me.grd150.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grd150.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grd150.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grd150.BorderStyle = BorderStyle.None
        DataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle13.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle13.ForeColor = Color.White
        DataGridViewCellStyle13.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = DataGridViewTriState.True
        Me.grd150.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grd150.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd150.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.chk150, Me.Codigo, Me.Nome, Me.Pais, Me.CNPJ, Me.CPF, Me.InscricaoEstadual, Me.Municipio, Me.Suframa, Me.Endereco, Me.Numero, Me.Complemento, Me.Bairro})
        DataGridViewCellStyle14.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle14.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle14.ForeColor = Color.Black
        DataGridViewCellStyle14.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle14.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle14.WrapMode = DataGridViewTriState.False
        Me.grd150.DefaultCellStyle = DataGridViewCellStyle14
        Me.grd150.EnableHeadersVisualStyles = False
        Me.grd150.Location = New Point(12, 18)
        Me.grd150.Margin = New Padding(4)
        Me.grd150.MultiSelect = False
        Me.grd150.Name = "grd150"
        Me.grd150.RowHeadersVisible = False
        Me.grd150.RowTemplate.Height = 24
        Me.grd150.Size = New Size(1109, 166)
        Me.grd150.TabIndex = 208
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id_Chave"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'chk150
        '
        Me.chk150.HeaderText = "Sel."
        Me.chk150.Name = "chk150"
        Me.chk150.Resizable = DataGridViewTriState.True
        Me.chk150.SortMode = DataGridViewColumnSortMode.Automatic
        Me.chk150.Width = 28
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        '
        'Nome
        '
        Me.Nome.HeaderText = "Nome"
        Me.Nome.Name = "Nome"
        '
        'Pais
        '
        Me.Pais.HeaderText = "Pais"
        Me.Pais.Name = "Pais"
        '
        'CNPJ
        '
        Me.CNPJ.HeaderText = "CNPJ"
        Me.CNPJ.Name = "CNPJ"
        '
        'CPF
        '
        Me.CPF.HeaderText = "CPF"
        Me.CPF.Name = "CPF"
        '
        'InscricaoEstadual
        '
        Me.InscricaoEstadual.HeaderText = "InscricaoEstadual"
        Me.InscricaoEstadual.Name = "InscricaoEstadual"
        '
        'Municipio
        '
        Me.Municipio.HeaderText = "CodMunicipio"
        Me.Municipio.Name = "Municipio"
        '
        'Suframa
        '
        Me.Suframa.HeaderText = "Suframa"
        Me.Suframa.Name = "Suframa"
        '
        'Endereco
        '
        Me.Endereco.HeaderText = "Endereco"
        Me.Endereco.Name = "Endereco"
        '
        'Numero
        '
        Me.Numero.HeaderText = "Numero"
        Me.Numero.Name = "Numero"
        '
        'Complemento
        '
        Me.Complemento.HeaderText = "Complemento"
        Me.Complemento.Name = "Complemento"
        '
        'Bairro
        '
        Me.Bairro.HeaderText = "Bairro"
        Me.Bairro.Name = "Bairro"
        '
        'tabBaixar
        '
        Me.tabBaixar.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        Me.tabBaixar.Controls.Add(Me.grdC190E)
        Me.tabBaixar.Controls.Add(Me.grdC170E)
        Me.tabBaixar.Controls.Add(Me.grdC100E)
        Me.tabBaixar.Location = New Point(-1, -5)
        Me.tabBaixar.Margin = New Padding(4)
        Me.tabBaixar.Name = "tabBaixar"
        Me.tabBaixar.Padding = New Padding(4)
        Me.tabBaixar.Size = New Size(1150, 465)
        Me.tabBaixar.TabIndex = 2
        Me.tabBaixar.Text = "N.F.Entradas"
        '
        'grdC190E
        '
        Me.grdC190E.AllowUserToAddRows = False
        Me.grdC190E.AllowUserToDeleteRows = False
        Me.grdC190E.AllowUserToOrderColumns = True
        Me.grdC190E.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdC190E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdC190E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdC190E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle16.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = Color.SeaGreen
        DataGridViewCellStyle16.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle16.ForeColor = Color.White
        DataGridViewCellStyle16.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = DataGridViewTriState.True
        Me.grdC190E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdC190E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC190E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewCheckBoxColumn3, Me.EC190CST, Me.EC190CFOP, Me.EC190Aliquota, Me.EC190ValorOperacao, Me.EC190BaseICMSN, Me.EC190ValorICMSN, Me.EC190BaseICMSST, Me.EC190ValorICMSST, Me.EC190BaseICMSNT, Me.EC190ValorIPI, Me.EC190Observacao})
        DataGridViewCellStyle17.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle17.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle17.ForeColor = Color.Black
        DataGridViewCellStyle17.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle17.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle17.WrapMode = DataGridViewTriState.False
        Me.grdC190E.DefaultCellStyle = DataGridViewCellStyle17
        Me.grdC190E.EnableHeadersVisualStyles = False
        Me.grdC190E.Location = New Point(8, 287)
        Me.grdC190E.Margin = New Padding(4)
        Me.grdC190E.MultiSelect = False
        Me.grdC190E.Name = "grdC190E"
        Me.grdC190E.RowHeadersVisible = False
        Me.grdC190E.RowTemplate.Height = 24
        Me.grdC190E.Size = New Size(1113, 116)
        Me.grdC190E.TabIndex = 212
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn3.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn3.Width = 28
        '
        'EC190CST
        '
        Me.EC190CST.HeaderText = "EC190CST"
        Me.EC190CST.Name = "EC190CST"
        '
        'EC190CFOP
        '
        Me.EC190CFOP.HeaderText = "EC190CFOP"
        Me.EC190CFOP.Name = "EC190CFOP"
        '
        'EC190Aliquota
        '
        Me.EC190Aliquota.HeaderText = "EC190Aliquota"
        Me.EC190Aliquota.Name = "EC190Aliquota"
        '
        'EC190ValorOperacao
        '
        Me.EC190ValorOperacao.HeaderText = "EC190ValorOperacao"
        Me.EC190ValorOperacao.Name = "EC190ValorOperacao"
        '
        'EC190BaseICMSN
        '
        Me.EC190BaseICMSN.HeaderText = "EC190BaseICMSN"
        Me.EC190BaseICMSN.Name = "EC190BaseICMSN"
        '
        'EC190ValorICMSN
        '
        Me.EC190ValorICMSN.HeaderText = "EC190ValorICMSN"
        Me.EC190ValorICMSN.Name = "EC190ValorICMSN"
        '
        'EC190BaseICMSST
        '
        Me.EC190BaseICMSST.HeaderText = "EC190BaseICMSST"
        Me.EC190BaseICMSST.Name = "EC190BaseICMSST"
        '
        'EC190ValorICMSST
        '
        Me.EC190ValorICMSST.HeaderText = "EC190ValorICMSST"
        Me.EC190ValorICMSST.Name = "EC190ValorICMSST"
        '
        'EC190BaseICMSNT
        '
        Me.EC190BaseICMSNT.HeaderText = "EC190BaseICMSNT"
        Me.EC190BaseICMSNT.Name = "EC190BaseICMSNT"
        '
        'EC190ValorIPI
        '
        Me.EC190ValorIPI.HeaderText = "EC190ValorIPI"
        Me.EC190ValorIPI.Name = "EC190ValorIPI"
        '
        'EC190Observacao
        '
        Me.EC190Observacao.HeaderText = "EC190Observacao"
        Me.EC190Observacao.Name = "EC190Observacao"
        '
        'grdC170E
        '
        Me.grdC170E.AllowUserToAddRows = False
        Me.grdC170E.AllowUserToDeleteRows = False
        Me.grdC170E.AllowUserToOrderColumns = True
        Me.grdC170E.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdC170E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdC170E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdC170E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle19.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = Color.SeaGreen
        DataGridViewCellStyle19.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle19.ForeColor = Color.White
        DataGridViewCellStyle19.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = DataGridViewTriState.True
        Me.grdC170E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.grdC170E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC170E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewCheckBoxColumn2, Me.ESequencial, Me.ECodProduto, Me.EDescricao, Me.EQuantidade, Me.EUnidade, Me.EpValorTotal, Me.EpValorDesconto, Me.EMovEstoque, Me.ECSTICMS, Me.ECFOP, Me.ECodNaturezaOperacao, Me.EpBaseICMSN, Me.EPercICMSN, Me.EpValorICMSN, Me.EpBaseICMSST, Me.EPercICMSST, Me.EpValorICMSST, Me.EPeriodoApuracao, Me.ECSTIPI, Me.EEnquadraIPI, Me.EBaseIPI, Me.EPercIPI, Me.EpValorIPI, Me.ECSTPIS, Me.EBasePIS, Me.EPercPIS, Me.EQtdPIS, Me.EPIS_RS, Me.EpValorPIS, Me.ECSTCofins, Me.EBaseCofins, Me.EPercCofins, Me.EQtdCofins, Me.ECofins_RS, Me.EpValorCofins, Me.EContaAnalitica})
        DataGridViewCellStyle20.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle20.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle20.ForeColor = Color.Black
        DataGridViewCellStyle20.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle20.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle20.WrapMode = DataGridViewTriState.False
        Me.grdC170E.DefaultCellStyle = DataGridViewCellStyle20
        Me.grdC170E.EnableHeadersVisualStyles = False
        Me.grdC170E.Location = New Point(12, 161)
        Me.grdC170E.Margin = New Padding(4)
        Me.grdC170E.MultiSelect = False
        Me.grdC170E.Name = "grdC170E"
        Me.grdC170E.RowHeadersVisible = False
        Me.grdC170E.RowTemplate.Height = 24
        Me.grdC170E.Size = New Size(1109, 118)
        Me.grdC170E.TabIndex = 211
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn2.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn2.Width = 28
        '
        'ESequencial
        '
        Me.ESequencial.HeaderText = "ESequencial"
        Me.ESequencial.Name = "ESequencial"
        '
        'ECodProduto
        '
        Me.ECodProduto.HeaderText = "ECodProduto"
        Me.ECodProduto.Name = "ECodProduto"
        '
        'EDescricao
        '
        Me.EDescricao.HeaderText = "EDescricao"
        Me.EDescricao.Name = "EDescricao"
        '
        'EQuantidade
        '
        Me.EQuantidade.HeaderText = "EQuantidade"
        Me.EQuantidade.Name = "EQuantidade"
        '
        'EUnidade
        '
        Me.EUnidade.HeaderText = "EUnidade"
        Me.EUnidade.Name = "EUnidade"
        '
        'EpValorTotal
        '
        Me.EpValorTotal.HeaderText = "EpValorTotal"
        Me.EpValorTotal.Name = "EpValorTotal"
        '
        'EpValorDesconto
        '
        Me.EpValorDesconto.HeaderText = "EpValorDesconto"
        Me.EpValorDesconto.Name = "EpValorDesconto"
        '
        'EMovEstoque
        '
        Me.EMovEstoque.HeaderText = "EMovEstoque"
        Me.EMovEstoque.Name = "EMovEstoque"
        '
        'ECSTICMS
        '
        Me.ECSTICMS.HeaderText = "ECSTICMS"
        Me.ECSTICMS.Name = "ECSTICMS"
        '
        'ECFOP
        '
        Me.ECFOP.HeaderText = "ECFOP"
        Me.ECFOP.Name = "ECFOP"
        '
        'ECodNaturezaOperacao
        '
        Me.ECodNaturezaOperacao.HeaderText = "ECodNaturezaOperacao"
        Me.ECodNaturezaOperacao.Name = "ECodNaturezaOperacao"
        '
        'EpBaseICMSN
        '
        Me.EpBaseICMSN.HeaderText = "EpBaseICMSN"
        Me.EpBaseICMSN.Name = "EpBaseICMSN"
        '
        'EPercICMSN
        '
        Me.EPercICMSN.HeaderText = "EPercICMSN"
        Me.EPercICMSN.Name = "EPercICMSN"
        '
        'EpValorICMSN
        '
        Me.EpValorICMSN.HeaderText = "EpValorICMSN"
        Me.EpValorICMSN.Name = "EpValorICMSN"
        '
        'EpBaseICMSST
        '
        Me.EpBaseICMSST.HeaderText = "EpBaseICMSST"
        Me.EpBaseICMSST.Name = "EpBaseICMSST"
        '
        'EPercICMSST
        '
        Me.EPercICMSST.HeaderText = "EPercICMSST"
        Me.EPercICMSST.Name = "EPercICMSST"
        '
        'EpValorICMSST
        '
        Me.EpValorICMSST.HeaderText = "EpValorICMSST"
        Me.EpValorICMSST.Name = "EpValorICMSST"
        '
        'EPeriodoApuracao
        '
        Me.EPeriodoApuracao.HeaderText = "EPeriodoApuracao"
        Me.EPeriodoApuracao.Name = "EPeriodoApuracao"
        '
        'ECSTIPI
        '
        Me.ECSTIPI.HeaderText = "ECSTIPI"
        Me.ECSTIPI.Name = "ECSTIPI"
        '
        'EEnquadraIPI
        '
        Me.EEnquadraIPI.HeaderText = "EEnquadraIPI"
        Me.EEnquadraIPI.Name = "EEnquadraIPI"
        '
        'EBaseIPI
        '
        Me.EBaseIPI.HeaderText = "EBaseIPI"
        Me.EBaseIPI.Name = "EBaseIPI"
        '
        'EPercIPI
        '
        Me.EPercIPI.HeaderText = "EPercIPI"
        Me.EPercIPI.Name = "EPercIPI"
        '
        'EpValorIPI
        '
        Me.EpValorIPI.HeaderText = "EpValorIPI"
        Me.EpValorIPI.Name = "EpValorIPI"
        '
        'ECSTPIS
        '
        Me.ECSTPIS.HeaderText = "ECSTPIS"
        Me.ECSTPIS.Name = "ECSTPIS"
        '
        'EBasePIS
        '
        Me.EBasePIS.HeaderText = "EBasePIS"
        Me.EBasePIS.Name = "EBasePIS"
        '
        'EPercPIS
        '
        Me.EPercPIS.HeaderText = "EPercPIS"
        Me.EPercPIS.Name = "EPercPIS"
        '
        'EQtdPIS
        '
        Me.EQtdPIS.HeaderText = "EQtdPIS"
        Me.EQtdPIS.Name = "EQtdPIS"
        '
        'EPIS_RS
        '
        Me.EPIS_RS.HeaderText = "EPIS_RS"
        Me.EPIS_RS.Name = "EPIS_RS"
        '
        'EpValorPIS
        '
        Me.EpValorPIS.HeaderText = "EpValorPIS"
        Me.EpValorPIS.Name = "EpValorPIS"
        '
        'ECSTCofins
        '
        Me.ECSTCofins.HeaderText = "ECSTCofins"
        Me.ECSTCofins.Name = "ECSTCofins"
        '
        'EBaseCofins
        '
        Me.EBaseCofins.HeaderText = "EBaseCofins"
        Me.EBaseCofins.Name = "EBaseCofins"
        '
        'EPercCofins
        '
        Me.EPercCofins.HeaderText = "EPercCofins"
        Me.EPercCofins.Name = "EPercCofins"
        '
        'EQtdCofins
        '
        Me.EQtdCofins.HeaderText = "EQtdCofins"
        Me.EQtdCofins.Name = "EQtdCofins"
        '
        'ECofins_RS
        '
        Me.ECofins_RS.HeaderText = "ECofins_RS"
        Me.ECofins_RS.Name = "ECofins_RS"
        '
        'EpValorCofins
        '
        Me.EpValorCofins.HeaderText = "EpValorCofins"
        Me.EpValorCofins.Name = "EpValorCofins"
        '
        'EContaAnalitica
        '
        Me.EContaAnalitica.HeaderText = "EContaAnalitica"
        Me.EContaAnalitica.Name = "EContaAnalitica"
        '
        'grdC100E
        '
        Me.grdC100E.AllowUserToAddRows = False
        Me.grdC100E.AllowUserToDeleteRows = False
        Me.grdC100E.AllowUserToOrderColumns = True
        Me.grdC100E.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdC100E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdC100E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdC100E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle22.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = Color.SeaGreen
        DataGridViewCellStyle22.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle22.ForeColor = Color.White
        DataGridViewCellStyle22.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = DataGridViewTriState.True
        Me.grdC100E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdC100E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC100E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EId_Chave, Me.DataGridViewCheckBoxColumn1, Me.EEmitente, Me.EParticipante, Me.ETipoNF, Me.ESituacao, Me.ESerie, Me.ENumero, Me.EChave, Me.EDataEmissao, Me.EDataEntrada, Me.EValorTotal, Me.EPagamento, Me.EDesconto, Me.EAbatimento, Me.EValorProdutos, Me.ETipoFrete, Me.EValorFrete, Me.EValorSeguro, Me.EValorDespesas, Me.EBaseICMSN, Me.EValorICMSN, Me.EBaseICMSST, Me.EValorICMSST, Me.EValorIPI, Me.EValorPIS, Me.EValorCofins, Me.EValorPISST, Me.EValorCofinsST})
        DataGridViewCellStyle23.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle23.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle23.ForeColor = Color.Black
        DataGridViewCellStyle23.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle23.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle23.WrapMode = DataGridViewTriState.False
        Me.grdC100E.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdC100E.EnableHeadersVisualStyles = False
        Me.grdC100E.Location = New Point(12, 27)
        Me.grdC100E.Margin = New Padding(4)
        Me.grdC100E.MultiSelect = False
        Me.grdC100E.Name = "grdC100E"
        Me.grdC100E.RowHeadersVisible = False
        Me.grdC100E.RowTemplate.Height = 24
        Me.grdC100E.Size = New Size(1109, 127)
        Me.grdC100E.TabIndex = 210
        '
        'EId_Chave
        '
        Me.EId_Chave.HeaderText = "EId_Chave"
        Me.EId_Chave.Name = "EId_Chave"
        Me.EId_Chave.Visible = False
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn1.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 28
        '
        'EEmitente
        '
        Me.EEmitente.HeaderText = "EEmitente"
        Me.EEmitente.Name = "EEmitente"
        '
        'EParticipante
        '
        Me.EParticipante.HeaderText = "EParticipante"
        Me.EParticipante.Name = "EParticipante"
        '
        'ETipoNF
        '
        Me.ETipoNF.HeaderText = "ETipoNF"
        Me.ETipoNF.Name = "ETipoNF"
        '
        'ESituacao
        '
        Me.ESituacao.HeaderText = "ESituacao"
        Me.ESituacao.Name = "ESituacao"
        '
        'ESerie
        '
        Me.ESerie.HeaderText = "ESerie"
        Me.ESerie.Name = "ESerie"
        '
        'ENumero
        '
        Me.ENumero.HeaderText = "ENumero"
        Me.ENumero.Name = "ENumero"
        '
        'EChave
        '
        Me.EChave.HeaderText = "EChave"
        Me.EChave.Name = "EChave"
        '
        'EDataEmissao
        '
        Me.EDataEmissao.HeaderText = "EDataEmissao"
        Me.EDataEmissao.Name = "EDataEmissao"
        '
        'EDataEntrada
        '
        Me.EDataEntrada.HeaderText = "EDataEntrada"
        Me.EDataEntrada.Name = "EDataEntrada"
        '
        'EValorTotal
        '
        Me.EValorTotal.HeaderText = "EValorTotal"
        Me.EValorTotal.Name = "EValorTotal"
        '
        'EPagamento
        '
        Me.EPagamento.HeaderText = "EPagamento"
        Me.EPagamento.Name = "EPagamento"
        '
        'EDesconto
        '
        Me.EDesconto.HeaderText = "EDesconto"
        Me.EDesconto.Name = "EDesconto"
        '
        'EAbatimento
        '
        Me.EAbatimento.HeaderText = "EAbatimento"
        Me.EAbatimento.Name = "EAbatimento"
        '
        'EValorProdutos
        '
        Me.EValorProdutos.HeaderText = "EValorProdutos"
        Me.EValorProdutos.Name = "EValorProdutos"
        '
        'ETipoFrete
        '
        Me.ETipoFrete.HeaderText = "ETipoFrete"
        Me.ETipoFrete.Name = "ETipoFrete"
        '
        'EValorFrete
        '
        Me.EValorFrete.HeaderText = "EValorFrete"
        Me.EValorFrete.Name = "EValorFrete"
        '
        'EValorSeguro
        '
        Me.EValorSeguro.HeaderText = "EValorSeguro"
        Me.EValorSeguro.Name = "EValorSeguro"
        '
        'EValorDespesas
        '
        Me.EValorDespesas.HeaderText = "EValorDespesas"
        Me.EValorDespesas.Name = "EValorDespesas"
        '
        'EBaseICMSN
        '
        Me.EBaseICMSN.HeaderText = "EBaseICMSN"
        Me.EBaseICMSN.Name = "EBaseICMSN"
        '
        'EValorICMSN
        '
        Me.EValorICMSN.HeaderText = "EValorICMSN"
        Me.EValorICMSN.Name = "EValorICMSN"
        '
        'EBaseICMSST
        '
        Me.EBaseICMSST.HeaderText = "EBaseICMSST"
        Me.EBaseICMSST.Name = "EBaseICMSST"
        '
        'EValorICMSST
        '
        Me.EValorICMSST.HeaderText = "EValorICMSST"
        Me.EValorICMSST.Name = "EValorICMSST"
        '
        'EValorIPI
        '
        Me.EValorIPI.HeaderText = "EValorIPI"
        Me.EValorIPI.Name = "EValorIPI"
        '
        'EValorPIS
        '
        Me.EValorPIS.HeaderText = "EValorPIS"
        Me.EValorPIS.Name = "EValorPIS"
        '
        'EValorCofins
        '
        Me.EValorCofins.HeaderText = "EValorCofins"
        Me.EValorCofins.Name = "EValorCofins"
        '
        'EValorPISST
        '
        Me.EValorPISST.HeaderText = "EValorPISST"
        Me.EValorPISST.Name = "EValorPISST"
        '
        'EValorCofinsST
        '
        Me.EValorCofinsST.HeaderText = "EValorCofinsST"
        Me.EValorCofinsST.Name = "EValorCofinsST"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        Me.TabPage1.Controls.Add(Me.grdC175S)
        Me.TabPage1.Controls.Add(Me.grdC190S)
        Me.TabPage1.Controls.Add(Me.grdC170S)
        Me.TabPage1.Controls.Add(Me.grdC100S)
        Me.TabPage1.Location = New Point(-1, -5)
        Me.TabPage1.Margin = New Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New Padding(4)
        Me.TabPage1.Size = New Size(1150, 465)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "N.F. Emitidas"
        '
        'grdC175S
        '
        Me.grdC175S.AllowUserToAddRows = False
        Me.grdC175S.AllowUserToDeleteRows = False
        Me.grdC175S.AllowUserToOrderColumns = True
        Me.grdC175S.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdC175S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.grdC175S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdC175S.BorderStyle = BorderStyle.None
        DataGridViewCellStyle25.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = Color.IndianRed
        DataGridViewCellStyle25.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle25.ForeColor = Color.White
        DataGridViewCellStyle25.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = DataGridViewTriState.True
        Me.grdC175S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.grdC175S.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC175S.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewCheckBoxColumn9, Me.SC175CFOP, Me.SC175ValorOperacao, Me.DataGridViewTextBoxColumn13, Me.SC175CSTPIS, Me.SC175BasePIS, Me.SC175PercPIS, Me.DataGridViewTextBoxColumn15, Me.Column2, Me.SC175ValorPIS, Me.SC175CSTCofins, Me.SC175BaseCofins, Me.SC175PercCofins, Me.DataGridViewTextBoxColumn20, Me.Column3, Me.SC175ValorCofins, Me.SContaAnalitica175, Me.Column5})
        DataGridViewCellStyle26.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle26.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle26.ForeColor = Color.Black
        DataGridViewCellStyle26.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle26.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle26.WrapMode = DataGridViewTriState.False
        Me.grdC175S.DefaultCellStyle = DataGridViewCellStyle26
        Me.grdC175S.EnableHeadersVisualStyles = False
        Me.grdC175S.Location = New Point(12, 384)
        Me.grdC175S.Margin = New Padding(4)
        Me.grdC175S.MultiSelect = False
        Me.grdC175S.Name = "grdC175S"
        Me.grdC175S.RowHeadersVisible = False
        Me.grdC175S.RowTemplate.Height = 24
        Me.grdC175S.Size = New Size(1113, 78)
        Me.grdC175S.TabIndex = 216
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewCheckBoxColumn9
        '
        Me.DataGridViewCheckBoxColumn9.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn9.Name = "DataGridViewCheckBoxColumn9"
        Me.DataGridViewCheckBoxColumn9.Resizable = DataGridViewTriState.True
        Me.DataGridViewCheckBoxColumn9.SortMode = DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn9.Width = 28
        '
        'SC175CFOP
        '
        Me.SC175CFOP.HeaderText = "SC175CFOP"
        Me.SC175CFOP.Name = "SC175CFOP"
        '
        'SC175ValorOperacao
        '
        Me.SC175ValorOperacao.HeaderText = "SC175ValorOperacao"
        Me.SC175ValorOperacao.Name = "SC175ValorOperacao"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "SC175Desconto"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'SC175CSTPIS
        '
        Me.SC175CSTPIS.HeaderText = "SC175CSTPIS"
        Me.SC175CSTPIS.Name = "SC175CSTPIS"
        '
        'SC175BasePIS
        '
        Me.SC175BasePIS.HeaderText = "SC175BasePIS"
        Me.SC175BasePIS.Name = "SC175BasePIS"
        '
        'SC175PercPIS
        '
        Me.SC175PercPIS.HeaderText = "SC175PercPIS"
        Me.SC175PercPIS.Name = "SC175PercPIS"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "SC175ValorPIS_Isento"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'SC175ValorPIS
        '
        Me.SC175ValorPIS.HeaderText = "SC175ValorPIS"
        Me.SC175ValorPIS.Name = "SC175ValorPIS"
        '
        'SC175CSTCofins
        '
        Me.SC175CSTCofins.HeaderText = "SC175CSTCofins"
        Me.SC175CSTCofins.Name = "SC175CSTCofins"
        '
        'SC175BaseCofins
        '
        Me.SC175BaseCofins.HeaderText = "SC175BaseCofins"
        Me.SC175BaseCofins.Name = "SC175BaseCofins"
        '
        'SC175PercCofins
        '
        Me.SC175PercCofins.HeaderText = "SC175PercCofins"
        Me.SC175PercCofins.Name = "SC175PercCofins"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "SC175ValorCofins_Isento"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'SC175ValorCofins
        '
        Me.SC175ValorCofins.HeaderText = "SC175ValorCofins"
        Me.SC175ValorCofins.Name = "SC175ValorCofins"
        '
        'SContaAnalitica175
        '
        Me.SContaAnalitica175.HeaderText = "SContaAnalitica175"
        Me.SContaAnalitica175.Name = "SContaAnalitica175"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        '
        'grdC190S
        '
        Me.grdC190S.AllowUserToAddRows = False
        Me.grdC190S.AllowUserToDeleteRows = False
        Me.grdC190S.AllowUserToOrderColumns = True
        Me.grdC190S.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        Me.grdC190S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.grdC190S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        Me.grdC190S.BorderStyle = BorderStyle.None
    End Sub
End Class
