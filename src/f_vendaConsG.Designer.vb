Partial Class f_vendaConsG
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_vendaConsG))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdVendedores = New ZenteVio.PN_BotaoFlat()
        Me.cmdDetalhar = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupos = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.Tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnImprimirTab1 = New System.Windows.Forms.Button()
        Me.cmdFiltro = New ZenteVio.PN_BotaoFlat()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblTotalBruto = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LblLiq = New System.Windows.Forms.Label()
        Me.LblEst = New System.Windows.Forms.Label()
        Me.LblCancel = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdVPagto = New System.Windows.Forms.DataGridView()
        Me.vFormaPgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdVProdutos = New System.Windows.Forms.DataGridView()
        Me.pCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pQuant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pUN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grdVendas = New System.Windows.Forms.DataGridView()
        Me.vId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoTipoVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNfce = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NFSe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.cboAndamento = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chbCanceladas = New System.Windows.Forms.CheckBox()
        Me.chbEstornos = New System.Windows.Forms.CheckBox()
        Me.lblVendedor = New System.Windows.Forms.Label()
        Me.txtVendedor = New System.Windows.Forms.TextBox()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.chbVendas = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat3 = New ZenteVio.PN_BotaoFlat()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LblTotalLucro = New System.Windows.Forms.Label()
        Me.btnImprimirTab3 = New System.Windows.Forms.Button()
        Me.grdDados = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescricaoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotaisMarcas = New System.Windows.Forms.Label()
        Me.cbTipoPesq = New System.Windows.Forms.ComboBox()
        Me.grdProdutos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lucro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotaisProdutos = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtpDataate = New System.Windows.Forms.DateTimePicker()
        Me.dtpDatade = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMarcaGrupo = New System.Windows.Forms.Label()
        Me.btnPesquisar = New ZenteVio.PN_BotaoFlat()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.cmdProdutos = New ZenteVio.PN_BotaoFlat()
        Me.LblVendedorD = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grdVGrupos = New System.Windows.Forms.DataGridView()
        Me.GrupoCodVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdItens = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdGValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDataFimV = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIniV = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grdComissao = New System.Windows.Forms.DataGridView()
        Me.vdVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdVendasVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdVendas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VdComissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LblGrupoProd = New System.Windows.Forms.Label()
        Me.LblVendProd = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdVoltarS = New ZenteVio.PN_BotaoFlat()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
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
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LucroP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblTotEstornos = New System.Windows.Forms.Label()
        Me.LblTotalCusto = New System.Windows.Forms.Label()
        Me.LblTotalVenda = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTotalCustoGrupos = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdVPagto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdDados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grdVGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdComissao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdVendedores)
        Me.barTitulo.Controls.Add(Me.cmdDetalhar)
        Me.barTitulo.Controls.Add(Me.cmdGrupos)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.LblProcessando)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1203, 59)
        Me.barTitulo.TabIndex = 103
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
        Me.cmdVendedores.Location = New System.Drawing.Point(1033, 12)
        Me.cmdVendedores.Name = "cmdVendedores"
        Me.cmdVendedores.PN_ImageOff = My.Resources.Resources.Clientes
        Me.cmdVendedores.PN_ImageOn = My.Resources.Resources.clientec
        Me.cmdVendedores.Size = New System.Drawing.Size(31, 36)
        Me.cmdVendedores.TabIndex = 275
        Me.cmdVendedores.UseVisualStyleBackColor = False
        '
        'cmdDetalhar
        '
        Me.cmdDetalhar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDetalhar.BackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.BorderSize = 0
        Me.cmdDetalhar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDetalhar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDetalhar.Image = CType(resources.GetObject("cmdDetalhar.Image"), System.Drawing.Image)
        Me.cmdDetalhar.Location = New System.Drawing.Point(926, 14)
        Me.cmdDetalhar.Name = "cmdDetalhar"
        Me.cmdDetalhar.PN_ImageOff = My.Resources.Resources.list_b
        Me.cmdDetalhar.PN_ImageOn = My.Resources.Resources.list_p
        Me.cmdDetalhar.Size = New System.Drawing.Size(36, 33)
        Me.cmdDetalhar.TabIndex = 274
        Me.cmdDetalhar.UseVisualStyleBackColor = False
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
        Me.cmdGrupos.Location = New System.Drawing.Point(979, 12)
        Me.cmdGrupos.Name = "cmdGrupos"
        Me.cmdGrupos.PN_ImageOff = My.Resources.Resources.Grupo_B
        Me.cmdGrupos.PN_ImageOn = My.Resources.Resources.Grupo_P
        Me.cmdGrupos.Size = New System.Drawing.Size(41, 36)
        Me.cmdGrupos.TabIndex = 273
        Me.cmdGrupos.UseVisualStyleBackColor = False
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
        Me.cmdMinimizar.Visible = False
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
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(63, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(537, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Consulta Vendas Detalhamento"
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(604, 33)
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
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1203, 23)
        Me.barRodape.TabIndex = 215
        '
        'Tab1
        '
        Me.Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Controls.Add(Me.TabPage5)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 59)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(1203, 532)
        Me.Tab1.TabIndex = 247
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.btnImprimirTab1)
        Me.TabPage1.Controls.Add(Me.cmdFiltro)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.LblTotalBruto)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.LblLiq)
        Me.TabPage1.Controls.Add(Me.LblEst)
        Me.TabPage1.Controls.Add(Me.LblCancel)
        Me.TabPage1.Controls.Add(Me.Label78)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdDataFim)
        Me.TabPage1.Controls.Add(Me.cmdDataIni)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.grdVPagto)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.grdVProdutos)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.grdVendas)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "TabPage1"
        '
        'btnImprimirTab1
        '
        Me.btnImprimirTab1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimirTab1.Image = My.Resources.Resources.Impressora_P
        Me.btnImprimirTab1.Location = New System.Drawing.Point(846, 298)
        Me.btnImprimirTab1.Name = "btnImprimirTab1"
        Me.btnImprimirTab1.Size = New System.Drawing.Size(46, 46)
        Me.btnImprimirTab1.TabIndex = 312
        Me.btnImprimirTab1.UseVisualStyleBackColor = True
        '
        'cmdFiltro
        '
        Me.cmdFiltro.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatAppearance.BorderSize = 0
        Me.cmdFiltro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltro.Image = CType(resources.GetObject("cmdFiltro.Image"), System.Drawing.Image)
        Me.cmdFiltro.Location = New System.Drawing.Point(1155, 47)
        Me.cmdFiltro.Name = "cmdFiltro"
        Me.cmdFiltro.PN_ImageOff = My.Resources.Resources.filtro_P
        Me.cmdFiltro.PN_ImageOn = My.Resources.Resources.filtro_b
        Me.cmdFiltro.Size = New System.Drawing.Size(41, 40)
        Me.cmdFiltro.TabIndex = 273
        Me.cmdFiltro.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Location = New System.Drawing.Point(1134, 265)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(111, 1)
        Me.Panel1.TabIndex = 294
        '
        'LblTotalBruto
        '
        Me.LblTotalBruto.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalBruto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBruto.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblTotalBruto.Location = New System.Drawing.Point(1129, 177)
        Me.LblTotalBruto.Name = "LblTotalBruto"
        Me.LblTotalBruto.Size = New System.Drawing.Size(116, 20)
        Me.LblTotalBruto.TabIndex = 295
        Me.LblTotalBruto.Text = "0,00"
        Me.LblTotalBruto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Azure
        Me.Label12.Location = New System.Drawing.Point(984, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 20)
        Me.Label12.TabIndex = 294
        Me.Label12.Text = "Venda bruta"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkGray
        Me.Panel4.Location = New System.Drawing.Point(35, 318)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1210, 1)
        Me.Panel4.TabIndex = 293
        '
        'LblLiq
        '
        Me.LblLiq.BackColor = System.Drawing.Color.Transparent
        Me.LblLiq.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLiq.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblLiq.Location = New System.Drawing.Point(1129, 265)
        Me.LblLiq.Name = "LblLiq"
        Me.LblLiq.Size = New System.Drawing.Size(116, 27)
        Me.LblLiq.TabIndex = 292
        Me.LblLiq.Text = "0,00"
        Me.LblLiq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblEst
        '
        Me.LblEst.BackColor = System.Drawing.Color.Transparent
        Me.LblEst.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEst.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblEst.Location = New System.Drawing.Point(1129, 229)
        Me.LblEst.Name = "LblEst"
        Me.LblEst.Size = New System.Drawing.Size(116, 20)
        Me.LblEst.TabIndex = 291
        Me.LblEst.Text = "0,00"
        Me.LblEst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCancel
        '
        Me.LblCancel.BackColor = System.Drawing.Color.Transparent
        Me.LblCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCancel.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblCancel.Location = New System.Drawing.Point(1129, 207)
        Me.LblCancel.Name = "LblCancel"
        Me.LblCancel.Size = New System.Drawing.Size(116, 20)
        Me.LblCancel.TabIndex = 290
        Me.LblCancel.Text = "0,00"
        Me.LblCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label78.Location = New System.Drawing.Point(984, 272)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(100, 20)
        Me.Label78.TabIndex = 289
        Me.Label78.Text = "Venda líquida"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label3.Location = New System.Drawing.Point(984, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 20)
        Me.Label3.TabIndex = 288
        Me.Label3.Text = "Estornos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label1.Location = New System.Drawing.Point(984, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 287
        Me.Label1.Text = "Cancelamentos"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(988, 76)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataFim.TabIndex = 286
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(988, 51)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataIni.TabIndex = 285
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(985, 35)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 15)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "No período de :"
        '
        'grdVPagto
        '
        Me.grdVPagto.AllowUserToAddRows = False
        Me.grdVPagto.AllowUserToDeleteRows = False
        Me.grdVPagto.AllowUserToResizeColumns = False
        Me.grdVPagto.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.grdVPagto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdVPagto.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVPagto.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVPagto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdVPagto.ColumnHeadersHeight = 35
        Me.grdVPagto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVPagto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vFormaPgto, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVPagto.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdVPagto.EnableHeadersVisualStyles = False
        Me.grdVPagto.Location = New System.Drawing.Point(993, 351)
        Me.grdVPagto.MultiSelect = False
        Me.grdVPagto.Name = "grdVPagto"
        Me.grdVPagto.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVPagto.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdVPagto.RowHeadersVisible = False
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdVPagto.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdVPagto.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVPagto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVPagto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVPagto.ShowEditingIcon = False
        Me.grdVPagto.Size = New System.Drawing.Size(252, 165)
        Me.grdVPagto.TabIndex = 282
        '
        'vFormaPgto
        '
        Me.vFormaPgto.DataPropertyName = "DescricaoPagamento"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.vFormaPgto.DefaultCellStyle = DataGridViewCellStyle14
        Me.vFormaPgto.HeaderText = "Descrição"
        Me.vFormaPgto.Name = "vFormaPgto"
        Me.vFormaPgto.ReadOnly = True
        Me.vFormaPgto.Width = 146
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Valor"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "C2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn4.HeaderText = "Valor"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label2.Location = New System.Drawing.Point(989, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 283
        Me.Label2.Text = "Pagamentos"
        '
        'grdVProdutos
        '
        Me.grdVProdutos.AllowUserToAddRows = False
        Me.grdVProdutos.AllowUserToDeleteRows = False
        Me.grdVProdutos.AllowUserToResizeColumns = False
        Me.grdVProdutos.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Silver
        Me.grdVProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.grdVProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.grdVProdutos.ColumnHeadersHeight = 35
        Me.grdVProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pCodigo, Me.pDesc, Me.pQuant, Me.pUN, Me.pValor, Me.pDesconto, Me.pTotal})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVProdutos.DefaultCellStyle = DataGridViewCellStyle26
        Me.grdVProdutos.EnableHeadersVisualStyles = False
        Me.grdVProdutos.Location = New System.Drawing.Point(35, 351)
        Me.grdVProdutos.MultiSelect = False
        Me.grdVProdutos.Name = "grdVProdutos"
        Me.grdVProdutos.ReadOnly = True
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.grdVProdutos.RowHeadersVisible = False
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdVProdutos.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.grdVProdutos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVProdutos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVProdutos.ShowEditingIcon = False
        Me.grdVProdutos.Size = New System.Drawing.Size(918, 165)
        Me.grdVProdutos.TabIndex = 277
        '
        'pCodigo
        '
        Me.pCodigo.DataPropertyName = "CodigoProduto"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.pCodigo.DefaultCellStyle = DataGridViewCellStyle29
        Me.pCodigo.HeaderText = "Código"
        Me.pCodigo.Name = "pCodigo"
        Me.pCodigo.ReadOnly = True
        Me.pCodigo.Width = 92
        '
        'pDesc
        '
        Me.pDesc.DataPropertyName = "Descricao"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.pDesc.DefaultCellStyle = DataGridViewCellStyle30
        Me.pDesc.HeaderText = "Descrição"
        Me.pDesc.Name = "pDesc"
        Me.pDesc.ReadOnly = True
        Me.pDesc.Width = 400
        '
        'pQuant
        '
        Me.pQuant.DataPropertyName = "Quantidade"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.pQuant.DefaultCellStyle = DataGridViewCellStyle31
        Me.pQuant.HeaderText = "Qtd."
        Me.pQuant.Name = "pQuant"
        Me.pQuant.ReadOnly = True
        Me.pQuant.Width = 60
        '
        'pUN
        '
        Me.pUN.DataPropertyName = "Unidade"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.pUN.DefaultCellStyle = DataGridViewCellStyle32
        Me.pUN.HeaderText = "UN"
        Me.pUN.Name = "pUN"
        Me.pUN.ReadOnly = True
        Me.pUN.Width = 40
        '
        'pValor
        '
        Me.pValor.DataPropertyName = "ValorUnitario"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.pValor.DefaultCellStyle = DataGridViewCellStyle33
        Me.pValor.HeaderText = "Vlr. Unit."
        Me.pValor.Name = "pValor"
        Me.pValor.ReadOnly = True
        Me.pValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'pDesconto
        '
        Me.pDesconto.DataPropertyName = "Desconto"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.pDesconto.DefaultCellStyle = DataGridViewCellStyle34
        Me.pDesconto.HeaderText = "Desconto"
        Me.pDesconto.Name = "pDesconto"
        Me.pDesconto.ReadOnly = True
        '
        'pTotal
        '
        Me.pTotal.DataPropertyName = "Subtotal"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        Me.pTotal.DefaultCellStyle = DataGridViewCellStyle35
        Me.pTotal.HeaderText = "Subtotal"
        Me.pTotal.Name = "pTotal"
        Me.pTotal.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label10.Location = New System.Drawing.Point(31, 328)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 20)
        Me.Label10.TabIndex = 278
        Me.Label10.Text = "Produtos"
        '
        'grdVendas
        '
        Me.grdVendas.AllowUserToAddRows = False
        Me.grdVendas.AllowUserToDeleteRows = False
        Me.grdVendas.AllowUserToResizeColumns = False
        Me.grdVendas.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.Silver
        Me.grdVendas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.grdVendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.grdVendas.ColumnHeadersHeight = 35
        Me.grdVendas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vId, Me.CodigoTipoVenda, Me.Situacao, Me.SituacaoNF, Me.vData, Me.vHora, Me.vCliente, Me.vTotal, Me.vNfce, Me.vNfe, Me.NFSe, Me.Vendedor, Me.vUsuario})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVendas.DefaultCellStyle = DataGridViewCellStyle38
        Me.grdVendas.EnableHeadersVisualStyles = False
        Me.grdVendas.Location = New System.Drawing.Point(35, 51)
        Me.grdVendas.MultiSelect = False
        Me.grdVendas.Name = "grdVendas"
        Me.grdVendas.ReadOnly = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.grdVendas.RowHeadersVisible = False
        Me.grdVendas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.Red
        Me.grdVendas.RowsDefaultCellStyle = DataGridViewCellStyle40
        Me.grdVendas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVendas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVendas.ShowEditingIcon = False
        Me.grdVendas.Size = New System.Drawing.Size(918, 241)
        Me.grdVendas.TabIndex = 272
        '
        'vId
        '
        Me.vId.DataPropertyName = "Id_Chave"
        Me.vId.HeaderText = "Código"
        Me.vId.Name = "vId"
        Me.vId.ReadOnly = True
        Me.vId.Visible = False
        '
        'CodigoTipoVenda
        '
        Me.CodigoTipoVenda.DataPropertyName = "CodigoTipoVenda"
        Me.CodigoTipoVenda.HeaderText = "CodigoTipoVenda"
        Me.CodigoTipoVenda.Name = "CodigoTipoVenda"
        Me.CodigoTipoVenda.ReadOnly = True
        Me.CodigoTipoVenda.Visible = False
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Visible = False
        '
        'SituacaoNF
        '
        Me.SituacaoNF.DataPropertyName = "SituacaoNF"
        Me.SituacaoNF.HeaderText = "SituacaoNF"
        Me.SituacaoNF.Name = "SituacaoNF"
        Me.SituacaoNF.ReadOnly = True
        Me.SituacaoNF.Visible = False
        '
        'vData
        '
        Me.vData.DataPropertyName = "DataOperacao"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vData.DefaultCellStyle = DataGridViewCellStyle41
        Me.vData.HeaderText = "Data"
        Me.vData.Name = "vData"
        Me.vData.ReadOnly = True
        '
        'vHora
        '
        Me.vHora.DataPropertyName = "HoraTXT"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vHora.DefaultCellStyle = DataGridViewCellStyle42
        Me.vHora.HeaderText = "Hora"
        Me.vHora.Name = "vHora"
        Me.vHora.ReadOnly = True
        Me.vHora.Width = 80
        '
        'vCliente
        '
        Me.vCliente.DataPropertyName = "NomeCliente"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.NullValue = Nothing
        Me.vCliente.DefaultCellStyle = DataGridViewCellStyle43
        Me.vCliente.HeaderText = "Cliente"
        Me.vCliente.Name = "vCliente"
        Me.vCliente.ReadOnly = True
        Me.vCliente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vCliente.Width = 302
        '
        'vTotal
        '
        Me.vTotal.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle44.Format = "N2"
        Me.vTotal.DefaultCellStyle = DataGridViewCellStyle44
        Me.vTotal.HeaderText = "Valor Total"
        Me.vTotal.Name = "vTotal"
        Me.vTotal.ReadOnly = True
        Me.vTotal.Width = 110
        '
        'vNfce
        '
        Me.vNfce.DataPropertyName = "N_CupomFiscal"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vNfce.DefaultCellStyle = DataGridViewCellStyle45
        Me.vNfce.HeaderText = "NFC-e"
        Me.vNfce.Name = "vNfce"
        Me.vNfce.ReadOnly = True
        Me.vNfce.Width = 80
        '
        'vNfe
        '
        Me.vNfe.DataPropertyName = "N_NFe"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.NullValue = Nothing
        Me.vNfe.DefaultCellStyle = DataGridViewCellStyle46
        Me.vNfe.HeaderText = "NF-e"
        Me.vNfe.Name = "vNfe"
        Me.vNfe.ReadOnly = True
        Me.vNfe.Width = 80
        '
        'NFSe
        '
        Me.NFSe.DataPropertyName = "N_NFServico"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NFSe.DefaultCellStyle = DataGridViewCellStyle47
        Me.NFSe.HeaderText = "NFS-e"
        Me.NFSe.Name = "NFSe"
        Me.NFSe.ReadOnly = True
        Me.NFSe.Visible = False
        Me.NFSe.Width = 80
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "NVendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        Me.Vendedor.ReadOnly = True
        Me.Vendedor.Width = 140
        '
        'vUsuario
        '
        Me.vUsuario.DataPropertyName = "cabin_usu"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.vUsuario.DefaultCellStyle = DataGridViewCellStyle48
        Me.vUsuario.HeaderText = "Usuario"
        Me.vUsuario.Name = "vUsuario"
        Me.vUsuario.ReadOnly = True
        Me.vUsuario.Visible = False
        Me.vUsuario.Width = 140
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(1105, 51)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(34, 36)
        Me.PN_BotaoFlat1.TabIndex = 273
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage2.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.lblGrupo)
        Me.TabPage2.Controls.Add(Me.cboAndamento)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.chbCanceladas)
        Me.TabPage2.Controls.Add(Me.chbEstornos)
        Me.TabPage2.Controls.Add(Me.lblVendedor)
        Me.TabPage2.Controls.Add(Me.txtVendedor)
        Me.TabPage2.Controls.Add(Me.lblProduto)
        Me.TabPage2.Controls.Add(Me.txtProduto)
        Me.TabPage2.Controls.Add(Me.chbVendas)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.lblCliente)
        Me.TabPage2.Controls.Add(Me.txtCliente)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat3)
        Me.TabPage2.Controls.Add(Me.cmdClientesFind)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "TabPage2"
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Image = CType(resources.GetObject("cmdGrupoFind.Image"), System.Drawing.Image)
        Me.cmdGrupoFind.Location = New System.Drawing.Point(417, 179)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura
        Me.cmdGrupoFind.Size = New System.Drawing.Size(28, 28)
        Me.cmdGrupoFind.TabIndex = 300
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupoInterno.Location = New System.Drawing.Point(48, 180)
        Me.txtGrupoInterno.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(55, 27)
        Me.txtGrupoInterno.TabIndex = 297
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(44, 163)
        Me.Label59.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(94, 15)
        Me.Label59.TabIndex = 298
        Me.Label59.Text = "Grupo de cliente"
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(103, 180)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(309, 27)
        Me.lblGrupo.TabIndex = 299
        Me.lblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAndamento
        '
        Me.cboAndamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAndamento.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboAndamento.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cboAndamento.FormattingEnabled = True
        Me.cboAndamento.Items.AddRange(New Object() {"Forma1", "Forma2", "Forma3"})
        Me.cboAndamento.Location = New System.Drawing.Point(618, 359)
        Me.cboAndamento.Name = "cboAndamento"
        Me.cboAndamento.Size = New System.Drawing.Size(186, 28)
        Me.cboAndamento.TabIndex = 295
        Me.cboAndamento.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(616, 341)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 15)
        Me.Label9.TabIndex = 296
        Me.Label9.Text = "Forma de pagamento"
        Me.Label9.Visible = False
        '
        'chbCanceladas
        '
        Me.chbCanceladas.AutoSize = True
        Me.chbCanceladas.Checked = True
        Me.chbCanceladas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbCanceladas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCanceladas.ForeColor = System.Drawing.Color.White
        Me.chbCanceladas.Location = New System.Drawing.Point(504, 147)
        Me.chbCanceladas.Name = "chbCanceladas"
        Me.chbCanceladas.Size = New System.Drawing.Size(135, 25)
        Me.chbCanceladas.TabIndex = 294
        Me.chbCanceladas.Text = "Cancelamentos"
        Me.chbCanceladas.UseVisualStyleBackColor = True
        '
        'chbEstornos
        '
        Me.chbEstornos.AutoSize = True
        Me.chbEstornos.Checked = True
        Me.chbEstornos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbEstornos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbEstornos.ForeColor = System.Drawing.Color.White
        Me.chbEstornos.Location = New System.Drawing.Point(504, 189)
        Me.chbEstornos.Name = "chbEstornos"
        Me.chbEstornos.Size = New System.Drawing.Size(89, 25)
        Me.chbEstornos.TabIndex = 293
        Me.chbEstornos.Text = "Estornos"
        Me.chbEstornos.UseVisualStyleBackColor = True
        '
        'lblVendedor
        '
        Me.lblVendedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblVendedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblVendedor.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblVendedor.ForeColor = System.Drawing.Color.Black
        Me.lblVendedor.Location = New System.Drawing.Point(103, 242)
        Me.lblVendedor.Name = "lblVendedor"
        Me.lblVendedor.Size = New System.Drawing.Size(309, 27)
        Me.lblVendedor.TabIndex = 292
        Me.lblVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVendedor
        '
        Me.txtVendedor.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendedor.Location = New System.Drawing.Point(48, 242)
        Me.txtVendedor.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVendedor.Name = "txtVendedor"
        Me.txtVendedor.Size = New System.Drawing.Size(55, 27)
        Me.txtVendedor.TabIndex = 291
        '
        'lblProduto
        '
        Me.lblProduto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProduto.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblProduto.ForeColor = System.Drawing.Color.Black
        Me.lblProduto.Location = New System.Drawing.Point(103, 358)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(426, 27)
        Me.lblProduto.TabIndex = 290
        Me.lblProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProduto.Visible = False
        '
        'txtProduto
        '
        Me.txtProduto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduto.Location = New System.Drawing.Point(48, 358)
        Me.txtProduto.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(55, 27)
        Me.txtProduto.TabIndex = 289
        Me.txtProduto.Visible = False
        '
        'chbVendas
        '
        Me.chbVendas.AutoSize = True
        Me.chbVendas.Checked = True
        Me.chbVendas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbVendas.ForeColor = System.Drawing.Color.White
        Me.chbVendas.Location = New System.Drawing.Point(504, 105)
        Me.chbVendas.Name = "chbVendas"
        Me.chbVendas.Size = New System.Drawing.Size(131, 25)
        Me.chbVendas.TabIndex = 288
        Me.chbVendas.Text = "Vendas válidas"
        Me.chbVendas.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(45, 341)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 15)
        Me.Label11.TabIndex = 282
        Me.Label11.Text = "Produto"
        Me.Label11.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(44, 225)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 15)
        Me.Label8.TabIndex = 279
        Me.Label8.Text = "Vendedor"
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(103, 122)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(309, 27)
        Me.lblCliente.TabIndex = 278
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Location = New System.Drawing.Point(48, 122)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(55, 27)
        Me.txtCliente.TabIndex = 277
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(44, 105)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 276
        Me.Label7.Text = "Cliente"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label4.Location = New System.Drawing.Point(43, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(204, 25)
        Me.Label4.TabIndex = 275
        Me.Label4.Text = "Outras opções de filtro"
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Image = CType(resources.GetObject("PN_BotaoFlat4.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(417, 242)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.PN_ImageOff = CType(resources.GetObject("PN_BotaoFlat4.PN_ImageOff"), System.Drawing.Image)
        Me.PN_BotaoFlat4.PN_ImageOn = CType(resources.GetObject("PN_BotaoFlat4.PN_ImageOn"), System.Drawing.Image)
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(28, 27)
        Me.PN_BotaoFlat4.TabIndex = 287
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat3
        '
        Me.PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat3.Image = CType(resources.GetObject("PN_BotaoFlat3.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat3.Location = New System.Drawing.Point(535, 358)
        Me.PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        Me.PN_BotaoFlat3.PN_ImageOff = My.Resources.Resources.procura
        Me.PN_BotaoFlat3.PN_ImageOn = My.Resources.Resources.procura_P
        Me.PN_BotaoFlat3.Size = New System.Drawing.Size(28, 27)
        Me.PN_BotaoFlat3.TabIndex = 286
        Me.PN_BotaoFlat3.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat3.Visible = False
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = CType(resources.GetObject("cmdClientesFind.Image"), System.Drawing.Image)
        Me.cmdClientesFind.Location = New System.Drawing.Point(417, 122)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = CType(resources.GetObject("cmdClientesFind.PN_ImageOff"), System.Drawing.Image)
        Me.cmdClientesFind.PN_ImageOn = CType(resources.GetObject("cmdClientesFind.PN_ImageOn"), System.Drawing.Image)
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.TabIndex = 285
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.lblTotalCustoGrupos)
        Me.TabPage3.Controls.Add(Me.LblTotalLucro)
        Me.TabPage3.Controls.Add(Me.btnImprimirTab3)
        Me.TabPage3.Controls.Add(Me.grdDados)
        Me.TabPage3.Controls.Add(Me.LblTotaisMarcas)
        Me.TabPage3.Controls.Add(Me.cbTipoPesq)
        Me.TabPage3.Controls.Add(Me.grdProdutos)
        Me.TabPage3.Controls.Add(Me.LblTotaisProdutos)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.dtpDataate)
        Me.TabPage3.Controls.Add(Me.dtpDatade)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.lblMarcaGrupo)
        Me.TabPage3.Controls.Add(Me.btnPesquisar)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "TabPage3"
        '
        'LblTotalLucro
        '
        Me.LblTotalLucro.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalLucro.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalLucro.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblTotalLucro.Location = New System.Drawing.Point(987, 101)
        Me.LblTotalLucro.Name = "LblTotalLucro"
        Me.LblTotalLucro.Size = New System.Drawing.Size(173, 25)
        Me.LblTotalLucro.TabIndex = 311
        Me.LblTotalLucro.Text = "0,00"
        Me.LblTotalLucro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnImprimirTab3
        '
        Me.btnImprimirTab3.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimirTab3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnImprimirTab3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnImprimirTab3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnImprimirTab3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimirTab3.Image = My.Resources.Resources.Impressora_P
        Me.btnImprimirTab3.Location = New System.Drawing.Point(1206, 445)
        Me.btnImprimirTab3.Name = "btnImprimirTab3"
        Me.btnImprimirTab3.Size = New System.Drawing.Size(46, 46)
        Me.btnImprimirTab3.TabIndex = 310
        Me.btnImprimirTab3.UseVisualStyleBackColor = False
        '
        'grdDados
        '
        Me.grdDados.AllowUserToAddRows = False
        Me.grdDados.AllowUserToDeleteRows = False
        Me.grdDados.AllowUserToResizeColumns = False
        Me.grdDados.AllowUserToResizeRows = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.Silver
        Me.grdDados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle49
        Me.grdDados.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdDados.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.grdDados.ColumnHeadersHeight = 35
        Me.grdDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.DescricaoPagamento, Me.Valor})
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdDados.DefaultCellStyle = DataGridViewCellStyle51
        Me.grdDados.EnableHeadersVisualStyles = False
        Me.grdDados.Location = New System.Drawing.Point(85, 132)
        Me.grdDados.MultiSelect = False
        Me.grdDados.Name = "grdDados"
        Me.grdDados.ReadOnly = True
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDados.RowHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.grdDados.RowHeadersVisible = False
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdDados.RowsDefaultCellStyle = DataGridViewCellStyle53
        Me.grdDados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdDados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDados.ShowEditingIcon = False
        Me.grdDados.Size = New System.Drawing.Size(386, 359)
        Me.grdDados.TabIndex = 299
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'DescricaoPagamento
        '
        Me.DescricaoPagamento.DataPropertyName = "DescricaoPagamento"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DescricaoPagamento.DefaultCellStyle = DataGridViewCellStyle54
        Me.DescricaoPagamento.HeaderText = "Descrição"
        Me.DescricaoPagamento.Name = "DescricaoPagamento"
        Me.DescricaoPagamento.ReadOnly = True
        Me.DescricaoPagamento.Width = 200
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N2"
        DataGridViewCellStyle55.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle55
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Valor.Width = 150
        '
        'LblTotaisMarcas
        '
        Me.LblTotaisMarcas.BackColor = System.Drawing.Color.Transparent
        Me.LblTotaisMarcas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotaisMarcas.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblTotaisMarcas.Location = New System.Drawing.Point(245, 97)
        Me.LblTotaisMarcas.Name = "LblTotaisMarcas"
        Me.LblTotaisMarcas.Size = New System.Drawing.Size(187, 25)
        Me.LblTotaisMarcas.TabIndex = 306
        Me.LblTotaisMarcas.Text = "0,00"
        Me.LblTotaisMarcas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotaisMarcas.Visible = False
        '
        'cbTipoPesq
        '
        Me.cbTipoPesq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoPesq.FormattingEnabled = True
        Me.cbTipoPesq.Items.AddRange(New Object() {"Grupos", "Marcas / Fabricantes"})
        Me.cbTipoPesq.Location = New System.Drawing.Point(85, 105)
        Me.cbTipoPesq.Name = "cbTipoPesq"
        Me.cbTipoPesq.Size = New System.Drawing.Size(154, 21)
        Me.cbTipoPesq.TabIndex = 309
        '
        'grdProdutos
        '
        Me.grdProdutos.AllowUserToAddRows = False
        Me.grdProdutos.AllowUserToDeleteRows = False
        Me.grdProdutos.AllowUserToResizeColumns = False
        Me.grdProdutos.AllowUserToResizeRows = False
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.Silver
        Me.grdProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle56
        Me.grdProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.grdProdutos.ColumnHeadersHeight = 35
        Me.grdProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Codigo, Me.Descricao, Me.Quantidade, Me.ValorTotal, Me.Custo, Me.Lucro})
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProdutos.DefaultCellStyle = DataGridViewCellStyle58
        Me.grdProdutos.EnableHeadersVisualStyles = False
        Me.grdProdutos.Location = New System.Drawing.Point(500, 132)
        Me.grdProdutos.MultiSelect = False
        Me.grdProdutos.Name = "grdProdutos"
        Me.grdProdutos.ReadOnly = True
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.grdProdutos.RowHeadersVisible = False
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdProdutos.RowsDefaultCellStyle = DataGridViewCellStyle60
        Me.grdProdutos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProdutos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProdutos.ShowEditingIcon = False
        Me.grdProdutos.Size = New System.Drawing.Size(696, 359)
        Me.grdProdutos.TabIndex = 304
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.Format = "C2"
        Me.Codigo.DefaultCellStyle = DataGridViewCellStyle61
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 80
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "Descricao"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Descricao.DefaultCellStyle = DataGridViewCellStyle62
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.Width = 250
        '
        'Quantidade
        '
        Me.Quantidade.DataPropertyName = "QtdTotal"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantidade.DefaultCellStyle = DataGridViewCellStyle63
        Me.Quantidade.HeaderText = "Qtd."
        Me.Quantidade.Name = "Quantidade"
        Me.Quantidade.ReadOnly = True
        Me.Quantidade.Width = 50
        '
        'ValorTotal
        '
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.Format = "N2"
        DataGridViewCellStyle64.NullValue = Nothing
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle64
        Me.ValorTotal.HeaderText = "Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        Me.ValorTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Custo
        '
        Me.Custo.DataPropertyName = "CustoG"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle65.Format = "N2"
        Me.Custo.DefaultCellStyle = DataGridViewCellStyle65
        Me.Custo.HeaderText = "Custo"
        Me.Custo.Name = "Custo"
        Me.Custo.ReadOnly = True
        Me.Custo.Width = 90
        '
        'Lucro
        '
        Me.Lucro.DataPropertyName = "LucroG"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Format = "N2"
        Me.Lucro.DefaultCellStyle = DataGridViewCellStyle66
        Me.Lucro.HeaderText = "Lucro"
        Me.Lucro.Name = "Lucro"
        Me.Lucro.ReadOnly = True
        Me.Lucro.Width = 90
        '
        'LblTotaisProdutos
        '
        Me.LblTotaisProdutos.BackColor = System.Drawing.Color.Transparent
        Me.LblTotaisProdutos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotaisProdutos.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblTotaisProdutos.Location = New System.Drawing.Point(747, 97)
        Me.LblTotaisProdutos.Name = "LblTotaisProdutos"
        Me.LblTotaisProdutos.Size = New System.Drawing.Size(230, 25)
        Me.LblTotaisProdutos.TabIndex = 307
        Me.LblTotaisProdutos.Text = "0,00"
        Me.LblTotaisProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotaisProdutos.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label14.Location = New System.Drawing.Point(496, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 20)
        Me.Label14.TabIndex = 305
        Me.Label14.Text = "Produtos"
        '
        'dtpDataate
        '
        Me.dtpDataate.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.dtpDataate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataate.Location = New System.Drawing.Point(85, 72)
        Me.dtpDataate.Name = "dtpDataate"
        Me.dtpDataate.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataate.TabIndex = 303
        '
        'dtpDatade
        '
        Me.dtpDatade.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.dtpDatade.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatade.Location = New System.Drawing.Point(85, 46)
        Me.dtpDatade.Name = "dtpDatade"
        Me.dtpDatade.Size = New System.Drawing.Size(95, 20)
        Me.dtpDatade.TabIndex = 302
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(82, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 15)
        Me.Label5.TabIndex = 301
        Me.Label5.Text = "No período de :"
        '
        'lblMarcaGrupo
        '
        Me.lblMarcaGrupo.AutoSize = True
        Me.lblMarcaGrupo.BackColor = System.Drawing.Color.Transparent
        Me.lblMarcaGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarcaGrupo.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblMarcaGrupo.Location = New System.Drawing.Point(245, 62)
        Me.lblMarcaGrupo.Name = "lblMarcaGrupo"
        Me.lblMarcaGrupo.Size = New System.Drawing.Size(216, 20)
        Me.lblMarcaGrupo.TabIndex = 300
        Me.lblMarcaGrupo.Text = "Marcas / Fabricantes ou Grupos"
        Me.lblMarcaGrupo.Visible = False
        '
        'btnPesquisar
        '
        Me.btnPesquisar.BackColor = System.Drawing.Color.Transparent
        Me.btnPesquisar.FlatAppearance.BorderSize = 0
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Image = CType(resources.GetObject("btnPesquisar.Image"), System.Drawing.Image)
        Me.btnPesquisar.Location = New System.Drawing.Point(202, 46)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.btnPesquisar.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.btnPesquisar.Size = New System.Drawing.Size(34, 36)
        Me.btnPesquisar.TabIndex = 298
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat5)
        Me.TabPage4.Controls.Add(Me.cmdProdutos)
        Me.TabPage4.Controls.Add(Me.LblVendedorD)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.grdVGrupos)
        Me.TabPage4.Controls.Add(Me.cmdDataFimV)
        Me.TabPage4.Controls.Add(Me.cmdDataIniV)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.grdComissao)
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "TabPage4"
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Image = CType(resources.GetObject("PN_BotaoFlat5.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(560, 105)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.PN_ImageOff = My.Resources.Resources.list_p
        Me.PN_BotaoFlat5.PN_ImageOn = My.Resources.Resources.list_b
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(40, 35)
        Me.PN_BotaoFlat5.TabIndex = 312
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        '
        'cmdProdutos
        '
        Me.cmdProdutos.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.BorderSize = 0
        Me.cmdProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutos.Image = CType(resources.GetObject("cmdProdutos.Image"), System.Drawing.Image)
        Me.cmdProdutos.Location = New System.Drawing.Point(1049, 105)
        Me.cmdProdutos.Name = "cmdProdutos"
        Me.cmdProdutos.PN_ImageOff = My.Resources.Resources.produtos_z
        Me.cmdProdutos.PN_ImageOn = My.Resources.Resources.produto_p
        Me.cmdProdutos.Size = New System.Drawing.Size(41, 40)
        Me.cmdProdutos.TabIndex = 311
        Me.cmdProdutos.UseVisualStyleBackColor = False
        '
        'LblVendedorD
        '
        Me.LblVendedorD.AutoSize = True
        Me.LblVendedorD.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedorD.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVendedorD.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblVendedorD.Location = New System.Drawing.Point(863, 123)
        Me.LblVendedorD.Name = "LblVendedorD"
        Me.LblVendedorD.Size = New System.Drawing.Size(23, 20)
        Me.LblVendedorD.TabIndex = 310
        Me.LblVendedorD.Text = "xx"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label17.Location = New System.Drawing.Point(686, 123)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(170, 20)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "Vendas do vendedor(a) :"
        '
        'grdVGrupos
        '
        Me.grdVGrupos.AllowUserToAddRows = False
        Me.grdVGrupos.AllowUserToDeleteRows = False
        Me.grdVGrupos.AllowUserToResizeColumns = False
        Me.grdVGrupos.AllowUserToResizeRows = False
        DataGridViewCellStyle67.BackColor = System.Drawing.Color.Silver
        Me.grdVGrupos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle67
        Me.grdVGrupos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVGrupos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle68.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle68.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle68.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle68.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVGrupos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle68
        Me.grdVGrupos.ColumnHeadersHeight = 35
        Me.grdVGrupos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVGrupos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrupoCodVd, Me.GrupoVd, Me.vdItens, Me.vdGValor})
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle69.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVGrupos.DefaultCellStyle = DataGridViewCellStyle69
        Me.grdVGrupos.EnableHeadersVisualStyles = False
        Me.grdVGrupos.Location = New System.Drawing.Point(690, 151)
        Me.grdVGrupos.MultiSelect = False
        Me.grdVGrupos.Name = "grdVGrupos"
        Me.grdVGrupos.ReadOnly = True
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle70.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle70.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle70.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle70.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVGrupos.RowHeadersDefaultCellStyle = DataGridViewCellStyle70
        Me.grdVGrupos.RowHeadersVisible = False
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdVGrupos.RowsDefaultCellStyle = DataGridViewCellStyle71
        Me.grdVGrupos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVGrupos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVGrupos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVGrupos.ShowEditingIcon = False
        Me.grdVGrupos.Size = New System.Drawing.Size(424, 311)
        Me.grdVGrupos.TabIndex = 308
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
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GrupoVd.DefaultCellStyle = DataGridViewCellStyle72
        Me.GrupoVd.HeaderText = "Grupo"
        Me.GrupoVd.Name = "GrupoVd"
        Me.GrupoVd.ReadOnly = True
        Me.GrupoVd.Width = 175
        '
        'vdItens
        '
        Me.vdItens.DataPropertyName = "vdItens"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.vdItens.DefaultCellStyle = DataGridViewCellStyle73
        Me.vdItens.HeaderText = "Itens"
        Me.vdItens.Name = "vdItens"
        Me.vdItens.ReadOnly = True
        Me.vdItens.Width = 75
        '
        'vdGValor
        '
        Me.vdGValor.DataPropertyName = "Valor"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle74.Format = "N2"
        DataGridViewCellStyle74.NullValue = Nothing
        Me.vdGValor.DefaultCellStyle = DataGridViewCellStyle74
        Me.vdGValor.HeaderText = "Valor"
        Me.vdGValor.Name = "vdGValor"
        Me.vdGValor.ReadOnly = True
        Me.vdGValor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vdGValor.Width = 150
        '
        'cmdDataFimV
        '
        Me.cmdDataFimV.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataFimV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFimV.Location = New System.Drawing.Point(38, 79)
        Me.cmdDataFimV.Name = "cmdDataFimV"
        Me.cmdDataFimV.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataFimV.TabIndex = 307
        '
        'cmdDataIniV
        '
        Me.cmdDataIniV.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIniV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIniV.Location = New System.Drawing.Point(38, 53)
        Me.cmdDataIniV.Name = "cmdDataIniV"
        Me.cmdDataIniV.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataIniV.TabIndex = 306
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(35, 37)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 15)
        Me.Label15.TabIndex = 305
        Me.Label15.Text = "No período de :"
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(155, 53)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(34, 36)
        Me.PN_BotaoFlat2.TabIndex = 304
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label13.Location = New System.Drawing.Point(34, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 20)
        Me.Label13.TabIndex = 281
        Me.Label13.Text = "Vendas por vendedor(a)"
        '
        'grdComissao
        '
        Me.grdComissao.AllowUserToAddRows = False
        Me.grdComissao.AllowUserToDeleteRows = False
        Me.grdComissao.AllowUserToResizeColumns = False
        Me.grdComissao.AllowUserToResizeRows = False
        DataGridViewCellStyle75.BackColor = System.Drawing.Color.Silver
        Me.grdComissao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle75
        Me.grdComissao.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdComissao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdComissao.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdComissao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.grdComissao.ColumnHeadersHeight = 35
        Me.grdComissao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdComissao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vdVendedor, Me.QtdVendasVd, Me.vdVendas, Me.VdComissao, Me.vdCodigo})
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle77.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdComissao.DefaultCellStyle = DataGridViewCellStyle77
        Me.grdComissao.EnableHeadersVisualStyles = False
        Me.grdComissao.Location = New System.Drawing.Point(38, 151)
        Me.grdComissao.MultiSelect = False
        Me.grdComissao.Name = "grdComissao"
        Me.grdComissao.ReadOnly = True
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdComissao.RowHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.grdComissao.RowHeadersVisible = False
        Me.grdComissao.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.Color.Red
        Me.grdComissao.RowsDefaultCellStyle = DataGridViewCellStyle79
        Me.grdComissao.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdComissao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdComissao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdComissao.ShowEditingIcon = False
        Me.grdComissao.Size = New System.Drawing.Size(610, 311)
        Me.grdComissao.TabIndex = 280
        '
        'vdVendedor
        '
        Me.vdVendedor.DataPropertyName = "Grupo"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.vdVendedor.DefaultCellStyle = DataGridViewCellStyle80
        Me.vdVendedor.HeaderText = "Vendedor"
        Me.vdVendedor.Name = "vdVendedor"
        Me.vdVendedor.ReadOnly = True
        Me.vdVendedor.Width = 220
        '
        'QtdVendasVd
        '
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QtdVendasVd.DefaultCellStyle = DataGridViewCellStyle81
        Me.QtdVendasVd.HeaderText = "Qtd"
        Me.QtdVendasVd.Name = "QtdVendasVd"
        Me.QtdVendasVd.ReadOnly = True
        Me.QtdVendasVd.Width = 75
        '
        'vdVendas
        '
        Me.vdVendas.DataPropertyName = "Valor"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle82.Format = "N2"
        DataGridViewCellStyle82.NullValue = Nothing
        Me.vdVendas.DefaultCellStyle = DataGridViewCellStyle82
        Me.vdVendas.HeaderText = "Vendas"
        Me.vdVendas.Name = "vdVendas"
        Me.vdVendas.ReadOnly = True
        Me.vdVendas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vdVendas.Width = 150
        '
        'VdComissao
        '
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.Format = "N2"
        Me.VdComissao.DefaultCellStyle = DataGridViewCellStyle83
        Me.VdComissao.HeaderText = "Comissão"
        Me.VdComissao.Name = "VdComissao"
        Me.VdComissao.ReadOnly = True
        Me.VdComissao.Width = 135
        '
        'vdCodigo
        '
        DataGridViewCellStyle84.Format = "F"
        DataGridViewCellStyle84.NullValue = Nothing
        Me.vdCodigo.DefaultCellStyle = DataGridViewCellStyle84
        Me.vdCodigo.HeaderText = "Codigo"
        Me.vdCodigo.Name = "vdCodigo"
        Me.vdCodigo.ReadOnly = True
        Me.vdCodigo.Visible = False
        Me.vdCodigo.Width = 5
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.LblGrupoProd)
        Me.TabPage5.Controls.Add(Me.LblVendProd)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.cmdVoltarS)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.grdProd2)
        Me.TabPage5.Controls.Add(Me.LblTotEstornos)
        Me.TabPage5.Controls.Add(Me.LblTotalCusto)
        Me.TabPage5.Controls.Add(Me.LblTotalVenda)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1203, 519)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "TabPage5"
        '
        'LblGrupoProd
        '
        Me.LblGrupoProd.AutoSize = True
        Me.LblGrupoProd.BackColor = System.Drawing.Color.Transparent
        Me.LblGrupoProd.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGrupoProd.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblGrupoProd.Location = New System.Drawing.Point(256, 461)
        Me.LblGrupoProd.Name = "LblGrupoProd"
        Me.LblGrupoProd.Size = New System.Drawing.Size(37, 30)
        Me.LblGrupoProd.TabIndex = 314
        Me.LblGrupoProd.Text = "xx"
        '
        'LblVendProd
        '
        Me.LblVendProd.AutoSize = True
        Me.LblVendProd.BackColor = System.Drawing.Color.Transparent
        Me.LblVendProd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVendProd.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblVendProd.Location = New System.Drawing.Point(257, 431)
        Me.LblVendProd.Name = "LblVendProd"
        Me.LblVendProd.Size = New System.Drawing.Size(25, 20)
        Me.LblVendProd.TabIndex = 312
        Me.LblVendProd.Text = "xx"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label22.Location = New System.Drawing.Point(80, 431)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(170, 20)
        Me.Label22.TabIndex = 311
        Me.Label22.Text = "Vendas do vendedor(a) :"
        '
        'cmdVoltarS
        '
        Me.cmdVoltarS.BackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatAppearance.BorderSize = 0
        Me.cmdVoltarS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVoltarS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVoltarS.Image = CType(resources.GetObject("cmdVoltarS.Image"), System.Drawing.Image)
        Me.cmdVoltarS.Location = New System.Drawing.Point(923, 431)
        Me.cmdVoltarS.Name = "cmdVoltarS"
        Me.cmdVoltarS.PN_ImageOff = My.Resources.Resources.cancel_p
        Me.cmdVoltarS.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdVoltarS.Size = New System.Drawing.Size(39, 34)
        Me.cmdVoltarS.TabIndex = 298
        Me.cmdVoltarS.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label16.Location = New System.Drawing.Point(67, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 25)
        Me.Label16.TabIndex = 295
        Me.Label16.Text = "Produtos"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label18.Location = New System.Drawing.Point(545, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(146, 25)
        Me.Label18.TabIndex = 297
        Me.Label18.Text = "Outros estornos"
        '
        'grdProd2
        '
        Me.grdProd2.AllowUserToAddRows = False
        Me.grdProd2.AllowUserToOrderColumns = True
        Me.grdProd2.AllowUserToResizeRows = False
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdProd2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle85
        Me.grdProd2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdProd2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdProd2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle86.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProd2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle86
        Me.grdProd2.ColumnHeadersHeight = 34
        Me.grdProd2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProd2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.CodigoProduto2, Me.CodigoBarras2, Me.Descricao2, Me.Quantidade2, Me.Unidade2, Me.ValorUnitario2, Me.Subtotal, Me.ProdCusto, Me.DataGridViewTextBoxColumn2, Me.LucroP})
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle87.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle87.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle87.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle87.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle87.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle87.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProd2.DefaultCellStyle = DataGridViewCellStyle87
        Me.grdProd2.EnableHeadersVisualStyles = False
        Me.grdProd2.Location = New System.Drawing.Point(72, 123)
        Me.grdProd2.MultiSelect = False
        Me.grdProd2.Name = "grdProd2"
        Me.grdProd2.ReadOnly = True
        Me.grdProd2.RowHeadersVisible = False
        Me.grdProd2.RowTemplate.Height = 24
        Me.grdProd2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProd2.Size = New System.Drawing.Size(1056, 291)
        Me.grdProd2.TabIndex = 290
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
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodigoProduto2.DefaultCellStyle = DataGridViewCellStyle88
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
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle89.Format = "N"
        DataGridViewCellStyle89.NullValue = Nothing
        Me.Quantidade2.DefaultCellStyle = DataGridViewCellStyle89
        Me.Quantidade2.HeaderText = "Quant."
        Me.Quantidade2.Name = "Quantidade2"
        Me.Quantidade2.ReadOnly = True
        Me.Quantidade2.Width = 90
        '
        'Unidade2
        '
        Me.Unidade2.DataPropertyName = "Unidade"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Unidade2.DefaultCellStyle = DataGridViewCellStyle90
        Me.Unidade2.HeaderText = "Un."
        Me.Unidade2.Name = "Unidade2"
        Me.Unidade2.ReadOnly = True
        Me.Unidade2.Width = 45
        '
        'ValorUnitario2
        '
        Me.ValorUnitario2.DataPropertyName = "PMV"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle91.Format = "C2"
        DataGridViewCellStyle91.NullValue = Nothing
        Me.ValorUnitario2.DefaultCellStyle = DataGridViewCellStyle91
        Me.ValorUnitario2.HeaderText = "P.M.V."
        Me.ValorUnitario2.Name = "ValorUnitario2"
        Me.ValorUnitario2.ReadOnly = True
        '
        'Subtotal
        '
        Me.Subtotal.DataPropertyName = "Subtotal"
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle92.Format = "N2"
        DataGridViewCellStyle92.NullValue = Nothing
        Me.Subtotal.DefaultCellStyle = DataGridViewCellStyle92
        Me.Subtotal.HeaderText = "Subtotal"
        Me.Subtotal.Name = "Subtotal"
        Me.Subtotal.ReadOnly = True
        Me.Subtotal.Width = 120
        '
        'ProdCusto
        '
        Me.ProdCusto.DataPropertyName = "Custo"
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle93.Format = "N2"
        DataGridViewCellStyle93.NullValue = Nothing
        Me.ProdCusto.DefaultCellStyle = DataGridViewCellStyle93
        Me.ProdCusto.HeaderText = "Custo"
        Me.ProdCusto.Name = "ProdCusto"
        Me.ProdCusto.ReadOnly = True
        Me.ProdCusto.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "LucroV"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle94.Format = "N2"
        DataGridViewCellStyle94.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle94
        Me.DataGridViewTextBoxColumn2.HeaderText = "Lucro R$"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'LucroP
        '
        Me.LucroP.DataPropertyName = "LucroP"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle95.Format = "N1"
        DataGridViewCellStyle95.NullValue = Nothing
        Me.LucroP.DefaultCellStyle = DataGridViewCellStyle95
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
        Me.LblTotEstornos.Location = New System.Drawing.Point(570, 92)
        Me.LblTotEstornos.Name = "LblTotEstornos"
        Me.LblTotEstornos.Size = New System.Drawing.Size(144, 21)
        Me.LblTotEstornos.TabIndex = 296
        Me.LblTotEstornos.Text = "R$ 0,00"
        Me.LblTotEstornos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalCusto
        '
        Me.LblTotalCusto.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalCusto.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalCusto.ForeColor = System.Drawing.Color.White
        Me.LblTotalCusto.Location = New System.Drawing.Point(968, 87)
        Me.LblTotalCusto.Name = "LblTotalCusto"
        Me.LblTotalCusto.Size = New System.Drawing.Size(156, 21)
        Me.LblTotalCusto.TabIndex = 291
        Me.LblTotalCusto.Text = "R$ 0,00"
        Me.LblTotalCusto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalVenda
        '
        Me.LblTotalVenda.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalVenda.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblTotalVenda.ForeColor = System.Drawing.Color.White
        Me.LblTotalVenda.Location = New System.Drawing.Point(818, 86)
        Me.LblTotalVenda.Name = "LblTotalVenda"
        Me.LblTotalVenda.Size = New System.Drawing.Size(144, 21)
        Me.LblTotalVenda.TabIndex = 292
        Me.LblTotalVenda.Text = "R$ 0,00"
        Me.LblTotalVenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label19.Location = New System.Drawing.Point(817, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 25)
        Me.Label19.TabIndex = 293
        Me.Label19.Text = "Total Venda"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label20.Location = New System.Drawing.Point(987, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 25)
        Me.Label20.TabIndex = 294
        Me.Label20.Text = "Total Custo"
        '
        'lblTotalCustoGrupos
        '
        Me.lblTotalCustoGrupos.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalCustoGrupos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCustoGrupos.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTotalCustoGrupos.Location = New System.Drawing.Point(812, 44)
        Me.lblTotalCustoGrupos.Name = "lblTotalCustoGrupos"
        Me.lblTotalCustoGrupos.Size = New System.Drawing.Size(230, 25)
        Me.lblTotalCustoGrupos.TabIndex = 312
        Me.lblTotalCustoGrupos.Text = "0,00"
        Me.lblTotalCustoGrupos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalCustoGrupos.Visible = False
        '
        'f_vendaConsG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1203, 614)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_vendaConsG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_vendaConsG"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grdVPagto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grdDados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grdVGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdComissao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.grdProd2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
