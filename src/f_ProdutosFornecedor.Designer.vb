<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitulo As Label
    Friend WithEvents barTitulo As Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents LblProcessando As Label
    Friend WithEvents picIcone As PictureBox
    Friend WithEvents barRodape As Panel
    Friend WithEvents txtCPF As MaskedTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents lblCliente As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents cmdAtualizar As PN_BotaoFlat
    Friend WithEvents grdProd As DataGridView
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents grdProdG As DataGridView
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents Seleciona As DataGridViewCheckBoxColumn
    Friend WithEvents GCodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents GDescricao As DataGridViewTextBoxColumn
    Friend WithEvents GCodGrupo As DataGridViewTextBoxColumn
    Friend WithEvents GGrupo As DataGridViewTextBoxColumn
    Friend WithEvents chkTodas As CheckBox
    Friend WithEvents tabTPesq As PN_Tab
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents cmdGrupoEdit As PN_BotaoFlat
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents txtProcurar As TextBox
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents cmdProdEdit As PN_BotaoFlat
    Friend WithEvents Label7 As Label
    Friend WithEvents cmdGrupoFind As PN_BotaoFlat
    Friend WithEvents txtGrupoInterno As TextBox
    Friend WithEvents lblGrupo As Label
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents LblStatus As Label
    Friend WithEvents chkZerados As CheckBox
    Friend WithEvents chkPositivos As CheckBox
    Friend WithEvents chkNegativos As CheckBox
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents grdCompras As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents Label6 As Label
    Friend WithEvents grdVendas As DataGridView
    Friend WithEvents Label8 As Label
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents Label9 As Label
    Friend WithEvents lblCodigo As Label
    Friend WithEvents DataVd As DataGridViewTextBoxColumn
    Friend WithEvents QtdVenda As DataGridViewTextBoxColumn
    Friend WithEvents ValorVd As DataGridViewTextBoxColumn
    Friend WithEvents tabVendas As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents optTipoPeriodo As RadioButton
    Friend WithEvents optTipoUD As RadioButton
    Friend WithEvents Label17 As Label
    Friend WithEvents txtDiasVd As TextBox
    Friend WithEvents cmdFiltroVd As PN_BotaoFlat
    Friend WithEvents cmdDataFim As DateTimePicker
    Friend WithEvents cmdDataIni As DateTimePicker
    Friend WithEvents LblQtdVd As Label
    Friend WithEvents LblTAnulados As Label
    Friend WithEvents LblValorVd As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CodigoParticipante As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents NumeroNFe As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents cmdDesvincular As PN_BotaoFlat
    Friend WithEvents chkVendidos As CheckBox
    Friend WithEvents cmdFindGInt As PN_BotaoFlat
    Friend WithEvents txtGrupoInt As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblGrupoInt As Label
    Friend WithEvents cmdExcel As PN_BotaoFlat
    Friend WithEvents Id_PF As DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As DataGridViewTextBoxColumn
    Friend WithEvents CodigoFornecedor As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents Estoque As DataGridViewTextBoxColumn
    Friend WithEvents Unidade As DataGridViewTextBoxColumn
    Friend WithEvents Custo As DataGridViewTextBoxColumn
    Friend WithEvents Venda As DataGridViewTextBoxColumn
    Friend WithEvents PQtdVenda As DataGridViewTextBoxColumn
    Friend WithEvents PMV As DataGridViewTextBoxColumn
    Friend WithEvents TotalVendaRS As DataGridViewTextBoxColumn
    Friend WithEvents Divisor1 As DataGridViewTextBoxColumn
    Friend WithEvents Entrada As DataGridViewTextBoxColumn
    Friend WithEvents DataCompra As DataGridViewTextBoxColumn
    Friend WithEvents NotaFiscal As DataGridViewTextBoxColumn
    Friend WithEvents QuantidadeCompra As DataGridViewTextBoxColumn
    Friend WithEvents v2 As DataGridViewTextBoxColumn
    Friend WithEvents chkVendasM As CheckBox

    Private varShow As Boolean
    Private varMouseX As Single
    Private varMouseY As Single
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
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.cmdAtualizar = New ZenteVio.PN_BotaoFlat()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.grdProdG = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GCodGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.tabTPesq = New ZenteVio.PN_Tab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cmdGrupoEdit = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.txtProcurar = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.cmdProdEdit = New ZenteVio.PN_BotaoFlat()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.chkZerados = New System.Windows.Forms.CheckBox()
        Me.chkPositivos = New System.Windows.Forms.CheckBox()
        Me.chkNegativos = New System.Windows.Forms.CheckBox()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.grdCompras = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdVendas = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.DataVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtdVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorVd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabVendas = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.optTipoPeriodo = New System.Windows.Forms.RadioButton()
        Me.optTipoUD = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDiasVd = New System.Windows.Forms.TextBox()
        Me.cmdFiltroVd = New ZenteVio.PN_BotaoFlat()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.LblQtdVd = New System.Windows.Forms.Label()
        Me.LblTAnulados = New System.Windows.Forms.Label()
        Me.LblValorVd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CodigoParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDesvincular = New ZenteVio.PN_BotaoFlat()
        Me.chkVendidos = New System.Windows.Forms.CheckBox()
        Me.cmdFindGInt = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblGrupoInt = New System.Windows.Forms.Label()
        Me.cmdExcel = New ZenteVio.PN_BotaoFlat()
        Me.Id_PF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoFornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estoque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Custo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PQtdVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PMV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalVendaRS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Divisor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotaFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantidadeCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.v2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkVendasM = New System.Windows.Forms.CheckBox()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProdG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTPesq.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.grdCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVendas.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(984, 59)
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(414, 50)
        Me.lblTitulo.Text = "Produtos por Fornecedor"
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Location = New System.Drawing.Point(935, 5)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(43, 43)
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.Location = New System.Drawing.Point(884, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.produto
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
        Me.barRodape.Location = New System.Drawing.Point(0, 618)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(984, 22)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.Text = "Fornecedor"
        Me.Label1.TabIndex = 1
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCliente.Location = New System.Drawing.Point(10, 88)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(80, 23)
        Me.txtCliente.TabIndex = 3
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Location = New System.Drawing.Point(100, 88)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdClientesFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.UseVisualStyleBackColor = False
        Me.cmdClientesFind.TabIndex = 5
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(138, 88)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(250, 20)
        Me.lblCliente.Text = ""
        Me.lblCliente.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(398, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 18)
        Me.Label14.Text = "CPF / CNPJ"
        Me.Label14.TabIndex = 9
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPF.Location = New System.Drawing.Point(398, 88)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 11
        Me.txtCPF.Mask = "00.000.000/0000-00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(518, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 18)
        Me.Label10.Text = "Grupo"
        Me.Label10.TabIndex = 13
        '
        'txtGrupoInt
        '
        Me.txtGrupoInt.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupoInt.Location = New System.Drawing.Point(518, 88)
        Me.txtGrupoInt.Name = "txtGrupoInt"
        Me.txtGrupoInt.Size = New System.Drawing.Size(80, 23)
        Me.txtGrupoInt.TabIndex = 15
        '
        'cmdFindGInt
        '
        Me.cmdFindGInt.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindGInt.FlatAppearance.BorderSize = 0
        Me.cmdFindGInt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGInt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindGInt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindGInt.Location = New System.Drawing.Point(608, 88)
        Me.cmdFindGInt.Name = "cmdFindGInt"
        Me.cmdFindGInt.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindGInt.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindGInt.Size = New System.Drawing.Size(28, 27)
        Me.cmdFindGInt.UseVisualStyleBackColor = False
        Me.cmdFindGInt.TabIndex = 17
        '
        'lblGrupoInt
        '
        Me.lblGrupoInt.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupoInt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupoInt.ForeColor = System.Drawing.Color.Black
        Me.lblGrupoInt.Location = New System.Drawing.Point(646, 88)
        Me.lblGrupoInt.Name = "lblGrupoInt"
        Me.lblGrupoInt.Size = New System.Drawing.Size(180, 20)
        Me.lblGrupoInt.Text = ""
        Me.lblGrupoInt.TabIndex = 19
        '
        'chkZerados
        '
        Me.chkZerados.AutoSize = True
        Me.chkZerados.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkZerados.ForeColor = System.Drawing.Color.White
        Me.chkZerados.Location = New System.Drawing.Point(10, 120)
        Me.chkZerados.Name = "chkZerados"
        Me.chkZerados.Size = New System.Drawing.Size(90, 20)
        Me.chkZerados.Text = "Zerados"
        Me.chkZerados.TabIndex = 21
        Me.chkZerados.Checked = True
        Me.chkZerados.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkPositivos
        '
        Me.chkPositivos.AutoSize = True
        Me.chkPositivos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPositivos.ForeColor = System.Drawing.Color.White
        Me.chkPositivos.Location = New System.Drawing.Point(110, 120)
        Me.chkPositivos.Name = "chkPositivos"
        Me.chkPositivos.Size = New System.Drawing.Size(90, 20)
        Me.chkPositivos.Text = "Positivos"
        Me.chkPositivos.TabIndex = 23
        Me.chkPositivos.Checked = True
        Me.chkPositivos.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkNegativos
        '
        Me.chkNegativos.AutoSize = True
        Me.chkNegativos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNegativos.ForeColor = System.Drawing.Color.White
        Me.chkNegativos.Location = New System.Drawing.Point(210, 120)
        Me.chkNegativos.Name = "chkNegativos"
        Me.chkNegativos.Size = New System.Drawing.Size(90, 20)
        Me.chkNegativos.Text = "Negativos"
        Me.chkNegativos.TabIndex = 25
        '
        'chkVendidos
        '
        Me.chkVendidos.AutoSize = True
        Me.chkVendidos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkVendidos.ForeColor = System.Drawing.Color.White
        Me.chkVendidos.Location = New System.Drawing.Point(310, 120)
        Me.chkVendidos.Name = "chkVendidos"
        Me.chkVendidos.Size = New System.Drawing.Size(102, 20)
        Me.chkVendidos.Text = "Só vendidos"
        Me.chkVendidos.TabIndex = 27
        '
        'chkVendasM
        '
        Me.chkVendasM.AutoSize = True
        Me.chkVendasM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkVendasM.ForeColor = System.Drawing.Color.White
        Me.chkVendasM.Location = New System.Drawing.Point(422, 120)
        Me.chkVendasM.Name = "chkVendasM"
        Me.chkVendasM.Size = New System.Drawing.Size(123, 20)
        Me.chkVendasM.Text = "Vendas por mês"
        Me.chkVendasM.TabIndex = 29
        '
        'cmdAtualizar
        '
        Me.cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAtualizar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdAtualizar.ForeColor = System.Drawing.Color.White
        Me.cmdAtualizar.Location = New System.Drawing.Point(555, 120)
        Me.cmdAtualizar.Name = "cmdAtualizar"
        Me.cmdAtualizar.Size = New System.Drawing.Size(90, 30)
        Me.cmdAtualizar.Text = "Atualizar"
        Me.cmdAtualizar.UseVisualStyleBackColor = False
        Me.cmdAtualizar.TabIndex = 31
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdNew.ForeColor = System.Drawing.Color.White
        Me.cmdNew.Location = New System.Drawing.Point(655, 120)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(90, 30)
        Me.cmdNew.Text = "Incluir"
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.cmdNew.TabIndex = 33
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdImprimir.ForeColor = System.Drawing.Color.White
        Me.cmdImprimir.Location = New System.Drawing.Point(755, 120)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(90, 30)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.UseVisualStyleBackColor = False
        Me.cmdImprimir.TabIndex = 35
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdExcel.ForeColor = System.Drawing.Color.White
        Me.cmdExcel.Location = New System.Drawing.Point(855, 120)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(90, 30)
        Me.cmdExcel.Text = "Excel"
        Me.cmdExcel.UseVisualStyleBackColor = False
        Me.cmdExcel.TabIndex = 37
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 18)
        Me.Label3.Text = ""
        Me.Label3.TabIndex = 39
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(840, 90)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.TabIndex = 41
        Me.LblProcessando.Visible = False
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Location = New System.Drawing.Point(10, 155)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 435)
        Me.tab1.TabIndex = 42
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.cmdDesvincular)
        Me.TabPage3.Controls.Add(Me.grdProd)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.lblCodigo)
        Me.TabPage3.Controls.Add(Me.cmdFiltroVd)
        Me.TabPage3.Controls.Add(Me.tabVendas)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.grdCompras)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage3.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 427)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 43
        '
        'cmdDesvincular
        '
        Me.cmdDesvincular.BackColor = System.Drawing.Color.Transparent
        Me.cmdDesvincular.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDesvincular.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDesvincular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDesvincular.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdDesvincular.ForeColor = System.Drawing.Color.White
        Me.cmdDesvincular.Location = New System.Drawing.Point(635, 394)
        Me.cmdDesvincular.Name = "cmdDesvincular"
        Me.cmdDesvincular.Size = New System.Drawing.Size(104, 30)
        Me.cmdDesvincular.Text = "Desvincular"
        Me.cmdDesvincular.UseVisualStyleBackColor = False
        Me.cmdDesvincular.TabIndex = 45
        '
        'grdProd
        '
        Me.grdProd.AllowUserToResizeRows = False
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_PF, Me.CodigoProduto, Me.CodBarras, Me.CodigoFornecedor, Me.Descricao, Me.Estoque, Me.Unidade, Me.Custo, Me.Venda, Me.PQtdVenda, Me.PMV, Me.TotalVendaRS, Me.Divisor1, Me.Entrada, Me.DataCompra, Me.NotaFiscal, Me.QuantidadeCompra, Me.v2})
        Me.grdProd.Location = New System.Drawing.Point(5, 5)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.RowHeadersWidth = 25
        Me.grdProd.Size = New System.Drawing.Size(620, 400)
        Me.grdProd.TabIndex = 46
        Me.grdProd.AllowUserToAddRows = False
        Me.grdProd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Id_PF
        '
        Me.Id_PF.DataPropertyName = "Id"
        Me.Id_PF.HeaderText = "ID"
        Me.Id_PF.Name = "Id_PF"
        Me.Id_PF.Visible = False
        '
        'CodigoProduto
        '
        Me.CodigoProduto.DataPropertyName = "CodigoProduto"
        Me.CodigoProduto.HeaderText = "Código"
        Me.CodigoProduto.Name = "CodigoProduto"
        '
        'CodBarras
        '
        Me.CodBarras.DataPropertyName = "PCodigoBarras"
        Me.CodBarras.HeaderText = "Cód. barras"
        Me.CodBarras.Name = "CodBarras"
        '
        'CodigoFornecedor
        '
        Me.CodigoFornecedor.DataPropertyName = "CodigoFornecedor"
        Me.CodigoFornecedor.HeaderText = "Cód. fornecedor"
        Me.CodigoFornecedor.Name = "CodigoFornecedor"
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "Descricao"
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        '
        'Estoque
        '
        Me.Estoque.DataPropertyName = "Estoque"
        Me.Estoque.HeaderText = "Estoque"
        Me.Estoque.Name = "Estoque"
        '
        'Unidade
        '
        Me.Unidade.DataPropertyName = "Unidade"
        Me.Unidade.HeaderText = "Unidade"
        Me.Unidade.Name = "Unidade"
        '
        'Custo
        '
        Me.Custo.DataPropertyName = "pcusto"
        Me.Custo.HeaderText = "Custo"
        Me.Custo.Name = "Custo"
        '
        'Venda
        '
        Me.Venda.DataPropertyName = "PVenda"
        Me.Venda.HeaderText = "Venda"
        Me.Venda.Name = "Venda"
        '
        'PQtdVenda
        '
        Me.PQtdVenda.DataPropertyName = "PQtdVenda"
        Me.PQtdVenda.HeaderText = "Qtd. vendida"
        Me.PQtdVenda.Name = "PQtdVenda"
        '
        'PMV
        '
        Me.PMV.DataPropertyName = "PMV"
        Me.PMV.HeaderText = "Média/mês"
        Me.PMV.Name = "PMV"
        '
        'TotalVendaRS
        '
        Me.TotalVendaRS.DataPropertyName = "TotalVendaRS"
        Me.TotalVendaRS.HeaderText = "Total vendido"
        Me.TotalVendaRS.Name = "TotalVendaRS"
        '
        'Divisor1
        '
        Me.Divisor1.HeaderText = ""
        Me.Divisor1.Name = "Divisor1"
        '
        'Entrada
        '
        Me.Entrada.DataPropertyName = "Entrada"
        Me.Entrada.HeaderText = "Entrada"
        Me.Entrada.Name = "Entrada"
        '
        'DataCompra
        '
        Me.DataCompra.DataPropertyName = "DataCompra"
        Me.DataCompra.HeaderText = "Últ. compra"
        Me.DataCompra.Name = "DataCompra"
        '
        'NotaFiscal
        '
        Me.NotaFiscal.DataPropertyName = "NotaFiscal"
        Me.NotaFiscal.HeaderText = "Nota fiscal"
        Me.NotaFiscal.Name = "NotaFiscal"
        '
        'QuantidadeCompra
        '
        Me.QuantidadeCompra.DataPropertyName = "QuantidadeCompra"
        Me.QuantidadeCompra.HeaderText = "Qtd. compra"
        Me.QuantidadeCompra.Name = "QuantidadeCompra"
        '
        'v2
        '
        Me.v2.HeaderText = ""
        Me.v2.Name = "v2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(635, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 18)
        Me.Label9.Text = "Produto"
        Me.Label9.TabIndex = 48
        '
        'lblCodigo
        '
        Me.lblCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCodigo.ForeColor = System.Drawing.Color.Black
        Me.lblCodigo.Location = New System.Drawing.Point(635, 23)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(220, 20)
        Me.lblCodigo.Text = ""
        Me.lblCodigo.TabIndex = 50
        '
        'cmdFiltroVd
        '
        Me.cmdFiltroVd.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroVd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroVd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltroVd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltroVd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiltroVd.ForeColor = System.Drawing.Color.White
        Me.cmdFiltroVd.Location = New System.Drawing.Point(865, 15)
        Me.cmdFiltroVd.Name = "cmdFiltroVd"
        Me.cmdFiltroVd.Size = New System.Drawing.Size(90, 30)
        Me.cmdFiltroVd.Text = "Período"
        Me.cmdFiltroVd.UseVisualStyleBackColor = False
        Me.cmdFiltroVd.TabIndex = 52
        '
        'tabVendas
        '
        Me.tabVendas.Controls.Add(Me.TabPage1)
        Me.tabVendas.Controls.Add(Me.TabPage2)
        Me.tabVendas.Location = New System.Drawing.Point(635, 50)
        Me.tabVendas.Name = "tabVendas"
        Me.tabVendas.SelectedIndex = 0
        Me.tabVendas.Size = New System.Drawing.Size(310, 200)
        Me.tabVendas.TabIndex = 53
        Me.tabVendas.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabVendas.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.grdVendas)
        Me.TabPage1.Controls.Add(Me.LblQtdVd)
        Me.TabPage1.Controls.Add(Me.LblValorVd)
        Me.TabPage1.Controls.Add(Me.LblTAnulados)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(302, 192)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 54
        '
        'grdVendas
        '
        Me.grdVendas.AllowUserToResizeRows = False
        Me.grdVendas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataVd, Me.QtdVenda, Me.ValorVd})
        Me.grdVendas.Location = New System.Drawing.Point(0, 0)
        Me.grdVendas.Name = "grdVendas"
        Me.grdVendas.RowHeadersWidth = 25
        Me.grdVendas.Size = New System.Drawing.Size(300, 150)
        Me.grdVendas.TabIndex = 55
        Me.grdVendas.AllowUserToAddRows = False
        Me.grdVendas.ReadOnly = True
        '
        'DataVd
        '
        Me.DataVd.DataPropertyName = "datavd"
        Me.DataVd.HeaderText = "Data"
        Me.DataVd.Name = "DataVd"
        '
        'QtdVenda
        '
        Me.QtdVenda.DataPropertyName = "QtdVenda"
        Me.QtdVenda.HeaderText = "Qtd."
        Me.QtdVenda.Name = "QtdVenda"
        '
        'ValorVd
        '
        Me.ValorVd.DataPropertyName = "ValorVd"
        Me.ValorVd.HeaderText = "Valor"
        Me.ValorVd.Name = "ValorVd"
        '
        'LblQtdVd
        '
        Me.LblQtdVd.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblQtdVd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblQtdVd.ForeColor = System.Drawing.Color.Black
        Me.LblQtdVd.Location = New System.Drawing.Point(10, 155)
        Me.LblQtdVd.Name = "LblQtdVd"
        Me.LblQtdVd.Size = New System.Drawing.Size(110, 20)
        Me.LblQtdVd.Text = "0"
        Me.LblQtdVd.TabIndex = 57
        '
        'LblValorVd
        '
        Me.LblValorVd.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblValorVd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblValorVd.ForeColor = System.Drawing.Color.Black
        Me.LblValorVd.Location = New System.Drawing.Point(130, 155)
        Me.LblValorVd.Name = "LblValorVd"
        Me.LblValorVd.Size = New System.Drawing.Size(110, 20)
        Me.LblValorVd.Text = "0,00"
        Me.LblValorVd.TabIndex = 59
        '
        'LblTAnulados
        '
        Me.LblTAnulados.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTAnulados.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTAnulados.ForeColor = System.Drawing.Color.Black
        Me.LblTAnulados.Location = New System.Drawing.Point(250, 155)
        Me.LblTAnulados.Name = "LblTAnulados"
        Me.LblTAnulados.Size = New System.Drawing.Size(40, 20)
        Me.LblTAnulados.Text = ""
        Me.LblTAnulados.TabIndex = 61
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.optTipoPeriodo)
        Me.TabPage2.Controls.Add(Me.cmdDataIni)
        Me.TabPage2.Controls.Add(Me.cmdDataFim)
        Me.TabPage2.Controls.Add(Me.optTipoUD)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.txtDiasVd)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(302, 192)
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.TabIndex = 62
        '
        'optTipoPeriodo
        '
        Me.optTipoPeriodo.AutoSize = True
        Me.optTipoPeriodo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTipoPeriodo.ForeColor = System.Drawing.Color.White
        Me.optTipoPeriodo.Location = New System.Drawing.Point(10, 10)
        Me.optTipoPeriodo.Name = "optTipoPeriodo"
        Me.optTipoPeriodo.Size = New System.Drawing.Size(90, 20)
        Me.optTipoPeriodo.Text = "Período"
        Me.optTipoPeriodo.TabIndex = 64
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(110, 28)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataIni.TabIndex = 66
        Me.cmdDataIni.ShowCheckBox = True
        Me.cmdDataIni.Checked = False
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataFim.Location = New System.Drawing.Point(10, 74)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.Size = New System.Drawing.Size(100, 23)
        Me.cmdDataFim.TabIndex = 68
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Checked = False
        '
        'optTipoUD
        '
        Me.optTipoUD.AutoSize = True
        Me.optTipoUD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTipoUD.ForeColor = System.Drawing.Color.White
        Me.optTipoUD.Location = New System.Drawing.Point(10, 102)
        Me.optTipoUD.Name = "optTipoUD"
        Me.optTipoUD.Size = New System.Drawing.Size(109, 20)
        Me.optTipoUD.Text = "Últimos dias"
        Me.optTipoUD.TabIndex = 70
        Me.optTipoUD.Checked = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(129, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 18)
        Me.Label17.Text = "Últimos dias"
        Me.Label17.TabIndex = 72
        '
        'txtDiasVd
        '
        Me.txtDiasVd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDiasVd.Location = New System.Drawing.Point(129, 120)
        Me.txtDiasVd.Name = "txtDiasVd"
        Me.txtDiasVd.Size = New System.Drawing.Size(50, 23)
        Me.txtDiasVd.TabIndex = 74
        Me.txtDiasVd.Text = "90"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(635, 255)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 18)
        Me.Label4.Text = "Últimas compras"
        Me.Label4.TabIndex = 76
        '
        'grdCompras
        '
        Me.grdCompras.AllowUserToResizeRows = False
        Me.grdCompras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCompras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoParticipante, Me.DataGridViewTextBoxColumn4, Me.NumeroNFe, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn11})
        Me.grdCompras.Location = New System.Drawing.Point(635, 273)
        Me.grdCompras.Name = "grdCompras"
        Me.grdCompras.RowHeadersWidth = 25
        Me.grdCompras.Size = New System.Drawing.Size(310, 120)
        Me.grdCompras.TabIndex = 77
        Me.grdCompras.AllowUserToAddRows = False
        Me.grdCompras.ReadOnly = True
        '
        'CodigoParticipante
        '
        Me.CodigoParticipante.DataPropertyName = "CodigoParticipante"
        Me.CodigoParticipante.HeaderText = "Cód."
        Me.CodigoParticipante.Name = "CodigoParticipante"
        Me.CodigoParticipante.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "nomeparticipante"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Fornecedor"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'NumeroNFe
        '
        Me.NumeroNFe.DataPropertyName = "numeronfe"
        Me.NumeroNFe.HeaderText = "NF-e"
        Me.NumeroNFe.Name = "NumeroNFe"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "dataentrada"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Entrada"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Quantidade"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Qtd."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "ValorUnitario"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Vl. unit."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 18)
        Me.Label5.Text = ""
        Me.Label5.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 18)
        Me.Label6.Text = ""
        Me.Label6.TabIndex = 81
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 18)
        Me.Label8.Text = ""
        Me.Label8.TabIndex = 83
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat1.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(0, 0)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat1.Text = ""
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 85
        Me.PN_BotaoFlat1.Visible = False
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(0, 0)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat2.Text = ""
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 87
        Me.PN_BotaoFlat2.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.tabTPesq)
        Me.TabPage4.Controls.Add(Me.chkTodas)
        Me.TabPage4.Controls.Add(Me.cmdGravar)
        Me.TabPage4.Controls.Add(Me.cmdCancelar)
        Me.TabPage4.Controls.Add(Me.grdProdG)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 427)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 88
        '
        'tabTPesq
        '
        Me.tabTPesq.Controls.Add(Me.TabPage7)
        Me.tabTPesq.Controls.Add(Me.TabPage8)
        Me.tabTPesq.Location = New System.Drawing.Point(10, 10)
        Me.tabTPesq.Name = "tabTPesq"
        Me.tabTPesq.SelectedIndex = 0
        Me.tabTPesq.Size = New System.Drawing.Size(520, 80)
        Me.tabTPesq.TabIndex = 89
        Me.tabTPesq.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabTPesq.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label2)
        Me.TabPage7.Controls.Add(Me.txtProcurar)
        Me.TabPage7.Controls.Add(Me.cmdFind)
        Me.TabPage7.Controls.Add(Me.cmdGrupoEdit)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(512, 72)
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.TabIndex = 90
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 18)
        Me.Label2.Text = "Procurar (descrição)"
        Me.Label2.TabIndex = 92
        '
        'txtProcurar
        '
        Me.txtProcurar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtProcurar.Location = New System.Drawing.Point(10, 28)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(250, 23)
        Me.txtProcurar.TabIndex = 94
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Location = New System.Drawing.Point(270, 28)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdFind.UseVisualStyleBackColor = False
        Me.cmdFind.TabIndex = 96
        '
        'cmdGrupoEdit
        '
        Me.cmdGrupoEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoEdit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGrupoEdit.ForeColor = System.Drawing.Color.White
        Me.cmdGrupoEdit.Location = New System.Drawing.Point(308, 10)
        Me.cmdGrupoEdit.Name = "cmdGrupoEdit"
        Me.cmdGrupoEdit.Size = New System.Drawing.Size(90, 30)
        Me.cmdGrupoEdit.Text = "Por grupo"
        Me.cmdGrupoEdit.UseVisualStyleBackColor = False
        Me.cmdGrupoEdit.TabIndex = 98
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage8.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage8.Controls.Add(Me.lblGrupo)
        Me.TabPage8.Controls.Add(Me.cmdProdEdit)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(512, 72)
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.TabIndex = 99
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 18)
        Me.Label7.Text = "Grupo"
        Me.Label7.TabIndex = 101
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtGrupoInterno.Location = New System.Drawing.Point(10, 28)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(110, 23)
        Me.txtGrupoInterno.TabIndex = 103
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Location = New System.Drawing.Point(130, 28)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        Me.cmdGrupoFind.TabIndex = 105
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(168, 28)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(200, 20)
        Me.lblGrupo.Text = ""
        Me.lblGrupo.TabIndex = 107
        '
        'cmdProdEdit
        '
        Me.cmdProdEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdEdit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdEdit.ForeColor = System.Drawing.Color.White
        Me.cmdProdEdit.Location = New System.Drawing.Point(378, 10)
        Me.cmdProdEdit.Name = "cmdProdEdit"
        Me.cmdProdEdit.Size = New System.Drawing.Size(120, 30)
        Me.cmdProdEdit.Text = "Por descrição"
        Me.cmdProdEdit.UseVisualStyleBackColor = False
        Me.cmdProdEdit.TabIndex = 109
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(10, 95)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(90, 20)
        Me.chkTodas.Text = "Todos"
        Me.chkTodas.TabIndex = 111
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(110, 95)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 113
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(210, 95)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 115
        '
        'grdProdG
        '
        Me.grdProdG.AllowUserToResizeRows = False
        Me.grdProdG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProdG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Seleciona, Me.GCodigoProduto, Me.GDescricao, Me.GCodGrupo, Me.GGrupo})
        Me.grdProdG.Location = New System.Drawing.Point(10, 130)
        Me.grdProdG.Name = "grdProdG"
        Me.grdProdG.RowHeadersWidth = 25
        Me.grdProdG.Size = New System.Drawing.Size(940, 290)
        Me.grdProdG.TabIndex = 116
        Me.grdProdG.AllowUserToAddRows = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = "Sel."
        Me.Seleciona.Name = "Seleciona"
        '
        'GCodigoProduto
        '
        Me.GCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.GCodigoProduto.HeaderText = "Código"
        Me.GCodigoProduto.Name = "GCodigoProduto"
        '
        'GDescricao
        '
        Me.GDescricao.DataPropertyName = "Descricao"
        Me.GDescricao.HeaderText = "Descrição"
        Me.GDescricao.Name = "GDescricao"
        '
        'GCodGrupo
        '
        Me.GCodGrupo.DataPropertyName = "Grupo"
        Me.GCodGrupo.HeaderText = "Cód. grupo"
        Me.GCodGrupo.Name = "GCodGrupo"
        '
        'GGrupo
        '
        Me.GGrupo.DataPropertyName = "grupoDesc"
        Me.GGrupo.HeaderText = "Grupo"
        Me.GGrupo.Name = "GGrupo"
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.Black
        Me.LblStatus.Location = New System.Drawing.Point(10, 594)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(400, 20)
        Me.LblStatus.Text = ""
        Me.LblStatus.TabIndex = 118
        '
        'f_ProdutosFornecedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdAtualizar)
        Me.Controls.Add(Me.chkVendasM)
        Me.Controls.Add(Me.chkVendidos)
        Me.Controls.Add(Me.chkNegativos)
        Me.Controls.Add(Me.chkPositivos)
        Me.Controls.Add(Me.chkZerados)
        Me.Controls.Add(Me.lblGrupoInt)
        Me.Controls.Add(Me.cmdFindGInt)
        Me.Controls.Add(Me.txtGrupoInt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCPF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_ProdutosFornecedor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produtos por Fornecedor"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabVendas.ResumeLayout(False)
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tabTPesq.ResumeLayout(False)
        CType(Me.grdProdG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
