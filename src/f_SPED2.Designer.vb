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
End Class
