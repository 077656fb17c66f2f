<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_vendaConsCli
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_vendaConsCli))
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
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.cmdFiltro = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.Tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblSelecionado = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.LblPontos = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdPremiado = New ZenteVio.PN_BotaoFlat()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblTotalBruto = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.LblLiq = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblEst = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.LblCancel = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdVendas = New System.Windows.Forms.DataGridView()
        Me.vId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoTipoVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selecionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.vData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNfce = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNfe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ControleRND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkPremiadas = New System.Windows.Forms.CheckBox()
        Me.chbCanceladas = New System.Windows.Forms.CheckBox()
        Me.chbEstornos = New System.Windows.Forms.CheckBox()
        Me.chbVendas = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdTopClientes = New System.Windows.Forms.DataGridView()
        Me.CodCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdTopClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.PN_BotaoFlat2)
        Me.barTitulo.Controls.Add(Me.cmdFiltro)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.LblProcessando)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1275, 59)
        Me.barTitulo.TabIndex = 103
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(1102, 9)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.list_b
        Me.PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.list_p
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(41, 36)
        Me.PN_BotaoFlat2.TabIndex = 274
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        '
        'cmdFiltro
        '
        Me.cmdFiltro.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatAppearance.BorderSize = 0
        Me.cmdFiltro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltro.Image = CType(resources.GetObject("cmdFiltro.Image"), System.Drawing.Image)
        Me.cmdFiltro.Location = New System.Drawing.Point(1167, 8)
        Me.cmdFiltro.Name = "cmdFiltro"
        Me.cmdFiltro.PN_ImageOff = My.Resources.Resources.filtro_b
        Me.cmdFiltro.PN_ImageOn = My.Resources.Resources.filtro_P
        Me.cmdFiltro.Size = New System.Drawing.Size(41, 40)
        Me.cmdFiltro.TabIndex = 273
        Me.cmdFiltro.UseVisualStyleBackColor = False
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Clientes
        Me.picIcone.Location = New System.Drawing.Point(12, 10)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(32, 42)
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
        Me.cmdMinimizar.Location = New System.Drawing.Point(702, 2)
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
        Me.cmdSair.Location = New System.Drawing.Point(1224, 6)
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
        Me.lblTitulo.Location = New System.Drawing.Point(47, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(417, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Consulta Vendas Cliente"
        '
        'LblProcessando
        '
        Me.LblProcessando.AutoSize = True
        Me.LblProcessando.BackColor = System.Drawing.Color.Transparent
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.White
        Me.LblProcessando.Location = New System.Drawing.Point(549, 34)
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
        Me.barRodape.Size = New System.Drawing.Size(1275, 23)
        Me.barRodape.TabIndex = 215
        '
        'Tab1
        '
        Me.Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 59)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(1275, 532)
        Me.Tab1.TabIndex = 247
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.txtCPF)
        Me.TabPage1.Controls.Add(Me.LblSelecionado)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.chkTodas)
        Me.TabPage1.Controls.Add(Me.LblPontos)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cmdPremiado)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.LblTotalBruto)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.lblCliente)
        Me.TabPage1.Controls.Add(Me.cmdClientesFind)
        Me.TabPage1.Controls.Add(Me.LblLiq)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.LblEst)
        Me.TabPage1.Controls.Add(Me.txtCliente)
        Me.TabPage1.Controls.Add(Me.LblCancel)
        Me.TabPage1.Controls.Add(Me.Label78)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdDataFim)
        Me.TabPage1.Controls.Add(Me.cmdDataIni)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.grdVendas)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1275, 519)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "TabPage1"
        '
        'LblSelecionado
        '
        Me.LblSelecionado.BackColor = System.Drawing.Color.Transparent
        Me.LblSelecionado.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSelecionado.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblSelecionado.Location = New System.Drawing.Point(823, 63)
        Me.LblSelecionado.Name = "LblSelecionado"
        Me.LblSelecionado.Size = New System.Drawing.Size(78, 38)
        Me.LblSelecionado.TabIndex = 308
        Me.LblSelecionado.Text = "0"
        Me.LblSelecionado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Azure
        Me.Label10.Location = New System.Drawing.Point(810, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 20)
        Me.Label10.TabIndex = 307
        Me.Label10.Text = "Selecionadas"
        '
        'chkTodas
        '
        Me.chkTodas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(46, 133)
        Me.chkTodas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(112, 19)
        Me.chkTodas.TabIndex = 306
        Me.chkTodas.Text = "Selecionar todas"
        Me.chkTodas.UseVisualStyleBackColor = True
        '
        'LblPontos
        '
        Me.LblPontos.BackColor = System.Drawing.Color.Transparent
        Me.LblPontos.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPontos.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.LblPontos.Location = New System.Drawing.Point(705, 63)
        Me.LblPontos.Name = "LblPontos"
        Me.LblPontos.Size = New System.Drawing.Size(78, 38)
        Me.LblPontos.TabIndex = 305
        Me.LblPontos.Text = "0"
        Me.LblPontos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Azure
        Me.Label9.Location = New System.Drawing.Point(675, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 20)
        Me.Label9.TabIndex = 304
        Me.Label9.Text = "Pontuação total"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(987, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 15)
        Me.Label2.TabIndex = 303
        Me.Label2.Text = "Assinalar como venda(s) premiada"
        '
        'cmdPremiado
        '
        Me.cmdPremiado.BackColor = System.Drawing.Color.Transparent
        Me.cmdPremiado.FlatAppearance.BorderSize = 0
        Me.cmdPremiado.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPremiado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPremiado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPremiado.Image = CType(resources.GetObject("cmdPremiado.Image"), System.Drawing.Image)
        Me.cmdPremiado.Location = New System.Drawing.Point(941, 60)
        Me.cmdPremiado.Name = "cmdPremiado"
        Me.cmdPremiado.PN_ImageOff = My.Resources.Resources.promocao_p
        Me.cmdPremiado.PN_ImageOn = My.Resources.Resources.promocao_b
        Me.cmdPremiado.Size = New System.Drawing.Size(40, 41)
        Me.cmdPremiado.TabIndex = 302
        Me.cmdPremiado.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(401, 57)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 15)
        Me.Label14.TabIndex = 300
        Me.Label14.Text = "CPF / CNPJ"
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
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(89, 73)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(309, 27)
        Me.lblCliente.TabIndex = 278
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClientesFind
        '
        Me.cmdClientesFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.BorderSize = 0
        Me.cmdClientesFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesFind.Image = CType(resources.GetObject("cmdClientesFind.Image"), System.Drawing.Image)
        Me.cmdClientesFind.Location = New System.Drawing.Point(557, 74)
        Me.cmdClientesFind.Name = "cmdClientesFind"
        Me.cmdClientesFind.PN_ImageOff = CType(resources.GetObject("cmdClientesFind.PN_ImageOff"), System.Drawing.Image)
        Me.cmdClientesFind.PN_ImageOn = CType(resources.GetObject("cmdClientesFind.PN_ImageOn"), System.Drawing.Image)
        Me.cmdClientesFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesFind.TabIndex = 285
        Me.cmdClientesFind.UseVisualStyleBackColor = False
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(30, 56)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 276
        Me.Label7.Text = "Cliente"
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
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Location = New System.Drawing.Point(34, 73)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(55, 27)
        Me.txtCliente.TabIndex = 277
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
        Me.cmdDataFim.Location = New System.Drawing.Point(976, 412)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Size = New System.Drawing.Size(114, 20)
        Me.cmdDataFim.TabIndex = 286
        Me.cmdDataFim.Visible = False
        '
        'cmdDataIni
        '
        Me.cmdDataIni.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataIni.Location = New System.Drawing.Point(976, 387)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.ShowCheckBox = True
        Me.cmdDataIni.Size = New System.Drawing.Size(114, 20)
        Me.cmdDataIni.TabIndex = 285
        Me.cmdDataIni.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(973, 371)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 15)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "No período de :"
        Me.Label6.Visible = False
        '
        'grdVendas
        '
        Me.grdVendas.AllowUserToAddRows = False
        Me.grdVendas.AllowUserToDeleteRows = False
        Me.grdVendas.AllowUserToResizeColumns = False
        Me.grdVendas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grdVendas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdVendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdVendas.ColumnHeadersHeight = 35
        Me.grdVendas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vId, Me.CodigoTipoVenda, Me.Situacao, Me.Selecionar, Me.vData, Me.vHora, Me.vNfce, Me.vNfe, Me.Vendedor, Me.vUsuario, Me.vTotal, Me.ControleRND})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVendas.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdVendas.EnableHeadersVisualStyles = False
        Me.grdVendas.Location = New System.Drawing.Point(33, 157)
        Me.grdVendas.MultiSelect = False
        Me.grdVendas.Name = "grdVendas"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdVendas.RowHeadersVisible = False
        Me.grdVendas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Red
        Me.grdVendas.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdVendas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVendas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVendas.ShowEditingIcon = False
        Me.grdVendas.Size = New System.Drawing.Size(908, 319)
        Me.grdVendas.TabIndex = 272
        '
        'vId
        '
        Me.vId.DataPropertyName = "Id"
        Me.vId.HeaderText = "Código"
        Me.vId.Name = "vId"
        Me.vId.Visible = False
        '
        'CodigoTipoVenda
        '
        Me.CodigoTipoVenda.DataPropertyName = "CodigoTipoVenda"
        Me.CodigoTipoVenda.HeaderText = "CodigoTipoVenda"
        Me.CodigoTipoVenda.Name = "CodigoTipoVenda"
        Me.CodigoTipoVenda.Visible = False
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.Visible = False
        '
        'Selecionar
        '
        Me.Selecionar.HeaderText = "Sel."
        Me.Selecionar.Name = "Selecionar"
        Me.Selecionar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Selecionar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Selecionar.Width = 40
        '
        'vData
        '
        Me.vData.DataPropertyName = "DataOperacao"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vData.DefaultCellStyle = DataGridViewCellStyle6
        Me.vData.HeaderText = "Data"
        Me.vData.Name = "vData"
        Me.vData.ReadOnly = True
        '
        'vHora
        '
        Me.vHora.DataPropertyName = "HoraTXT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vHora.DefaultCellStyle = DataGridViewCellStyle7
        Me.vHora.HeaderText = "Hora"
        Me.vHora.Name = "vHora"
        Me.vHora.ReadOnly = True
        Me.vHora.Width = 80
        '
        'vNfce
        '
        Me.vNfce.DataPropertyName = "N_CupomFiscal"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vNfce.DefaultCellStyle = DataGridViewCellStyle8
        Me.vNfce.HeaderText = "NFC-e"
        Me.vNfce.Name = "vNfce"
        Me.vNfce.ReadOnly = True
        Me.vNfce.Width = 80
        '
        'vNfe
        '
        Me.vNfe.DataPropertyName = "N_NFe"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.vNfe.DefaultCellStyle = DataGridViewCellStyle9
        Me.vNfe.HeaderText = "NF-e"
        Me.vNfe.Name = "vNfe"
        Me.vNfe.ReadOnly = True
        Me.vNfe.Width = 80
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "NVendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        Me.Vendedor.ReadOnly = True
        Me.Vendedor.Width = 280
        '
        'vUsuario
        '
        Me.vUsuario.DataPropertyName = "cabin_usu"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.vUsuario.DefaultCellStyle = DataGridViewCellStyle10
        Me.vUsuario.HeaderText = "Usuario"
        Me.vUsuario.Name = "vUsuario"
        Me.vUsuario.ReadOnly = True
        Me.vUsuario.Visible = False
        Me.vUsuario.Width = 140
        '
        'vTotal
        '
        Me.vTotal.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "C2"
        Me.vTotal.DefaultCellStyle = DataGridViewCellStyle11
        Me.vTotal.HeaderText = "Valor Total"
        Me.vTotal.Name = "vTotal"
        Me.vTotal.ReadOnly = True
        Me.vTotal.Width = 110
        '
        'ControleRND
        '
        Me.ControleRND.DataPropertyName = "ControleRND"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = Nothing
        Me.ControleRND.DefaultCellStyle = DataGridViewCellStyle12
        Me.ControleRND.HeaderText = "Premiação"
        Me.ControleRND.Name = "ControleRND"
        Me.ControleRND.ReadOnly = True
        Me.ControleRND.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(624, 65)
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
        Me.TabPage2.Controls.Add(Me.chkPremiadas)
        Me.TabPage2.Controls.Add(Me.chbCanceladas)
        Me.TabPage2.Controls.Add(Me.chbEstornos)
        Me.TabPage2.Controls.Add(Me.chbVendas)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1275, 519)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "TabPage2"
        '
        'chkPremiadas
        '
        Me.chkPremiadas.AutoSize = True
        Me.chkPremiadas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPremiadas.ForeColor = System.Drawing.Color.White
        Me.chkPremiadas.Location = New System.Drawing.Point(273, 124)
        Me.chkPremiadas.Name = "chkPremiadas"
        Me.chkPremiadas.Size = New System.Drawing.Size(172, 25)
        Me.chkPremiadas.TabIndex = 295
        Me.chkPremiadas.Text = "Vendas já premiadas"
        Me.chkPremiadas.UseVisualStyleBackColor = True
        '
        'chbCanceladas
        '
        Me.chbCanceladas.AutoSize = True
        Me.chbCanceladas.Checked = True
        Me.chbCanceladas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbCanceladas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCanceladas.ForeColor = System.Drawing.Color.White
        Me.chbCanceladas.Location = New System.Drawing.Point(48, 166)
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
        Me.chbEstornos.Location = New System.Drawing.Point(48, 208)
        Me.chbEstornos.Name = "chbEstornos"
        Me.chbEstornos.Size = New System.Drawing.Size(89, 25)
        Me.chbEstornos.TabIndex = 293
        Me.chbEstornos.Text = "Estornos"
        Me.chbEstornos.UseVisualStyleBackColor = True
        '
        'chbVendas
        '
        Me.chbVendas.AutoSize = True
        Me.chbVendas.Checked = True
        Me.chbVendas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbVendas.ForeColor = System.Drawing.Color.White
        Me.chbVendas.Location = New System.Drawing.Point(48, 124)
        Me.chbVendas.Name = "chbVendas"
        Me.chbVendas.Size = New System.Drawing.Size(131, 25)
        Me.chbVendas.TabIndex = 288
        Me.chbVendas.Text = "Vendas válidas"
        Me.chbVendas.UseVisualStyleBackColor = True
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
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.grdTopClientes)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1275, 519)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "TabPage3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Azure
        Me.Label5.Location = New System.Drawing.Point(29, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(253, 30)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "Clientes por faturamento"
        '
        'grdTopClientes
        '
        Me.grdTopClientes.AllowUserToAddRows = False
        Me.grdTopClientes.AllowUserToDeleteRows = False
        Me.grdTopClientes.AllowUserToResizeColumns = False
        Me.grdTopClientes.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Silver
        Me.grdTopClientes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdTopClientes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdTopClientes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTopClientes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTopClientes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdTopClientes.ColumnHeadersHeight = 35
        Me.grdTopClientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTopClientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodCliente, Me.DataGridViewTextBoxColumn8, Me.Column1, Me.Email, Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdTopClientes.DefaultCellStyle = DataGridViewCellStyle15
        Me.grdTopClientes.EnableHeadersVisualStyles = False
        Me.grdTopClientes.Location = New System.Drawing.Point(32, 100)
        Me.grdTopClientes.MultiSelect = False
        Me.grdTopClientes.Name = "grdTopClientes"
        Me.grdTopClientes.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTopClientes.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdTopClientes.RowHeadersVisible = False
        Me.grdTopClientes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Red
        Me.grdTopClientes.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.grdTopClientes.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTopClientes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdTopClientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTopClientes.ShowEditingIcon = False
        Me.grdTopClientes.Size = New System.Drawing.Size(980, 393)
        Me.grdTopClientes.TabIndex = 273
        '
        'CodCliente
        '
        Me.CodCliente.DataPropertyName = "CodigoCliente"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodCliente.DefaultCellStyle = DataGridViewCellStyle18
        Me.CodCliente.HeaderText = "Código"
        Me.CodCliente.Name = "CodCliente"
        Me.CodCliente.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "NCliente"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 400
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "Telefone"
        Me.Column1.HeaderText = "Telefone"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 140
        '
        'Email
        '
        Me.Email.DataPropertyName = "E_mail"
        Me.Email.HeaderText = "E-mail"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "TotalVenda"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "C2"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn10.HeaderText = "Valor Total"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 110
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(403, 73)
        Me.txtCPF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(141, 27)
        Me.txtCPF.TabIndex = 309
        '
        'f_vendaConsCli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1275, 614)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_vendaConsCli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_vendaConsG"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grdTopClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdFiltro As PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chbVendas As System.Windows.Forms.CheckBox
    Friend WithEvents cmdClientesFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chbCanceladas As System.Windows.Forms.CheckBox
    Friend WithEvents chbEstornos As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblTotalBruto As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblLiq As System.Windows.Forms.Label
    Friend WithEvents LblEst As System.Windows.Forms.Label
    Friend WithEvents LblCancel As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdVendas As System.Windows.Forms.DataGridView
    Friend WithEvents PN_BotaoFlat1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPremiado As ZenteVio.PN_BotaoFlat
    Friend WithEvents chkPremiadas As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PN_BotaoFlat2 As ZenteVio.PN_BotaoFlat
    Friend WithEvents grdTopClientes As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CodCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblPontos As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents vId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoTipoVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selecionar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents vData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vHora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vNfce As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vNfe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ControleRND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents LblSelecionado As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
End Class
