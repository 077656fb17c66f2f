Partial Class f_ContasR_Mensais
    Inherits System.Windows.Forms.Form

    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdClientesAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdClientesFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents chkTodas As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LblProcessando As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents cboUF As System.Windows.Forms.ComboBox
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents cmdCCFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCentroCusto As System.Windows.Forms.Label
    Friend WithEvents txtCCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdPCFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblPlanoContas As System.Windows.Forms.Label
    Friend WithEvents txtPContas As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdGerar As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblGeradas As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblEncontradas As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdMesAnoFIM As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdMesAnoINI As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPagas As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdGMensal As System.Windows.Forms.DataGridView
    Friend WithEvents cmdPesquisa As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblTotalContas As System.Windows.Forms.Label
    Friend WithEvents cmdProdutosAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat2 As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtClienteInc As System.Windows.Forms.TextBox
    Friend WithEvents cmdConsCliente As ZenteVio.PN_BotaoFlat
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblClienteInc As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat4 As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtValorInc As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtVencDia As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFiltros As ZenteVio.PN_BotaoFlat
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
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdClientesAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdClientesFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkTodas = New System.Windows.Forms.CheckBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblProcessando = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboMunicipio = New System.Windows.Forms.ComboBox()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdCCFind = New ZenteVio.PN_BotaoFlat()
        Me.lblCentroCusto = New System.Windows.Forms.Label()
        Me.txtCCusto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdPCFind = New ZenteVio.PN_BotaoFlat()
        Me.lblPlanoContas = New System.Windows.Forms.Label()
        Me.txtPContas = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdGerar = New ZenteVio.PN_BotaoFlat()
        Me.lblGeradas = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblEncontradas = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdMesAnoFIM = New System.Windows.Forms.DateTimePicker()
        Me.cmdMesAnoINI = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPagas = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdGMensal = New System.Windows.Forms.DataGridView()
        Me.cmdPesquisa = New ZenteVio.PN_BotaoFlat()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblTotalContas = New System.Windows.Forms.Label()
        Me.cmdProdutosAdd = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New ZenteVio.PN_BotaoFlat()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.label15 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtClienteInc = New System.Windows.Forms.TextBox()
        Me.cmdConsCliente = New ZenteVio.PN_BotaoFlat()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblClienteInc = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat4 = New ZenteVio.PN_BotaoFlat()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtValorInc = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVencDia = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdFiltros = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboVencFIM = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboVencINI = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPContasF = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.txtPCF = New System.Windows.Forms.TextBox()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seleciona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GeraNFSe = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanoContas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblIDASAAS = New System.Windows.Forms.Label()
        Me.lblNomeFantasia = New System.Windows.Forms.Label()
        Me.txtCelular = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblContasSelecionadas = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdGMensal, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitulo.Size = New System.Drawing.Size(432, 50)
        Me.lblTitulo.Text = "Contas Mensais a Receber"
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
        Me.picIcone.Image = My.Resources.Resources.Faturamento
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
        Me.Label1.Text = "Cliente"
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
        'cmdClientesAdd
        '
        Me.cmdClientesAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.BorderSize = 0
        Me.cmdClientesAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClientesAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientesAdd.Location = New System.Drawing.Point(138, 88)
        Me.cmdClientesAdd.Name = "cmdClientesAdd"
        Me.cmdClientesAdd.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdClientesAdd.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdClientesAdd.Size = New System.Drawing.Size(28, 27)
        Me.cmdClientesAdd.UseVisualStyleBackColor = False
        Me.cmdClientesAdd.TabIndex = 7
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCliente.ForeColor = System.Drawing.Color.Black
        Me.lblCliente.Location = New System.Drawing.Point(176, 88)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(250, 20)
        Me.lblCliente.Text = ""
        Me.lblCliente.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(436, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 18)
        Me.Label14.Text = "UF"
        Me.Label14.TabIndex = 11
        '
        'cboUF
        '
        Me.cboUF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboUF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUF.Location = New System.Drawing.Point(436, 88)
        Me.cboUF.Name = "cboUF"
        Me.cboUF.Size = New System.Drawing.Size(60, 23)
        Me.cboUF.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(506, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 18)
        Me.Label11.Text = "Município"
        Me.Label11.TabIndex = 15
        '
        'cboMunicipio
        '
        Me.cboMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboMunicipio.Location = New System.Drawing.Point(506, 88)
        Me.cboMunicipio.Name = "cboMunicipio"
        Me.cboMunicipio.Size = New System.Drawing.Size(160, 23)
        Me.cboMunicipio.TabIndex = 17
        '
        'LblVencidas
        '
        Me.LblVencidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblVencidas.ForeColor = System.Drawing.Color.Black
        Me.LblVencidas.Location = New System.Drawing.Point(676, 70)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(160, 18)
        Me.LblVencidas.Text = "Competência (de / até)"
        Me.LblVencidas.TabIndex = 19
        '
        'cmdMesAnoINI
        '
        Me.cmdMesAnoINI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdMesAnoINI.Location = New System.Drawing.Point(676, 88)
        Me.cmdMesAnoINI.Name = "cmdMesAnoINI"
        Me.cmdMesAnoINI.Size = New System.Drawing.Size(85, 23)
        Me.cmdMesAnoINI.TabIndex = 21
        Me.cmdMesAnoINI.CustomFormat = "MM/yyyy"
        Me.cmdMesAnoINI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'cmdMesAnoFIM
        '
        Me.cmdMesAnoFIM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdMesAnoFIM.Location = New System.Drawing.Point(846, 88)
        Me.cmdMesAnoFIM.Name = "cmdMesAnoFIM"
        Me.cmdMesAnoFIM.Size = New System.Drawing.Size(85, 23)
        Me.cmdMesAnoFIM.TabIndex = 23
        Me.cmdMesAnoFIM.CustomFormat = "MM/yyyy"
        Me.cmdMesAnoFIM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 18)
        Me.Label4.Text = "Plano de contas"
        Me.Label4.TabIndex = 25
        '
        'txtPContas
        '
        Me.txtPContas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPContas.Location = New System.Drawing.Point(10, 138)
        Me.txtPContas.Name = "txtPContas"
        Me.txtPContas.Size = New System.Drawing.Size(110, 23)
        Me.txtPContas.TabIndex = 27
        '
        'cmdPCFind
        '
        Me.cmdPCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.BorderSize = 0
        Me.cmdPCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPCFind.Location = New System.Drawing.Point(131, 138)
        Me.cmdPCFind.Name = "cmdPCFind"
        Me.cmdPCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdPCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdPCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdPCFind.UseVisualStyleBackColor = False
        Me.cmdPCFind.TabIndex = 29
        '
        'lblPlanoContas
        '
        Me.lblPlanoContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPlanoContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPlanoContas.ForeColor = System.Drawing.Color.Black
        Me.lblPlanoContas.Location = New System.Drawing.Point(169, 138)
        Me.lblPlanoContas.Name = "lblPlanoContas"
        Me.lblPlanoContas.Size = New System.Drawing.Size(200, 20)
        Me.lblPlanoContas.Text = ""
        Me.lblPlanoContas.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(379, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(111, 18)
        Me.Label18.Text = "Centro de custo"
        Me.Label18.TabIndex = 33
        '
        'txtCCusto
        '
        Me.txtCCusto.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCCusto.Location = New System.Drawing.Point(379, 138)
        Me.txtCCusto.Name = "txtCCusto"
        Me.txtCCusto.Size = New System.Drawing.Size(110, 23)
        Me.txtCCusto.TabIndex = 35
        '
        'cmdCCFind
        '
        Me.cmdCCFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.BorderSize = 0
        Me.cmdCCFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCCFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCCFind.Location = New System.Drawing.Point(500, 138)
        Me.cmdCCFind.Name = "cmdCCFind"
        Me.cmdCCFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdCCFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdCCFind.Size = New System.Drawing.Size(28, 27)
        Me.cmdCCFind.UseVisualStyleBackColor = False
        Me.cmdCCFind.TabIndex = 37
        '
        'lblCentroCusto
        '
        Me.lblCentroCusto.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCentroCusto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCentroCusto.ForeColor = System.Drawing.Color.Black
        Me.lblCentroCusto.Location = New System.Drawing.Point(538, 138)
        Me.lblCentroCusto.Name = "lblCentroCusto"
        Me.lblCentroCusto.Size = New System.Drawing.Size(200, 20)
        Me.lblCentroCusto.Text = ""
        Me.lblCentroCusto.TabIndex = 39
        '
        'cmdPesquisa
        '
        Me.cmdPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPesquisa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisa.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdPesquisa.ForeColor = System.Drawing.Color.White
        Me.cmdPesquisa.Location = New System.Drawing.Point(10, 170)
        Me.cmdPesquisa.Name = "cmdPesquisa"
        Me.cmdPesquisa.Size = New System.Drawing.Size(90, 30)
        Me.cmdPesquisa.Text = "Pesquisar"
        Me.cmdPesquisa.UseVisualStyleBackColor = False
        Me.cmdPesquisa.TabIndex = 41
        '
        'cmdFiltros
        '
        Me.cmdFiltros.BackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFiltros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFiltros.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdFiltros.ForeColor = System.Drawing.Color.White
        Me.cmdFiltros.Location = New System.Drawing.Point(110, 170)
        Me.cmdFiltros.Name = "cmdFiltros"
        Me.cmdFiltros.Size = New System.Drawing.Size(90, 30)
        Me.cmdFiltros.Text = "Filtros"
        Me.cmdFiltros.UseVisualStyleBackColor = False
        Me.cmdFiltros.TabIndex = 43
        '
        'cmdProdutosAdd
        '
        Me.cmdProdutosAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProdutosAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProdutosAdd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdProdutosAdd.ForeColor = System.Drawing.Color.White
        Me.cmdProdutosAdd.Location = New System.Drawing.Point(210, 170)
        Me.cmdProdutosAdd.Name = "cmdProdutosAdd"
        Me.cmdProdutosAdd.Size = New System.Drawing.Size(90, 30)
        Me.cmdProdutosAdd.Text = "Incluir"
        Me.cmdProdutosAdd.UseVisualStyleBackColor = False
        Me.cmdProdutosAdd.TabIndex = 45
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdExcluir.ForeColor = System.Drawing.Color.White
        Me.cmdExcluir.Location = New System.Drawing.Point(310, 170)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(90, 30)
        Me.cmdExcluir.Text = "Excluir"
        Me.cmdExcluir.UseVisualStyleBackColor = False
        Me.cmdExcluir.TabIndex = 47
        '
        'cmdGerar
        '
        Me.cmdGerar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGerar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGerar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGerar.ForeColor = System.Drawing.Color.White
        Me.cmdGerar.Location = New System.Drawing.Point(410, 170)
        Me.cmdGerar.Name = "cmdGerar"
        Me.cmdGerar.Size = New System.Drawing.Size(112, 30)
        Me.cmdGerar.Text = "Gerar contas"
        Me.cmdGerar.UseVisualStyleBackColor = False
        Me.cmdGerar.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(532, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 18)
        Me.Label7.Text = "Encontradas"
        Me.Label7.TabIndex = 51
        '
        'lblEncontradas
        '
        Me.lblEncontradas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblEncontradas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblEncontradas.ForeColor = System.Drawing.Color.Black
        Me.lblEncontradas.Location = New System.Drawing.Point(532, 188)
        Me.lblEncontradas.Name = "lblEncontradas"
        Me.lblEncontradas.Size = New System.Drawing.Size(60, 20)
        Me.lblEncontradas.Text = "0"
        Me.lblEncontradas.TabIndex = 53
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(625, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 18)
        Me.Label5.Text = "Geradas"
        Me.Label5.TabIndex = 55
        '
        'lblGeradas
        '
        Me.lblGeradas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblGeradas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGeradas.ForeColor = System.Drawing.Color.Black
        Me.lblGeradas.Location = New System.Drawing.Point(625, 188)
        Me.lblGeradas.Name = "lblGeradas"
        Me.lblGeradas.Size = New System.Drawing.Size(60, 20)
        Me.lblGeradas.Text = "0"
        Me.lblGeradas.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(695, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.Text = "Pagas"
        Me.Label3.TabIndex = 59
        '
        'lblPagas
        '
        Me.lblPagas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPagas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPagas.ForeColor = System.Drawing.Color.Black
        Me.lblPagas.Location = New System.Drawing.Point(695, 188)
        Me.lblPagas.Name = "lblPagas"
        Me.lblPagas.Size = New System.Drawing.Size(60, 20)
        Me.lblPagas.Text = "0"
        Me.lblPagas.TabIndex = 61
        '
        'LblProcessando
        '
        Me.LblProcessando.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblProcessando.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblProcessando.ForeColor = System.Drawing.Color.Black
        Me.LblProcessando.Location = New System.Drawing.Point(765, 188)
        Me.LblProcessando.Name = "LblProcessando"
        Me.LblProcessando.Size = New System.Drawing.Size(110, 20)
        Me.LblProcessando.Text = "Processando..."
        Me.LblProcessando.TabIndex = 63
        Me.LblProcessando.Visible = False
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.Controls.Add(Me.TabPage4)
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Location = New System.Drawing.Point(10, 240)
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(964, 370)
        Me.tab1.TabIndex = 64
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.chkTodas)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.LblTotalContas)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.LblContasSelecionadas)
        Me.TabPage3.Controls.Add(Me.grdGMensal)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(956, 362)
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.TabIndex = 65
        '
        'chkTodas
        '
        Me.chkTodas.AutoSize = True
        Me.chkTodas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodas.ForeColor = System.Drawing.Color.White
        Me.chkTodas.Location = New System.Drawing.Point(10, 10)
        Me.chkTodas.Name = "chkTodas"
        Me.chkTodas.Size = New System.Drawing.Size(90, 20)
        Me.chkTodas.Text = "Todas"
        Me.chkTodas.TabIndex = 67
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.Text = "Total"
        Me.Label6.TabIndex = 69
        '
        'LblTotalContas
        '
        Me.LblTotalContas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTotalContas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTotalContas.ForeColor = System.Drawing.Color.Black
        Me.LblTotalContas.Location = New System.Drawing.Point(10, 53)
        Me.LblTotalContas.Name = "LblTotalContas"
        Me.LblTotalContas.Size = New System.Drawing.Size(110, 20)
        Me.LblTotalContas.Text = "0,00"
        Me.LblTotalContas.TabIndex = 71
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(130, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.Text = "Selecionadas"
        Me.Label8.TabIndex = 73
        '
        'LblContasSelecionadas
        '
        Me.LblContasSelecionadas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblContasSelecionadas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblContasSelecionadas.ForeColor = System.Drawing.Color.Black
        Me.LblContasSelecionadas.Location = New System.Drawing.Point(130, 53)
        Me.LblContasSelecionadas.Name = "LblContasSelecionadas"
        Me.LblContasSelecionadas.Size = New System.Drawing.Size(110, 20)
        Me.LblContasSelecionadas.Text = "0,00"
        Me.LblContasSelecionadas.TabIndex = 75
        '
        'grdGMensal
        '
        Me.grdGMensal.AllowUserToResizeRows = False
        Me.grdGMensal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdGMensal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Seleciona, Me.CodigoCliente, Me.Cliente, Me.CPF, Me.Valor, Me.Vencimento, Me.GeraNFSe, Me.Retido, Me.CodPC, Me.PlanoContas})
        Me.grdGMensal.Location = New System.Drawing.Point(10, 78)
        Me.grdGMensal.Name = "grdGMensal"
        Me.grdGMensal.RowHeadersWidth = 25
        Me.grdGMensal.Size = New System.Drawing.Size(940, 278)
        Me.grdGMensal.TabIndex = 76
        Me.grdGMensal.AllowUserToAddRows = False
        '
        'Id
        '
        Me.Id.HeaderText = "ID"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'Seleciona
        '
        Me.Seleciona.HeaderText = "Sel."
        Me.Seleciona.Name = "Seleciona"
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
        'CPF
        '
        Me.CPF.HeaderText = "CPF / CNPJ"
        Me.CPF.Name = "CPF"
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Dia venc."
        Me.Vencimento.Name = "Vencimento"
        '
        'GeraNFSe
        '
        Me.GeraNFSe.HeaderText = "NFS-e"
        Me.GeraNFSe.Name = "GeraNFSe"
        '
        'Retido
        '
        Me.Retido.HeaderText = "Retido"
        Me.Retido.Name = "Retido"
        '
        'CodPC
        '
        Me.CodPC.HeaderText = "Cód. PC"
        Me.CodPC.Name = "CodPC"
        '
        'PlanoContas
        '
        Me.PlanoContas.HeaderText = "Plano de contas"
        Me.PlanoContas.Name = "PlanoContas"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.chkAtivo)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.cboVencINI)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.cboVencFIM)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.txtPCF)
        Me.TabPage4.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage4.Controls.Add(Me.lblPContasF)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(956, 362)
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.TabIndex = 77
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAtivo.ForeColor = System.Drawing.Color.White
        Me.chkAtivo.Location = New System.Drawing.Point(10, 10)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(123, 20)
        Me.chkAtivo.Text = "Somente ativos"
        Me.chkAtivo.TabIndex = 79
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(143, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 18)
        Me.Label2.Text = "Vencimento: dia de"
        Me.Label2.TabIndex = 81
        '
        'cboVencINI
        '
        Me.cboVencINI.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboVencINI.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboVencINI.Location = New System.Drawing.Point(143, 28)
        Me.cboVencINI.Name = "cboVencINI"
        Me.cboVencINI.Size = New System.Drawing.Size(60, 23)
        Me.cboVencINI.TabIndex = 83
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(285, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 18)
        Me.Label23.Text = "até o dia"
        Me.Label23.TabIndex = 85
        '
        'cboVencFIM
        '
        Me.cboVencFIM.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboVencFIM.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboVencFIM.Location = New System.Drawing.Point(285, 28)
        Me.cboVencFIM.Name = "cboVencFIM"
        Me.cboVencFIM.Size = New System.Drawing.Size(60, 23)
        Me.cboVencFIM.TabIndex = 87
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(364, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 18)
        Me.Label24.Text = ""
        Me.Label24.TabIndex = 89
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(384, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 18)
        Me.Label25.Text = ""
        Me.Label25.TabIndex = 91
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(404, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 18)
        Me.Label26.Text = ""
        Me.Label26.TabIndex = 93
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(424, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 18)
        Me.Label9.Text = "Plano de contas"
        Me.Label9.TabIndex = 95
        '
        'txtPCF
        '
        Me.txtPCF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPCF.Location = New System.Drawing.Point(424, 28)
        Me.txtPCF.Name = "txtPCF"
        Me.txtPCF.Size = New System.Drawing.Size(110, 23)
        Me.txtPCF.TabIndex = 97
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(545, 28)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.procura
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.procura_P
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(28, 27)
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.TabIndex = 99
        '
        'lblPContasF
        '
        Me.lblPContasF.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPContasF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPContasF.ForeColor = System.Drawing.Color.Black
        Me.lblPContasF.Location = New System.Drawing.Point(583, 28)
        Me.lblPContasF.Name = "lblPContasF"
        Me.lblPContasF.Size = New System.Drawing.Size(250, 20)
        Me.lblPContasF.Text = ""
        Me.lblPContasF.TabIndex = 101
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtClienteInc)
        Me.TabPage1.Controls.Add(Me.cmdConsCliente)
        Me.TabPage1.Controls.Add(Me.lblClienteInc)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.MaskedTextBox1)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtValorInc)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtVencDia)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.label15)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage1.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtCPF)
        Me.TabPage1.Controls.Add(Me.txtCelular)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.lblNomeFantasia)
        Me.TabPage1.Controls.Add(Me.lblIDASAAS)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.cmdGravar)
        Me.TabPage1.Controls.Add(Me.cmdCancelar)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(956, 362)
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.TabIndex = 102
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(10, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 18)
        Me.Label16.Text = "Cliente"
        Me.Label16.TabIndex = 104
        '
        'txtClienteInc
        '
        Me.txtClienteInc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtClienteInc.Location = New System.Drawing.Point(10, 28)
        Me.txtClienteInc.Name = "txtClienteInc"
        Me.txtClienteInc.Size = New System.Drawing.Size(80, 23)
        Me.txtClienteInc.TabIndex = 106
        '
        'cmdConsCliente
        '
        Me.cmdConsCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdConsCliente.FlatAppearance.BorderSize = 0
        Me.cmdConsCliente.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConsCliente.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConsCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsCliente.Location = New System.Drawing.Point(100, 28)
        Me.cmdConsCliente.Name = "cmdConsCliente"
        Me.cmdConsCliente.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdConsCliente.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdConsCliente.Size = New System.Drawing.Size(28, 27)
        Me.cmdConsCliente.UseVisualStyleBackColor = False
        Me.cmdConsCliente.TabIndex = 108
        '
        'lblClienteInc
        '
        Me.lblClienteInc.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblClienteInc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblClienteInc.ForeColor = System.Drawing.Color.Black
        Me.lblClienteInc.Location = New System.Drawing.Point(138, 28)
        Me.lblClienteInc.Name = "lblClienteInc"
        Me.lblClienteInc.Size = New System.Drawing.Size(250, 20)
        Me.lblClienteInc.Text = ""
        Me.lblClienteInc.TabIndex = 110
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(398, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.Text = ""
        Me.Label12.TabIndex = 112
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.MaskedTextBox1.Location = New System.Drawing.Point(398, 28)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(110, 23)
        Me.MaskedTextBox1.TabIndex = 114
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(518, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 18)
        Me.Label22.Text = "Valor mensal"
        Me.Label22.TabIndex = 116
        '
        'txtValorInc
        '
        Me.txtValorInc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtValorInc.Location = New System.Drawing.Point(518, 28)
        Me.txtValorInc.Name = "txtValorInc"
        Me.txtValorInc.Size = New System.Drawing.Size(110, 23)
        Me.txtValorInc.TabIndex = 118
        Me.txtValorInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(638, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 18)
        Me.Label21.Text = "Dia do vencimento"
        Me.Label21.TabIndex = 120
        '
        'txtVencDia
        '
        Me.txtVencDia.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtVencDia.Location = New System.Drawing.Point(638, 28)
        Me.txtVencDia.Name = "txtVencDia"
        Me.txtVencDia.Size = New System.Drawing.Size(110, 23)
        Me.txtVencDia.TabIndex = 122
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(773, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Text = ""
        Me.Label13.TabIndex = 124
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox2.Location = New System.Drawing.Point(773, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(110, 23)
        Me.TextBox2.TabIndex = 126
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.BackColor = System.Drawing.Color.Transparent
        Me.label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.label15.ForeColor = System.Drawing.Color.White
        Me.label15.Location = New System.Drawing.Point(893, 28)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(10, 18)
        Me.label15.Text = ""
        Me.label15.TabIndex = 128
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(130, 95)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 18)
        Me.Label19.Text = "Celular"
        Me.Label19.TabIndex = 130
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(250, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(250, 18)
        Me.Label20.Text = "E-mail"
        Me.Label20.TabIndex = 132
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat2.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(10, 60)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat2.Text = ""
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat2.TabIndex = 134
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PN_BotaoFlat4.ForeColor = System.Drawing.Color.White
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(110, 60)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(90, 30)
        Me.PN_BotaoFlat4.Text = ""
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat4.TabIndex = 136
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 18)
        Me.Label10.Text = "CPF / CNPJ"
        Me.Label10.TabIndex = 138
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPF.Location = New System.Drawing.Point(10, 113)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(110, 23)
        Me.txtCPF.TabIndex = 140
        '
        'txtCelular
        '
        Me.txtCelular.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCelular.Location = New System.Drawing.Point(130, 113)
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Size = New System.Drawing.Size(110, 23)
        Me.txtCelular.TabIndex = 142
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtEmail.Location = New System.Drawing.Point(250, 113)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(250, 23)
        Me.txtEmail.TabIndex = 144
        '
        'lblNomeFantasia
        '
        Me.lblNomeFantasia.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblNomeFantasia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblNomeFantasia.ForeColor = System.Drawing.Color.Black
        Me.lblNomeFantasia.Location = New System.Drawing.Point(510, 113)
        Me.lblNomeFantasia.Name = "lblNomeFantasia"
        Me.lblNomeFantasia.Size = New System.Drawing.Size(110, 20)
        Me.lblNomeFantasia.Text = ""
        Me.lblNomeFantasia.TabIndex = 146
        '
        'lblIDASAAS
        '
        Me.lblIDASAAS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblIDASAAS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblIDASAAS.ForeColor = System.Drawing.Color.Black
        Me.lblIDASAAS.Location = New System.Drawing.Point(630, 113)
        Me.lblIDASAAS.Name = "lblIDASAAS"
        Me.lblIDASAAS.Size = New System.Drawing.Size(110, 20)
        Me.lblIDASAAS.Text = ""
        Me.lblIDASAAS.TabIndex = 148
        Me.lblIDASAAS.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(750, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 30)
        Me.Button1.Text = "Incluir no ASAAS"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.TabIndex = 150
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdGravar.ForeColor = System.Drawing.Color.White
        Me.cmdGravar.Location = New System.Drawing.Point(10, 141)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(90, 30)
        Me.cmdGravar.Text = "Gravar"
        Me.cmdGravar.UseVisualStyleBackColor = False
        Me.cmdGravar.TabIndex = 152
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdCancelar.ForeColor = System.Drawing.Color.White
        Me.cmdCancelar.Location = New System.Drawing.Point(110, 141)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        Me.cmdCancelar.TabIndex = 154
        '
        'f_ContasR_Mensais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 640)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.LblProcessando)
        Me.Controls.Add(Me.lblPagas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblGeradas)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblEncontradas)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdGerar)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.cmdProdutosAdd)
        Me.Controls.Add(Me.cmdFiltros)
        Me.Controls.Add(Me.cmdPesquisa)
        Me.Controls.Add(Me.lblCentroCusto)
        Me.Controls.Add(Me.cmdCCFind)
        Me.Controls.Add(Me.txtCCusto)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblPlanoContas)
        Me.Controls.Add(Me.cmdPCFind)
        Me.Controls.Add(Me.txtPContas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdMesAnoFIM)
        Me.Controls.Add(Me.cmdMesAnoINI)
        Me.Controls.Add(Me.LblVencidas)
        Me.Controls.Add(Me.cboMunicipio)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboUF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.cmdClientesAdd)
        Me.Controls.Add(Me.cmdClientesFind)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_ContasR_Mensais"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contas Mensais a Receber"
        CType(Me.grdGMensal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tab1.ResumeLayout(False)
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
