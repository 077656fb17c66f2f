Partial Class f_SPED
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_SPED))
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        lblTitulo = New System.Windows.Forms.Label()
        barTitulo = New System.Windows.Forms.Panel()
        picIcone = New System.Windows.Forms.PictureBox()
        cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        cmdSair = New ZenteVio.PN_BotaoFlat()
        LblPesquisa = New System.Windows.Forms.Label()
        barRodape = New System.Windows.Forms.Panel()
        cmdRelatorios = New ZenteVio.PN_BotaoFlat()
        cmdEmail = New ZenteVio.PN_BotaoFlat()
        cmdSPED = New ZenteVio.PN_BotaoFlat()
        tab1 = New ZenteVio.PN_Tab()
        TabPage3 = New System.Windows.Forms.TabPage()
        Label20 = New System.Windows.Forms.Label()
        cmdExcel = New ZenteVio.PN_BotaoFlat()
        Label19 = New System.Windows.Forms.Label()
        lblGrupoFiscal = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        txtGrupoFiscal = New System.Windows.Forms.TextBox()
        cmdFindGF = New ZenteVio.PN_BotaoFlat()
        PN_BotaoFlat9 = New ZenteVio.PN_BotaoFlat()
        Label17 = New System.Windows.Forms.Label()
        PN_BotaoFlat8 = New ZenteVio.PN_BotaoFlat()
        Label16 = New System.Windows.Forms.Label()
        PN_BotaoFlat7 = New ZenteVio.PN_BotaoFlat()
        Label15 = New System.Windows.Forms.Label()
        PN_BotaoFlat6 = New ZenteVio.PN_BotaoFlat()
        Label14 = New System.Windows.Forms.Label()
        PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        cmdVerificaNCM = New ZenteVio.PN_BotaoFlat()
        Label13 = New System.Windows.Forms.Label()
        chkBackUp = New System.Windows.Forms.CheckBox()
        cmdDataEstoque = New System.Windows.Forms.DateTimePicker()
        chkEstoque = New System.Windows.Forms.CheckBox()
        fraImpostos = New System.Windows.Forms.Panel()
        lblTotalEstoque = New System.Windows.Forms.Label()
        lblICMSCredito = New System.Windows.Forms.Label()
        chkNFeEmitidas = New System.Windows.Forms.CheckBox()
        lblICMSDebito = New System.Windows.Forms.Label()
        LblBasePISt = New System.Windows.Forms.Label()
        LblBasePISi = New System.Windows.Forms.Label()
        LblBasePISCred = New System.Windows.Forms.Label()
        LblErros = New System.Windows.Forms.Label()
        lstErros = New System.Windows.Forms.ListBox()
        Label1 = New System.Windows.Forms.Label()
        LblStatus = New System.Windows.Forms.Label()
        cmdSPED_PVA = New ZenteVio.PN_BotaoFlat()
        Label6 = New System.Windows.Forms.Label()
        LblProcessando = New System.Windows.Forms.Label()
        LblMes = New System.Windows.Forms.Label()
        cmdMesAno = New System.Windows.Forms.DateTimePicker()
        cmdSPED_PIS = New ZenteVio.PN_BotaoFlat()
        TabPage4 = New System.Windows.Forms.TabPage()
        grdM105_M505 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn10 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        M105_CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        M105_Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdE210 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        E210UF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        E210Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grd200 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        chk200 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Produto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CodigoBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CodigoAnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        TipoItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CodigoEx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Genero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CodServico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        AliquotaICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grd190 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        chk190 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CodigoUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grd150 = New System.Windows.Forms.DataGridView()
        Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        chk150 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Pais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        InscricaoEstadual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Municipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Suframa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Complemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Bairro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tabBaixar = New System.Windows.Forms.TabPage()
        grdC190E = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        EC190CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190BaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190ValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190BaseICMSNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EC190Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdC170E = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        ESequencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECodProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EMovEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECSTICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECodNaturezaOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPercICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPeriodoApuracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECSTIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EEnquadraIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EBaseIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EBasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EQtdPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPIS_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EBaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EQtdCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ECofins_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EpValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdC100E = New System.Windows.Forms.DataGridView()
        EId_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        EEmitente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ETipoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ESituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ESerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ENumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EDataEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EDataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EAbatimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorProdutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ETipoFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorSeguro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorDespesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorPISST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        EValorCofinsST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        TabPage1 = New System.Windows.Forms.TabPage()
        grdC175S = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn9 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        SC175CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175CSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175BasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175PercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175ValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175CSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175BaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175PercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC175ValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdC190S = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        SC190CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190ValorOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190BaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190ValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190BaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190ValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190BaseICMSNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190ValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SC190Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdC170S = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        SSequencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCodProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SMovEstoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCSTICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCodNaturezaOperacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPercICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPercICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPeriodoApuracao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCSTIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SEnquadraIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SBaseIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPercIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SBasePIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPercPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SQtdPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPIS_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCSTCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SBaseCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPercCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SQtdCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SCofins_RS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SpValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdC100S = New System.Windows.Forms.DataGridView()
        SId_Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        TipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SEmitente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        STipoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SDataEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SDataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SAbatimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorProdutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        STipoFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorSeguro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorDespesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SBaseICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorICMSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SBaseICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorPISST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        SValorCofinsST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        TabPage5 = New System.Windows.Forms.TabPage()
        grdH020 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdH010 = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        H000 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HPropriedade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HComplemento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HContaAnalitica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        HValorIR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        TabPage2 = New System.Windows.Forms.TabPage()
        CheckBox5 = New System.Windows.Forms.CheckBox()
        CheckBox4 = New System.Windows.Forms.CheckBox()
        CheckBox3 = New System.Windows.Forms.CheckBox()
        CheckBox2 = New System.Windows.Forms.CheckBox()
        CheckBox1 = New System.Windows.Forms.CheckBox()
        Label2 = New System.Windows.Forms.Label()
        cmdDataIC = New System.Windows.Forms.DateTimePicker()
        Label7 = New System.Windows.Forms.Label()
        PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Label24 = New System.Windows.Forms.Label()
        chkTributar = New System.Windows.Forms.CheckBox()
        TabPage6 = New System.Windows.Forms.TabPage()
        cmdNFCeExcel = New ZenteVio.PN_BotaoFlat()
        PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        cmdDataFim = New System.Windows.Forms.DateTimePicker()
        PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Label12 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Label11 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        LblQtdNFeE = New System.Windows.Forms.Label()
        LblTotalNFeE = New System.Windows.Forms.Label()
        LblQtdNFeS = New System.Windows.Forms.Label()
        LblTotalNFeS = New System.Windows.Forms.Label()
        LblQtdEnt = New System.Windows.Forms.Label()
        LblTotalEnt = New System.Windows.Forms.Label()
        LblQtdNFCe = New System.Windows.Forms.Label()
        LblTotalNFCe = New System.Windows.Forms.Label()
        cmdImprimir = New ZenteVio.PN_BotaoFlat()
        grdNFCe = New System.Windows.Forms.DataGridView()
        NFCeIdChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFCeCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFCeNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFCeSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFCeData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFCeValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdNFeS = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeSICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdNFeE = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeECliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeENumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        grdNFeEnt = New System.Windows.Forms.DataGridView()
        DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEntrFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEntNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEntData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NFeEntValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        chkZerarEstoque = New System.Windows.Forms.CheckBox()
        barTitulo.SuspendLayout()
        CType(picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        barRodape.SuspendLayout()
        tab1.SuspendLayout()
        TabPage3.SuspendLayout()
        fraImpostos.SuspendLayout()
        TabPage4.SuspendLayout()
        CType(grdM105_M505, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdE210, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grd200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grd190, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grd150, System.ComponentModel.ISupportInitialize).BeginInit()
        tabBaixar.SuspendLayout()
        CType(grdC190E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdC170E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdC100E, System.ComponentModel.ISupportInitialize).BeginInit()
        TabPage1.SuspendLayout()
        CType(grdC175S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdC190S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdC170S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdC100S, System.ComponentModel.ISupportInitialize).BeginInit()
        TabPage5.SuspendLayout()
        CType(grdH020, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdH010, System.ComponentModel.ISupportInitialize).BeginInit()
        TabPage2.SuspendLayout()
        TabPage6.SuspendLayout()
        CType(grdNFCe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdNFeS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdNFeE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdNFeEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' lblTitulo
        ' 
        lblTitulo.AutoSize = True
        lblTitulo.Font = New Font("Segoe UI", 27.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblTitulo.ForeColor = Color.White
        lblTitulo.Location = New Point(84, 6)
        lblTitulo.Name = "lblTitulo"
        lblTitulo.Size = New Size(135, 62)
        lblTitulo.TabIndex = 3
        lblTitulo.Text = "SPED"
        ' 
        ' barTitulo
        ' 
        barTitulo.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        barTitulo.Controls.Add(picIcone)
        barTitulo.Controls.Add(cmdMinimizar)
        barTitulo.Controls.Add(cmdSair)
        barTitulo.Controls.Add(lblTitulo)
        barTitulo.Dock = DockStyle.Top
        barTitulo.Location = New Point(0, 0)
        barTitulo.Margin = New Padding(3, 2, 3, 2)
        barTitulo.Name = "barTitulo"
        barTitulo.Size = New Size(1180, 73)
        barTitulo.TabIndex = 102
        ' 
        ' picIcone
        ' 
        picIcone.Image = My.Resources.Resources.Sped_b
        picIcone.Location = New Point(16, 11)
        picIcone.Margin = New Padding(4)
        picIcone.Name = "picIcone"
        picIcone.Size = New Size(69, 47)
        picIcone.SizeMode = PictureBoxSizeMode.Zoom
        picIcone.TabIndex = 175
        picIcone.TabStop = False
        ' 
        ' cmdMinimizar
        ' 
        cmdMinimizar.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        cmdMinimizar.BackColor = Color.Transparent
        cmdMinimizar.FlatAppearance.BorderSize = 0
        cmdMinimizar.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdMinimizar.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdMinimizar.FlatStyle = FlatStyle.Flat
        cmdMinimizar.Image = CType(resources.GetObject("cmdMinimizar.Image"), Image)
        cmdMinimizar.Location = New Point(1047, 6)
        cmdMinimizar.Margin = New Padding(4)
        cmdMinimizar.Name = "cmdMinimizar"
        cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        cmdMinimizar.Size = New Size(57, 53)
        cmdMinimizar.TabIndex = 171
        cmdMinimizar.UseVisualStyleBackColor = False
        ' 
        ' cmdSair
        ' 
        cmdSair.BackColor = Color.Transparent
        cmdSair.FlatAppearance.BorderSize = 0
        cmdSair.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdSair.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdSair.FlatStyle = FlatStyle.Flat
        cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), Image)
        cmdSair.Location = New Point(1113, 6)
        cmdSair.Margin = New Padding(4)
        cmdSair.Name = "cmdSair"
        cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        cmdSair.Size = New Size(56, 52)
        cmdSair.TabIndex = 169
        cmdSair.UseVisualStyleBackColor = False
        ' 
        ' LblPesquisa
        ' 
        LblPesquisa.AutoSize = True
        LblPesquisa.BackColor = Color.Transparent
        LblPesquisa.Font = New Font("Segoe UI", 10F)
        LblPesquisa.ForeColor = Color.White
        LblPesquisa.Location = New Point(487, 21)
        LblPesquisa.Margin = New Padding(4, 0, 4, 0)
        LblPesquisa.Name = "LblPesquisa"
        LblPesquisa.Size = New Size(17, 23)
        LblPesquisa.TabIndex = 207
        LblPesquisa.Text = "-"
        LblPesquisa.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' barRodape
        ' 
        barRodape.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        barRodape.Controls.Add(LblPesquisa)
        barRodape.Controls.Add(cmdRelatorios)
        barRodape.Controls.Add(cmdEmail)
        barRodape.Controls.Add(cmdSPED)
        barRodape.Dock = DockStyle.Bottom
        barRodape.Location = New Point(0, 558)
        barRodape.Margin = New Padding(3, 2, 3, 2)
        barRodape.Name = "barRodape"
        barRodape.Size = New Size(1180, 64)
        barRodape.TabIndex = 214
        ' 
        ' cmdRelatorios
        ' 
        cmdRelatorios.BackColor = Color.Transparent
        cmdRelatorios.FlatAppearance.BorderSize = 0
        cmdRelatorios.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdRelatorios.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdRelatorios.FlatStyle = FlatStyle.Flat
        cmdRelatorios.Image = CType(resources.GetObject("cmdRelatorios.Image"), Image)
        cmdRelatorios.Location = New Point(187, 6)
        cmdRelatorios.Margin = New Padding(4)
        cmdRelatorios.Name = "cmdRelatorios"
        cmdRelatorios.PN_ImageOff = My.Resources.Resources.procura
        cmdRelatorios.PN_ImageOn = My.Resources.Resources.procura_P
        cmdRelatorios.Size = New Size(49, 46)
        cmdRelatorios.TabIndex = 248
        cmdRelatorios.UseVisualStyleBackColor = False
        ' 
        ' cmdEmail
        ' 
        cmdEmail.BackColor = Color.Transparent
        cmdEmail.FlatAppearance.BorderSize = 0
        cmdEmail.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdEmail.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdEmail.FlatStyle = FlatStyle.Flat
        cmdEmail.Image = CType(resources.GetObject("cmdEmail.Image"), Image)
        cmdEmail.Location = New Point(101, 9)
        cmdEmail.Margin = New Padding(4)
        cmdEmail.Name = "cmdEmail"
        cmdEmail.PN_ImageOff = My.Resources.Resources.Contabilidade_b
        cmdEmail.PN_ImageOn = My.Resources.Resources.Contabilidade_p
        cmdEmail.Size = New Size(75, 49)
        cmdEmail.TabIndex = 247
        cmdEmail.UseVisualStyleBackColor = False
        ' 
        ' cmdSPED
        ' 
        cmdSPED.BackColor = Color.Transparent
        cmdSPED.FlatAppearance.BorderSize = 0
        cmdSPED.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdSPED.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdSPED.FlatStyle = FlatStyle.Flat
        cmdSPED.Image = CType(resources.GetObject("cmdSPED.Image"), Image)
        cmdSPED.Location = New Point(32, 7)
        cmdSPED.Margin = New Padding(4)
        cmdSPED.Name = "cmdSPED"
        cmdSPED.PN_ImageOff = My.Resources.Resources.Sped_b
        cmdSPED.PN_ImageOn = My.Resources.Resources.sped_p
        cmdSPED.Size = New Size(59, 43)
        cmdSPED.TabIndex = 246
        cmdSPED.UseVisualStyleBackColor = False
        ' 
        ' tab1
        ' 
        tab1.Alignment = TabAlignment.Bottom
        tab1.Controls.Add(TabPage3)
        tab1.Controls.Add(TabPage4)
        tab1.Controls.Add(tabBaixar)
        tab1.Controls.Add(TabPage1)
        tab1.Controls.Add(TabPage5)
        tab1.Controls.Add(TabPage2)
        tab1.Controls.Add(TabPage6)
        tab1.ItemSize = New Size(62, 12)
        tab1.Location = New Point(15, 79)
        tab1.Margin = New Padding(4)
        tab1.Name = "tab1"
        tab1.SelectedIndex = 0
        tab1.Size = New Size(1148, 470)
        tab1.TabIndex = 196
        ' 
        ' TabPage3
        ' 
        TabPage3.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage3.Controls.Add(chkZerarEstoque)
        TabPage3.Controls.Add(Label20)
        TabPage3.Controls.Add(cmdExcel)
        TabPage3.Controls.Add(Label19)
        TabPage3.Controls.Add(lblGrupoFiscal)
        TabPage3.Controls.Add(Label18)
        TabPage3.Controls.Add(txtGrupoFiscal)
        TabPage3.Controls.Add(cmdFindGF)
        TabPage3.Controls.Add(PN_BotaoFlat9)
        TabPage3.Controls.Add(Label17)
        TabPage3.Controls.Add(PN_BotaoFlat8)
        TabPage3.Controls.Add(Label16)
        TabPage3.Controls.Add(PN_BotaoFlat7)
        TabPage3.Controls.Add(Label15)
        TabPage3.Controls.Add(PN_BotaoFlat6)
        TabPage3.Controls.Add(Label14)
        TabPage3.Controls.Add(PN_BotaoFlat5)
        TabPage3.Controls.Add(cmdVerificaNCM)
        TabPage3.Controls.Add(Label13)
        TabPage3.Controls.Add(chkBackUp)
        TabPage3.Controls.Add(cmdDataEstoque)
        TabPage3.Controls.Add(chkEstoque)
        TabPage3.Controls.Add(fraImpostos)
        TabPage3.Controls.Add(LblErros)
        TabPage3.Controls.Add(lstErros)
        TabPage3.Controls.Add(Label1)
        TabPage3.Controls.Add(LblStatus)
        TabPage3.Controls.Add(cmdSPED_PVA)
        TabPage3.Controls.Add(Label6)
        TabPage3.Controls.Add(LblProcessando)
        TabPage3.Controls.Add(LblMes)
        TabPage3.Controls.Add(cmdMesAno)
        TabPage3.Controls.Add(cmdSPED_PIS)
        TabPage3.Location = New Point(-1, -5)
        TabPage3.Margin = New Padding(4)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New Padding(4)
        TabPage3.Size = New Size(1150, 465)
        TabPage3.TabIndex = 0
        TabPage3.Text = "Geral"
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.BackColor = Color.Transparent
        Label20.Font = New Font("Segoe UI", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label20.ForeColor = Color.White
        Label20.Location = New Point(510, 426)
        Label20.Name = "Label20"
        Label20.Size = New Size(141, 23)
        Label20.TabIndex = 277
        Label20.Text = "- Inventário XLSX"
        ' 
        ' cmdExcel
        ' 
        cmdExcel.BackColor = Color.Transparent
        cmdExcel.FlatAppearance.BorderSize = 0
        cmdExcel.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdExcel.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdExcel.FlatStyle = FlatStyle.Flat
        cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), Image)
        cmdExcel.Location = New Point(459, 405)
        cmdExcel.Margin = New Padding(4)
        cmdExcel.Name = "cmdExcel"
        cmdExcel.PN_ImageOff = My.Resources.Resources.File___Xlsx_5B
        cmdExcel.PN_ImageOn = My.Resources.Resources.File___Xlsx_5
        cmdExcel.Size = New Size(44, 46)
        cmdExcel.TabIndex = 276
        cmdExcel.UseVisualStyleBackColor = False
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.BackColor = Color.Transparent
        Label19.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label19.ForeColor = Color.White
        Label19.Location = New Point(805, 429)
        Label19.Name = "Label19"
        Label19.Size = New Size(214, 32)
        Label19.TabIndex = 275
        Label19.Text = "- Gerar ""SPED.TXT"""
        ' 
        ' lblGrupoFiscal
        ' 
        lblGrupoFiscal.BackColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        lblGrupoFiscal.FlatStyle = FlatStyle.Flat
        lblGrupoFiscal.Font = New Font("Segoe UI", 11.25F)
        lblGrupoFiscal.ForeColor = Color.Black
        lblGrupoFiscal.Location = New Point(658, 165)
        lblGrupoFiscal.Margin = New Padding(4, 0, 4, 0)
        lblGrupoFiscal.Name = "lblGrupoFiscal"
        lblGrupoFiscal.Size = New Size(361, 33)
        lblGrupoFiscal.TabIndex = 273
        lblGrupoFiscal.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.BackColor = Color.Transparent
        Label18.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label18.ForeColor = Color.White
        Label18.Location = New Point(580, 144)
        Label18.Name = "Label18"
        Label18.Size = New Size(90, 20)
        Label18.TabIndex = 272
        Label18.Text = "Grupo Fiscal"
        ' 
        ' txtGrupoFiscal
        ' 
        txtGrupoFiscal.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtGrupoFiscal.Location = New Point(584, 166)
        txtGrupoFiscal.Margin = New Padding(3, 2, 3, 2)
        txtGrupoFiscal.Name = "txtGrupoFiscal"
        txtGrupoFiscal.Size = New Size(72, 32)
        txtGrupoFiscal.TabIndex = 271
        ' 
        ' cmdFindGF
        ' 
        cmdFindGF.BackColor = Color.Transparent
        cmdFindGF.FlatAppearance.BorderSize = 0
        cmdFindGF.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdFindGF.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdFindGF.FlatStyle = FlatStyle.Flat
        cmdFindGF.Image = CType(resources.GetObject("cmdFindGF.Image"), Image)
        cmdFindGF.Location = New Point(1031, 164)
        cmdFindGF.Margin = New Padding(4)
        cmdFindGF.Name = "cmdFindGF"
        cmdFindGF.PN_ImageOff = My.Resources.Resources.procura
        cmdFindGF.PN_ImageOn = My.Resources.Resources.procura_P
        cmdFindGF.Size = New Size(39, 34)
        cmdFindGF.TabIndex = 274
        cmdFindGF.UseVisualStyleBackColor = False
        ' 
        ' PN_BotaoFlat9
        ' 
        PN_BotaoFlat9.BackColor = Color.Transparent
        PN_BotaoFlat9.FlatAppearance.BorderSize = 0
        PN_BotaoFlat9.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat9.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat9.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat9.Image = CType(resources.GetObject("PN_BotaoFlat9.Image"), Image)
        PN_BotaoFlat9.Location = New Point(1050, 365)
        PN_BotaoFlat9.Margin = New Padding(4)
        PN_BotaoFlat9.Name = "PN_BotaoFlat9"
        PN_BotaoFlat9.PN_ImageOff = My.Resources.Resources.Sped_b
        PN_BotaoFlat9.PN_ImageOn = My.Resources.Resources.sped_p
        PN_BotaoFlat9.Size = New Size(40, 30)
        PN_BotaoFlat9.TabIndex = 270
        PN_BotaoFlat9.UseVisualStyleBackColor = False
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.BackColor = Color.Transparent
        Label17.Font = New Font("Segoe UI", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label17.ForeColor = Color.White
        Label17.Location = New Point(843, 372)
        Label17.Name = "Label17"
        Label17.Size = New Size(193, 23)
        Label17.TabIndex = 269
        Label17.Text = "- Gerar ""Prod Forn.CSV"""
        ' 
        ' PN_BotaoFlat8
        ' 
        PN_BotaoFlat8.BackColor = Color.Transparent
        PN_BotaoFlat8.FlatAppearance.BorderSize = 0
        PN_BotaoFlat8.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat8.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat8.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat8.Image = CType(resources.GetObject("PN_BotaoFlat8.Image"), Image)
        PN_BotaoFlat8.Location = New Point(1050, 319)
        PN_BotaoFlat8.Margin = New Padding(4)
        PN_BotaoFlat8.Name = "PN_BotaoFlat8"
        PN_BotaoFlat8.PN_ImageOff = My.Resources.Resources.Sped_b
        PN_BotaoFlat8.PN_ImageOn = My.Resources.Resources.sped_p
        PN_BotaoFlat8.Size = New Size(40, 30)
        PN_BotaoFlat8.TabIndex = 268
        PN_BotaoFlat8.UseVisualStyleBackColor = False
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.BackColor = Color.Transparent
        Label16.Font = New Font("Segoe UI", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label16.ForeColor = Color.White
        Label16.Location = New Point(796, 326)
        Label16.Name = "Label16"
        Label16.Size = New Size(240, 23)
        Label16.TabIndex = 267
        Label16.Text = "- Gerar ""ComprasChaves.CSV"""
        ' 
        ' PN_BotaoFlat7
        ' 
        PN_BotaoFlat7.BackColor = Color.Transparent
        PN_BotaoFlat7.FlatAppearance.BorderSize = 0
        PN_BotaoFlat7.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat7.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat7.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat7.Image = CType(resources.GetObject("PN_BotaoFlat7.Image"), Image)
        PN_BotaoFlat7.Location = New Point(1050, 273)
        PN_BotaoFlat7.Margin = New Padding(4)
        PN_BotaoFlat7.Name = "PN_BotaoFlat7"
        PN_BotaoFlat7.PN_ImageOff = My.Resources.Resources.Sped_b
        PN_BotaoFlat7.PN_ImageOn = My.Resources.Resources.sped_p
        PN_BotaoFlat7.Size = New Size(40, 30)
        PN_BotaoFlat7.TabIndex = 266
        PN_BotaoFlat7.UseVisualStyleBackColor = False
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.BackColor = Color.Transparent
        Label15.Font = New Font("Segoe UI", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label15.ForeColor = Color.White
        Label15.Location = New Point(851, 280)
        Label15.Name = "Label15"
        Label15.Size = New Size(185, 23)
        Label15.TabIndex = 265
        Label15.Text = "- Gerar ""Invetario.CSV"""
        ' 
        ' PN_BotaoFlat6
        ' 
        PN_BotaoFlat6.BackColor = Color.Transparent
        PN_BotaoFlat6.FlatAppearance.BorderSize = 0
        PN_BotaoFlat6.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat6.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat6.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat6.Image = CType(resources.GetObject("PN_BotaoFlat6.Image"), Image)
        PN_BotaoFlat6.Location = New Point(1050, 227)
        PN_BotaoFlat6.Margin = New Padding(4)
        PN_BotaoFlat6.Name = "PN_BotaoFlat6"
        PN_BotaoFlat6.PN_ImageOff = My.Resources.Resources.Sped_b
        PN_BotaoFlat6.PN_ImageOn = My.Resources.Resources.sped_p
        PN_BotaoFlat6.Size = New Size(40, 30)
        PN_BotaoFlat6.TabIndex = 264
        PN_BotaoFlat6.UseVisualStyleBackColor = False
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.BackColor = Color.Transparent
        Label14.Font = New Font("Segoe UI", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label14.ForeColor = Color.White
        Label14.Location = New Point(849, 234)
        Label14.Name = "Label14"
        Label14.Size = New Size(187, 23)
        Label14.TabIndex = 263
        Label14.Text = "- Gerar ""Produtos.CSV"""
        ' 
        ' PN_BotaoFlat5
        ' 
        PN_BotaoFlat5.BackColor = Color.Transparent
        PN_BotaoFlat5.FlatAppearance.BorderSize = 0
        PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat5.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat5.Image = CType(resources.GetObject("PN_BotaoFlat5.Image"), Image)
        PN_BotaoFlat5.Location = New Point(1033, 417)
        PN_BotaoFlat5.Margin = New Padding(4)
        PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        PN_BotaoFlat5.PN_ImageOff = My.Resources.Resources.Sped_b
        PN_BotaoFlat5.PN_ImageOn = My.Resources.Resources.sped_p
        PN_BotaoFlat5.Size = New Size(59, 44)
        PN_BotaoFlat5.TabIndex = 262
        PN_BotaoFlat5.UseVisualStyleBackColor = False
        ' 
        ' cmdVerificaNCM
        ' 
        cmdVerificaNCM.BackColor = Color.Transparent
        cmdVerificaNCM.FlatAppearance.BorderSize = 0
        cmdVerificaNCM.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdVerificaNCM.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdVerificaNCM.FlatStyle = FlatStyle.Flat
        cmdVerificaNCM.Image = CType(resources.GetObject("cmdVerificaNCM.Image"), Image)
        cmdVerificaNCM.Location = New Point(275, 279)
        cmdVerificaNCM.Margin = New Padding(4)
        cmdVerificaNCM.Name = "cmdVerificaNCM"
        cmdVerificaNCM.PN_ImageOff = My.Resources.Resources.check2_b
        cmdVerificaNCM.PN_ImageOn = My.Resources.Resources.check2_p
        cmdVerificaNCM.Size = New Size(41, 42)
        cmdVerificaNCM.TabIndex = 261
        cmdVerificaNCM.UseVisualStyleBackColor = False
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.BackColor = Color.Transparent
        Label13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label13.ForeColor = Color.White
        Label13.Location = New Point(59, 300)
        Label13.Name = "Label13"
        Label13.Size = New Size(200, 23)
        Label13.TabIndex = 260
        Label13.Text = "Verificar avisos de NCM's"
        ' 
        ' chkBackUp
        ' 
        chkBackUp.AutoSize = True
        chkBackUp.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkBackUp.ForeColor = Color.White
        chkBackUp.Location = New Point(63, 336)
        chkBackUp.Margin = New Padding(3, 2, 3, 2)
        chkBackUp.Name = "chkBackUp"
        chkBackUp.Size = New Size(229, 24)
        chkBackUp.TabIndex = 258
        chkBackUp.Text = "Fazer cópia do SPED (backup)"
        chkBackUp.UseVisualStyleBackColor = True
        ' 
        ' cmdDataEstoque
        ' 
        cmdDataEstoque.CalendarMonthBackground = SystemColors.Window
        cmdDataEstoque.Checked = False
        cmdDataEstoque.Format = DateTimePickerFormat.Custom
        cmdDataEstoque.Location = New Point(277, 174)
        cmdDataEstoque.Margin = New Padding(4)
        cmdDataEstoque.Name = "cmdDataEstoque"
        cmdDataEstoque.Size = New Size(141, 22)
        cmdDataEstoque.TabIndex = 257
        ' 
        ' chkEstoque
        ' 
        chkEstoque.AutoSize = True
        chkEstoque.Checked = True
        chkEstoque.CheckState = CheckState.Checked
        chkEstoque.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkEstoque.ForeColor = Color.White
        chkEstoque.Location = New Point(103, 174)
        chkEstoque.Margin = New Padding(3, 2, 3, 2)
        chkEstoque.Name = "chkEstoque"
        chkEstoque.Size = New Size(156, 24)
        chkEstoque.TabIndex = 256
        chkEstoque.Text = "Incluir estoque de :"
        chkEstoque.UseVisualStyleBackColor = True
        ' 
        ' fraImpostos
        ' 
        fraImpostos.AutoScroll = True
        fraImpostos.BorderStyle = BorderStyle.FixedSingle
        fraImpostos.Controls.Add(lblTotalEstoque)
        fraImpostos.Controls.Add(lblICMSCredito)
        fraImpostos.Controls.Add(chkNFeEmitidas)
        fraImpostos.Controls.Add(lblICMSDebito)
        fraImpostos.Controls.Add(LblBasePISt)
        fraImpostos.Controls.Add(LblBasePISi)
        fraImpostos.Controls.Add(LblBasePISCred)
        fraImpostos.ForeColor = Color.White
        fraImpostos.Location = New Point(215, 7)
        fraImpostos.Margin = New Padding(4)
        fraImpostos.Name = "fraImpostos"
        fraImpostos.Size = New Size(467, 98)
        fraImpostos.TabIndex = 255
        fraImpostos.Visible = False
        ' 
        ' lblTotalEstoque
        ' 
        lblTotalEstoque.AutoSize = True
        lblTotalEstoque.BackColor = Color.Transparent
        lblTotalEstoque.Font = New Font("Segoe UI", 10F)
        lblTotalEstoque.ForeColor = Color.White
        lblTotalEstoque.Location = New Point(195, 167)
        lblTotalEstoque.Margin = New Padding(4, 0, 4, 0)
        lblTotalEstoque.Name = "lblTotalEstoque"
        lblTotalEstoque.Size = New Size(41, 23)
        lblTotalEstoque.TabIndex = 255
        lblTotalEstoque.Text = "0,00"
        lblTotalEstoque.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblICMSCredito
        ' 
        lblICMSCredito.AutoSize = True
        lblICMSCredito.BackColor = Color.Transparent
        lblICMSCredito.Font = New Font("Segoe UI", 10F)
        lblICMSCredito.ForeColor = Color.White
        lblICMSCredito.Location = New Point(115, 126)
        lblICMSCredito.Margin = New Padding(4, 0, 4, 0)
        lblICMSCredito.Name = "lblICMSCredito"
        lblICMSCredito.Size = New Size(41, 23)
        lblICMSCredito.TabIndex = 245
        lblICMSCredito.Text = "0,00"
        lblICMSCredito.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' chkNFeEmitidas
        ' 
        chkNFeEmitidas.AutoSize = True
        chkNFeEmitidas.Checked = True
        chkNFeEmitidas.CheckState = CheckState.Checked
        chkNFeEmitidas.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkNFeEmitidas.ForeColor = Color.White
        chkNFeEmitidas.Location = New Point(260, 105)
        chkNFeEmitidas.Margin = New Padding(3, 2, 3, 2)
        chkNFeEmitidas.Name = "chkNFeEmitidas"
        chkNFeEmitidas.Size = New Size(163, 24)
        chkNFeEmitidas.TabIndex = 254
        chkNFeEmitidas.Text = "Inclui NF-e emitidas"
        chkNFeEmitidas.UseVisualStyleBackColor = True
        ' 
        ' lblICMSDebito
        ' 
        lblICMSDebito.AutoSize = True
        lblICMSDebito.BackColor = Color.Transparent
        lblICMSDebito.Font = New Font("Segoe UI", 10F)
        lblICMSDebito.ForeColor = Color.White
        lblICMSDebito.Location = New Point(115, 149)
        lblICMSDebito.Margin = New Padding(4, 0, 4, 0)
        lblICMSDebito.Name = "lblICMSDebito"
        lblICMSDebito.Size = New Size(41, 23)
        lblICMSDebito.TabIndex = 246
        lblICMSDebito.Text = "0,00"
        lblICMSDebito.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblBasePISt
        ' 
        LblBasePISt.AutoSize = True
        LblBasePISt.BackColor = Color.Transparent
        LblBasePISt.Font = New Font("Segoe UI", 10F)
        LblBasePISt.ForeColor = Color.White
        LblBasePISt.Location = New Point(267, 28)
        LblBasePISt.Margin = New Padding(4, 0, 4, 0)
        LblBasePISt.Name = "LblBasePISt"
        LblBasePISt.Size = New Size(41, 23)
        LblBasePISt.TabIndex = 249
        LblBasePISt.Text = "0,00"
        LblBasePISt.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblBasePISi
        ' 
        LblBasePISi.AutoSize = True
        LblBasePISi.BackColor = Color.Transparent
        LblBasePISi.Font = New Font("Segoe UI", 10F)
        LblBasePISi.ForeColor = Color.White
        LblBasePISi.Location = New Point(267, 52)
        LblBasePISi.Margin = New Padding(4, 0, 4, 0)
        LblBasePISi.Name = "LblBasePISi"
        LblBasePISi.Size = New Size(41, 23)
        LblBasePISi.TabIndex = 250
        LblBasePISi.Text = "0,00"
        LblBasePISi.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblBasePISCred
        ' 
        LblBasePISCred.AutoSize = True
        LblBasePISCred.BackColor = Color.Transparent
        LblBasePISCred.Font = New Font("Segoe UI", 10F)
        LblBasePISCred.ForeColor = Color.White
        LblBasePISCred.Location = New Point(163, 28)
        LblBasePISCred.Margin = New Padding(4, 0, 4, 0)
        LblBasePISCred.Name = "LblBasePISCred"
        LblBasePISCred.Size = New Size(41, 23)
        LblBasePISCred.TabIndex = 251
        LblBasePISCred.Text = "0,00"
        LblBasePISCred.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblErros
        ' 
        LblErros.AutoSize = True
        LblErros.BackColor = Color.Transparent
        LblErros.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LblErros.ForeColor = Color.White
        LblErros.Location = New Point(645, 91)
        LblErros.Name = "LblErros"
        LblErros.Size = New Size(181, 20)
        LblErros.TabIndex = 248
        LblErros.Text = "Erros/avisos encontrados :"
        LblErros.Visible = False
        ' 
        ' lstErros
        ' 
        lstErros.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        lstErros.BorderStyle = BorderStyle.None
        lstErros.ForeColor = Color.Maroon
        lstErros.FormattingEnabled = True
        lstErros.ItemHeight = 16
        lstErros.Location = New Point(663, 113)
        lstErros.Margin = New Padding(4)
        lstErros.Name = "lstErros"
        lstErros.Size = New Size(464, 64)
        lstErros.TabIndex = 247
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.White
        Label1.Location = New Point(57, 139)
        Label1.Name = "Label1"
        Label1.Size = New Size(285, 32)
        Label1.TabIndex = 240
        Label1.Text = "Gerar arquivo SPED Fiscal"
        ' 
        ' LblStatus
        ' 
        LblStatus.BackColor = Color.Transparent
        LblStatus.Font = New Font("Segoe UI", 10F)
        LblStatus.ForeColor = Color.White
        LblStatus.Location = New Point(60, 415)
        LblStatus.Margin = New Padding(4, 0, 4, 0)
        LblStatus.Name = "LblStatus"
        LblStatus.Size = New Size(928, 23)
        LblStatus.TabIndex = 244
        LblStatus.Text = "-"
        LblStatus.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' cmdSPED_PVA
        ' 
        cmdSPED_PVA.BackColor = Color.Transparent
        cmdSPED_PVA.FlatAppearance.BorderSize = 0
        cmdSPED_PVA.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdSPED_PVA.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdSPED_PVA.FlatStyle = FlatStyle.Flat
        cmdSPED_PVA.Image = CType(resources.GetObject("cmdSPED_PVA.Image"), Image)
        cmdSPED_PVA.Location = New Point(476, 137)
        cmdSPED_PVA.Margin = New Padding(4)
        cmdSPED_PVA.Name = "cmdSPED_PVA"
        cmdSPED_PVA.PN_ImageOff = My.Resources.Resources.Sped_b
        cmdSPED_PVA.PN_ImageOn = My.Resources.Resources.sped_p
        cmdSPED_PVA.Size = New Size(67, 44)
        cmdSPED_PVA.TabIndex = 239
        cmdSPED_PVA.UseVisualStyleBackColor = False
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.White
        Label6.Location = New Point(57, 217)
        Label6.Name = "Label6"
        Label6.Size = New Size(375, 32)
        Label6.TabIndex = 238
        Label6.Text = "Gerar arquivo SPED Contribuições"
        ' 
        ' LblProcessando
        ' 
        LblProcessando.AutoSize = True
        LblProcessando.BackColor = Color.Transparent
        LblProcessando.Font = New Font("Segoe UI", 10F)
        LblProcessando.ForeColor = Color.White
        LblProcessando.Location = New Point(60, 391)
        LblProcessando.Margin = New Padding(4, 0, 4, 0)
        LblProcessando.Name = "LblProcessando"
        LblProcessando.Size = New Size(123, 23)
        LblProcessando.TabIndex = 206
        LblProcessando.Text = "Processando ..."
        LblProcessando.TextAlign = ContentAlignment.MiddleRight
        LblProcessando.Visible = False
        ' 
        ' LblMes
        ' 
        LblMes.AutoSize = True
        LblMes.BackColor = Color.Transparent
        LblMes.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LblMes.ForeColor = Color.White
        LblMes.Location = New Point(59, 25)
        LblMes.Name = "LblMes"
        LblMes.Size = New Size(127, 20)
        LblMes.TabIndex = 237
        LblMes.Text = "Mês de referência"
        ' 
        ' cmdMesAno
        ' 
        cmdMesAno.CalendarMonthBackground = SystemColors.Window
        cmdMesAno.Checked = False
        cmdMesAno.Format = DateTimePickerFormat.Custom
        cmdMesAno.Location = New Point(64, 43)
        cmdMesAno.Margin = New Padding(4)
        cmdMesAno.Name = "cmdMesAno"
        cmdMesAno.Size = New Size(141, 22)
        cmdMesAno.TabIndex = 236
        ' 
        ' cmdSPED_PIS
        ' 
        cmdSPED_PIS.BackColor = Color.Transparent
        cmdSPED_PIS.FlatAppearance.BorderSize = 0
        cmdSPED_PIS.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdSPED_PIS.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdSPED_PIS.FlatStyle = FlatStyle.Flat
        cmdSPED_PIS.Image = CType(resources.GetObject("cmdSPED_PIS.Image"), Image)
        cmdSPED_PIS.Location = New Point(476, 203)
        cmdSPED_PIS.Margin = New Padding(4)
        cmdSPED_PIS.Name = "cmdSPED_PIS"
        cmdSPED_PIS.PN_ImageOff = My.Resources.Resources.Sped_b
        cmdSPED_PIS.PN_ImageOn = My.Resources.Resources.sped_p
        cmdSPED_PIS.Size = New Size(67, 44)
        cmdSPED_PIS.TabIndex = 237
        cmdSPED_PIS.UseVisualStyleBackColor = False
        ' 
        ' TabPage4
        ' 
        TabPage4.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage4.Controls.Add(grdM105_M505)
        TabPage4.Controls.Add(grdE210)
        TabPage4.Controls.Add(grd200)
        TabPage4.Controls.Add(grd190)
        TabPage4.Controls.Add(grd150)
        TabPage4.Location = New Point(-1, -5)
        TabPage4.Margin = New Padding(4)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New Padding(4)
        TabPage4.Size = New Size(1150, 465)
        TabPage4.TabIndex = 1
        TabPage4.Text = "150-200"
        ' 
        ' grdM105_M505
        ' 
        grdM105_M505.AllowUserToAddRows = False
        grdM105_M505.AllowUserToDeleteRows = False
        grdM105_M505.AllowUserToOrderColumns = True
        grdM105_M505.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdM105_M505.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        grdM105_M505.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdM105_M505.BorderStyle = BorderStyle.None
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle1.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle1.ForeColor = Color.White
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.True
        grdM105_M505.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        grdM105_M505.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdM105_M505.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn9, DataGridViewCheckBoxColumn10, M105_CST, M105_Valor})
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle2.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle2.ForeColor = Color.Black
        DataGridViewCellStyle2.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle2.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.False
        grdM105_M505.DefaultCellStyle = DataGridViewCellStyle2
        grdM105_M505.EnableHeadersVisualStyles = False
        grdM105_M505.Location = New Point(791, 192)
        grdM105_M505.Margin = New Padding(4)
        grdM105_M505.MultiSelect = False
        grdM105_M505.Name = "grdM105_M505"
        grdM105_M505.RowHeadersVisible = False
        grdM105_M505.RowTemplate.Height = 24
        grdM105_M505.Size = New Size(331, 92)
        grdM105_M505.TabIndex = 212
        ' 
        ' DataGridViewTextBoxColumn9
        ' 
        DataGridViewTextBoxColumn9.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn9.HeaderText = "Id"
        DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        DataGridViewTextBoxColumn9.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn10
        ' 
        DataGridViewCheckBoxColumn10.HeaderText = "Sel."
        DataGridViewCheckBoxColumn10.Name = "DataGridViewCheckBoxColumn10"
        DataGridViewCheckBoxColumn10.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn10.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn10.Width = 28
        ' 
        ' M105_CST
        ' 
        M105_CST.HeaderText = "M105_CST"
        M105_CST.Name = "M105_CST"
        ' 
        ' M105_Valor
        ' 
        M105_Valor.HeaderText = "M105_Valor"
        M105_Valor.Name = "M105_Valor"
        ' 
        ' grdE210
        ' 
        grdE210.AllowUserToAddRows = False
        grdE210.AllowUserToDeleteRows = False
        grdE210.AllowUserToOrderColumns = True
        grdE210.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdE210.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        grdE210.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdE210.BorderStyle = BorderStyle.None
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle4.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle4.ForeColor = Color.White
        DataGridViewCellStyle4.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = DataGridViewTriState.True
        grdE210.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        grdE210.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdE210.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn3, DataGridViewCheckBoxColumn8, E210UF, E210Valor})
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle5.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle5.ForeColor = Color.Black
        DataGridViewCellStyle5.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle5.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle5.WrapMode = DataGridViewTriState.False
        grdE210.DefaultCellStyle = DataGridViewCellStyle5
        grdE210.EnableHeadersVisualStyles = False
        grdE210.Location = New Point(385, 192)
        grdE210.Margin = New Padding(4)
        grdE210.MultiSelect = False
        grdE210.Name = "grdE210"
        grdE210.RowHeadersVisible = False
        grdE210.RowTemplate.Height = 24
        grdE210.Size = New Size(331, 92)
        grdE210.TabIndex = 211
        ' 
        ' DataGridViewTextBoxColumn3
        ' 
        DataGridViewTextBoxColumn3.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn3.HeaderText = "Id"
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn8
        ' 
        DataGridViewCheckBoxColumn8.HeaderText = "Sel."
        DataGridViewCheckBoxColumn8.Name = "DataGridViewCheckBoxColumn8"
        DataGridViewCheckBoxColumn8.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn8.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn8.Width = 28
        ' 
        ' E210UF
        ' 
        E210UF.HeaderText = "E210UF"
        E210UF.Name = "E210UF"
        ' 
        ' E210Valor
        ' 
        E210Valor.HeaderText = "E210Valor"
        E210Valor.Name = "E210Valor"
        ' 
        ' grd200
        ' 
        grd200.AllowUserToAddRows = False
        grd200.AllowUserToDeleteRows = False
        grd200.AllowUserToOrderColumns = True
        grd200.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grd200.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        grd200.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grd200.BorderStyle = BorderStyle.None
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle7.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle7.ForeColor = Color.White
        DataGridViewCellStyle7.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = DataGridViewTriState.True
        grd200.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        grd200.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grd200.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn2, chk200, CodigoProduto, Produto, CodigoBarras, CodigoAnt, Unidade, TipoItem, NCM, CodigoEx, Genero, CodServico, AliquotaICMS})
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle8.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle8.ForeColor = Color.Black
        DataGridViewCellStyle8.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle8.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle8.WrapMode = DataGridViewTriState.False
        grd200.DefaultCellStyle = DataGridViewCellStyle8
        grd200.EnableHeadersVisualStyles = False
        grd200.Location = New Point(12, 292)
        grd200.Margin = New Padding(4)
        grd200.MultiSelect = False
        grd200.Name = "grd200"
        grd200.RowHeadersVisible = False
        grd200.RowTemplate.Height = 24
        grd200.Size = New Size(1109, 162)
        grd200.TabIndex = 210
        ' 
        ' DataGridViewTextBoxColumn2
        ' 
        DataGridViewTextBoxColumn2.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn2.HeaderText = "Id"
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.Visible = False
        ' 
        ' chk200
        ' 
        chk200.HeaderText = "Sel."
        chk200.Name = "chk200"
        chk200.Resizable = DataGridViewTriState.True
        chk200.SortMode = DataGridViewColumnSortMode.Automatic
        chk200.Width = 28
        ' 
        ' CodigoProduto
        ' 
        CodigoProduto.HeaderText = "CodigoProduto"
        CodigoProduto.Name = "CodigoProduto"
        ' 
        ' Produto
        ' 
        Produto.HeaderText = "Produto"
        Produto.Name = "Produto"
        ' 
        ' CodigoBarras
        ' 
        CodigoBarras.HeaderText = "CodigoBarras"
        CodigoBarras.Name = "CodigoBarras"
        ' 
        ' CodigoAnt
        ' 
        CodigoAnt.HeaderText = "Cod. Anterior"
        CodigoAnt.Name = "CodigoAnt"
        ' 
        ' Unidade
        ' 
        Unidade.HeaderText = "Unidade"
        Unidade.Name = "Unidade"
        ' 
        ' TipoItem
        ' 
        TipoItem.HeaderText = "TipoItem"
        TipoItem.Name = "TipoItem"
        ' 
        ' NCM
        ' 
        NCM.HeaderText = "NCM"
        NCM.Name = "NCM"
        ' 
        ' CodigoEx
        ' 
        CodigoEx.HeaderText = "CodigoEx"
        CodigoEx.Name = "CodigoEx"
        ' 
        ' Genero
        ' 
        Genero.HeaderText = "Genero"
        Genero.Name = "Genero"
        ' 
        ' CodServico
        ' 
        CodServico.HeaderText = "CodServico"
        CodServico.Name = "CodServico"
        ' 
        ' AliquotaICMS
        ' 
        AliquotaICMS.HeaderText = "AliquotaICMS"
        AliquotaICMS.Name = "AliquotaICMS"
        ' 
        ' grd190
        ' 
        grd190.AllowUserToAddRows = False
        grd190.AllowUserToDeleteRows = False
        grd190.AllowUserToOrderColumns = True
        grd190.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grd190.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        grd190.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grd190.BorderStyle = BorderStyle.None
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle10.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle10.ForeColor = Color.White
        DataGridViewCellStyle10.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = DataGridViewTriState.True
        grd190.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        grd190.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grd190.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn1, chk190, CodigoUnidade, Descricao})
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle11.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle11.ForeColor = Color.Black
        DataGridViewCellStyle11.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle11.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle11.WrapMode = DataGridViewTriState.False
        grd190.DefaultCellStyle = DataGridViewCellStyle11
        grd190.EnableHeadersVisualStyles = False
        grd190.Location = New Point(12, 192)
        grd190.Margin = New Padding(4)
        grd190.MultiSelect = False
        grd190.Name = "grd190"
        grd190.RowHeadersVisible = False
        grd190.RowTemplate.Height = 24
        grd190.Size = New Size(331, 92)
        grd190.TabIndex = 209
        ' 
        ' DataGridViewTextBoxColumn1
        ' 
        DataGridViewTextBoxColumn1.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn1.HeaderText = "Id"
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Visible = False
        ' 
        ' chk190
        ' 
        chk190.HeaderText = "Sel."
        chk190.Name = "chk190"
        chk190.Resizable = DataGridViewTriState.True
        chk190.SortMode = DataGridViewColumnSortMode.Automatic
        chk190.Width = 28
        ' 
        ' CodigoUnidade
        ' 
        CodigoUnidade.HeaderText = "Codigo"
        CodigoUnidade.Name = "CodigoUnidade"
        ' 
        ' Descricao
        ' 
        Descricao.HeaderText = "Descricao"
        Descricao.Name = "Descricao"
        ' 
        ' grd150
        ' 
        grd150.AllowUserToAddRows = False
        grd150.AllowUserToDeleteRows = False
        grd150.AllowUserToOrderColumns = True
        grd150.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grd150.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        grd150.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grd150.BorderStyle = BorderStyle.None
        DataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle13.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle13.ForeColor = Color.White
        DataGridViewCellStyle13.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = DataGridViewTriState.True
        grd150.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        grd150.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grd150.Columns.AddRange(New DataGridViewColumn() {Id, chk150, Codigo, Nome, Pais, CNPJ, CPF, InscricaoEstadual, Municipio, Suframa, Endereco, Numero, Complemento, Bairro})
        DataGridViewCellStyle14.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle14.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle14.ForeColor = Color.Black
        DataGridViewCellStyle14.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle14.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle14.WrapMode = DataGridViewTriState.False
        grd150.DefaultCellStyle = DataGridViewCellStyle14
        grd150.EnableHeadersVisualStyles = False
        grd150.Location = New Point(12, 18)
        grd150.Margin = New Padding(4)
        grd150.MultiSelect = False
        grd150.Name = "grd150"
        grd150.RowHeadersVisible = False
        grd150.RowTemplate.Height = 24
        grd150.Size = New Size(1109, 166)
        grd150.TabIndex = 208
        ' 
        ' Id
        ' 
        Id.DataPropertyName = "Id_Chave"
        Id.HeaderText = "Id"
        Id.Name = "Id"
        Id.Visible = False
        ' 
        ' chk150
        ' 
        chk150.HeaderText = "Sel."
        chk150.Name = "chk150"
        chk150.Resizable = DataGridViewTriState.True
        chk150.SortMode = DataGridViewColumnSortMode.Automatic
        chk150.Width = 28
        ' 
        ' Codigo
        ' 
        Codigo.HeaderText = "Codigo"
        Codigo.Name = "Codigo"
        ' 
        ' Nome
        ' 
        Nome.HeaderText = "Nome"
        Nome.Name = "Nome"
        ' 
        ' Pais
        ' 
        Pais.HeaderText = "Pais"
        Pais.Name = "Pais"
        ' 
        ' CNPJ
        ' 
        CNPJ.HeaderText = "CNPJ"
        CNPJ.Name = "CNPJ"
        ' 
        ' CPF
        ' 
        CPF.HeaderText = "CPF"
        CPF.Name = "CPF"
        ' 
        ' InscricaoEstadual
        ' 
        InscricaoEstadual.HeaderText = "InscricaoEstadual"
        InscricaoEstadual.Name = "InscricaoEstadual"
        ' 
        ' Municipio
        ' 
        Municipio.HeaderText = "CodMunicipio"
        Municipio.Name = "Municipio"
        ' 
        ' Suframa
        ' 
        Suframa.HeaderText = "Suframa"
        Suframa.Name = "Suframa"
        ' 
        ' Endereco
        ' 
        Endereco.HeaderText = "Endereco"
        Endereco.Name = "Endereco"
        ' 
        ' Numero
        ' 
        Numero.HeaderText = "Numero"
        Numero.Name = "Numero"
        ' 
        ' Complemento
        ' 
        Complemento.HeaderText = "Complemento"
        Complemento.Name = "Complemento"
        ' 
        ' Bairro
        ' 
        Bairro.HeaderText = "Bairro"
        Bairro.Name = "Bairro"
        ' 
        ' tabBaixar
        ' 
        tabBaixar.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        tabBaixar.Controls.Add(grdC190E)
        tabBaixar.Controls.Add(grdC170E)
        tabBaixar.Controls.Add(grdC100E)
        tabBaixar.Location = New Point(-1, -5)
        tabBaixar.Margin = New Padding(4)
        tabBaixar.Name = "tabBaixar"
        tabBaixar.Padding = New Padding(4)
        tabBaixar.Size = New Size(1150, 465)
        tabBaixar.TabIndex = 2
        tabBaixar.Text = "N.F.Entradas"
        ' 
        ' grdC190E
        ' 
        grdC190E.AllowUserToAddRows = False
        grdC190E.AllowUserToDeleteRows = False
        grdC190E.AllowUserToOrderColumns = True
        grdC190E.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC190E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        grdC190E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC190E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle16.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = Color.SeaGreen
        DataGridViewCellStyle16.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle16.ForeColor = Color.White
        DataGridViewCellStyle16.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = DataGridViewTriState.True
        grdC190E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        grdC190E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC190E.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn5, DataGridViewCheckBoxColumn3, EC190CST, EC190CFOP, EC190Aliquota, EC190ValorOperacao, EC190BaseICMSN, EC190ValorICMSN, EC190BaseICMSST, EC190ValorICMSST, EC190BaseICMSNT, EC190ValorIPI, EC190Observacao})
        DataGridViewCellStyle17.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle17.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle17.ForeColor = Color.Black
        DataGridViewCellStyle17.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle17.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle17.WrapMode = DataGridViewTriState.False
        grdC190E.DefaultCellStyle = DataGridViewCellStyle17
        grdC190E.EnableHeadersVisualStyles = False
        grdC190E.Location = New Point(8, 287)
        grdC190E.Margin = New Padding(4)
        grdC190E.MultiSelect = False
        grdC190E.Name = "grdC190E"
        grdC190E.RowHeadersVisible = False
        grdC190E.RowTemplate.Height = 24
        grdC190E.Size = New Size(1113, 116)
        grdC190E.TabIndex = 212
        ' 
        ' DataGridViewTextBoxColumn5
        ' 
        DataGridViewTextBoxColumn5.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn5.HeaderText = "Id"
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn3
        ' 
        DataGridViewCheckBoxColumn3.HeaderText = "Sel."
        DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        DataGridViewCheckBoxColumn3.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn3.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn3.Width = 28
        ' 
        ' EC190CST
        ' 
        EC190CST.HeaderText = "EC190CST"
        EC190CST.Name = "EC190CST"
        ' 
        ' EC190CFOP
        ' 
        EC190CFOP.HeaderText = "EC190CFOP"
        EC190CFOP.Name = "EC190CFOP"
        ' 
        ' EC190Aliquota
        ' 
        EC190Aliquota.HeaderText = "EC190Aliquota"
        EC190Aliquota.Name = "EC190Aliquota"
        ' 
        ' EC190ValorOperacao
        ' 
        EC190ValorOperacao.HeaderText = "EC190ValorOperacao"
        EC190ValorOperacao.Name = "EC190ValorOperacao"
        ' 
        ' EC190BaseICMSN
        ' 
        EC190BaseICMSN.HeaderText = "EC190BaseICMSN"
        EC190BaseICMSN.Name = "EC190BaseICMSN"
        ' 
        ' EC190ValorICMSN
        ' 
        EC190ValorICMSN.HeaderText = "EC190ValorICMSN"
        EC190ValorICMSN.Name = "EC190ValorICMSN"
        ' 
        ' EC190BaseICMSST
        ' 
        EC190BaseICMSST.HeaderText = "EC190BaseICMSST"
        EC190BaseICMSST.Name = "EC190BaseICMSST"
        ' 
        ' EC190ValorICMSST
        ' 
        EC190ValorICMSST.HeaderText = "EC190ValorICMSST"
        EC190ValorICMSST.Name = "EC190ValorICMSST"
        ' 
        ' EC190BaseICMSNT
        ' 
        EC190BaseICMSNT.HeaderText = "EC190BaseICMSNT"
        EC190BaseICMSNT.Name = "EC190BaseICMSNT"
        ' 
        ' EC190ValorIPI
        ' 
        EC190ValorIPI.HeaderText = "EC190ValorIPI"
        EC190ValorIPI.Name = "EC190ValorIPI"
        ' 
        ' EC190Observacao
        ' 
        EC190Observacao.HeaderText = "EC190Observacao"
        EC190Observacao.Name = "EC190Observacao"
        ' 
        ' grdC170E
        ' 
        grdC170E.AllowUserToAddRows = False
        grdC170E.AllowUserToDeleteRows = False
        grdC170E.AllowUserToOrderColumns = True
        grdC170E.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC170E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        grdC170E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC170E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle19.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = Color.SeaGreen
        DataGridViewCellStyle19.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle19.ForeColor = Color.White
        DataGridViewCellStyle19.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = DataGridViewTriState.True
        grdC170E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        grdC170E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC170E.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn4, DataGridViewCheckBoxColumn2, ESequencial, ECodProduto, EDescricao, EQuantidade, EUnidade, EpValorTotal, EpValorDesconto, EMovEstoque, ECSTICMS, ECFOP, ECodNaturezaOperacao, EpBaseICMSN, EPercICMSN, EpValorICMSN, EpBaseICMSST, EPercICMSST, EpValorICMSST, EPeriodoApuracao, ECSTIPI, EEnquadraIPI, EBaseIPI, EPercIPI, EpValorIPI, ECSTPIS, EBasePIS, EPercPIS, EQtdPIS, EPIS_RS, EpValorPIS, ECSTCofins, EBaseCofins, EPercCofins, EQtdCofins, ECofins_RS, EpValorCofins, EContaAnalitica})
        DataGridViewCellStyle20.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle20.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle20.ForeColor = Color.Black
        DataGridViewCellStyle20.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle20.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle20.WrapMode = DataGridViewTriState.False
        grdC170E.DefaultCellStyle = DataGridViewCellStyle20
        grdC170E.EnableHeadersVisualStyles = False
        grdC170E.Location = New Point(12, 161)
        grdC170E.Margin = New Padding(4)
        grdC170E.MultiSelect = False
        grdC170E.Name = "grdC170E"
        grdC170E.RowHeadersVisible = False
        grdC170E.RowTemplate.Height = 24
        grdC170E.Size = New Size(1109, 118)
        grdC170E.TabIndex = 211
        ' 
        ' DataGridViewTextBoxColumn4
        ' 
        DataGridViewTextBoxColumn4.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn4.HeaderText = "Id"
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn2
        ' 
        DataGridViewCheckBoxColumn2.HeaderText = "Sel."
        DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        DataGridViewCheckBoxColumn2.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn2.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn2.Width = 28
        ' 
        ' ESequencial
        ' 
        ESequencial.HeaderText = "ESequencial"
        ESequencial.Name = "ESequencial"
        ' 
        ' ECodProduto
        ' 
        ECodProduto.HeaderText = "ECodProduto"
        ECodProduto.Name = "ECodProduto"
        ' 
        ' EDescricao
        ' 
        EDescricao.HeaderText = "EDescricao"
        EDescricao.Name = "EDescricao"
        ' 
        ' EQuantidade
        ' 
        EQuantidade.HeaderText = "EQuantidade"
        EQuantidade.Name = "EQuantidade"
        ' 
        ' EUnidade
        ' 
        EUnidade.HeaderText = "EUnidade"
        EUnidade.Name = "EUnidade"
        ' 
        ' EpValorTotal
        ' 
        EpValorTotal.HeaderText = "EpValorTotal"
        EpValorTotal.Name = "EpValorTotal"
        ' 
        ' EpValorDesconto
        ' 
        EpValorDesconto.HeaderText = "EpValorDesconto"
        EpValorDesconto.Name = "EpValorDesconto"
        ' 
        ' EMovEstoque
        ' 
        EMovEstoque.HeaderText = "EMovEstoque"
        EMovEstoque.Name = "EMovEstoque"
        ' 
        ' ECSTICMS
        ' 
        ECSTICMS.HeaderText = "ECSTICMS"
        ECSTICMS.Name = "ECSTICMS"
        ' 
        ' ECFOP
        ' 
        ECFOP.HeaderText = "ECFOP"
        ECFOP.Name = "ECFOP"
        ' 
        ' ECodNaturezaOperacao
        ' 
        ECodNaturezaOperacao.HeaderText = "ECodNaturezaOperacao"
        ECodNaturezaOperacao.Name = "ECodNaturezaOperacao"
        ' 
        ' EpBaseICMSN
        ' 
        EpBaseICMSN.HeaderText = "EpBaseICMSN"
        EpBaseICMSN.Name = "EpBaseICMSN"
        ' 
        ' EPercICMSN
        ' 
        EPercICMSN.HeaderText = "EPercICMSN"
        EPercICMSN.Name = "EPercICMSN"
        ' 
        ' EpValorICMSN
        ' 
        EpValorICMSN.HeaderText = "EpValorICMSN"
        EpValorICMSN.Name = "EpValorICMSN"
        ' 
        ' EpBaseICMSST
        ' 
        EpBaseICMSST.HeaderText = "EpBaseICMSST"
        EpBaseICMSST.Name = "EpBaseICMSST"
        ' 
        ' EPercICMSST
        ' 
        EPercICMSST.HeaderText = "EPercICMSST"
        EPercICMSST.Name = "EPercICMSST"
        ' 
        ' EpValorICMSST
        ' 
        EpValorICMSST.HeaderText = "EpValorICMSST"
        EpValorICMSST.Name = "EpValorICMSST"
        ' 
        ' EPeriodoApuracao
        ' 
        EPeriodoApuracao.HeaderText = "EPeriodoApuracao"
        EPeriodoApuracao.Name = "EPeriodoApuracao"
        ' 
        ' ECSTIPI
        ' 
        ECSTIPI.HeaderText = "ECSTIPI"
        ECSTIPI.Name = "ECSTIPI"
        ' 
        ' EEnquadraIPI
        ' 
        EEnquadraIPI.HeaderText = "EEnquadraIPI"
        EEnquadraIPI.Name = "EEnquadraIPI"
        ' 
        ' EBaseIPI
        ' 
        EBaseIPI.HeaderText = "EBaseIPI"
        EBaseIPI.Name = "EBaseIPI"
        ' 
        ' EPercIPI
        ' 
        EPercIPI.HeaderText = "EPercIPI"
        EPercIPI.Name = "EPercIPI"
        ' 
        ' EpValorIPI
        ' 
        EpValorIPI.HeaderText = "EpValorIPI"
        EpValorIPI.Name = "EpValorIPI"
        ' 
        ' ECSTPIS
        ' 
        ECSTPIS.HeaderText = "ECSTPIS"
        ECSTPIS.Name = "ECSTPIS"
        ' 
        ' EBasePIS
        ' 
        EBasePIS.HeaderText = "EBasePIS"
        EBasePIS.Name = "EBasePIS"
        ' 
        ' EPercPIS
        ' 
        EPercPIS.HeaderText = "EPercPIS"
        EPercPIS.Name = "EPercPIS"
        ' 
        ' EQtdPIS
        ' 
        EQtdPIS.HeaderText = "EQtdPIS"
        EQtdPIS.Name = "EQtdPIS"
        ' 
        ' EPIS_RS
        ' 
        EPIS_RS.HeaderText = "EPIS_RS"
        EPIS_RS.Name = "EPIS_RS"
        ' 
        ' EpValorPIS
        ' 
        EpValorPIS.HeaderText = "EpValorPIS"
        EpValorPIS.Name = "EpValorPIS"
        ' 
        ' ECSTCofins
        ' 
        ECSTCofins.HeaderText = "ECSTCofins"
        ECSTCofins.Name = "ECSTCofins"
        ' 
        ' EBaseCofins
        ' 
        EBaseCofins.HeaderText = "EBaseCofins"
        EBaseCofins.Name = "EBaseCofins"
        ' 
        ' EPercCofins
        ' 
        EPercCofins.HeaderText = "EPercCofins"
        EPercCofins.Name = "EPercCofins"
        ' 
        ' EQtdCofins
        ' 
        EQtdCofins.HeaderText = "EQtdCofins"
        EQtdCofins.Name = "EQtdCofins"
        ' 
        ' ECofins_RS
        ' 
        ECofins_RS.HeaderText = "ECofins_RS"
        ECofins_RS.Name = "ECofins_RS"
        ' 
        ' EpValorCofins
        ' 
        EpValorCofins.HeaderText = "EpValorCofins"
        EpValorCofins.Name = "EpValorCofins"
        ' 
        ' EContaAnalitica
        ' 
        EContaAnalitica.HeaderText = "EContaAnalitica"
        EContaAnalitica.Name = "EContaAnalitica"
        ' 
        ' grdC100E
        ' 
        grdC100E.AllowUserToAddRows = False
        grdC100E.AllowUserToDeleteRows = False
        grdC100E.AllowUserToOrderColumns = True
        grdC100E.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC100E.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        grdC100E.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC100E.BorderStyle = BorderStyle.None
        DataGridViewCellStyle22.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = Color.SeaGreen
        DataGridViewCellStyle22.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle22.ForeColor = Color.White
        DataGridViewCellStyle22.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = DataGridViewTriState.True
        grdC100E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        grdC100E.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC100E.Columns.AddRange(New DataGridViewColumn() {EId_Chave, DataGridViewCheckBoxColumn1, EEmitente, EParticipante, ETipoNF, ESituacao, ESerie, ENumero, EChave, EDataEmissao, EDataEntrada, EValorTotal, EPagamento, EDesconto, EAbatimento, EValorProdutos, ETipoFrete, EValorFrete, EValorSeguro, EValorDespesas, EBaseICMSN, EValorICMSN, EBaseICMSST, EValorICMSST, EValorIPI, EValorPIS, EValorCofins, EValorPISST, EValorCofinsST})
        DataGridViewCellStyle23.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle23.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle23.ForeColor = Color.Black
        DataGridViewCellStyle23.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle23.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle23.WrapMode = DataGridViewTriState.False
        grdC100E.DefaultCellStyle = DataGridViewCellStyle23
        grdC100E.EnableHeadersVisualStyles = False
        grdC100E.Location = New Point(12, 27)
        grdC100E.Margin = New Padding(4)
        grdC100E.MultiSelect = False
        grdC100E.Name = "grdC100E"
        grdC100E.RowHeadersVisible = False
        grdC100E.RowTemplate.Height = 24
        grdC100E.Size = New Size(1109, 127)
        grdC100E.TabIndex = 210
        ' 
        ' EId_Chave
        ' 
        EId_Chave.HeaderText = "EId_Chave"
        EId_Chave.Name = "EId_Chave"
        EId_Chave.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn1
        ' 
        DataGridViewCheckBoxColumn1.HeaderText = "Sel."
        DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        DataGridViewCheckBoxColumn1.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn1.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn1.Width = 28
        ' 
        ' EEmitente
        ' 
        EEmitente.HeaderText = "EEmitente"
        EEmitente.Name = "EEmitente"
        ' 
        ' EParticipante
        ' 
        EParticipante.HeaderText = "EParticipante"
        EParticipante.Name = "EParticipante"
        ' 
        ' ETipoNF
        ' 
        ETipoNF.HeaderText = "ETipoNF"
        ETipoNF.Name = "ETipoNF"
        ' 
        ' ESituacao
        ' 
        ESituacao.HeaderText = "ESituacao"
        ESituacao.Name = "ESituacao"
        ' 
        ' ESerie
        ' 
        ESerie.HeaderText = "ESerie"
        ESerie.Name = "ESerie"
        ' 
        ' ENumero
        ' 
        ENumero.HeaderText = "ENumero"
        ENumero.Name = "ENumero"
        ' 
        ' EChave
        ' 
        EChave.HeaderText = "EChave"
        EChave.Name = "EChave"
        ' 
        ' EDataEmissao
        ' 
        EDataEmissao.HeaderText = "EDataEmissao"
        EDataEmissao.Name = "EDataEmissao"
        ' 
        ' EDataEntrada
        ' 
        EDataEntrada.HeaderText = "EDataEntrada"
        EDataEntrada.Name = "EDataEntrada"
        ' 
        ' EValorTotal
        ' 
        EValorTotal.HeaderText = "EValorTotal"
        EValorTotal.Name = "EValorTotal"
        ' 
        ' EPagamento
        ' 
        EPagamento.HeaderText = "EPagamento"
        EPagamento.Name = "EPagamento"
        ' 
        ' EDesconto
        ' 
        EDesconto.HeaderText = "EDesconto"
        EDesconto.Name = "EDesconto"
        ' 
        ' EAbatimento
        ' 
        EAbatimento.HeaderText = "EAbatimento"
        EAbatimento.Name = "EAbatimento"
        ' 
        ' EValorProdutos
        ' 
        EValorProdutos.HeaderText = "EValorProdutos"
        EValorProdutos.Name = "EValorProdutos"
        ' 
        ' ETipoFrete
        ' 
        ETipoFrete.HeaderText = "ETipoFrete"
        ETipoFrete.Name = "ETipoFrete"
        ' 
        ' EValorFrete
        ' 
        EValorFrete.HeaderText = "EValorFrete"
        EValorFrete.Name = "EValorFrete"
        ' 
        ' EValorSeguro
        ' 
        EValorSeguro.HeaderText = "EValorSeguro"
        EValorSeguro.Name = "EValorSeguro"
        ' 
        ' EValorDespesas
        ' 
        EValorDespesas.HeaderText = "EValorDespesas"
        EValorDespesas.Name = "EValorDespesas"
        ' 
        ' EBaseICMSN
        ' 
        EBaseICMSN.HeaderText = "EBaseICMSN"
        EBaseICMSN.Name = "EBaseICMSN"
        ' 
        ' EValorICMSN
        ' 
        EValorICMSN.HeaderText = "EValorICMSN"
        EValorICMSN.Name = "EValorICMSN"
        ' 
        ' EBaseICMSST
        ' 
        EBaseICMSST.HeaderText = "EBaseICMSST"
        EBaseICMSST.Name = "EBaseICMSST"
        ' 
        ' EValorICMSST
        ' 
        EValorICMSST.HeaderText = "EValorICMSST"
        EValorICMSST.Name = "EValorICMSST"
        ' 
        ' EValorIPI
        ' 
        EValorIPI.HeaderText = "EValorIPI"
        EValorIPI.Name = "EValorIPI"
        ' 
        ' EValorPIS
        ' 
        EValorPIS.HeaderText = "EValorPIS"
        EValorPIS.Name = "EValorPIS"
        ' 
        ' EValorCofins
        ' 
        EValorCofins.HeaderText = "EValorCofins"
        EValorCofins.Name = "EValorCofins"
        ' 
        ' EValorPISST
        ' 
        EValorPISST.HeaderText = "EValorPISST"
        EValorPISST.Name = "EValorPISST"
        ' 
        ' EValorCofinsST
        ' 
        EValorCofinsST.HeaderText = "EValorCofinsST"
        EValorCofinsST.Name = "EValorCofinsST"
        ' 
        ' TabPage1
        ' 
        TabPage1.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage1.Controls.Add(grdC175S)
        TabPage1.Controls.Add(grdC190S)
        TabPage1.Controls.Add(grdC170S)
        TabPage1.Controls.Add(grdC100S)
        TabPage1.Location = New Point(-1, -5)
        TabPage1.Margin = New Padding(4)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(4)
        TabPage1.Size = New Size(1150, 465)
        TabPage1.TabIndex = 3
        TabPage1.Text = "N.F. Emitidas"
        ' 
        ' grdC175S
        ' 
        grdC175S.AllowUserToAddRows = False
        grdC175S.AllowUserToDeleteRows = False
        grdC175S.AllowUserToOrderColumns = True
        grdC175S.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC175S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        grdC175S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC175S.BorderStyle = BorderStyle.None
        DataGridViewCellStyle25.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = Color.IndianRed
        DataGridViewCellStyle25.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle25.ForeColor = Color.White
        DataGridViewCellStyle25.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = DataGridViewTriState.True
        grdC175S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        grdC175S.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC175S.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn8, DataGridViewCheckBoxColumn9, SC175CFOP, SC175ValorOperacao, DataGridViewTextBoxColumn13, SC175CSTPIS, SC175BasePIS, SC175PercPIS, DataGridViewTextBoxColumn15, Column2, SC175ValorPIS, SC175CSTCofins, SC175BaseCofins, SC175PercCofins, DataGridViewTextBoxColumn20, Column3, SC175ValorCofins, Column4, Column5})
        DataGridViewCellStyle26.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle26.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle26.ForeColor = Color.Black
        DataGridViewCellStyle26.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle26.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle26.WrapMode = DataGridViewTriState.False
        grdC175S.DefaultCellStyle = DataGridViewCellStyle26
        grdC175S.EnableHeadersVisualStyles = False
        grdC175S.Location = New Point(12, 384)
        grdC175S.Margin = New Padding(4)
        grdC175S.MultiSelect = False
        grdC175S.Name = "grdC175S"
        grdC175S.RowHeadersVisible = False
        grdC175S.RowTemplate.Height = 24
        grdC175S.Size = New Size(1113, 78)
        grdC175S.TabIndex = 216
        ' 
        ' DataGridViewTextBoxColumn8
        ' 
        DataGridViewTextBoxColumn8.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn8.HeaderText = "Id"
        DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn8.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn9
        ' 
        DataGridViewCheckBoxColumn9.HeaderText = "Sel."
        DataGridViewCheckBoxColumn9.Name = "DataGridViewCheckBoxColumn9"
        DataGridViewCheckBoxColumn9.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn9.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn9.Width = 28
        ' 
        ' SC175CFOP
        ' 
        SC175CFOP.HeaderText = "SC175CFOP"
        SC175CFOP.Name = "SC175CFOP"
        ' 
        ' SC175ValorOperacao
        ' 
        SC175ValorOperacao.HeaderText = "SC175ValorOperacao"
        SC175ValorOperacao.Name = "SC175ValorOperacao"
        ' 
        ' DataGridViewTextBoxColumn13
        ' 
        DataGridViewTextBoxColumn13.HeaderText = "SC175Desconto"
        DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        ' 
        ' SC175CSTPIS
        ' 
        SC175CSTPIS.HeaderText = "SC175CSTPIS"
        SC175CSTPIS.Name = "SC175CSTPIS"
        ' 
        ' SC175BasePIS
        ' 
        SC175BasePIS.HeaderText = "SC175BasePIS"
        SC175BasePIS.Name = "SC175BasePIS"
        ' 
        ' SC175PercPIS
        ' 
        SC175PercPIS.HeaderText = "SC175PercPIS"
        SC175PercPIS.Name = "SC175PercPIS"
        ' 
        ' DataGridViewTextBoxColumn15
        ' 
        DataGridViewTextBoxColumn15.HeaderText = "SC175ValorPIS_Isento"
        DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        ' 
        ' Column2
        ' 
        Column2.HeaderText = "Column2"
        Column2.Name = "Column2"
        ' 
        ' SC175ValorPIS
        ' 
        SC175ValorPIS.HeaderText = "SC175ValorPIS"
        SC175ValorPIS.Name = "SC175ValorPIS"
        ' 
        ' SC175CSTCofins
        ' 
        SC175CSTCofins.HeaderText = "SC175CSTCofins"
        SC175CSTCofins.Name = "SC175CSTCofins"
        ' 
        ' SC175BaseCofins
        ' 
        SC175BaseCofins.HeaderText = "SC175BaseCofins"
        SC175BaseCofins.Name = "SC175BaseCofins"
        ' 
        ' SC175PercCofins
        ' 
        SC175PercCofins.HeaderText = "SC175PercCofins"
        SC175PercCofins.Name = "SC175PercCofins"
        ' 
        ' DataGridViewTextBoxColumn20
        ' 
        DataGridViewTextBoxColumn20.HeaderText = "SC175ValorCofins_Isento"
        DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        ' 
        ' Column3
        ' 
        Column3.HeaderText = "Column3"
        Column3.Name = "Column3"
        ' 
        ' SC175ValorCofins
        ' 
        SC175ValorCofins.HeaderText = "SC175ValorCofins"
        SC175ValorCofins.Name = "SC175ValorCofins"
        ' 
        ' Column4
        ' 
        Column4.HeaderText = "Column4"
        Column4.Name = "SContaAnalitica175"
        ' 
        ' Column5
        ' 
        Column5.HeaderText = "Column5"
        Column5.Name = "Column5"
        ' 
        ' grdC190S
        ' 
        grdC190S.AllowUserToAddRows = False
        grdC190S.AllowUserToDeleteRows = False
        grdC190S.AllowUserToOrderColumns = True
        grdC190S.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC190S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        grdC190S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC190S.BorderStyle = BorderStyle.None
        DataGridViewCellStyle29.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = Color.IndianRed
        DataGridViewCellStyle29.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle29.ForeColor = Color.White
        DataGridViewCellStyle29.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = DataGridViewTriState.True
        grdC190S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        grdC190S.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC190S.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn6, DataGridViewCheckBoxColumn4, SC190CST, SC190CFOP, SC190Aliquota, SC190ValorOperacao, SC190BaseICMSN, SC190ValorICMSN, SC190BaseICMSST, SC190ValorICMSST, SC190BaseICMSNT, SC190ValorIPI, SC190Observacao})
        DataGridViewCellStyle30.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle30.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle30.ForeColor = Color.Black
        DataGridViewCellStyle30.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle30.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle30.WrapMode = DataGridViewTriState.False
        grdC190S.DefaultCellStyle = DataGridViewCellStyle30
        grdC190S.EnableHeadersVisualStyles = False
        grdC190S.Location = New Point(8, 287)
        grdC190S.Margin = New Padding(4)
        grdC190S.MultiSelect = False
        grdC190S.Name = "grdC190S"
        grdC190S.RowHeadersVisible = False
        grdC190S.RowTemplate.Height = 24
        grdC190S.Size = New Size(1113, 90)
        grdC190S.TabIndex = 215
        ' 
        ' DataGridViewTextBoxColumn6
        ' 
        DataGridViewTextBoxColumn6.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn6.HeaderText = "Id"
        DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        DataGridViewTextBoxColumn6.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn4
        ' 
        DataGridViewCheckBoxColumn4.HeaderText = "Sel."
        DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        DataGridViewCheckBoxColumn4.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn4.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn4.Width = 28
        ' 
        ' SC190CST
        ' 
        SC190CST.HeaderText = "SC190CST"
        SC190CST.Name = "SC190CST"
        ' 
        ' SC190CFOP
        ' 
        SC190CFOP.HeaderText = "SC190CFOP"
        SC190CFOP.Name = "SC190CFOP"
        ' 
        ' SC190Aliquota
        ' 
        SC190Aliquota.HeaderText = "SC190Aliquota"
        SC190Aliquota.Name = "SC190Aliquota"
        ' 
        ' SC190ValorOperacao
        ' 
        SC190ValorOperacao.HeaderText = "SC190ValorOperacao"
        SC190ValorOperacao.Name = "SC190ValorOperacao"
        ' 
        ' SC190BaseICMSN
        ' 
        SC190BaseICMSN.HeaderText = "SC190BaseICMSN"
        SC190BaseICMSN.Name = "SC190BaseICMSN"
        ' 
        ' SC190ValorICMSN
        ' 
        SC190ValorICMSN.HeaderText = "SC190ValorICMSN"
        SC190ValorICMSN.Name = "SC190ValorICMSN"
        ' 
        ' SC190BaseICMSST
        ' 
        SC190BaseICMSST.HeaderText = "SC190BaseICMSST"
        SC190BaseICMSST.Name = "SC190BaseICMSST"
        ' 
        ' SC190ValorICMSST
        ' 
        SC190ValorICMSST.HeaderText = "SC190ValorICMSST"
        SC190ValorICMSST.Name = "SC190ValorICMSST"
        ' 
        ' SC190BaseICMSNT
        ' 
        SC190BaseICMSNT.HeaderText = "SC190BaseICMSNT"
        SC190BaseICMSNT.Name = "SC190BaseICMSNT"
        ' 
        ' SC190ValorIPI
        ' 
        SC190ValorIPI.HeaderText = "SC190ValorIPI"
        SC190ValorIPI.Name = "SC190ValorIPI"
        ' 
        ' SC190Observacao
        ' 
        SC190Observacao.HeaderText = "SC190Observacao"
        SC190Observacao.Name = "SC190Observacao"
        ' 
        ' grdC170S
        ' 
        grdC170S.AllowUserToAddRows = False
        grdC170S.AllowUserToDeleteRows = False
        grdC170S.AllowUserToOrderColumns = True
        grdC170S.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC170S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        grdC170S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC170S.BorderStyle = BorderStyle.None
        DataGridViewCellStyle32.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = Color.IndianRed
        DataGridViewCellStyle32.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle32.ForeColor = Color.White
        DataGridViewCellStyle32.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = DataGridViewTriState.True
        grdC170S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        grdC170S.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC170S.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn19, DataGridViewCheckBoxColumn5, SSequencial, SCodProduto, SDescricao, SQuantidade, SUnidade, SpValorTotal, SpValorDesconto, SMovEstoque, SCSTICMS, SCFOP, SCodNaturezaOperacao, SpBaseICMSN, SPercICMSN, SpValorICMSN, SpBaseICMSST, SPercICMSST, SpValorICMSST, SPeriodoApuracao, SCSTIPI, SEnquadraIPI, SBaseIPI, SPercIPI, SpValorIPI, SCSTPIS, SBasePIS, SPercPIS, SQtdPIS, SPIS_RS, SpValorPIS, SCSTCofins, SBaseCofins, SPercCofins, SQtdCofins, SCofins_RS, SpValorCofins, SContaAnalitica})
        DataGridViewCellStyle33.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle33.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle33.ForeColor = Color.Black
        DataGridViewCellStyle33.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle33.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle33.WrapMode = DataGridViewTriState.False
        grdC170S.DefaultCellStyle = DataGridViewCellStyle33
        grdC170S.EnableHeadersVisualStyles = False
        grdC170S.Location = New Point(12, 161)
        grdC170S.Margin = New Padding(4)
        grdC170S.MultiSelect = False
        grdC170S.Name = "grdC170S"
        grdC170S.RowHeadersVisible = False
        grdC170S.RowTemplate.Height = 24
        grdC170S.Size = New Size(1109, 118)
        grdC170S.TabIndex = 214
        ' 
        ' DataGridViewTextBoxColumn19
        ' 
        DataGridViewTextBoxColumn19.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn19.HeaderText = "Id"
        DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        DataGridViewTextBoxColumn19.Visible = False
        ' 
        ' DataGridViewCheckBoxColumn5
        ' 
        DataGridViewCheckBoxColumn5.HeaderText = "Sel."
        DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        DataGridViewCheckBoxColumn5.Resizable = DataGridViewTriState.True
        DataGridViewCheckBoxColumn5.SortMode = DataGridViewColumnSortMode.Automatic
        DataGridViewCheckBoxColumn5.Width = 28
        ' 
        ' SSequencial
        ' 
        SSequencial.HeaderText = "SSequencial"
        SSequencial.Name = "SSequencial"
        ' 
        ' SCodProduto
        ' 
        SCodProduto.HeaderText = "SCodProduto"
        SCodProduto.Name = "SCodProduto"
        ' 
        ' SDescricao
        ' 
        SDescricao.HeaderText = "SDescricao"
        SDescricao.Name = "SDescricao"
        ' 
        ' SQuantidade
        ' 
        SQuantidade.HeaderText = "SQuantidade"
        SQuantidade.Name = "SQuantidade"
        ' 
        ' SUnidade
        ' 
        SUnidade.HeaderText = "SUnidade"
        SUnidade.Name = "SUnidade"
        ' 
        ' SpValorTotal
        ' 
        SpValorTotal.HeaderText = "SpValorTotal"
        SpValorTotal.Name = "SpValorTotal"
        ' 
        ' SpValorDesconto
        ' 
        SpValorDesconto.HeaderText = "SpValorDesconto"
        SpValorDesconto.Name = "SpValorDesconto"
        ' 
        ' SMovEstoque
        ' 
        SMovEstoque.HeaderText = "SMovEstoque"
        SMovEstoque.Name = "SMovEstoque"
        ' 
        ' SCSTICMS
        ' 
        SCSTICMS.HeaderText = "SCSTICMS"
        SCSTICMS.Name = "SCSTICMS"
        ' 
        ' SCFOP
        ' 
        SCFOP.HeaderText = "SCFOP"
        SCFOP.Name = "SCFOP"
        ' 
        ' SCodNaturezaOperacao
        ' 
        SCodNaturezaOperacao.HeaderText = "SCodNaturezaOperacao"
        SCodNaturezaOperacao.Name = "SCodNaturezaOperacao"
        ' 
        ' SpBaseICMSN
        ' 
        SpBaseICMSN.HeaderText = "SpBaseICMSN"
        SpBaseICMSN.Name = "SpBaseICMSN"
        ' 
        ' SPercICMSN
        ' 
        SPercICMSN.HeaderText = "SPercICMSN"
        SPercICMSN.Name = "SPercICMSN"
        ' 
        ' SpValorICMSN
        ' 
        SpValorICMSN.HeaderText = "SpValorICMSN"
        SpValorICMSN.Name = "SpValorICMSN"
        ' 
        ' SpBaseICMSST
        ' 
        SpBaseICMSST.HeaderText = "SpBaseICMSST"
        SpBaseICMSST.Name = "SpBaseICMSST"
        ' 
        ' SPercICMSST
        ' 
        SPercICMSST.HeaderText = "SPercICMSST"
        SPercICMSST.Name = "SPercICMSST"
        ' 
        ' SpValorICMSST
        ' 
        SpValorICMSST.HeaderText = "SpValorICMSST"
        SpValorICMSST.Name = "SpValorICMSST"
        ' 
        ' SPeriodoApuracao
        ' 
        SPeriodoApuracao.HeaderText = "SPeriodoApuracao"
        SPeriodoApuracao.Name = "SPeriodoApuracao"
        ' 
        ' SCSTIPI
        ' 
        SCSTIPI.HeaderText = "SCSTIPI"
        SCSTIPI.Name = "SCSTIPI"
        ' 
        ' SEnquadraIPI
        ' 
        SEnquadraIPI.HeaderText = "SEnquadraIPI"
        SEnquadraIPI.Name = "SEnquadraIPI"
        ' 
        ' SBaseIPI
        ' 
        SBaseIPI.HeaderText = "SBaseIPI"
        SBaseIPI.Name = "SBaseIPI"
        ' 
        ' SPercIPI
        ' 
        SPercIPI.HeaderText = "SPercIPI"
        SPercIPI.Name = "SPercIPI"
        ' 
        ' SpValorIPI
        ' 
        SpValorIPI.HeaderText = "SpValorIPI"
        SpValorIPI.Name = "SpValorIPI"
        ' 
        ' SCSTPIS
        ' 
        SCSTPIS.HeaderText = "SCSTPIS"
        SCSTPIS.Name = "SCSTPIS"
        ' 
        ' SBasePIS
        ' 
        SBasePIS.HeaderText = "SBasePIS"
        SBasePIS.Name = "SBasePIS"
        ' 
        ' SPercPIS
        ' 
        SPercPIS.HeaderText = "SPercPIS"
        SPercPIS.Name = "SPercPIS"
        ' 
        ' SQtdPIS
        ' 
        SQtdPIS.HeaderText = "SQtdPIS"
        SQtdPIS.Name = "SQtdPIS"
        ' 
        ' SPIS_RS
        ' 
        SPIS_RS.HeaderText = "SPIS_RS"
        SPIS_RS.Name = "SPIS_RS"
        ' 
        ' SpValorPIS
        ' 
        SpValorPIS.HeaderText = "SpValorPIS"
        SpValorPIS.Name = "SpValorPIS"
        ' 
        ' SCSTCofins
        ' 
        SCSTCofins.HeaderText = "SCSTCofins"
        SCSTCofins.Name = "SCSTCofins"
        ' 
        ' SBaseCofins
        ' 
        SBaseCofins.HeaderText = "SBaseCofins"
        SBaseCofins.Name = "SBaseCofins"
        ' 
        ' SPercCofins
        ' 
        SPercCofins.HeaderText = "SPercCofins"
        SPercCofins.Name = "SPercCofins"
        ' 
        ' SQtdCofins
        ' 
        SQtdCofins.HeaderText = "SQtdCofins"
        SQtdCofins.Name = "SQtdCofins"
        ' 
        ' SCofins_RS
        ' 
        SCofins_RS.HeaderText = "SCofins_RS"
        SCofins_RS.Name = "SCofins_RS"
        ' 
        ' SpValorCofins
        ' 
        SpValorCofins.HeaderText = "SpValorCofins"
        SpValorCofins.Name = "SpValorCofins"
        ' 
        ' SContaAnalitica
        ' 
        SContaAnalitica.HeaderText = "SContaAnalitica"
        SContaAnalitica.Name = "SContaAnalitica"
        ' 
        ' grdC100S
        ' 
        grdC100S.AllowUserToAddRows = False
        grdC100S.AllowUserToDeleteRows = False
        grdC100S.AllowUserToOrderColumns = True
        grdC100S.AllowUserToResizeRows = False
        DataGridViewCellStyle34.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdC100S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        grdC100S.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdC100S.BorderStyle = BorderStyle.None
        DataGridViewCellStyle35.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = Color.IndianRed
        DataGridViewCellStyle35.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle35.ForeColor = Color.White
        DataGridViewCellStyle35.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = DataGridViewTriState.True
        grdC100S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        grdC100S.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdC100S.Columns.AddRange(New DataGridViewColumn() {SId_Chave, TipoES, SEmitente, SParticipante, STipoNF, SSituacao, SSerie, SNumero, SChave, SDataEmissao, SDataEntrada, SValorTotal, SPagamento, SDesconto, SAbatimento, SValorProdutos, STipoFrete, SValorFrete, SValorSeguro, SValorDespesas, SBaseICMSN, SValorICMSN, SBaseICMSST, SValorICMSST, SValorIPI, SValorPIS, SValorCofins, SValorPISST, SValorCofinsST})
        DataGridViewCellStyle36.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle36.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle36.ForeColor = Color.Black
        DataGridViewCellStyle36.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle36.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle36.WrapMode = DataGridViewTriState.False
        grdC100S.DefaultCellStyle = DataGridViewCellStyle36
        grdC100S.EnableHeadersVisualStyles = False
        grdC100S.Location = New Point(12, 27)
        grdC100S.Margin = New Padding(4)
        grdC100S.MultiSelect = False
        grdC100S.Name = "grdC100S"
        grdC100S.RowHeadersVisible = False
        grdC100S.RowTemplate.Height = 24
        grdC100S.Size = New Size(1109, 127)
        grdC100S.TabIndex = 213
        ' 
        ' SId_Chave
        ' 
        SId_Chave.DataPropertyName = "Id_Chave"
        SId_Chave.HeaderText = "SId_Chave"
        SId_Chave.Name = "SId_Chave"
        SId_Chave.Visible = False
        ' 
        ' TipoES
        ' 
        TipoES.HeaderText = "TipoES"
        TipoES.Name = "TipoES"
        ' 
        ' SEmitente
        ' 
        SEmitente.HeaderText = "SEmitente"
        SEmitente.Name = "SEmitente"
        ' 
        ' SParticipante
        ' 
        SParticipante.HeaderText = "SParticipante"
        SParticipante.Name = "SParticipante"
        ' 
        ' STipoNF
        ' 
        STipoNF.HeaderText = "STipoNF"
        STipoNF.Name = "STipoNF"
        ' 
        ' SSituacao
        ' 
        SSituacao.HeaderText = "SSituacao"
        SSituacao.Name = "SSituacao"
        ' 
        ' SSerie
        ' 
        SSerie.HeaderText = "SSerie"
        SSerie.Name = "SSerie"
        ' 
        ' SNumero
        ' 
        SNumero.HeaderText = "SNumero"
        SNumero.Name = "SNumero"
        ' 
        ' SChave
        ' 
        SChave.HeaderText = "SChave"
        SChave.Name = "SChave"
        ' 
        ' SDataEmissao
        ' 
        SDataEmissao.HeaderText = "SDataEmissao"
        SDataEmissao.Name = "SDataEmissao"
        ' 
        ' SDataEntrada
        ' 
        SDataEntrada.HeaderText = "SDataEntrada"
        SDataEntrada.Name = "SDataEntrada"
        ' 
        ' SValorTotal
        ' 
        SValorTotal.HeaderText = "SValorTotal"
        SValorTotal.Name = "SValorTotal"
        ' 
        ' SPagamento
        ' 
        SPagamento.HeaderText = "SPagamento"
        SPagamento.Name = "SPagamento"
        ' 
        ' SDesconto
        ' 
        SDesconto.HeaderText = "SDesconto"
        SDesconto.Name = "SDesconto"
        ' 
        ' SAbatimento
        ' 
        SAbatimento.HeaderText = "SAbatimento"
        SAbatimento.Name = "SAbatimento"
        ' 
        ' SValorProdutos
        ' 
        SValorProdutos.HeaderText = "SValorProdutos"
        SValorProdutos.Name = "SValorProdutos"
        ' 
        ' STipoFrete
        ' 
        STipoFrete.HeaderText = "STipoFrete"
        STipoFrete.Name = "STipoFrete"
        ' 
        ' SValorFrete
        ' 
        SValorFrete.HeaderText = "SValorFrete"
        SValorFrete.Name = "SValorFrete"
        ' 
        ' SValorSeguro
        ' 
        SValorSeguro.HeaderText = "SValorSeguro"
        SValorSeguro.Name = "SValorSeguro"
        ' 
        ' SValorDespesas
        ' 
        SValorDespesas.HeaderText = "SValorDespesas"
        SValorDespesas.Name = "SValorDespesas"
        ' 
        ' SBaseICMSN
        ' 
        SBaseICMSN.HeaderText = "SBaseICMSN"
        SBaseICMSN.Name = "SBaseICMSN"
        ' 
        ' SValorICMSN
        ' 
        SValorICMSN.HeaderText = "SValorICMSN"
        SValorICMSN.Name = "SValorICMSN"
        ' 
        ' SBaseICMSST
        ' 
        SBaseICMSST.HeaderText = "SBaseICMSST"
        SBaseICMSST.Name = "SBaseICMSST"
        ' 
        ' SValorICMSST
        ' 
        SValorICMSST.HeaderText = "SValorICMSST"
        SValorICMSST.Name = "SValorICMSST"
        ' 
        ' SValorIPI
        ' 
        SValorIPI.HeaderText = "SValorIPI"
        SValorIPI.Name = "SValorIPI"
        ' 
        ' SValorPIS
        ' 
        SValorPIS.HeaderText = "SValorPIS"
        SValorPIS.Name = "SValorPIS"
        ' 
        ' SValorCofins
        ' 
        SValorCofins.HeaderText = "SValorCofins"
        SValorCofins.Name = "SValorCofins"
        ' 
        ' SValorPISST
        ' 
        SValorPISST.HeaderText = "SValorPISST"
        SValorPISST.Name = "SValorPISST"
        ' 
        ' SValorCofinsST
        ' 
        SValorCofinsST.HeaderText = "SValorCofinsST"
        SValorCofinsST.Name = "SValorCofinsST"
        ' 
        ' TabPage5
        ' 
        TabPage5.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage5.Controls.Add(grdH020)
        TabPage5.Controls.Add(grdH010)
        TabPage5.Location = New Point(-1, -5)
        TabPage5.Margin = New Padding(4)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New Padding(4)
        TabPage5.Size = New Size(1150, 465)
        TabPage5.TabIndex = 5
        TabPage5.Text = "Estoque"
        ' 
        ' grdH020
        ' 
        grdH020.AllowUserToAddRows = False
        grdH020.AllowUserToDeleteRows = False
        grdH020.AllowUserToOrderColumns = True
        grdH020.AllowUserToResizeRows = False
        DataGridViewCellStyle37.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdH020.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        grdH020.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdH020.BorderStyle = BorderStyle.None
        DataGridViewCellStyle38.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle38.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle38.ForeColor = Color.White
        DataGridViewCellStyle38.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = DataGridViewTriState.True
        grdH020.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        grdH020.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdH020.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn21, DataGridViewTextBoxColumn28, DataGridViewTextBoxColumn36, DataGridViewTextBoxColumn34, DataGridViewTextBoxColumn43})
        DataGridViewCellStyle39.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle39.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle39.ForeColor = Color.Black
        DataGridViewCellStyle39.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle39.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle39.WrapMode = DataGridViewTriState.False
        grdH020.DefaultCellStyle = DataGridViewCellStyle39
        grdH020.EnableHeadersVisualStyles = False
        grdH020.Location = New Point(8, 252)
        grdH020.Margin = New Padding(4)
        grdH020.MultiSelect = False
        grdH020.Name = "grdH020"
        grdH020.RowHeadersVisible = False
        grdH020.RowTemplate.Height = 24
        grdH020.Size = New Size(885, 223)
        grdH020.TabIndex = 211
        ' 
        ' DataGridViewTextBoxColumn21
        ' 
        DataGridViewTextBoxColumn21.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn21.HeaderText = "Id"
        DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        DataGridViewTextBoxColumn21.Visible = False
        ' 
        ' DataGridViewTextBoxColumn28
        ' 
        DataGridViewTextBoxColumn28.HeaderText = "CST"
        DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        DataGridViewTextBoxColumn28.Resizable = DataGridViewTriState.True
        DataGridViewTextBoxColumn28.Width = 28
        ' 
        ' DataGridViewTextBoxColumn36
        ' 
        DataGridViewTextBoxColumn36.HeaderText = "HValorTotal"
        DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        ' 
        ' DataGridViewTextBoxColumn34
        ' 
        DataGridViewTextBoxColumn34.HeaderText = "HImposto"
        DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        ' 
        ' DataGridViewTextBoxColumn43
        ' 
        DataGridViewTextBoxColumn43.HeaderText = "HValorIR"
        DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        ' 
        ' grdH010
        ' 
        grdH010.AllowUserToAddRows = False
        grdH010.AllowUserToDeleteRows = False
        grdH010.AllowUserToOrderColumns = True
        grdH010.AllowUserToResizeRows = False
        DataGridViewCellStyle40.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdH010.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle40
        grdH010.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdH010.BorderStyle = BorderStyle.None
        DataGridViewCellStyle41.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = Color.FromArgb(CByte(0), CByte(107), CByte(159))
        DataGridViewCellStyle41.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle41.ForeColor = Color.White
        DataGridViewCellStyle41.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = DataGridViewTriState.True
        grdH010.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        grdH010.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdH010.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn7, H000, HCodigo, HUnidade, HQuantidade, HValorUnitario, HValorTotal, HPropriedade, HParticipante, HComplemento, HContaAnalitica, HValorIR})
        DataGridViewCellStyle42.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle42.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle42.ForeColor = Color.Black
        DataGridViewCellStyle42.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle42.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle42.WrapMode = DataGridViewTriState.False
        grdH010.DefaultCellStyle = DataGridViewCellStyle42
        grdH010.EnableHeadersVisualStyles = False
        grdH010.Location = New Point(12, 25)
        grdH010.Margin = New Padding(4)
        grdH010.MultiSelect = False
        grdH010.Name = "grdH010"
        grdH010.RowHeadersVisible = False
        grdH010.RowTemplate.Height = 24
        grdH010.Size = New Size(1128, 223)
        grdH010.TabIndex = 210
        ' 
        ' DataGridViewTextBoxColumn7
        ' 
        DataGridViewTextBoxColumn7.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn7.HeaderText = "Id"
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.Visible = False
        ' 
        ' H000
        ' 
        H000.HeaderText = "CST"
        H000.Name = "H000"
        H000.Resizable = DataGridViewTriState.True
        H000.Width = 28
        ' 
        ' HCodigo
        ' 
        HCodigo.HeaderText = "HCodigo"
        HCodigo.Name = "HCodigo"
        ' 
        ' HUnidade
        ' 
        HUnidade.HeaderText = "HUnidade"
        HUnidade.Name = "HUnidade"
        ' 
        ' HQuantidade
        ' 
        HQuantidade.HeaderText = "HQuantidade"
        HQuantidade.Name = "HQuantidade"
        ' 
        ' HValorUnitario
        ' 
        HValorUnitario.HeaderText = "HValorUnitario"
        HValorUnitario.Name = "HValorUnitario"
        ' 
        ' HValorTotal
        ' 
        HValorTotal.HeaderText = "HValorTotal"
        HValorTotal.Name = "HValorTotal"
        ' 
        ' HPropriedade
        ' 
        HPropriedade.HeaderText = "HPropriedade"
        HPropriedade.Name = "HPropriedade"
        ' 
        ' HParticipante
        ' 
        HParticipante.HeaderText = "HParticipante"
        HParticipante.Name = "HParticipante"
        ' 
        ' HComplemento
        ' 
        HComplemento.HeaderText = "HComplemento"
        HComplemento.Name = "HComplemento"
        ' 
        ' HContaAnalitica
        ' 
        HContaAnalitica.HeaderText = "HContaAnalitica"
        HContaAnalitica.Name = "HContaAnalitica"
        ' 
        ' HValorIR
        ' 
        HValorIR.HeaderText = "HValorIR"
        HValorIR.Name = "HValorIR"
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage2.Controls.Add(CheckBox5)
        TabPage2.Controls.Add(CheckBox4)
        TabPage2.Controls.Add(CheckBox3)
        TabPage2.Controls.Add(CheckBox2)
        TabPage2.Controls.Add(CheckBox1)
        TabPage2.Controls.Add(Label2)
        TabPage2.Controls.Add(cmdDataIC)
        TabPage2.Controls.Add(Label7)
        TabPage2.Controls.Add(PN_BotaoFlat1)
        TabPage2.Controls.Add(Label24)
        TabPage2.Controls.Add(chkTributar)
        TabPage2.Location = New Point(-1, -5)
        TabPage2.Margin = New Padding(4)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(4)
        TabPage2.Size = New Size(1150, 465)
        TabPage2.TabIndex = 6
        TabPage2.Text = "Resumo"
        ' 
        ' CheckBox5
        ' 
        CheckBox5.AutoSize = True
        CheckBox5.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox5.ForeColor = Color.White
        CheckBox5.Location = New Point(261, 342)
        CheckBox5.Margin = New Padding(3, 2, 3, 2)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New Size(258, 24)
        CheckBox5.TabIndex = 267
        CheckBox5.Text = "SPED Contribuições (formato TXT)"
        CheckBox5.UseVisualStyleBackColor = True
        ' 
        ' CheckBox4
        ' 
        CheckBox4.AutoSize = True
        CheckBox4.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox4.ForeColor = Color.White
        CheckBox4.Location = New Point(261, 314)
        CheckBox4.Margin = New Padding(3, 2, 3, 2)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New Size(253, 24)
        CheckBox4.TabIndex = 266
        CheckBox4.Text = "SPED ICMS/IPI (PVA formato TXT)"
        CheckBox4.UseVisualStyleBackColor = True
        ' 
        ' CheckBox3
        ' 
        CheckBox3.AutoSize = True
        CheckBox3.Enabled = False
        CheckBox3.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox3.ForeColor = Color.White
        CheckBox3.Location = New Point(261, 286)
        CheckBox3.Margin = New Padding(3, 2, 3, 2)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(157, 24)
        CheckBox3.TabIndex = 265
        CheckBox3.Text = "Nota Fiscal Gaúcha"
        CheckBox3.UseVisualStyleBackColor = True
        ' 
        ' CheckBox2
        ' 
        CheckBox2.AutoSize = True
        CheckBox2.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox2.ForeColor = Color.White
        CheckBox2.Location = New Point(261, 257)
        CheckBox2.Margin = New Padding(3, 2, 3, 2)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(176, 24)
        CheckBox2.TabIndex = 264
        CheckBox2.Text = "NFC-e emitidas (XML)"
        CheckBox2.UseVisualStyleBackColor = True
        ' 
        ' CheckBox1
        ' 
        CheckBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CheckBox1.AutoSize = True
        CheckBox1.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox1.ForeColor = Color.White
        CheckBox1.Location = New Point(275, 228)
        CheckBox1.Margin = New Padding(3, 2, 3, 2)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(167, 24)
        CheckBox1.TabIndex = 263
        CheckBox1.Text = "NF-e emitidas (XML)"
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.White
        Label2.Location = New Point(813, 209)
        Label2.Name = "Label2"
        Label2.Size = New Size(127, 20)
        Label2.TabIndex = 262
        Label2.Text = "Mês de referência"
        ' 
        ' cmdDataIC
        ' 
        cmdDataIC.CalendarMonthBackground = SystemColors.Window
        cmdDataIC.Checked = False
        cmdDataIC.Format = DateTimePickerFormat.Custom
        cmdDataIC.Location = New Point(819, 228)
        cmdDataIC.Margin = New Padding(4)
        cmdDataIC.Name = "cmdDataIC"
        cmdDataIC.Size = New Size(141, 22)
        cmdDataIC.TabIndex = 261
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.BackColor = Color.Transparent
        Label7.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label7.ForeColor = Color.White
        Label7.Location = New Point(232, 160)
        Label7.Name = "Label7"
        Label7.Size = New Size(385, 20)
        Label7.TabIndex = 260
        Label7.Text = "Enviar os seguintes documentos para escritório contábil :"
        ' 
        ' PN_BotaoFlat1
        ' 
        PN_BotaoFlat1.BackColor = Color.Transparent
        PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat1.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), Image)
        PN_BotaoFlat1.Location = New Point(865, 281)
        PN_BotaoFlat1.Margin = New Padding(4)
        PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        PN_BotaoFlat1.Size = New Size(53, 49)
        PN_BotaoFlat1.TabIndex = 259
        PN_BotaoFlat1.UseVisualStyleBackColor = False
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.BackColor = Color.Transparent
        Label24.Font = New Font("Segoe UI", 14F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label24.ForeColor = Color.White
        Label24.Location = New Point(187, 96)
        Label24.Name = "Label24"
        Label24.Size = New Size(288, 32)
        Label24.TabIndex = 258
        Label24.Text = "Integração Contablilidade"
        ' 
        ' chkTributar
        ' 
        chkTributar.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        chkTributar.AutoSize = True
        chkTributar.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkTributar.ForeColor = Color.White
        chkTributar.Location = New Point(279, 199)
        chkTributar.Margin = New Padding(3, 2, 3, 2)
        chkTributar.Name = "chkTributar"
        chkTributar.Size = New Size(265, 24)
        chkTributar.TabIndex = 257
        chkTributar.Text = "NF-e recebidas (XML fornecedores)"
        chkTributar.UseVisualStyleBackColor = True
        ' 
        ' TabPage6
        ' 
        TabPage6.BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        TabPage6.Controls.Add(cmdNFCeExcel)
        TabPage6.Controls.Add(PN_BotaoFlat4)
        TabPage6.Controls.Add(PN_BotaoFlat3)
        TabPage6.Controls.Add(cmdDataFim)
        TabPage6.Controls.Add(PN_BotaoFlat2)
        TabPage6.Controls.Add(Label12)
        TabPage6.Controls.Add(Label10)
        TabPage6.Controls.Add(cmdDataIni)
        TabPage6.Controls.Add(Label11)
        TabPage6.Controls.Add(Label9)
        TabPage6.Controls.Add(Label8)
        TabPage6.Controls.Add(Label5)
        TabPage6.Controls.Add(Label4)
        TabPage6.Controls.Add(Label3)
        TabPage6.Controls.Add(LblQtdNFeE)
        TabPage6.Controls.Add(LblTotalNFeE)
        TabPage6.Controls.Add(LblQtdNFeS)
        TabPage6.Controls.Add(LblTotalNFeS)
        TabPage6.Controls.Add(LblQtdEnt)
        TabPage6.Controls.Add(LblTotalEnt)
        TabPage6.Controls.Add(LblQtdNFCe)
        TabPage6.Controls.Add(LblTotalNFCe)
        TabPage6.Controls.Add(cmdImprimir)
        TabPage6.Controls.Add(grdNFCe)
        TabPage6.Controls.Add(grdNFeS)
        TabPage6.Controls.Add(grdNFeE)
        TabPage6.Controls.Add(grdNFeEnt)
        TabPage6.Location = New Point(-1, -5)
        TabPage6.Margin = New Padding(4)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New Padding(4)
        TabPage6.Size = New Size(1150, 465)
        TabPage6.TabIndex = 7
        TabPage6.Text = "TabPage6"
        ' 
        ' cmdNFCeExcel
        ' 
        cmdNFCeExcel.BackColor = Color.Transparent
        cmdNFCeExcel.FlatAppearance.BorderSize = 0
        cmdNFCeExcel.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdNFCeExcel.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdNFCeExcel.FlatStyle = FlatStyle.Flat
        cmdNFCeExcel.Image = CType(resources.GetObject("cmdNFCeExcel.Image"), Image)
        cmdNFCeExcel.Location = New Point(1001, 20)
        cmdNFCeExcel.Margin = New Padding(4)
        cmdNFCeExcel.Name = "cmdNFCeExcel"
        cmdNFCeExcel.PN_ImageOff = My.Resources.Resources.arquivo_txt_b
        cmdNFCeExcel.PN_ImageOn = My.Resources.Resources.arquivo_txt_p
        cmdNFCeExcel.Size = New Size(28, 32)
        cmdNFCeExcel.TabIndex = 280
        cmdNFCeExcel.UseVisualStyleBackColor = False
        ' 
        ' PN_BotaoFlat4
        ' 
        PN_BotaoFlat4.BackColor = Color.Transparent
        PN_BotaoFlat4.FlatAppearance.BorderSize = 0
        PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat4.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat4.Image = CType(resources.GetObject("PN_BotaoFlat4.Image"), Image)
        PN_BotaoFlat4.Location = New Point(1056, 22)
        PN_BotaoFlat4.Margin = New Padding(4)
        PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        PN_BotaoFlat4.PN_ImageOff = My.Resources.Resources.Impressora_B
        PN_BotaoFlat4.PN_ImageOn = My.Resources.Resources.Impressora_P
        PN_BotaoFlat4.Size = New Size(33, 30)
        PN_BotaoFlat4.TabIndex = 279
        PN_BotaoFlat4.UseVisualStyleBackColor = False
        ' 
        ' PN_BotaoFlat3
        ' 
        PN_BotaoFlat3.BackColor = Color.Transparent
        PN_BotaoFlat3.FlatAppearance.BorderSize = 0
        PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat3.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat3.Image = CType(resources.GetObject("PN_BotaoFlat3.Image"), Image)
        PN_BotaoFlat3.Location = New Point(520, 22)
        PN_BotaoFlat3.Margin = New Padding(4)
        PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        PN_BotaoFlat3.PN_ImageOff = My.Resources.Resources.Impressora_B
        PN_BotaoFlat3.PN_ImageOn = My.Resources.Resources.Impressora_P
        PN_BotaoFlat3.Size = New Size(33, 30)
        PN_BotaoFlat3.TabIndex = 278
        PN_BotaoFlat3.UseVisualStyleBackColor = False
        ' 
        ' cmdDataFim
        ' 
        cmdDataFim.CalendarMonthBackground = SystemColors.Window
        cmdDataFim.Format = DateTimePickerFormat.Short
        cmdDataFim.Location = New Point(779, 20)
        cmdDataFim.Margin = New Padding(4)
        cmdDataFim.Name = "cmdDataFim"
        cmdDataFim.Size = New Size(125, 22)
        cmdDataFim.TabIndex = 253
        ' 
        ' PN_BotaoFlat2
        ' 
        PN_BotaoFlat2.BackColor = Color.Transparent
        PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = Color.Transparent
        PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = Color.Transparent
        PN_BotaoFlat2.FlatStyle = FlatStyle.Flat
        PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"), Image)
        PN_BotaoFlat2.Location = New Point(520, 255)
        PN_BotaoFlat2.Margin = New Padding(4)
        PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.Impressora_B
        PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.Impressora_P
        PN_BotaoFlat2.Size = New Size(33, 30)
        PN_BotaoFlat2.TabIndex = 277
        PN_BotaoFlat2.UseVisualStyleBackColor = False
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.BackColor = Color.Transparent
        Label12.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label12.ForeColor = Color.White
        Label12.Location = New Point(583, 266)
        Label12.Name = "Label12"
        Label12.Size = New Size(209, 20)
        Label12.TabIndex = 276
        Label12.Text = "Saídas NF-e (Emissão própria)"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.BackColor = Color.Transparent
        Label10.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label10.ForeColor = Color.White
        Label10.Location = New Point(47, 266)
        Label10.Name = "Label10"
        Label10.Size = New Size(223, 20)
        Label10.TabIndex = 275
        Label10.Text = "Entradas NF-e (Emissão própria)"
        ' 
        ' cmdDataIni
        ' 
        cmdDataIni.CalendarMonthBackground = SystemColors.Window
        cmdDataIni.Format = DateTimePickerFormat.Short
        cmdDataIni.Location = New Point(644, 20)
        cmdDataIni.Margin = New Padding(4)
        cmdDataIni.Name = "cmdDataIni"
        cmdDataIni.Size = New Size(125, 22)
        cmdDataIni.TabIndex = 252
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.BackColor = Color.Transparent
        Label11.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label11.ForeColor = Color.White
        Label11.Location = New Point(205, 437)
        Label11.Name = "Label11"
        Label11.Size = New Size(48, 20)
        Label11.TabIndex = 274
        Label11.Text = "Totais"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.BackColor = Color.Transparent
        Label9.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.White
        Label9.Location = New Point(741, 441)
        Label9.Name = "Label9"
        Label9.Size = New Size(48, 20)
        Label9.TabIndex = 273
        Label9.Text = "Totais"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.BackColor = Color.Transparent
        Label8.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.White
        Label8.Location = New Point(205, 204)
        Label8.Name = "Label8"
        Label8.Size = New Size(48, 20)
        Label8.TabIndex = 272
        Label8.Text = "Totais"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.White
        Label5.Location = New Point(741, 204)
        Label5.Name = "Label5"
        Label5.Size = New Size(48, 20)
        Label5.TabIndex = 271
        Label5.Text = "Totais"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.White
        Label4.Location = New Point(47, 33)
        Label4.Name = "Label4"
        Label4.Size = New Size(233, 20)
        Label4.TabIndex = 270
        Label4.Text = "Notas de Compras (NFe terceiros)"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.BackColor = Color.Transparent
        Label3.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.White
        Label3.Location = New Point(583, 33)
        Label3.Name = "Label3"
        Label3.Size = New Size(236, 20)
        Label3.TabIndex = 269
        Label3.Text = "NFC-e (Cupons Fiscais Eletrônicos)"
        ' 
        ' LblQtdNFeE
        ' 
        LblQtdNFeE.BackColor = Color.Transparent
        LblQtdNFeE.Font = New Font("Segoe UI", 10F)
        LblQtdNFeE.ForeColor = Color.White
        LblQtdNFeE.Location = New Point(292, 437)
        LblQtdNFeE.Margin = New Padding(4, 0, 4, 0)
        LblQtdNFeE.Name = "LblQtdNFeE"
        LblQtdNFeE.Size = New Size(72, 23)
        LblQtdNFeE.TabIndex = 268
        LblQtdNFeE.Text = "0"
        LblQtdNFeE.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblTotalNFeE
        ' 
        LblTotalNFeE.BackColor = Color.Transparent
        LblTotalNFeE.Font = New Font("Segoe UI", 10F)
        LblTotalNFeE.ForeColor = Color.White
        LblTotalNFeE.Location = New Point(397, 437)
        LblTotalNFeE.Margin = New Padding(4, 0, 4, 0)
        LblTotalNFeE.Name = "LblTotalNFeE"
        LblTotalNFeE.Size = New Size(156, 23)
        LblTotalNFeE.TabIndex = 267
        LblTotalNFeE.Text = "0,00"
        LblTotalNFeE.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblQtdNFeS
        ' 
        LblQtdNFeS.BackColor = Color.Transparent
        LblQtdNFeS.Font = New Font("Segoe UI", 10F)
        LblQtdNFeS.ForeColor = Color.White
        LblQtdNFeS.Location = New Point(828, 437)
        LblQtdNFeS.Margin = New Padding(4, 0, 4, 0)
        LblQtdNFeS.Name = "LblQtdNFeS"
        LblQtdNFeS.Size = New Size(72, 23)
        LblQtdNFeS.TabIndex = 266
        LblQtdNFeS.Text = "0"
        LblQtdNFeS.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblTotalNFeS
        ' 
        LblTotalNFeS.BackColor = Color.Transparent
        LblTotalNFeS.Font = New Font("Segoe UI", 10F)
        LblTotalNFeS.ForeColor = Color.White
        LblTotalNFeS.Location = New Point(933, 437)
        LblTotalNFeS.Margin = New Padding(4, 0, 4, 0)
        LblTotalNFeS.Name = "LblTotalNFeS"
        LblTotalNFeS.Size = New Size(156, 23)
        LblTotalNFeS.TabIndex = 265
        LblTotalNFeS.Text = "0,00"
        LblTotalNFeS.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblQtdEnt
        ' 
        LblQtdEnt.BackColor = Color.Transparent
        LblQtdEnt.Font = New Font("Segoe UI", 10F)
        LblQtdEnt.ForeColor = Color.White
        LblQtdEnt.Location = New Point(292, 204)
        LblQtdEnt.Margin = New Padding(4, 0, 4, 0)
        LblQtdEnt.Name = "LblQtdEnt"
        LblQtdEnt.Size = New Size(72, 23)
        LblQtdEnt.TabIndex = 264
        LblQtdEnt.Text = "0"
        LblQtdEnt.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblTotalEnt
        ' 
        LblTotalEnt.BackColor = Color.Transparent
        LblTotalEnt.Font = New Font("Segoe UI", 10F)
        LblTotalEnt.ForeColor = Color.White
        LblTotalEnt.Location = New Point(397, 204)
        LblTotalEnt.Margin = New Padding(4, 0, 4, 0)
        LblTotalEnt.Name = "LblTotalEnt"
        LblTotalEnt.Size = New Size(156, 23)
        LblTotalEnt.TabIndex = 263
        LblTotalEnt.Text = "0,00"
        LblTotalEnt.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblQtdNFCe
        ' 
        LblQtdNFCe.BackColor = Color.Transparent
        LblQtdNFCe.Font = New Font("Segoe UI", 10F)
        LblQtdNFCe.ForeColor = Color.White
        LblQtdNFCe.Location = New Point(828, 204)
        LblQtdNFCe.Margin = New Padding(4, 0, 4, 0)
        LblQtdNFCe.Name = "LblQtdNFCe"
        LblQtdNFCe.Size = New Size(72, 23)
        LblQtdNFCe.TabIndex = 262
        LblQtdNFCe.Text = "0"
        LblQtdNFCe.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LblTotalNFCe
        ' 
        LblTotalNFCe.BackColor = Color.Transparent
        LblTotalNFCe.Font = New Font("Segoe UI", 10F)
        LblTotalNFCe.ForeColor = Color.White
        LblTotalNFCe.Location = New Point(933, 204)
        LblTotalNFCe.Margin = New Padding(4, 0, 4, 0)
        LblTotalNFCe.Name = "LblTotalNFCe"
        LblTotalNFCe.Size = New Size(156, 23)
        LblTotalNFCe.TabIndex = 261
        LblTotalNFCe.Text = "0,00"
        LblTotalNFCe.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' cmdImprimir
        ' 
        cmdImprimir.BackColor = Color.Transparent
        cmdImprimir.FlatAppearance.BorderSize = 0
        cmdImprimir.FlatAppearance.MouseDownBackColor = Color.Transparent
        cmdImprimir.FlatAppearance.MouseOverBackColor = Color.Transparent
        cmdImprimir.FlatStyle = FlatStyle.Flat
        cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), Image)
        cmdImprimir.Location = New Point(1056, 255)
        cmdImprimir.Margin = New Padding(4)
        cmdImprimir.Name = "cmdImprimir"
        cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        cmdImprimir.Size = New Size(33, 30)
        cmdImprimir.TabIndex = 260
        cmdImprimir.UseVisualStyleBackColor = False
        ' 
        ' grdNFCe
        ' 
        grdNFCe.AllowUserToAddRows = False
        grdNFCe.AllowUserToDeleteRows = False
        grdNFCe.AllowUserToOrderColumns = True
        grdNFCe.AllowUserToResizeRows = False
        DataGridViewCellStyle43.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdNFCe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        grdNFCe.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdNFCe.BorderStyle = BorderStyle.None
        DataGridViewCellStyle44.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = Color.IndianRed
        DataGridViewCellStyle44.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle44.ForeColor = Color.White
        DataGridViewCellStyle44.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = DataGridViewTriState.True
        grdNFCe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        grdNFCe.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFCe.Columns.AddRange(New DataGridViewColumn() {NFCeIdChave, NFCeCliente, DataGridViewTextBoxColumn35, NFCeNumero, NFCeSerie, DataGridViewTextBoxColumn38, NFCeData, DataGridViewTextBoxColumn40, NFCeValorTotal})
        DataGridViewCellStyle45.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle45.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle45.ForeColor = Color.Black
        DataGridViewCellStyle45.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle45.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle45.WrapMode = DataGridViewTriState.False
        grdNFCe.DefaultCellStyle = DataGridViewCellStyle45
        grdNFCe.EnableHeadersVisualStyles = False
        grdNFCe.Location = New Point(587, 55)
        grdNFCe.Margin = New Padding(4)
        grdNFCe.MultiSelect = False
        grdNFCe.Name = "grdNFCe"
        grdNFCe.RowHeadersVisible = False
        grdNFCe.RowTemplate.Height = 24
        grdNFCe.Size = New Size(503, 145)
        grdNFCe.TabIndex = 258
        ' 
        ' NFCeIdChave
        ' 
        NFCeIdChave.DataPropertyName = "Id_Chave"
        NFCeIdChave.HeaderText = "SId_Chave"
        NFCeIdChave.Name = "NFCeIdChave"
        NFCeIdChave.Visible = False
        ' 
        ' NFCeCliente
        ' 
        NFCeCliente.HeaderText = "Cliente"
        NFCeCliente.Name = "NFCeCliente"
        NFCeCliente.Width = 50
        ' 
        ' DataGridViewTextBoxColumn35
        ' 
        DataGridViewTextBoxColumn35.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        DataGridViewTextBoxColumn35.Visible = False
        ' 
        ' NFCeNumero
        ' 
        NFCeNumero.HeaderText = "NFC-e"
        NFCeNumero.Name = "NFCeNumero"
        NFCeNumero.Width = 75
        ' 
        ' NFCeSerie
        ' 
        NFCeSerie.HeaderText = "SSerie"
        NFCeSerie.Name = "NFCeSerie"
        NFCeSerie.Width = 50
        ' 
        ' DataGridViewTextBoxColumn38
        ' 
        DataGridViewTextBoxColumn38.HeaderText = "SChave"
        DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        DataGridViewTextBoxColumn38.Visible = False
        ' 
        ' NFCeData
        ' 
        NFCeData.HeaderText = "Data Emissão"
        NFCeData.Name = "NFCeData"
        ' 
        ' DataGridViewTextBoxColumn40
        ' 
        DataGridViewTextBoxColumn40.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        DataGridViewTextBoxColumn40.Visible = False
        ' 
        ' NFCeValorTotal
        ' 
        NFCeValorTotal.HeaderText = "Valor"
        NFCeValorTotal.Name = "NFCeValorTotal"
        NFCeValorTotal.Width = 75
        ' 
        ' grdNFeS
        ' 
        grdNFeS.AllowUserToAddRows = False
        grdNFeS.AllowUserToDeleteRows = False
        grdNFeS.AllowUserToOrderColumns = True
        grdNFeS.AllowUserToResizeRows = False
        DataGridViewCellStyle46.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdNFeS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        grdNFeS.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdNFeS.BorderStyle = BorderStyle.None
        DataGridViewCellStyle47.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = Color.IndianRed
        DataGridViewCellStyle47.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle47.ForeColor = Color.White
        DataGridViewCellStyle47.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = DataGridViewTriState.True
        grdNFeS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        grdNFeS.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFeS.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn10, NFeSCliente, DataGridViewTextBoxColumn16, DataGridViewTextBoxColumn18, NFeSNumero, DataGridViewTextBoxColumn22, NFeSData, DataGridViewTextBoxColumn24, NFeSValorTotal, NFeSBase, NFeSICMS})
        DataGridViewCellStyle48.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle48.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle48.ForeColor = Color.Black
        DataGridViewCellStyle48.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle48.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle48.WrapMode = DataGridViewTriState.False
        grdNFeS.DefaultCellStyle = DataGridViewCellStyle48
        grdNFeS.EnableHeadersVisualStyles = False
        grdNFeS.Location = New Point(587, 288)
        grdNFeS.Margin = New Padding(4)
        grdNFeS.MultiSelect = False
        grdNFeS.Name = "grdNFeS"
        grdNFeS.RowHeadersVisible = False
        grdNFeS.RowTemplate.Height = 24
        grdNFeS.Size = New Size(503, 145)
        grdNFeS.TabIndex = 256
        ' 
        ' DataGridViewTextBoxColumn10
        ' 
        DataGridViewTextBoxColumn10.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn10.HeaderText = "SId_Chave"
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.Visible = False
        ' 
        ' NFeSCliente
        ' 
        NFeSCliente.HeaderText = "Destinatário"
        NFeSCliente.Name = "NFeSCliente"
        ' 
        ' DataGridViewTextBoxColumn16
        ' 
        DataGridViewTextBoxColumn16.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        DataGridViewTextBoxColumn16.Visible = False
        ' 
        ' DataGridViewTextBoxColumn18
        ' 
        DataGridViewTextBoxColumn18.HeaderText = "SSerie"
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.Visible = False
        ' 
        ' NFeSNumero
        ' 
        NFeSNumero.HeaderText = "Nota Fiscal"
        NFeSNumero.Name = "NFeSNumero"
        ' 
        ' DataGridViewTextBoxColumn22
        ' 
        DataGridViewTextBoxColumn22.HeaderText = "SChave"
        DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        DataGridViewTextBoxColumn22.Visible = False
        ' 
        ' NFeSData
        ' 
        NFeSData.HeaderText = "Data Emissão"
        NFeSData.Name = "NFeSData"
        ' 
        ' DataGridViewTextBoxColumn24
        ' 
        DataGridViewTextBoxColumn24.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        DataGridViewTextBoxColumn24.Visible = False
        ' 
        ' NFeSValorTotal
        ' 
        NFeSValorTotal.HeaderText = "Valor N.F."
        NFeSValorTotal.Name = "NFeSValorTotal"
        NFeSBase.HeaderText = "Base"
        NFeSBase.Name = "NFeSBase"
        NFeSICMS.HeaderText = "ICMS"
        NFeSICMS.Name = "NFeSICMS"
        ' 
        ' grdNFeE
        ' 
        grdNFeE.AllowUserToAddRows = False
        grdNFeE.AllowUserToDeleteRows = False
        grdNFeE.AllowUserToOrderColumns = True
        grdNFeE.AllowUserToResizeRows = False
        DataGridViewCellStyle49.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdNFeE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle49
        grdNFeE.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdNFeE.BorderStyle = BorderStyle.None
        DataGridViewCellStyle50.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = Color.IndianRed
        DataGridViewCellStyle50.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle50.ForeColor = Color.White
        DataGridViewCellStyle50.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = DataGridViewTriState.True
        grdNFeE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        grdNFeE.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFeE.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn11, NFeECliente, DataGridViewTextBoxColumn14, DataGridViewTextBoxColumn17, NFeENumero, DataGridViewTextBoxColumn25, NFeEData, DataGridViewTextBoxColumn27, NFeEValorTotal})
        DataGridViewCellStyle51.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle51.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle51.ForeColor = Color.Black
        DataGridViewCellStyle51.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle51.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle51.WrapMode = DataGridViewTriState.False
        grdNFeE.DefaultCellStyle = DataGridViewCellStyle51
        grdNFeE.EnableHeadersVisualStyles = False
        grdNFeE.Location = New Point(51, 288)
        grdNFeE.Margin = New Padding(4)
        grdNFeE.MultiSelect = False
        grdNFeE.Name = "grdNFeE"
        grdNFeE.RowHeadersVisible = False
        grdNFeE.RowTemplate.Height = 24
        grdNFeE.Size = New Size(503, 145)
        grdNFeE.TabIndex = 257
        ' 
        ' DataGridViewTextBoxColumn11
        ' 
        DataGridViewTextBoxColumn11.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn11.HeaderText = "SId_Chave"
        DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        DataGridViewTextBoxColumn11.Visible = False
        ' 
        ' NFeECliente
        ' 
        NFeECliente.HeaderText = "Cliente"
        NFeECliente.Name = "NFeECliente"
        ' 
        ' DataGridViewTextBoxColumn14
        ' 
        DataGridViewTextBoxColumn14.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        DataGridViewTextBoxColumn14.Visible = False
        ' 
        ' DataGridViewTextBoxColumn17
        ' 
        DataGridViewTextBoxColumn17.HeaderText = "SSerie"
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.Visible = False
        ' 
        ' NFeENumero
        ' 
        NFeENumero.HeaderText = "Nota Fiscal"
        NFeENumero.Name = "NFeENumero"
        ' 
        ' DataGridViewTextBoxColumn25
        ' 
        DataGridViewTextBoxColumn25.HeaderText = "SChave"
        DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        DataGridViewTextBoxColumn25.Visible = False
        ' 
        ' NFeEData
        ' 
        NFeEData.HeaderText = "Data Emissão"
        NFeEData.Name = "NFeEData"
        ' 
        ' DataGridViewTextBoxColumn27
        ' 
        DataGridViewTextBoxColumn27.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        DataGridViewTextBoxColumn27.Visible = False
        ' 
        ' NFeEValorTotal
        ' 
        NFeEValorTotal.HeaderText = "Valor N.F."
        NFeEValorTotal.Name = "NFeEValorTotal"
        ' 
        ' grdNFeEnt
        ' 
        grdNFeEnt.AllowUserToAddRows = False
        grdNFeEnt.AllowUserToDeleteRows = False
        grdNFeEnt.AllowUserToOrderColumns = True
        grdNFeEnt.AllowUserToResizeRows = False
        DataGridViewCellStyle52.BackColor = Color.FromArgb(CByte(185), CByte(222), CByte(214))
        grdNFeEnt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle52
        grdNFeEnt.BackgroundColor = Color.FromArgb(CByte(77), CByte(165), CByte(175))
        grdNFeEnt.BorderStyle = BorderStyle.None
        DataGridViewCellStyle53.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = Color.IndianRed
        DataGridViewCellStyle53.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle53.ForeColor = Color.White
        DataGridViewCellStyle53.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = DataGridViewTriState.True
        grdNFeEnt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        grdNFeEnt.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFeEnt.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn12, NFeEntrFornecedor, DataGridViewTextBoxColumn23, DataGridViewTextBoxColumn26, NFeEntNumero, DataGridViewTextBoxColumn29, NFeEntData, DataGridViewTextBoxColumn31, NFeEntValorTotal})
        DataGridViewCellStyle54.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = Color.FromArgb(CByte(240), CByte(245), CByte(240))
        DataGridViewCellStyle54.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle54.ForeColor = Color.Black
        DataGridViewCellStyle54.SelectionBackColor = Color.SkyBlue
        DataGridViewCellStyle54.SelectionForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(64))
        DataGridViewCellStyle54.WrapMode = DataGridViewTriState.False
        grdNFeEnt.DefaultCellStyle = DataGridViewCellStyle54
        grdNFeEnt.EnableHeadersVisualStyles = False
        grdNFeEnt.Location = New Point(51, 55)
        grdNFeEnt.Margin = New Padding(4)
        grdNFeEnt.MultiSelect = False
        grdNFeEnt.Name = "grdNFeEnt"
        grdNFeEnt.RowHeadersVisible = False
        grdNFeEnt.RowTemplate.Height = 24
        grdNFeEnt.Size = New Size(503, 145)
        grdNFeEnt.TabIndex = 259
        ' 
        ' DataGridViewTextBoxColumn12
        ' 
        DataGridViewTextBoxColumn12.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn12.HeaderText = "SId_Chave"
        DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        DataGridViewTextBoxColumn12.Visible = False
        ' 
        ' NFeEntrFornecedor
        ' 
        NFeEntrFornecedor.HeaderText = "Fornecedor"
        NFeEntrFornecedor.Name = "NFeEntrFornecedor"
        ' 
        ' DataGridViewTextBoxColumn23
        ' 
        DataGridViewTextBoxColumn23.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        DataGridViewTextBoxColumn23.Visible = False
        ' 
        ' DataGridViewTextBoxColumn26
        ' 
        DataGridViewTextBoxColumn26.HeaderText = "SSerie"
        DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        DataGridViewTextBoxColumn26.Visible = False
        ' 
        ' NFeEntNumero
        ' 
        DataGridViewCellStyle55.Alignment = DataGridViewContentAlignment.MiddleCenter
        NFeEntNumero.DefaultCellStyle = DataGridViewCellStyle55
        NFeEntNumero.HeaderText = "Nota Fiscal"
        NFeEntNumero.Name = "NFeEntNumero"
        ' 
        ' DataGridViewTextBoxColumn29
        ' 
        DataGridViewTextBoxColumn29.HeaderText = "SChave"
        DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        DataGridViewTextBoxColumn29.Visible = False
        ' 
        ' NFeEntData
        ' 
        DataGridViewCellStyle56.Alignment = DataGridViewContentAlignment.MiddleCenter
        NFeEntData.DefaultCellStyle = DataGridViewCellStyle56
        NFeEntData.HeaderText = "Data Emissão"
        NFeEntData.Name = "NFeEntData"
        ' 
        ' DataGridViewTextBoxColumn31
        ' 
        DataGridViewCellStyle57.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle57
        DataGridViewTextBoxColumn31.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        DataGridViewTextBoxColumn31.Visible = False
        ' 
        ' NFeEntValorTotal
        ' 
        DataGridViewCellStyle58.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.Format = "C2"
        NFeEntValorTotal.DefaultCellStyle = DataGridViewCellStyle58
        NFeEntValorTotal.HeaderText = "Valor N.F."
        NFeEntValorTotal.Name = "NFeEntValorTotal"
        ' 
        ' chkZerarEstoque
        ' 
        chkZerarEstoque.AutoSize = True
        chkZerarEstoque.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkZerarEstoque.ForeColor = Color.White
        chkZerarEstoque.Location = New Point(726, 233)
        chkZerarEstoque.Margin = New Padding(3, 2, 3, 2)
        chkZerarEstoque.Name = "chkZerarEstoque"
        chkZerarEstoque.Size = New Size(117, 24)
        chkZerarEstoque.TabIndex = 278
        chkZerarEstoque.Text = "Sem estoque"
        chkZerarEstoque.UseVisualStyleBackColor = True
        ' 
        ' f_SPED
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(115), CByte(184), CByte(194))
        ClientSize = New Size(1180, 622)
        Controls.Add(barRodape)
        Controls.Add(tab1)
        Controls.Add(barTitulo)
        ForeColor = Color.Black
        FormBorderStyle = FormBorderStyle.None
        KeyPreview = True
        Margin = New Padding(4)
        Name = "f_SPED"
        ShowInTaskbar = False
        Text = "Notas Fiscais"
        barTitulo.ResumeLayout(False)
        barTitulo.PerformLayout()
        CType(picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        barRodape.ResumeLayout(False)
        barRodape.PerformLayout()
        tab1.ResumeLayout(False)
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        fraImpostos.ResumeLayout(False)
        fraImpostos.PerformLayout()
        TabPage4.ResumeLayout(False)
        CType(grdM105_M505, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdE210, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grd200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grd190, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grd150, System.ComponentModel.ISupportInitialize).EndInit()
        tabBaixar.ResumeLayout(False)
        CType(grdC190E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdC170E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdC100E, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage1.ResumeLayout(False)
        CType(grdC175S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdC190S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdC170S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdC100S, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage5.ResumeLayout(False)
        CType(grdH020, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdH010, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        TabPage6.ResumeLayout(False)
        TabPage6.PerformLayout()
        CType(grdNFCe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdNFeS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdNFeE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grdNFeEnt, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
