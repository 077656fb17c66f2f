Partial Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupo 001")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupo 002")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupos de Produtos (Principal)", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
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
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_VendaMetas))
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblTicketMedio = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblQtdVendas = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdInc = New System.Windows.Forms.DataGridView()
        Me.Dia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotVend = New System.Windows.Forms.Label()
        Me.LblTotPgto = New System.Windows.Forms.Label()
        Me.LblTotGrupo = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.grd3 = New System.Windows.Forms.DataGridView()
        Me.CodVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VdValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.grd2 = New System.Windows.Forms.DataGridView()
        Me.CodigoPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.grd1 = New System.Windows.Forms.DataGridView()
        Me.CodigoGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMes = New System.Windows.Forms.Label()
        Me.cmdMesAno = New System.Windows.Forms.DateTimePicker()
        Me.grdCalendar = New System.Windows.Forms.DataGridView()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdGrafGs = New System.Windows.Forms.DataGridView()
        Me.Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdpG = New System.Windows.Forms.DataGridView()
        Me.GGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblProcessandoG = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.webGrafGpzz = New System.Windows.Forms.WebBrowser()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.webGrafG = New System.Windows.Forms.WebBrowser()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tvGrupo = New System.Windows.Forms.TreeView()
        Me.cmdProcessaG = New ZenteVio.PN_BotaoFlat()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.tabVd = New ZenteVio.PN_Tab()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataFIMVd = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataINIVd = New System.Windows.Forms.DateTimePicker()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grdProd2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoBarras2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProdCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lucro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LucroP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotEstornos = New System.Windows.Forms.Label()
        Me.LblTotalCusto = New System.Windows.Forms.Label()
        Me.LblTotalVenda = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.LblVendedor = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grdVGrupos = New System.Windows.Forms.DataGridView()
        Me.GrupoCodVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdItens = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdGValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdAnoMesV = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grdComissao = New System.Windows.Forms.DataGridView()
        Me.vdVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdVendasVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdVendas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VdComissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtHoraFim = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.dtHoraIni = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.cmdVendedores = New ZenteVio.PN_BotaoFlat()
        Me.cmdCalendario = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdInc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdGrafGs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdpG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.tabVd.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdComissao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(63, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(296, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Consulta Vendas"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.PN_BotaoFlat2)
        Me.barTitulo.Controls.Add(Me.cmdVendedores)
        Me.barTitulo.Controls.Add(Me.cmdCalendario)
        Me.barTitulo.Controls.Add(Me.cmdGrupos)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.LblProcessando)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1203, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Grafico
        Me.picIcone.Location = New System.Drawing.Point(12, 10)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(51, 42)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 175
        Me.picIcone.TabStop = False
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(402, 33)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(99, 19)
        Me.LblProcessando.TabIndex = 206
        Me.LblProcessando.Text = "Processando ..."
        Me.LblProcessando.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessando.Visible = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 591)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1203, 23)
        Me.barRodape.TabIndex = 214
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 800
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.ReshowDelay = 160
        '
        'Tab1
        '
        Me.Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 59)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(1203, 532)
        Me.Tab1.TabIndex = 246
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LblTicketMedio)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.LblQtdVendas)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.grdInc)
        Me.Panel1.Controls.Add(Me.LblTotVend)
        Me.Panel1.Controls.Add(Me.LblTotPgto)
        Me.Panel1.Controls.Add(Me.LblTotGrupo)
        Me.Panel1.Controls.Add(Me.LblTotal)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Chart4)
        Me.Panel1.Controls.Add(Me.grd3)
        Me.Panel1.Controls.Add(Me.Chart3)
        Me.Panel1.Controls.Add(Me.grd2)
        Me.Panel1.Controls.Add(Me.Chart2)
        Me.Panel1.Controls.Add(Me.grd1)
        Me.Panel1.Controls.Add(Me.cmdAtualizar)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.txtMes)
        Me.Panel1.Controls.Add(Me.cmdMesAno)
        Me.Panel1.Controls.Add(Me.grdCalendar)
        Me.Panel1.Controls.Add(Me.Chart1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 20)
        Me.Panel1.Size = New System.Drawing.Size(1197, 513)
        Me.Panel1.TabIndex = 245
        '
        'LblTicketMedio
        '
        Me.LblTicketMedio.AutoSize = True
        Me.LblTicketMedio.BackColor = System.Drawing.Color.Transparent
        Me.LblTicketMedio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTicketMedio.ForeColor = System.Drawing.Color.White
        Me.LblTicketMedio.Location = New System.Drawing.Point(534, 503)
        Me.LblTicketMedio.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTicketMedio.Name = "LblTicketMedio"
        Me.LblTicketMedio.Size = New System.Drawing.Size(25, 20)
        Me.LblTicketMedio.TabIndex = 273
        Me.LblTicketMedio.Text = "00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(435, 503)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 20)
        Me.Label12.TabIndex = 272
        Me.Label12.Text = "Ticekt Médio"
        '
        'LblQtdVendas
        '
        Me.LblQtdVendas.AutoSize = True
        Me.LblQtdVendas.BackColor = System.Drawing.Color.Transparent
        Me.LblQtdVendas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtdVendas.ForeColor = System.Drawing.Color.White
        Me.LblQtdVendas.Location = New System.Drawing.Point(324, 503)
        Me.LblQtdVendas.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblQtdVendas.Name = "LblQtdVendas"
        Me.LblQtdVendas.Size = New System.Drawing.Size(25, 20)
        Me.LblQtdVendas.TabIndex = 271
        Me.LblQtdVendas.Text = "00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(160, 503)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 20)
        Me.Label11.TabIndex = 270
        Me.Label11.Text = "Quantidade de Vendas"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(962, 581)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 21)
        Me.Label5.TabIndex = 269
        Me.Label5.Text = "por Vendedores"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(529, 581)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 21)
        Me.Label4.TabIndex = 268
        Me.Label4.Text = "por Pagamentos"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(106, 581)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 21)
        Me.Label3.TabIndex = 267
        Me.Label3.Text = "por Grupos"
        '
        'grdInc
        '
        Me.grdInc.AllowUserToAddRows = False
        Me.grdInc.AllowUserToDeleteRows = False
        Me.grdInc.AllowUserToResizeColumns = False
        Me.grdInc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grdInc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdInc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdInc.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdInc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdInc.ColumnHeadersHeight = 35
        Me.grdInc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdInc.ColumnHeadersVisible = False
        Me.grdInc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dia, Me.IncValor})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdInc.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdInc.Enabled = False
        Me.grdInc.EnableHeadersVisualStyles = False
        Me.grdInc.Location = New System.Drawing.Point(1001, 1239)
        Me.grdInc.MultiSelect = False
        Me.grdInc.Name = "grdInc"
        Me.grdInc.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdInc.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdInc.RowHeadersVisible = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdInc.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdInc.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdInc.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdInc.ShowEditingIcon = False
        Me.grdInc.Size = New System.Drawing.Size(337, 388)
        Me.grdInc.TabIndex = 266
        Me.grdInc.Tag = ""
        Me.grdInc.Visible = False
        '
        'Dia
        '
        Me.Dia.DataPropertyName = "Dia"
        Me.Dia.HeaderText = "Dia"
        Me.Dia.Name = "Dia"
        Me.Dia.ReadOnly = True
        Me.Dia.Visible = False
        '
        'IncValor
        '
        Me.IncValor.DataPropertyName = "Valor"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.IncValor.DefaultCellStyle = DataGridViewCellStyle6
        Me.IncValor.HeaderText = "Valor Liq."
        Me.IncValor.Name = "IncValor"
        Me.IncValor.ReadOnly = True
        Me.IncValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncValor.Width = 150
        '
        'LblTotVend
        '
        Me.LblTotVend.BackColor = System.Drawing.Color.Transparent
        Me.LblTotVend.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotVend.ForeColor = System.Drawing.Color.DimGray
        Me.LblTotVend.Location = New System.Drawing.Point(1139, 1168)
        Me.LblTotVend.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTotVend.Name = "LblTotVend"
        Me.LblTotVend.Size = New System.Drawing.Size(152, 20)
        Me.LblTotVend.TabIndex = 265
        Me.LblTotVend.Text = "0,00"
        Me.LblTotVend.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblTotPgto
        '
        Me.LblTotPgto.BackColor = System.Drawing.Color.Transparent
        Me.LblTotPgto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotPgto.ForeColor = System.Drawing.Color.DimGray
        Me.LblTotPgto.Location = New System.Drawing.Point(706, 1168)
        Me.LblTotPgto.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTotPgto.Name = "LblTotPgto"
        Me.LblTotPgto.Size = New System.Drawing.Size(152, 20)
        Me.LblTotPgto.TabIndex = 264
        Me.LblTotPgto.Text = "0,00"
        Me.LblTotPgto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblTotGrupo
        '
        Me.LblTotGrupo.BackColor = System.Drawing.Color.Transparent
        Me.LblTotGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotGrupo.ForeColor = System.Drawing.Color.DimGray
        Me.LblTotGrupo.Location = New System.Drawing.Point(283, 1168)
        Me.LblTotGrupo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTotGrupo.Name = "LblTotGrupo"
        Me.LblTotGrupo.Size = New System.Drawing.Size(152, 20)
        Me.LblTotGrupo.TabIndex = 263
        Me.LblTotGrupo.Text = "0,00"
        Me.LblTotGrupo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.White
        Me.LblTotal.Location = New System.Drawing.Point(805, 42)
        Me.LblTotal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(36, 20)
        Me.LblTotal.TabIndex = 262
        Me.LblTotal.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(706, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 261
        Me.Label2.Text = "Valor líquido"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(116, 1213)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 20)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Venda por dia"
        '
        'Chart4
        '
        Me.Chart4.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(233, Byte), Integer))
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Rotation = 3
        ChartArea1.Area3DStyle.WallWidth = 4
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.BorderWidth = 0
        ChartArea1.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend1)
        Me.Chart4.Location = New System.Drawing.Point(914, 572)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Size = New System.Drawing.Size(387, 366)
        Me.Chart4.TabIndex = 259
        Me.Chart4.Text = "Chart4"
        '
        'grd3
        '
        Me.grd3.AllowUserToAddRows = False
        Me.grd3.AllowUserToDeleteRows = False
        Me.grd3.AllowUserToResizeColumns = False
        Me.grd3.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Silver
        Me.grd3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grd3.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd3.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grd3.ColumnHeadersHeight = 35
        Me.grd3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd3.ColumnHeadersVisible = False
        Me.grd3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodVendedor, Me.Vendedor, Me.VdValor})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd3.DefaultCellStyle = DataGridViewCellStyle9
        Me.grd3.EnableHeadersVisualStyles = False
        Me.grd3.Location = New System.Drawing.Point(964, 939)
        Me.grd3.MultiSelect = False
        Me.grd3.Name = "grd3"
        Me.grd3.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd3.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grd3.RowHeadersVisible = False
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grd3.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grd3.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grd3.ShowEditingIcon = False
        Me.grd3.Size = New System.Drawing.Size(337, 226)
        Me.grd3.TabIndex = 258
        '
        'CodVendedor
        '
        Me.CodVendedor.DataPropertyName = "CodigoVendedor"
        Me.CodVendedor.HeaderText = "CodVendedor"
        Me.CodVendedor.Name = "CodVendedor"
        Me.CodVendedor.ReadOnly = True
        Me.CodVendedor.Visible = False
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "Vendedor"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Vendedor.DefaultCellStyle = DataGridViewCellStyle12
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        Me.Vendedor.ReadOnly = True
        Me.Vendedor.Width = 175
        '
        'VdValor
        '
        Me.VdValor.DataPropertyName = "Valor"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "C2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.VdValor.DefaultCellStyle = DataGridViewCellStyle13
        Me.VdValor.HeaderText = "VdValor"
        Me.VdValor.Name = "VdValor"
        Me.VdValor.ReadOnly = True
        Me.VdValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VdValor.Width = 150
        '
        'Chart3
        '
        Me.Chart3.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(233, Byte), Integer))
        ChartArea2.Area3DStyle.Enable3D = True
        ChartArea2.Area3DStyle.Rotation = 3
        ChartArea2.Area3DStyle.WallWidth = 4
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.BorderWidth = 0
        ChartArea2.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea2)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend2)
        Me.Chart3.Location = New System.Drawing.Point(481, 572)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Size = New System.Drawing.Size(387, 366)
        Me.Chart3.TabIndex = 257
        Me.Chart3.Text = "Chart3"
        '
        'grd2
        '
        Me.grd2.AllowUserToAddRows = False
        Me.grd2.AllowUserToDeleteRows = False
        Me.grd2.AllowUserToResizeColumns = False
        Me.grd2.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Silver
        Me.grd2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grd2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grd2.ColumnHeadersHeight = 35
        Me.grd2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd2.ColumnHeadersVisible = False
        Me.grd2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoPgto, Me.Pagamento, Me.ValorPgto})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd2.DefaultCellStyle = DataGridViewCellStyle16
        Me.grd2.Enabled = False
        Me.grd2.EnableHeadersVisualStyles = False
        Me.grd2.Location = New System.Drawing.Point(531, 939)
        Me.grd2.MultiSelect = False
        Me.grd2.Name = "grd2"
        Me.grd2.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd2.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grd2.RowHeadersVisible = False
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grd2.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grd2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grd2.ShowEditingIcon = False
        Me.grd2.Size = New System.Drawing.Size(337, 226)
        Me.grd2.TabIndex = 256
        '
        'CodigoPgto
        '
        Me.CodigoPgto.DataPropertyName = "CodigoPgto"
        Me.CodigoPgto.HeaderText = "CodigoPgto"
        Me.CodigoPgto.Name = "CodigoPgto"
        Me.CodigoPgto.ReadOnly = True
        Me.CodigoPgto.Visible = False
        '
        'Pagamento
        '
        Me.Pagamento.DataPropertyName = "DPagamento"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Pagamento.DefaultCellStyle = DataGridViewCellStyle19
        Me.Pagamento.HeaderText = "Pagamento"
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.ReadOnly = True
        Me.Pagamento.Width = 175
        '
        'ValorPgto
        '
        Me.ValorPgto.DataPropertyName = "ValorPgto"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "C2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.ValorPgto.DefaultCellStyle = DataGridViewCellStyle20
        Me.ValorPgto.HeaderText = "ValorPgto"
        Me.ValorPgto.Name = "ValorPgto"
        Me.ValorPgto.ReadOnly = True
        Me.ValorPgto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ValorPgto.Width = 150
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(233, Byte), Integer))
        ChartArea3.Area3DStyle.Enable3D = True
        ChartArea3.Area3DStyle.Rotation = 3
        ChartArea3.Area3DStyle.WallWidth = 4
        ChartArea3.BackColor = System.Drawing.Color.Transparent
        ChartArea3.BorderWidth = 0
        ChartArea3.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea3)
        Legend3.Alignment = System.Drawing.StringAlignment.Far
        Legend3.BackColor = System.Drawing.Color.Transparent
        Legend3.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend3)
        Me.Chart2.Location = New System.Drawing.Point(58, 572)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(387, 366)
        Me.Chart2.TabIndex = 255
        Me.Chart2.Text = "Chart2"
        '
        'grd1
        '
        Me.grd1.AllowUserToAddRows = False
        Me.grd1.AllowUserToDeleteRows = False
        Me.grd1.AllowUserToResizeColumns = False
        Me.grd1.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Silver
        Me.grd1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grd1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grd1.ColumnHeadersHeight = 35
        Me.grd1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd1.ColumnHeadersVisible = False
        Me.grd1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoGrupo, Me.Grupo, Me.Valor})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd1.DefaultCellStyle = DataGridViewCellStyle23
        Me.grd1.EnableHeadersVisualStyles = False
        Me.grd1.Location = New System.Drawing.Point(108, 939)
        Me.grd1.MultiSelect = False
        Me.grd1.Name = "grd1"
        Me.grd1.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grd1.RowHeadersVisible = False
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grd1.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.grd1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grd1.ShowEditingIcon = False
        Me.grd1.Size = New System.Drawing.Size(337, 226)
        Me.grd1.TabIndex = 254
        '
        'CodigoGrupo
        '
        Me.CodigoGrupo.DataPropertyName = "CodigoGG"
        Me.CodigoGrupo.HeaderText = "CodigoGrupo"
        Me.CodigoGrupo.Name = "CodigoGrupo"
        Me.CodigoGrupo.ReadOnly = True
        Me.CodigoGrupo.Visible = False
        '
        'Grupo
        '
        Me.Grupo.DataPropertyName = "Grupo"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Grupo.DefaultCellStyle = DataGridViewCellStyle26
        Me.Grupo.HeaderText = "Grupo"
        Me.Grupo.Name = "Grupo"
        Me.Grupo.ReadOnly = True
        Me.Grupo.Width = 175
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "C2"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle27
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Valor.Width = 150
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.BorderSize = 0
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Image = CType(resources.GetObject("cmdAtualizar.Image"), System.Drawing.Image)
        Me.cmdAtualizar.Location = New System.Drawing.Point(547, 24)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.cmdAtualizar.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.cmdAtualizar.Size = New System.Drawing.Size(34, 36)
        Me.cmdAtualizar.TabIndex = 253
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(2, 1652)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 15)
        Me.Label27.TabIndex = 243
        Me.Label27.Text = "---"
        '
        'txtMes
        '
        Me.txtMes.AutoSize = True
        Me.txtMes.BackColor = System.Drawing.Color.Transparent
        Me.txtMes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMes.ForeColor = System.Drawing.Color.White
        Me.txtMes.Location = New System.Drawing.Point(237, 42)
        Me.txtMes.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Size = New System.Drawing.Size(127, 20)
        Me.txtMes.TabIndex = 252
        Me.txtMes.Text = "Mês de referência"
        '
        'cmdMesAno
        '
        Me.cmdMesAno.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdMesAno.Checked = False
        Me.cmdMesAno.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdMesAno.Location = New System.Drawing.Point(369, 33)
        Me.cmdMesAno.Name = "cmdMesAno"
        Me.cmdMesAno.Size = New System.Drawing.Size(152, 29)
        Me.cmdMesAno.TabIndex = 251
        '
        'grdCalendar
        '
        Me.grdCalendar.AllowUserToAddRows = False
        Me.grdCalendar.AllowUserToDeleteRows = False
        Me.grdCalendar.AllowUserToResizeColumns = False
        Me.grdCalendar.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdCalendar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.grdCalendar.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdCalendar.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCalendar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.grdCalendar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCalendar.DefaultCellStyle = DataGridViewCellStyle30
        Me.grdCalendar.EnableHeadersVisualStyles = False
        Me.grdCalendar.Location = New System.Drawing.Point(120, 1239)
        Me.grdCalendar.MultiSelect = False
        Me.grdCalendar.Name = "grdCalendar"
        Me.grdCalendar.ReadOnly = True
        Me.grdCalendar.RowHeadersVisible = False
        Me.grdCalendar.RowTemplate.Height = 24
        Me.grdCalendar.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdCalendar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdCalendar.Size = New System.Drawing.Size(842, 388)
        Me.grdCalendar.TabIndex = 250
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.White
        ChartArea4.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.AxisX.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea4.AxisX.MajorTickMark.Enabled = False
        ChartArea4.AxisX2.LineColor = System.Drawing.Color.DimGray
        ChartArea4.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.AxisY.LabelStyle.Format = "C2"
        ChartArea4.AxisY.LabelStyle.Interval = 0.0R
        ChartArea4.AxisY.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea4.AxisY.MajorTickMark.Enabled = False
        ChartArea4.AxisY.MinorGrid.Enabled = True
        ChartArea4.AxisY.MinorGrid.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        ChartArea4.BorderColor = System.Drawing.Color.Silver
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea4)
        Legend4.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Legend4.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend4)
        Me.Chart1.Location = New System.Drawing.Point(24, 80)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.SteelBlue
        Series1.CustomProperties = "IsXAxisQuantitative=False"
        Series1.IsXValueIndexed = True
        Series1.LabelForeColor = System.Drawing.Color.Silver
        Series1.Legend = "Legend1"
        Series1.LegendText = "Vendas"
        Series1.MarkerColor = System.Drawing.Color.SteelBlue
        Series1.MarkerSize = 7
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "CR"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(1350, 420)
        Me.Chart1.TabIndex = 242
        Me.Chart1.Text = "Chart1"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.grdGrafGs)
        Me.TabPage2.Controls.Add(Me.grdpG)
        Me.TabPage2.Controls.Add(Me.LblProcessandoG)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.webGrafGpzz)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.webGrafG)
        Me.TabPage2.Controls.Add(Me.cmdDataFim)
        Me.TabPage2.Controls.Add(Me.cmdDataIni)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.tvGrupo)
        Me.TabPage2.Controls.Add(Me.cmdProcessaG)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'grdGrafGs
        '
        Me.grdGrafGs.AllowUserToAddRows = False
        Me.grdGrafGs.AllowUserToDeleteRows = False
        Me.grdGrafGs.AllowUserToOrderColumns = True
        Me.grdGrafGs.AllowUserToResizeColumns = False
        Me.grdGrafGs.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdGrafGs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.grdGrafGs.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdGrafGs.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdGrafGs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.grdGrafGs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdGrafGs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Titulo})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdGrafGs.DefaultCellStyle = DataGridViewCellStyle33
        Me.grdGrafGs.EnableHeadersVisualStyles = False
        Me.grdGrafGs.Location = New System.Drawing.Point(0, 315)
        Me.grdGrafGs.MultiSelect = False
        Me.grdGrafGs.Name = "grdGrafGs"
        Me.grdGrafGs.RowHeadersVisible = False
        Me.grdGrafGs.RowTemplate.Height = 24
        Me.grdGrafGs.Size = New System.Drawing.Size(80, 78)
        Me.grdGrafGs.TabIndex = 277
        Me.grdGrafGs.Visible = False
        '
        'Titulo
        '
        Me.Titulo.DataPropertyName = "Titulo"
        Me.Titulo.HeaderText = "Titulo"
        Me.Titulo.Name = "Titulo"
        '
        'grdpG
        '
        Me.grdpG.AllowUserToAddRows = False
        Me.grdpG.AllowUserToDeleteRows = False
        Me.grdpG.AllowUserToResizeColumns = False
        Me.grdpG.AllowUserToResizeRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.Silver
        Me.grdpG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.grdpG.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdpG.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdpG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.grdpG.ColumnHeadersHeight = 35
        Me.grdpG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdpG.ColumnHeadersVisible = False
        Me.grdpG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GGrupo, Me.GValor, Me.CodG})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdpG.DefaultCellStyle = DataGridViewCellStyle36
        Me.grdpG.EnableHeadersVisualStyles = False
        Me.grdpG.Location = New System.Drawing.Point(406, 104)
        Me.grdpG.MultiSelect = False
        Me.grdpG.Name = "grdpG"
        Me.grdpG.ReadOnly = True
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdpG.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.grdpG.RowHeadersVisible = False
        Me.grdpG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdpG.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.grdpG.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdpG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdpG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdpG.ShowEditingIcon = False
        Me.grdpG.Size = New System.Drawing.Size(338, 303)
        Me.grdpG.TabIndex = 271
        '
        'GGrupo
        '
        Me.GGrupo.DataPropertyName = "Grupo"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GGrupo.DefaultCellStyle = DataGridViewCellStyle39
        Me.GGrupo.HeaderText = "Grupo"
        Me.GGrupo.Name = "GGrupo"
        Me.GGrupo.ReadOnly = True
        Me.GGrupo.Width = 175
        '
        'GValor
        '
        Me.GValor.DataPropertyName = "Valor"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "C2"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.GValor.DefaultCellStyle = DataGridViewCellStyle40
        Me.GValor.HeaderText = "Valor"
        Me.GValor.Name = "GValor"
        Me.GValor.ReadOnly = True
        Me.GValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GValor.Width = 135
        '
        'CodG
        '
        DataGridViewCellStyle41.Format = "F"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.CodG.DefaultCellStyle = DataGridViewCellStyle41
        Me.CodG.HeaderText = "Codigo"
        Me.CodG.Name = "CodG"
        Me.CodG.ReadOnly = True
        Me.CodG.Width = 5
        '
        'LblProcessandoG
        '
        Me.LblProcessandoG.AutoSize = True
        Me.LblProcessandoG.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessandoG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessandoG.ForeColor = System.Drawing.Color.White
        Me.LblProcessandoG.Location = New System.Drawing.Point(591, 78)
        Me.LblProcessandoG.Name = "LblProcessandoG"
        Me.LblProcessandoG.Size = New System.Drawing.Size(99, 19)
        Me.LblProcessandoG.TabIndex = 281
        Me.LblProcessandoG.Text = "Processando ..."
        Me.LblProcessandoG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblProcessandoG.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(21, 35)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 15)
        Me.Label8.TabIndex = 280
        Me.Label8.Text = "Selecione os grupos"
        '
        'webGrafGpzz
        '
        Me.webGrafGpzz.Location = New System.Drawing.Point(758, 37)
        Me.webGrafGpzz.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webGrafGpzz.Name = "webGrafGpzz"
        Me.webGrafGpzz.ScrollBarsEnabled = False
        Me.webGrafGpzz.Size = New System.Drawing.Size(556, 370)
        Me.webGrafGpzz.TabIndex = 279
        Me.webGrafGpzz.Url = New System.Uri("file:///C:/html/index.htm", System.UriKind.Absolute)
        Me.webGrafGpzz.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(2, 1029)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 15)
        Me.Label7.TabIndex = 278
        Me.Label7.Text = "---"
        '
        'webGrafG
        '
        Me.webGrafG.Location = New System.Drawing.Point(24, 429)
        Me.webGrafG.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webGrafG.Name = "webGrafG"
        Me.webGrafG.ScrollBarsEnabled = False
        Me.webGrafG.Size = New System.Drawing.Size(1290, 573)
        Me.webGrafG.TabIndex = 276
        Me.webGrafG.Url = New System.Uri("file:///C:/html/index.htm", System.UriKind.Absolute)
        Me.webGrafG.Visible = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(406, 78)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataFim.TabIndex = 275
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(406, 53)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataIni.TabIndex = 274
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(403, 37)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 15)
        Me.Label6.TabIndex = 273
        Me.Label6.Text = "No período de :"
        '
        'tvGrupo
        '
        Me.tvGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tvGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvGrupo.CheckBoxes = True
        Me.tvGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.tvGrupo.Location = New System.Drawing.Point(24, 53)
        Me.tvGrupo.Name = "tvGrupo"
        TreeNode1.Name = "001"
        TreeNode1.Text = "Grupo 001"
        TreeNode2.Name = "002"
        TreeNode2.Text = "Grupo 002"
        TreeNode3.Checked = True
        TreeNode3.Name = "GP"
        TreeNode3.Text = "Grupos de Produtos (Principal)"
        Me.tvGrupo.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.tvGrupo.Size = New System.Drawing.Size(362, 354)
        Me.tvGrupo.TabIndex = 270
        '
        'cmdProcessaG
        '
        Me.cmdProcessaG.BackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaG.FlatAppearance.BorderSize = 0
        Me.cmdProcessaG.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProcessaG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProcessaG.Image = CType(resources.GetObject("cmdProcessaG.Image"), System.Drawing.Image)
        Me.cmdProcessaG.Location = New System.Drawing.Point(526, 62)
        Me.cmdProcessaG.Name = "cmdProcessaG"
        Me.cmdProcessaG.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.cmdProcessaG.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.cmdProcessaG.Size = New System.Drawing.Size(34, 36)
        Me.cmdProcessaG.TabIndex = 272
        Me.cmdProcessaG.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage3.Controls.Add(Me.tabVd)
        Me.TabPage3.Controls.Add(Me.cmdProdutos)
        Me.TabPage3.Controls.Add(Me.LblVendedor)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.grdVGrupos)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.cmdAnoMesV)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.grdComissao)
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Image = CType(resources.GetObject("PN_BotaoFlat4.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(108, 469)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.PN_ImageOff = My.Resources.Resources.list_p
        Me.PN_BotaoFlat4.PN_ImageOn = My.Resources.Resources.list_b
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(40, 35)
        Me.PN_BotaoFlat4.TabIndex = 291
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        '
        'tabVd
        '
        Me.tabVd.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabVd.Controls.Add(Me.TabPage5)
        Me.tabVd.Controls.Add(Me.TabPage6)
        Me.tabVd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabVd.Location = New System.Drawing.Point(3, 503)
        Me.tabVd.Name = "tabVd"
        Me.tabVd.SelectedIndex = 0
        Me.tabVd.Size = New System.Drawing.Size(1207, 357)
        Me.tabVd.TabIndex = 290
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.PN_BotaoFlat5)
        Me.TabPage5.Controls.Add(Me.cmdDataFIMVd)
        Me.TabPage5.Controls.Add(Me.cmdDataINIVd)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.grdDet)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1207, 344)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "TabPage5"
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Image = CType(resources.GetObject("PN_BotaoFlat5.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(462, 35)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat5.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(25, 27)
        Me.PN_BotaoFlat5.TabIndex = 301
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        '
        'cmdDataFIMVd
        '
        Me.cmdDataFIMVd.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFIMVd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFIMVd.Location = New System.Drawing.Point(327, 44)
        Me.cmdDataFIMVd.Name = "cmdDataFIMVd"
        Me.cmdDataFIMVd.ShowCheckBox = True
        Me.cmdDataFIMVd.Size = New System.Drawing.Size(112, 20)
        Me.cmdDataFIMVd.TabIndex = 300
        '
        'cmdDataINIVd
        '
        Me.cmdDataINIVd.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataINIVd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataINIVd.Location = New System.Drawing.Point(327, 19)
        Me.cmdDataINIVd.Name = "cmdDataINIVd"
        Me.cmdDataINIVd.ShowCheckBox = True
        Me.cmdDataINIVd.Size = New System.Drawing.Size(112, 20)
        Me.cmdDataINIVd.TabIndex = 299
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(324, 3)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 15)
        Me.Label33.TabIndex = 298
        Me.Label33.Text = "No período de :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label20.Location = New System.Drawing.Point(100, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(177, 25)
        Me.Label20.TabIndex = 295
        Me.Label20.Text = "Listagem de vendas"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label26.Location = New System.Drawing.Point(578, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(146, 25)
        Me.Label26.TabIndex = 297
        Me.Label26.Text = "Outros estornos"
        Me.Label26.Visible = False
        '
        'grdDet
        '
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.AllowUserToOrderColumns = True
        Me.grdDet.AllowUserToResizeRows = False
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdDet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle42
        Me.grdDet.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDet.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.grdDet.ColumnHeadersHeight = 34
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn20, Me.Situacao})
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdDet.DefaultCellStyle = DataGridViewCellStyle44
        Me.grdDet.EnableHeadersVisualStyles = False
        Me.grdDet.Location = New System.Drawing.Point(105, 74)
        Me.grdDet.MultiSelect = False
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.RowHeadersVisible = False
        Me.grdDet.RowTemplate.Height = 24
        Me.grdDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDet.Size = New System.Drawing.Size(987, 196)
        Me.grdDet.TabIndex = 290
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn13.Frozen = True
        Me.DataGridViewTextBoxColumn13.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Data"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn16.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 120
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "HoraTXT"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.NullValue = Nothing
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn17.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 120
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "NFCeSerie"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn18.HeaderText = "NFC-e"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 150
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "N_NFe"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = Nothing
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn19.HeaderText = "NF-e"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 120
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "cliente"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.NullValue = Nothing
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn21.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 300
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "C2"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn20.HeaderText = "Subtotal"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 150
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Visible = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(603, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(144, 21)
        Me.Label28.TabIndex = 296
        Me.Label28.Text = "R$ 0,00"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1001, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 21)
        Me.Label29.TabIndex = 291
        Me.Label29.Text = "R$ 0,00"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(851, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 21)
        Me.Label30.TabIndex = 292
        Me.Label30.Text = "R$ 0,00"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label31.Location = New System.Drawing.Point(850, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(113, 25)
        Me.Label31.TabIndex = 293
        Me.Label31.Text = "Total Venda"
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label32.Location = New System.Drawing.Point(1020, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(107, 25)
        Me.Label32.TabIndex = 294
        Me.Label32.Text = "Total Custo"
        Me.Label32.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.grdProd2)
        Me.TabPage6.Controls.Add(Me.LblTotEstornos)
        Me.TabPage6.Controls.Add(Me.LblTotalCusto)
        Me.TabPage6.Controls.Add(Me.LblTotalVenda)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.Label14)
        Me.TabPage6.Location = New System.Drawing.Point(0, -4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1207, 344)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "TabPage6"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label16.Location = New System.Drawing.Point(100, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 25)
        Me.Label16.TabIndex = 287
        Me.Label16.Text = "Produtos"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label17.Location = New System.Drawing.Point(578, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(146, 25)
        Me.Label17.TabIndex = 289
        Me.Label17.Text = "Outros estornos"
        Me.Label17.Visible = False
        '
        'grdProd2
        '
        Me.grdProd2.AllowUserToAddRows = False
        Me.grdProd2.AllowUserToOrderColumns = True
        Me.grdProd2.AllowUserToResizeRows = False
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdProd2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle51
        Me.grdProd2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdProd2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdProd2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProd2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.grdProd2.ColumnHeadersHeight = 34
        Me.grdProd2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProd2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.CodigoProduto2, Me.CodigoBarras2, Me.Descricao2, Me.Quantidade2, Me.Unidade2, Me.ValorUnitario2, Me.Subtotal, Me.ProdCusto, Me.Lucro, Me.LucroP})
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle53.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProd2.DefaultCellStyle = DataGridViewCellStyle53
        Me.grdProd2.EnableHeadersVisualStyles = False
        Me.grdProd2.Location = New System.Drawing.Point(105, 71)
        Me.grdProd2.MultiSelect = False
        Me.grdProd2.Name = "grdProd2"
        Me.grdProd2.ReadOnly = True
        Me.grdProd2.RowHeadersVisible = False
        Me.grdProd2.RowTemplate.Height = 24
        Me.grdProd2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProd2.Size = New System.Drawing.Size(1056, 196)
        Me.grdProd2.TabIndex = 281
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn6.Frozen = True
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'CodigoProduto2
        '
        Me.CodigoProduto2.DataPropertyName = "CodigoProduto"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodigoProduto2.DefaultCellStyle = DataGridViewCellStyle54
        Me.CodigoProduto2.HeaderText = "Cód. Prod."
        Me.CodigoProduto2.Name = "CodigoProduto2"
        Me.CodigoProduto2.ReadOnly = True
        Me.CodigoProduto2.Visible = False
        Me.CodigoProduto2.Width = 75
        '
        'CodigoBarras2
        '
        Me.CodigoBarras2.DataPropertyName = "CodigoBarrasP"
        Me.CodigoBarras2.HeaderText = "Cód. Barras"
        Me.CodigoBarras2.Name = "CodigoBarras2"
        Me.CodigoBarras2.ReadOnly = True
        Me.CodigoBarras2.Visible = False
        '
        'Descricao2
        '
        Me.Descricao2.DataPropertyName = "Descricao"
        Me.Descricao2.HeaderText = "Descrição"
        Me.Descricao2.Name = "Descricao2"
        Me.Descricao2.ReadOnly = True
        Me.Descricao2.Width = 350
        '
        'Quantidade2
        '
        Me.Quantidade2.DataPropertyName = "Quantidade2"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N3"
        DataGridViewCellStyle55.NullValue = Nothing
        Me.Quantidade2.DefaultCellStyle = DataGridViewCellStyle55
        Me.Quantidade2.HeaderText = "Quant."
        Me.Quantidade2.Name = "Quantidade2"
        Me.Quantidade2.ReadOnly = True
        Me.Quantidade2.Width = 90
        '
        'Unidade2
        '
        Me.Unidade2.DataPropertyName = "Unidade"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Unidade2.DefaultCellStyle = DataGridViewCellStyle56
        Me.Unidade2.HeaderText = "Un."
        Me.Unidade2.Name = "Unidade2"
        Me.Unidade2.ReadOnly = True
        Me.Unidade2.Width = 45
        '
        'ValorUnitario2
        '
        Me.ValorUnitario2.DataPropertyName = "PMV"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle57.Format = "C2"
        DataGridViewCellStyle57.NullValue = Nothing
        Me.ValorUnitario2.DefaultCellStyle = DataGridViewCellStyle57
        Me.ValorUnitario2.HeaderText = "P.M.V."
        Me.ValorUnitario2.Name = "ValorUnitario2"
        Me.ValorUnitario2.ReadOnly = True
        '
        'Subtotal
        '
        Me.Subtotal.DataPropertyName = "Subtotal"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.Format = "C2"
        DataGridViewCellStyle58.NullValue = Nothing
        Me.Subtotal.DefaultCellStyle = DataGridViewCellStyle58
        Me.Subtotal.HeaderText = "Subtotal"
        Me.Subtotal.Name = "Subtotal"
        Me.Subtotal.ReadOnly = True
        Me.Subtotal.Width = 120
        '
        'ProdCusto
        '
        Me.ProdCusto.DataPropertyName = "Custo"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Format = "C2"
        DataGridViewCellStyle59.NullValue = Nothing
        Me.ProdCusto.DefaultCellStyle = DataGridViewCellStyle59
        Me.ProdCusto.HeaderText = "Custo"
        Me.ProdCusto.Name = "ProdCusto"
        Me.ProdCusto.ReadOnly = True
        Me.ProdCusto.Width = 120
        '
        'Lucro
        '
        Me.Lucro.DataPropertyName = "LucroV"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "C2"
        DataGridViewCellStyle60.NullValue = Nothing
        Me.Lucro.DefaultCellStyle = DataGridViewCellStyle60
        Me.Lucro.HeaderText = "Lucro R$"
        Me.Lucro.Name = "Lucro"
        Me.Lucro.ReadOnly = True
        Me.Lucro.Width = 120
        '
        'LucroP
        '
        Me.LucroP.DataPropertyName = "LucroP"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.Format = "N1"
        DataGridViewCellStyle61.NullValue = Nothing
        Me.LucroP.DefaultCellStyle = DataGridViewCellStyle61
        Me.LucroP.HeaderText = "Lucro %"
        Me.LucroP.Name = "LucroP"
        Me.LucroP.ReadOnly = True
        Me.LucroP.Width = 85
        '
        'LblTotEstornos
        '
        Me.LblTotEstornos.BackColor = System.Drawing.Color.Transparent
        Me.LblTotEstornos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotEstornos.ForeColor = System.Drawing.Color.White
        Me.LblTotEstornos.Location = New System.Drawing.Point(603, 40)
        Me.LblTotEstornos.Name = "LblTotEstornos"
        Me.LblTotEstornos.Size = New System.Drawing.Size(144, 21)
        Me.LblTotEstornos.TabIndex = 288
        Me.LblTotEstornos.Text = "R$ 0,00"
        Me.LblTotEstornos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotEstornos.Visible = False
        '
        'LblTotalCusto
        '
        Me.LblTotalCusto.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalCusto.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalCusto.ForeColor = System.Drawing.Color.White
        Me.LblTotalCusto.Location = New System.Drawing.Point(1001, 35)
        Me.LblTotalCusto.Name = "LblTotalCusto"
        Me.LblTotalCusto.Size = New System.Drawing.Size(156, 21)
        Me.LblTotalCusto.TabIndex = 282
        Me.LblTotalCusto.Text = "R$ 0,00"
        Me.LblTotalCusto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalVenda
        '
        Me.LblTotalVenda.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalVenda.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalVenda.ForeColor = System.Drawing.Color.White
        Me.LblTotalVenda.Location = New System.Drawing.Point(851, 34)
        Me.LblTotalVenda.Name = "LblTotalVenda"
        Me.LblTotalVenda.Size = New System.Drawing.Size(144, 21)
        Me.LblTotalVenda.TabIndex = 283
        Me.LblTotalVenda.Text = "R$ 0,00"
        Me.LblTotalVenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label15.Location = New System.Drawing.Point(850, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 25)
        Me.Label15.TabIndex = 284
        Me.Label15.Text = "Total Venda"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label14.Location = New System.Drawing.Point(1020, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 25)
        Me.Label14.TabIndex = 285
        Me.Label14.Text = "Total Custo"
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.BorderSize = 0
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Image = CType(resources.GetObject("cmdProdutos.Image"), System.Drawing.Image)
        Me.cmdProdutos.Location = New System.Drawing.Point(170, 466)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.PN_ImageOff = My.Resources.Resources.produto_p
        Me.cmdProdutos.PN_ImageOn = My.Resources.Resources.produto
        Me.cmdProdutos.Size = New System.Drawing.Size(41, 40)
        Me.cmdProdutos.TabIndex = 286
        Me.cmdProdutos.UseVisualStyleBackColor = False
        '
        'LblVendedor
        '
        Me.LblVendedor.AutoSize = True
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVendedor.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblVendedor.Location = New System.Drawing.Point(962, 165)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(23, 20)
        Me.LblVendedor.TabIndex = 280
        Me.LblVendedor.Text = "xx"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label13.Location = New System.Drawing.Point(104, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 20)
        Me.Label13.TabIndex = 279
        Me.Label13.Text = "Vendas por vendedor(a)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label10.Location = New System.Drawing.Point(785, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(171, 20)
        Me.Label10.TabIndex = 278
        Me.Label10.Text = "Vendas do vendedor(a) :"
        '
        'grdVGrupos
        '
        Me.grdVGrupos.AllowUserToAddRows = False
        Me.grdVGrupos.AllowUserToDeleteRows = False
        Me.grdVGrupos.AllowUserToResizeColumns = False
        Me.grdVGrupos.AllowUserToResizeRows = False
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.Silver
        Me.grdVGrupos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle62
        Me.grdVGrupos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVGrupos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle63.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVGrupos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.grdVGrupos.ColumnHeadersHeight = 35
        Me.grdVGrupos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVGrupos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrupoCodVd, Me.GrupoVd, Me.vdItens, Me.vdGValor})
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVGrupos.DefaultCellStyle = DataGridViewCellStyle64
        Me.grdVGrupos.EnableHeadersVisualStyles = False
        Me.grdVGrupos.Location = New System.Drawing.Point(789, 199)
        Me.grdVGrupos.MultiSelect = False
        Me.grdVGrupos.Name = "grdVGrupos"
        Me.grdVGrupos.ReadOnly = True
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVGrupos.RowHeadersDefaultCellStyle = DataGridViewCellStyle65
        Me.grdVGrupos.RowHeadersVisible = False
        DataGridViewCellStyle66.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdVGrupos.RowsDefaultCellStyle = DataGridViewCellStyle66
        Me.grdVGrupos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVGrupos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVGrupos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVGrupos.ShowEditingIcon = False
        Me.grdVGrupos.Size = New System.Drawing.Size(424, 226)
        Me.grdVGrupos.TabIndex = 277
        '
        'GrupoCodVd
        '
        Me.GrupoCodVd.DataPropertyName = "CodigoGG"
        Me.GrupoCodVd.HeaderText = "CodigoGrupo"
        Me.GrupoCodVd.Name = "GrupoCodVd"
        Me.GrupoCodVd.ReadOnly = True
        Me.GrupoCodVd.Visible = False
        '
        'GrupoVd
        '
        Me.GrupoVd.DataPropertyName = "Grupo"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GrupoVd.DefaultCellStyle = DataGridViewCellStyle67
        Me.GrupoVd.HeaderText = "Grupo"
        Me.GrupoVd.Name = "GrupoVd"
        Me.GrupoVd.ReadOnly = True
        Me.GrupoVd.Width = 175
        '
        'vdItens
        '
        Me.vdItens.DataPropertyName = "vdItens"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.vdItens.DefaultCellStyle = DataGridViewCellStyle68
        Me.vdItens.HeaderText = "Itens"
        Me.vdItens.Name = "vdItens"
        Me.vdItens.ReadOnly = True
        Me.vdItens.Width = 75
        '
        'vdGValor
        '
        Me.vdGValor.DataPropertyName = "Valor"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle69.Format = "C2"
        DataGridViewCellStyle69.NullValue = Nothing
        Me.vdGValor.DefaultCellStyle = DataGridViewCellStyle69
        Me.vdGValor.HeaderText = "Valor"
        Me.vdGValor.Name = "vdGValor"
        Me.vdGValor.ReadOnly = True
        Me.vdGValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vdGValor.Width = 150
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(498, 50)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 20)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = "Mês de referência"
        '
        'cmdAnoMesV
        '
        Me.cmdAnoMesV.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdAnoMesV.Checked = False
        Me.cmdAnoMesV.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnoMesV.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdAnoMesV.Location = New System.Drawing.Point(502, 73)
        Me.cmdAnoMesV.Name = "cmdAnoMesV"
        Me.cmdAnoMesV.Size = New System.Drawing.Size(152, 29)
        Me.cmdAnoMesV.TabIndex = 275
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label18.Location = New System.Drawing.Point(178, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(204, 25)
        Me.Label18.TabIndex = 274
        Me.Label18.Text = "Comissões vendedores"
        '
        'grdComissao
        '
        Me.grdComissao.AllowUserToAddRows = False
        Me.grdComissao.AllowUserToDeleteRows = False
        Me.grdComissao.AllowUserToResizeColumns = False
        Me.grdComissao.AllowUserToResizeRows = False
        DataGridViewCellStyle70.BackColor = System.Drawing.Color.Silver
        Me.grdComissao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle70
        Me.grdComissao.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdComissao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdComissao.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle71.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdComissao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.grdComissao.ColumnHeadersHeight = 35
        Me.grdComissao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdComissao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vdVendedor, Me.QtdVendasVd, Me.vdVendas, Me.VdComissao, Me.vdCodigo})
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle72.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdComissao.DefaultCellStyle = DataGridViewCellStyle72
        Me.grdComissao.EnableHeadersVisualStyles = False
        Me.grdComissao.Location = New System.Drawing.Point(108, 199)
        Me.grdComissao.MultiSelect = False
        Me.grdComissao.Name = "grdComissao"
        Me.grdComissao.ReadOnly = True
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdComissao.RowHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.grdComissao.RowHeadersVisible = False
        Me.grdComissao.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.Color.Red
        Me.grdComissao.RowsDefaultCellStyle = DataGridViewCellStyle74
        Me.grdComissao.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdComissao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdComissao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdComissao.ShowEditingIcon = False
        Me.grdComissao.Size = New System.Drawing.Size(610, 226)
        Me.grdComissao.TabIndex = 272
        '
        'vdVendedor
        '
        Me.vdVendedor.DataPropertyName = "Grupo"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.vdVendedor.DefaultCellStyle = DataGridViewCellStyle75
        Me.vdVendedor.HeaderText = "Vendedor"
        Me.vdVendedor.Name = "vdVendedor"
        Me.vdVendedor.ReadOnly = True
        Me.vdVendedor.Width = 220
        '
        'QtdVendasVd
        '
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QtdVendasVd.DefaultCellStyle = DataGridViewCellStyle76
        Me.QtdVendasVd.HeaderText = "Qtd"
        Me.QtdVendasVd.Name = "QtdVendasVd"
        Me.QtdVendasVd.ReadOnly = True
        Me.QtdVendasVd.Width = 75
        '
        'vdVendas
        '
        Me.vdVendas.DataPropertyName = "Valor"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle77.Format = "C2"
        DataGridViewCellStyle77.NullValue = Nothing
        Me.vdVendas.DefaultCellStyle = DataGridViewCellStyle77
        Me.vdVendas.HeaderText = "Vendas"
        Me.vdVendas.Name = "vdVendas"
        Me.vdVendas.ReadOnly = True
        Me.vdVendas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vdVendas.Width = 150
        '
        'VdComissao
        '
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle78.Format = "C2"
        Me.VdComissao.DefaultCellStyle = DataGridViewCellStyle78
        Me.VdComissao.HeaderText = "Comissão"
        Me.VdComissao.Name = "VdComissao"
        Me.VdComissao.ReadOnly = True
        Me.VdComissao.Width = 135
        '
        'vdCodigo
        '
        DataGridViewCellStyle79.Format = "F"
        DataGridViewCellStyle79.NullValue = Nothing
        Me.vdCodigo.DefaultCellStyle = DataGridViewCellStyle79
        Me.vdCodigo.HeaderText = "Codigo"
        Me.vdCodigo.Name = "vdCodigo"
        Me.vdCodigo.ReadOnly = True
        Me.vdCodigo.Visible = False
        Me.vdCodigo.Width = 5
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(666, 62)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(34, 36)
        Me.PN_BotaoFlat1.TabIndex = 273
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.grdProd)
        Me.TabPage4.Controls.Add(Me.dtHoraFim)
        Me.TabPage4.Controls.Add(Me.DateTimePicker1)
        Me.TabPage4.Controls.Add(Me.DateTimePicker2)
        Me.TabPage4.Controls.Add(Me.dtHoraIni)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label21.Location = New System.Drawing.Point(713, 478)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(107, 25)
        Me.Label21.TabIndex = 286
        Me.Label21.Text = "Total Custo"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label22.Location = New System.Drawing.Point(543, 478)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 25)
        Me.Label22.TabIndex = 285
        Me.Label22.Text = "Total Venda"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label23.Location = New System.Drawing.Point(24, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(336, 25)
        Me.Label23.TabIndex = 284
        Me.Label23.Text = "Detalhamento de vendas por produtos"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(544, 503)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 21)
        Me.Label24.TabIndex = 283
        Me.Label24.Text = "R$ 9.999,99"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(694, 504)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 21)
        Me.Label25.TabIndex = 282
        Me.Label25.Text = "R$ 9.999,99"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdProd
        '
        Me.grdProd.AllowUserToAddRows = False
        Me.grdProd.AllowUserToOrderColumns = True
        Me.grdProd.AllowUserToResizeRows = False
        DataGridViewCellStyle80.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdProd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle80
        Me.grdProd.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdProd.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle81.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle81
        Me.grdProd.ColumnHeadersHeight = 34
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle82.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProd.DefaultCellStyle = DataGridViewCellStyle82
        Me.grdProd.EnableHeadersVisualStyles = False
        Me.grdProd.Location = New System.Drawing.Point(29, 120)
        Me.grdProd.MultiSelect = False
        Me.grdProd.Name = "grdProd"
        Me.grdProd.ReadOnly = True
        Me.grdProd.RowHeadersVisible = False
        Me.grdProd.RowTemplate.Height = 24
        Me.grdProd.Size = New System.Drawing.Size(1056, 355)
        Me.grdProd.TabIndex = 281
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CodigoProduto"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle83
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cód. Prod."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 75
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CodigoBarrasP"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cód. Barras"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 350
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Quantidade2"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle84.Format = "N3"
        DataGridViewCellStyle84.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle84
        Me.DataGridViewTextBoxColumn5.HeaderText = "Quant."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Unidade"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle85
        Me.DataGridViewTextBoxColumn7.HeaderText = "Un."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 45
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PMV"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "C2"
        DataGridViewCellStyle86.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle86
        Me.DataGridViewTextBoxColumn8.HeaderText = "P.M.V."
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Subtotal"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle87.Format = "C2"
        DataGridViewCellStyle87.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle87
        Me.DataGridViewTextBoxColumn9.HeaderText = "Subtotal"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Custo"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle88.Format = "C2"
        DataGridViewCellStyle88.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle88
        Me.DataGridViewTextBoxColumn10.HeaderText = "Custo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 120
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "LucroV"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle89.Format = "C2"
        DataGridViewCellStyle89.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle89
        Me.DataGridViewTextBoxColumn11.HeaderText = "Lucro R$"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 120
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "LucroP"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle90.Format = "N1"
        DataGridViewCellStyle90.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle90
        Me.DataGridViewTextBoxColumn12.HeaderText = "Lucro %"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 85
        '
        'dtHoraFim
        '
        Me.dtHoraFim.CustomFormat = "HH:mm"
        Me.dtHoraFim.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraFim.Location = New System.Drawing.Point(822, 76)
        Me.dtHoraFim.Name = "dtHoraFim"
        Me.dtHoraFim.ShowUpDown = True
        Me.dtHoraFim.Size = New System.Drawing.Size(69, 20)
        Me.dtHoraFim.TabIndex = 280
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(700, 76)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowCheckBox = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker1.TabIndex = 278
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(700, 51)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowCheckBox = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker2.TabIndex = 277
        '
        'dtHoraIni
        '
        Me.dtHoraIni.CustomFormat = "HH:mm"
        Me.dtHoraIni.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraIni.Location = New System.Drawing.Point(822, 51)
        Me.dtHoraIni.Name = "dtHoraIni"
        Me.dtHoraIni.ShowUpDown = True
        Me.dtHoraIni.Size = New System.Drawing.Size(69, 20)
        Me.dtHoraIni.TabIndex = 279
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(697, 35)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 15)
        Me.Label19.TabIndex = 276
        Me.Label19.Text = "No período de :"
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Image = CType(resources.GetObject("PN_BotaoFlat3.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(922, 60)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat3.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(34, 36)
        Me.PN_BotaoFlat3.TabIndex = 258
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(1124, 10)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.produto
        Me.PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.produto_p
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(41, 40)
        Me.PN_BotaoFlat2.TabIndex = 273
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.Visible = False
        '
        'cmdVendedores
        '
        Me.cmdVendedores.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVendedores.BackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatAppearance.BorderSize = 0
        Me.cmdVendedores.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVendedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVendedores.Image = CType(resources.GetObject("cmdVendedores.Image"), System.Drawing.Image)
        Me.cmdVendedores.Location = New System.Drawing.Point(1038, 13)
        Me.cmdVendedores.Name = "cmdVendedores"
        Me.cmdVendedores.PN_ImageOff = My.Resources.Resources.Clientes
        Me.cmdVendedores.PN_ImageOn = My.Resources.Resources.clientec
        Me.cmdVendedores.Size = New System.Drawing.Size(31, 36)
        Me.cmdVendedores.TabIndex = 272
        Me.cmdVendedores.UseVisualStyleBackColor = False
        Me.cmdVendedores.Visible = False
        '
        'cmdCalendario
        '
        Me.cmdCalendario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCalendario.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalendario.FlatAppearance.BorderSize = 0
        Me.cmdCalendario.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalendario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalendario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalendario.Image = CType(resources.GetObject("cmdCalendario.Image"), System.Drawing.Image)
        Me.cmdCalendario.Location = New System.Drawing.Point(857, 10)
        Me.cmdCalendario.Name = "cmdCalendario"
        Me.cmdCalendario.PN_ImageOff = My.Resources.Resources.Calendario
        Me.cmdCalendario.PN_ImageOn = My.Resources.Resources.calendario_p
        Me.cmdCalendario.Size = New System.Drawing.Size(41, 40)
        Me.cmdCalendario.TabIndex = 271
        Me.cmdCalendario.UseVisualStyleBackColor = False
        '
        'cmdGrupos
        '
        Me.cmdGrupos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrupos.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.BorderSize = 0
        Me.cmdGrupos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupos.Image = CType(resources.GetObject("cmdGrupos.Image"), System.Drawing.Image)
        Me.cmdGrupos.Location = New System.Drawing.Point(920, 13)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.PN_ImageOff = My.Resources.Resources.Grupo_B
        Me.cmdGrupos.PN_ImageOn = My.Resources.Resources.Grupo_P
        Me.cmdGrupos.Size = New System.Drawing.Size(41, 36)
        Me.cmdGrupos.TabIndex = 270
        Me.cmdGrupos.UseVisualStyleBackColor = False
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
        Me.cmdMinimizar.Location = New System.Drawing.Point(1103, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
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
        Me.cmdSair.Location = New System.Drawing.Point(1152, 6)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'f_VendaMetas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1203, 614)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_VendaMetas"
        Me.ShowInTaskbar = False
        Me.Text = "Cad. Produtos"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdInc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdGrafGs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdpG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tabVd.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdComissao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
