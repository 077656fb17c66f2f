Partial Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDataNascimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboSexo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtOrigemOutraRenda As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtRendaO As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtDataAdmissao As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtRendaP As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents grdTelefoneLT As System.Windows.Forms.DataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboTMunicpio As System.Windows.Forms.ComboBox
    Friend WithEvents cboTUF As System.Windows.Forms.ComboBox
    Friend WithEvents txtTCEP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtLocalTrabalho As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtProfissao As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdProfissao As ZenteVio.PN_BotaoFlat
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelefoneLT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLT As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmdEnd3 As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdEnd2 As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdEnd1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents tabEnd As ZenteVio.PN_Tab
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco2 As System.Windows.Forms.TextBox
    Friend WithEvents cboMunicipio2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUF2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCEP2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBairro2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtComplemento2 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco3 As System.Windows.Forms.TextBox
    Friend WithEvents cboMunicipio3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUF3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtCEP3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBairro3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero3 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDataNascimento = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboSexo = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtOrigemOutraRenda = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtRendaO = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtDataAdmissao = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtRendaP = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.grdTelefoneLT = New System.Windows.Forms.DataGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboTMunicpio = New System.Windows.Forms.ComboBox()
        Me.cboTUF = New System.Windows.Forms.ComboBox()
        Me.txtTCEP = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTBairro = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTComplemento = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTNumero = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTEndereco = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLocalTrabalho = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtProfissao = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdProfissao = New ZenteVio.PN_BotaoFlat()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TelefoneLT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoLT = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdEnd3 = New ZenteVio.PN_BotaoFlat()
        Me.cmdEnd2 = New ZenteVio.PN_BotaoFlat()
        Me.cmdEnd1 = New ZenteVio.PN_BotaoFlat()
        Me.tabEnd = New ZenteVio.PN_Tab()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtEndereco2 = New System.Windows.Forms.TextBox()
        Me.cboMunicipio2 = New System.Windows.Forms.ComboBox()
        Me.cboUF2 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCEP2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtBairro2 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtComplemento2 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtEndereco3 = New System.Windows.Forms.TextBox()
        Me.cboMunicipio3 = New System.Windows.Forms.ComboBox()
        Me.cboUF3 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCEP3 = New System.Windows.Forms.MaskedTextBox()
        Me.txtBairro3 = New System.Windows.Forms.TextBox()
        Me.txtNumero3 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.picUsuarioFoto = New System.Windows.Forms.PictureBox()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.txtNomeFantasia = New System.Windows.Forms.TextBox()
        Me.LblNFantasia = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.LblID = New System.Windows.Forms.Label()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat5 = New ZenteVio.PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New ZenteVio.PN_BotaoFlat()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.cmdTassociada = New ZenteVio.PN_BotaoFlat()
        Me.optFisico = New System.Windows.Forms.RadioButton()
        Me.optJuridico = New System.Windows.Forms.RadioButton()
        Me.cmdReferencias = New ZenteVio.PN_BotaoFlat()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtInscEstadual = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdTelefone = New System.Windows.Forms.DataGridView()
        Me.IDChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.txtIdentidade = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.MaskedTextBox()
        Me.LblTitCPF = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboMunicipio = New System.Windows.Forms.ComboBox()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.txtCEP = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdRefP = New System.Windows.Forms.DataGridView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtComplemento3 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.fraEnds = New System.Windows.Forms.Panel()
        Me.LblEnd1 = New System.Windows.Forms.Label()
        Me.LblEnd3 = New System.Windows.Forms.Label()
        Me.LblEnd2 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSubstitutoTrib = New System.Windows.Forms.CheckBox()
        Me.cmdEstrangeiro = New ZenteVio.PN_BotaoFlat()
        Me.tabDoc = New ZenteVio.PN_Tab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtDocEstrangeiro = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboPais = New System.Windows.Forms.ComboBox()
        Me.lblCredUtilizado = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblDisponivel = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.chkBloquearCredito = New System.Windows.Forms.CheckBox()
        Me.lblTipoCF = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.grdDep = New System.Windows.Forms.DataGridView()
        Me.cmdFindDep = New ZenteVio.PN_BotaoFlat()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depRelacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depTelefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depObservacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rpCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rpNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rpRelacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rpTelefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rpObservacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtLimite = New System.Windows.Forms.TextBox()
        Me.chkSPC = New System.Windows.Forms.CheckBox()
        Me.LblSPCInc = New System.Windows.Forms.Label()
        Me.dtpDataSPCInc = New System.Windows.Forms.DateTimePicker()
        Me.lblSPC = New System.Windows.Forms.Label()
        Me.picInternet = New System.Windows.Forms.PictureBox()
        Me.cmdGrupoPAdd = New ZenteVio.PN_BotaoFlat()
        Me.cmdGrupoFind = New ZenteVio.PN_BotaoFlat()
        Me.txtGrupoInterno = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtDescEspecial = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.chkPrecoCusto = New System.Windows.Forms.CheckBox()
        Me.LblModal = New System.Windows.Forms.Label()
        Me.chkContribuinteICMS = New System.Windows.Forms.CheckBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        Me.fraEnds.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tabDoc.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.tabEnd.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdTelefoneLT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsuarioFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTelefone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRefP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(65, 67)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(80, 23)
        Me.txtCodigo.TabIndex = 1
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Image = My.Resources.Resources.procura
        Me.cmdFind.Location = New System.Drawing.Point(151, 67)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdFind.TabIndex = 2
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.BorderSize = 0
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Image = My.Resources.Resources.Add
        Me.cmdNew.Location = New System.Drawing.Point(183, 67)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdNew.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdNew.Size = New System.Drawing.Size(26, 26)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'optFisico
        '
        Me.optFisico.AutoSize = True
        Me.optFisico.Location = New System.Drawing.Point(215, 67)
        Me.optFisico.Name = "optFisico"
        Me.optFisico.Size = New System.Drawing.Size(66, 21)
        Me.optFisico.TabIndex = 4
        Me.optFisico.Text = "Física"
        Me.optFisico.Checked = True
        '
        'optJuridico
        '
        Me.optJuridico.AutoSize = True
        Me.optJuridico.Location = New System.Drawing.Point(287, 67)
        Me.optJuridico.Name = "optJuridico"
        Me.optJuridico.Size = New System.Drawing.Size(80, 21)
        Me.optJuridico.TabIndex = 5
        Me.optJuridico.Text = "Jurídica"
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Location = New System.Drawing.Point(373, 67)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(59, 21)
        Me.chkAtivo.TabIndex = 6
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(438, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Nome"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(480, 67)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(300, 23)
        Me.txtNome.TabIndex = 8
        '
        'LblNFantasia
        '
        Me.LblNFantasia.AutoSize = True
        Me.LblNFantasia.Location = New System.Drawing.Point(8, 99)
        Me.LblNFantasia.Name = "LblNFantasia"
        Me.LblNFantasia.Size = New System.Drawing.Size(103, 17)
        Me.LblNFantasia.TabIndex = 9
        Me.LblNFantasia.Text = "Nome fantasia"
        '
        'txtNomeFantasia
        '
        Me.txtNomeFantasia.Location = New System.Drawing.Point(117, 99)
        Me.txtNomeFantasia.Name = "txtNomeFantasia"
        Me.txtNomeFantasia.Size = New System.Drawing.Size(300, 23)
        Me.txtNomeFantasia.TabIndex = 10
        '
        'lblTipoCF
        '
        Me.lblTipoCF.AutoSize = True
        Me.lblTipoCF.Location = New System.Drawing.Point(423, 99)
        Me.lblTipoCF.Name = "lblTipoCF"
        Me.lblTipoCF.Size = New System.Drawing.Size(20, 17)
        Me.lblTipoCF.TabIndex = 11
        Me.lblTipoCF.Text = ""
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(449, 99)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(20, 17)
        Me.Label52.TabIndex = 12
        Me.Label52.Text = ""
        '
        'picUsuarioFoto
        '
        Me.picUsuarioFoto.Location = New System.Drawing.Point(475, 99)
        Me.picUsuarioFoto.Name = "picUsuarioFoto"
        Me.picUsuarioFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUsuarioFoto.Size = New System.Drawing.Size(40, 40)
        Me.picUsuarioFoto.TabIndex = 13
        Me.picUsuarioFoto.TabStop = False
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Controls.Add(Me.TabPage3)
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab1.Location = New System.Drawing.Point(8, 145)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(868, 290)
        Me.tab1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tabDoc)
        Me.TabPage1.Controls.Add(Me.cmdEstrangeiro)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtDataNascimento)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.cboSexo)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.chkSubstitutoTrib)
        Me.TabPage1.Controls.Add(Me.chkContribuinteICMS)
        Me.TabPage1.Controls.Add(Me.fraEnds)
        Me.TabPage1.Controls.Add(Me.tabEnd)
        Me.TabPage1.Controls.Add(Me.grdTelefone)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.txtLimite)
        Me.TabPage1.Controls.Add(Me.chkBloquearCredito)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.lblDisponivel)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.lblCredUtilizado)
        Me.TabPage1.Controls.Add(Me.chkSPC)
        Me.TabPage1.Controls.Add(Me.LblSPCInc)
        Me.TabPage1.Controls.Add(Me.dtpDataSPCInc)
        Me.TabPage1.Controls.Add(Me.lblSPC)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.txtGrupoInterno)
        Me.TabPage1.Controls.Add(Me.cmdGrupoFind)
        Me.TabPage1.Controls.Add(Me.cmdGrupoPAdd)
        Me.TabPage1.Controls.Add(Me.lblGrupo)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.txtDescEspecial)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.chkPrecoCusto)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.txtObservacao)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(860, 451)
        Me.TabPage1.TabIndex = 15
        Me.TabPage1.Text = "Dados"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tabDoc
        '
        Me.tabDoc.Controls.Add(Me.TabPage7)
        Me.tabDoc.Controls.Add(Me.TabPage8)
        Me.tabDoc.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabDoc.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabDoc.Location = New System.Drawing.Point(6, 6)
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.Size = New System.Drawing.Size(660, 60)
        Me.tabDoc.TabIndex = 16
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.LblTitCPF)
        Me.TabPage7.Controls.Add(Me.txtCPF)
        Me.TabPage7.Controls.Add(Me.Label1)
        Me.TabPage7.Controls.Add(Me.txtInscEstadual)
        Me.TabPage7.Controls.Add(Me.Label15)
        Me.TabPage7.Controls.Add(Me.txtIdentidade)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(652, 35)
        Me.TabPage7.TabIndex = 17
        Me.TabPage7.Text = "Brasileiro"
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'LblTitCPF
        '
        Me.LblTitCPF.AutoSize = True
        Me.LblTitCPF.Location = New System.Drawing.Point(6, 6)
        Me.LblTitCPF.Name = "LblTitCPF"
        Me.LblTitCPF.Size = New System.Drawing.Size(66, 17)
        Me.LblTitCPF.TabIndex = 18
        Me.LblTitCPF.Text = "CPF/CNPJ"
        '
        'txtCPF
        '
        Me.txtCPF.Location = New System.Drawing.Point(78, 6)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(120, 23)
        Me.txtCPF.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(204, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Insc. Estadual"
        '
        'txtInscEstadual
        '
        Me.txtInscEstadual.Location = New System.Drawing.Point(321, 6)
        Me.txtInscEstadual.Name = "txtInscEstadual"
        Me.txtInscEstadual.Size = New System.Drawing.Size(100, 23)
        Me.txtInscEstadual.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(427, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 17)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Identidade"
        '
        'txtIdentidade
        '
        Me.txtIdentidade.Location = New System.Drawing.Point(514, 6)
        Me.txtIdentidade.Name = "txtIdentidade"
        Me.txtIdentidade.Size = New System.Drawing.Size(100, 23)
        Me.txtIdentidade.TabIndex = 23
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Controls.Add(Me.cboPais)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.txtTipoDoc)
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.TabPage8.Controls.Add(Me.txtDocEstrangeiro)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(652, 35)
        Me.TabPage8.TabIndex = 24
        Me.TabPage8.Text = "Estrangeiro"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 17)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "País"
        '
        'cboPais
        '
        Me.cboPais.Location = New System.Drawing.Point(48, 6)
        Me.cboPais.Name = "cboPais"
        Me.cboPais.Size = New System.Drawing.Size(160, 23)
        Me.cboPais.TabIndex = 26
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(214, 6)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(73, 17)
        Me.Label53.TabIndex = 27
        Me.Label53.Text = "Tipo doc."
        '
        'txtTipoDoc
        '
        Me.txtTipoDoc.Location = New System.Drawing.Point(293, 6)
        Me.txtTipoDoc.Name = "txtTipoDoc"
        Me.txtTipoDoc.Size = New System.Drawing.Size(120, 23)
        Me.txtTipoDoc.TabIndex = 28
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(419, 6)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(73, 17)
        Me.Label54.TabIndex = 29
        Me.Label54.Text = "Documento"
        '
        'txtDocEstrangeiro
        '
        Me.txtDocEstrangeiro.Location = New System.Drawing.Point(498, 6)
        Me.txtDocEstrangeiro.Name = "txtDocEstrangeiro"
        Me.txtDocEstrangeiro.Size = New System.Drawing.Size(120, 23)
        Me.txtDocEstrangeiro.TabIndex = 30
        '
        'cmdEstrangeiro
        '
        Me.cmdEstrangeiro.BackColor = System.Drawing.Color.Transparent
        Me.cmdEstrangeiro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEstrangeiro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEstrangeiro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstrangeiro.Location = New System.Drawing.Point(672, 6)
        Me.cmdEstrangeiro.Name = "cmdEstrangeiro"
        Me.cmdEstrangeiro.Size = New System.Drawing.Size(104, 30)
        Me.cmdEstrangeiro.TabIndex = 31
        Me.cmdEstrangeiro.Text = "Estrangeiro"
        Me.cmdEstrangeiro.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Nascimento"
        '
        'txtDataNascimento
        '
        Me.txtDataNascimento.Location = New System.Drawing.Point(93, 72)
        Me.txtDataNascimento.Name = "txtDataNascimento"
        Me.txtDataNascimento.Size = New System.Drawing.Size(80, 23)
        Me.txtDataNascimento.TabIndex = 33
        Me.txtDataNascimento.Mask = "00/00/0000"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(179, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 17)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Sexo"
        '
        'cboSexo
        '
        Me.cboSexo.Items.AddRange(New Object() {"Masculino", "Feminino"})
        Me.cboSexo.Location = New System.Drawing.Point(221, 72)
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.Size = New System.Drawing.Size(160, 23)
        Me.cboSexo.TabIndex = 35
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 17)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(63, 101)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(250, 23)
        Me.txtEmail.TabIndex = 37
        '
        'chkSubstitutoTrib
        '
        Me.chkSubstitutoTrib.AutoSize = True
        Me.chkSubstitutoTrib.Location = New System.Drawing.Point(319, 101)
        Me.chkSubstitutoTrib.Name = "chkSubstitutoTrib"
        Me.chkSubstitutoTrib.Size = New System.Drawing.Size(171, 21)
        Me.chkSubstitutoTrib.TabIndex = 38
        Me.chkSubstitutoTrib.Text = "Substituto tributário"
        '
        'chkContribuinteICMS
        '
        Me.chkContribuinteICMS.AutoSize = True
        Me.chkContribuinteICMS.Location = New System.Drawing.Point(496, 101)
        Me.chkContribuinteICMS.Name = "chkContribuinteICMS"
        Me.chkContribuinteICMS.Size = New System.Drawing.Size(143, 21)
        Me.chkContribuinteICMS.TabIndex = 39
        Me.chkContribuinteICMS.Text = "Contribuinte ICMS"
        '
        'fraEnds
        '
        Me.fraEnds.Controls.Add(Me.cmdEnd1)
        Me.fraEnds.Controls.Add(Me.cmdEnd2)
        Me.fraEnds.Controls.Add(Me.cmdEnd3)
        Me.fraEnds.Controls.Add(Me.LblEnd1)
        Me.fraEnds.Controls.Add(Me.LblEnd2)
        Me.fraEnds.Controls.Add(Me.LblEnd3)
        Me.fraEnds.Location = New System.Drawing.Point(6, 130)
        Me.fraEnds.Name = "fraEnds"
        Me.fraEnds.Size = New System.Drawing.Size(183, 36)
        Me.fraEnds.TabIndex = 40
        '
        'cmdEnd1
        '
        Me.cmdEnd1.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnd1.Location = New System.Drawing.Point(3, 3)
        Me.cmdEnd1.Name = "cmdEnd1"
        Me.cmdEnd1.Size = New System.Drawing.Size(26, 26)
        Me.cmdEnd1.TabIndex = 41
        Me.cmdEnd1.Text = "1"
        Me.cmdEnd1.UseVisualStyleBackColor = False
        '
        'cmdEnd2
        '
        Me.cmdEnd2.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnd2.Location = New System.Drawing.Point(35, 3)
        Me.cmdEnd2.Name = "cmdEnd2"
        Me.cmdEnd2.Size = New System.Drawing.Size(26, 26)
        Me.cmdEnd2.TabIndex = 42
        Me.cmdEnd2.Text = "2"
        Me.cmdEnd2.UseVisualStyleBackColor = False
        '
        'cmdEnd3
        '
        Me.cmdEnd3.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEnd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnd3.Location = New System.Drawing.Point(67, 3)
        Me.cmdEnd3.Name = "cmdEnd3"
        Me.cmdEnd3.Size = New System.Drawing.Size(26, 26)
        Me.cmdEnd3.TabIndex = 43
        Me.cmdEnd3.Text = "3"
        Me.cmdEnd3.UseVisualStyleBackColor = False
        '
        'LblEnd1
        '
        Me.LblEnd1.AutoSize = True
        Me.LblEnd1.Location = New System.Drawing.Point(99, 3)
        Me.LblEnd1.Name = "LblEnd1"
        Me.LblEnd1.Size = New System.Drawing.Size(20, 17)
        Me.LblEnd1.TabIndex = 44
        Me.LblEnd1.Text = ""
        '
        'LblEnd2
        '
        Me.LblEnd2.AutoSize = True
        Me.LblEnd2.Location = New System.Drawing.Point(125, 3)
        Me.LblEnd2.Name = "LblEnd2"
        Me.LblEnd2.Size = New System.Drawing.Size(20, 17)
        Me.LblEnd2.TabIndex = 45
        Me.LblEnd2.Text = ""
        '
        'LblEnd3
        '
        Me.LblEnd3.AutoSize = True
        Me.LblEnd3.Location = New System.Drawing.Point(151, 3)
        Me.LblEnd3.Name = "LblEnd3"
        Me.LblEnd3.Size = New System.Drawing.Size(20, 17)
        Me.LblEnd3.TabIndex = 46
        Me.LblEnd3.Text = ""
        '
        'tabEnd
        '
        Me.tabEnd.Controls.Add(Me.TabPage4)
        Me.tabEnd.Controls.Add(Me.TabPage5)
        Me.tabEnd.Controls.Add(Me.TabPage6)
        Me.tabEnd.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabEnd.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabEnd.Location = New System.Drawing.Point(6, 172)
        Me.tabEnd.Name = "tabEnd"
        Me.tabEnd.Size = New System.Drawing.Size(820, 78)
        Me.tabEnd.TabIndex = 47
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txtEndereco)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.txtNumero)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.txtComplemento)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.txtBairro)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.txtCEP)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.cboUF)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.cboMunicipio)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(812, 64)
        Me.TabPage4.TabIndex = 48
        Me.TabPage4.Text = "Endereço 1"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Endereço"
        '
        'txtEndereco
        '
        Me.txtEndereco.Location = New System.Drawing.Point(78, 6)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(300, 23)
        Me.txtEndereco.TabIndex = 50
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(384, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 17)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Número"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(441, 6)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(60, 23)
        Me.txtNumero.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(507, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 17)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Complemento"
        '
        'txtComplemento
        '
        Me.txtComplemento.Location = New System.Drawing.Point(601, 6)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(120, 23)
        Me.txtComplemento.TabIndex = 54
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 17)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Bairro"
        '
        'txtBairro
        '
        Me.txtBairro.Location = New System.Drawing.Point(63, 35)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(120, 23)
        Me.txtBairro.TabIndex = 56
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(189, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 17)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "CEP"
        '
        'txtCEP
        '
        Me.txtCEP.Location = New System.Drawing.Point(223, 35)
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.Size = New System.Drawing.Size(80, 23)
        Me.txtCEP.TabIndex = 58
        Me.txtCEP.Mask = "00000-000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(309, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 17)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "UF"
        '
        'cboUF
        '
        Me.cboUF.Location = New System.Drawing.Point(336, 35)
        Me.cboUF.Name = "cboUF"
        Me.cboUF.Size = New System.Drawing.Size(50, 23)
        Me.cboUF.TabIndex = 60
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(392, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 17)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Município"
        '
        'cboMunicipio
        '
        Me.cboMunicipio.Location = New System.Drawing.Point(471, 35)
        Me.cboMunicipio.Name = "cboMunicipio"
        Me.cboMunicipio.Size = New System.Drawing.Size(160, 23)
        Me.cboMunicipio.TabIndex = 62
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(637, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 17)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.txtEndereco2)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.txtNumero2)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.txtComplemento2)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.txtBairro2)
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Controls.Add(Me.txtCEP2)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.Controls.Add(Me.cboUF2)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.cboMunicipio2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(812, 64)
        Me.TabPage5.TabIndex = 64
        Me.TabPage5.Text = "Endereço 2"
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(66, 17)
        Me.Label36.TabIndex = 65
        Me.Label36.Text = "Endereço"
        '
        'txtEndereco2
        '
        Me.txtEndereco2.Location = New System.Drawing.Point(78, 6)
        Me.txtEndereco2.Name = "txtEndereco2"
        Me.txtEndereco2.Size = New System.Drawing.Size(300, 23)
        Me.txtEndereco2.TabIndex = 66
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(384, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 17)
        Me.Label37.TabIndex = 67
        Me.Label37.Text = "Número"
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(441, 6)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(60, 23)
        Me.txtNumero2.TabIndex = 68
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(507, 6)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 17)
        Me.Label38.TabIndex = 69
        Me.Label38.Text = "Complemento"
        '
        'txtComplemento2
        '
        Me.txtComplemento2.Location = New System.Drawing.Point(601, 6)
        Me.txtComplemento2.Name = "txtComplemento2"
        Me.txtComplemento2.Size = New System.Drawing.Size(120, 23)
        Me.txtComplemento2.TabIndex = 70
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 35)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 17)
        Me.Label39.TabIndex = 71
        Me.Label39.Text = "Bairro"
        '
        'txtBairro2
        '
        Me.txtBairro2.Location = New System.Drawing.Point(63, 35)
        Me.txtBairro2.Name = "txtBairro2"
        Me.txtBairro2.Size = New System.Drawing.Size(120, 23)
        Me.txtBairro2.TabIndex = 72
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(189, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 17)
        Me.Label40.TabIndex = 73
        Me.Label40.Text = "CEP"
        '
        'txtCEP2
        '
        Me.txtCEP2.Location = New System.Drawing.Point(223, 35)
        Me.txtCEP2.Name = "txtCEP2"
        Me.txtCEP2.Size = New System.Drawing.Size(80, 23)
        Me.txtCEP2.TabIndex = 74
        Me.txtCEP2.Mask = "00000-000"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(309, 35)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(21, 17)
        Me.Label41.TabIndex = 75
        Me.Label41.Text = "UF"
        '
        'cboUF2
        '
        Me.cboUF2.Location = New System.Drawing.Point(336, 35)
        Me.cboUF2.Name = "cboUF2"
        Me.cboUF2.Size = New System.Drawing.Size(50, 23)
        Me.cboUF2.TabIndex = 76
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(392, 35)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(73, 17)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "Município"
        '
        'cboMunicipio2
        '
        Me.cboMunicipio2.Location = New System.Drawing.Point(471, 35)
        Me.cboMunicipio2.Name = "cboMunicipio2"
        Me.cboMunicipio2.Size = New System.Drawing.Size(160, 23)
        Me.cboMunicipio2.TabIndex = 78
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.txtEndereco3)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Controls.Add(Me.txtNumero3)
        Me.TabPage6.Controls.Add(Me.Label49)
        Me.TabPage6.Controls.Add(Me.txtComplemento3)
        Me.TabPage6.Controls.Add(Me.Label45)
        Me.TabPage6.Controls.Add(Me.txtBairro3)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.txtCEP3)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.cboUF3)
        Me.TabPage6.Controls.Add(Me.Label48)
        Me.TabPage6.Controls.Add(Me.cboMunicipio3)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(812, 64)
        Me.TabPage6.TabIndex = 79
        Me.TabPage6.Text = "Endereço 3"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 17)
        Me.Label43.TabIndex = 80
        Me.Label43.Text = "Endereço"
        '
        'txtEndereco3
        '
        Me.txtEndereco3.Location = New System.Drawing.Point(78, 6)
        Me.txtEndereco3.Name = "txtEndereco3"
        Me.txtEndereco3.Size = New System.Drawing.Size(300, 23)
        Me.txtEndereco3.TabIndex = 81
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(384, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 17)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "Número"
        '
        'txtNumero3
        '
        Me.txtNumero3.Location = New System.Drawing.Point(441, 6)
        Me.txtNumero3.Name = "txtNumero3"
        Me.txtNumero3.Size = New System.Drawing.Size(60, 23)
        Me.txtNumero3.TabIndex = 83
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(507, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(88, 17)
        Me.Label49.TabIndex = 84
        Me.Label49.Text = "Complemento"
        '
        'txtComplemento3
        '
        Me.txtComplemento3.Location = New System.Drawing.Point(601, 6)
        Me.txtComplemento3.Name = "txtComplemento3"
        Me.txtComplemento3.Size = New System.Drawing.Size(120, 23)
        Me.txtComplemento3.TabIndex = 85
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(51, 17)
        Me.Label45.TabIndex = 86
        Me.Label45.Text = "Bairro"
        '
        'txtBairro3
        '
        Me.txtBairro3.Location = New System.Drawing.Point(63, 35)
        Me.txtBairro3.Name = "txtBairro3"
        Me.txtBairro3.Size = New System.Drawing.Size(120, 23)
        Me.txtBairro3.TabIndex = 87
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(189, 35)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(28, 17)
        Me.Label46.TabIndex = 88
        Me.Label46.Text = "CEP"
        '
        'txtCEP3
        '
        Me.txtCEP3.Location = New System.Drawing.Point(223, 35)
        Me.txtCEP3.Name = "txtCEP3"
        Me.txtCEP3.Size = New System.Drawing.Size(80, 23)
        Me.txtCEP3.TabIndex = 89
        Me.txtCEP3.Mask = "00000-000"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(309, 35)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(21, 17)
        Me.Label47.TabIndex = 90
        Me.Label47.Text = "UF"
        '
        'cboUF3
        '
        Me.cboUF3.Location = New System.Drawing.Point(336, 35)
        Me.cboUF3.Name = "cboUF3"
        Me.cboUF3.Size = New System.Drawing.Size(50, 23)
        Me.cboUF3.TabIndex = 91
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(392, 35)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(73, 17)
        Me.Label48.TabIndex = 92
        Me.Label48.Text = "Município"
        '
        'cboMunicipio3
        '
        Me.cboMunicipio3.Location = New System.Drawing.Point(471, 35)
        Me.cboMunicipio3.Name = "cboMunicipio3"
        Me.cboMunicipio3.Size = New System.Drawing.Size(160, 23)
        Me.cboMunicipio3.TabIndex = 93
        '
        'grdTelefone
        '
        Me.grdTelefone.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDChave, Me.Telefone, Me.Tipo})
        Me.grdTelefone.BackgroundColor = System.Drawing.Color.White
        Me.grdTelefone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTelefone.RowHeadersWidth = 25
        Me.grdTelefone.Location = New System.Drawing.Point(6, 256)
        Me.grdTelefone.Name = "grdTelefone"
        Me.grdTelefone.Size = New System.Drawing.Size(400, 70)
        Me.grdTelefone.TabIndex = 94
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 332)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(133, 17)
        Me.Label55.TabIndex = 95
        Me.Label55.Text = "Limite de crédito"
        '
        'txtLimite
        '
        Me.txtLimite.Location = New System.Drawing.Point(145, 332)
        Me.txtLimite.Name = "txtLimite"
        Me.txtLimite.Size = New System.Drawing.Size(80, 23)
        Me.txtLimite.TabIndex = 96
        '
        'chkBloquearCredito
        '
        Me.chkBloquearCredito.AutoSize = True
        Me.chkBloquearCredito.Location = New System.Drawing.Point(231, 332)
        Me.chkBloquearCredito.Name = "chkBloquearCredito"
        Me.chkBloquearCredito.Size = New System.Drawing.Size(136, 21)
        Me.chkBloquearCredito.TabIndex = 97
        Me.chkBloquearCredito.Text = "Bloquear crédito"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(373, 332)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(81, 17)
        Me.Label57.TabIndex = 98
        Me.Label57.Text = "Disponível"
        '
        'lblDisponivel
        '
        Me.lblDisponivel.AutoSize = True
        Me.lblDisponivel.Location = New System.Drawing.Point(460, 332)
        Me.lblDisponivel.Name = "lblDisponivel"
        Me.lblDisponivel.Size = New System.Drawing.Size(36, 17)
        Me.lblDisponivel.TabIndex = 99
        Me.lblDisponivel.Text = "0,00"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(502, 332)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(73, 17)
        Me.Label51.TabIndex = 100
        Me.Label51.Text = "Utilizado"
        '
        'lblCredUtilizado
        '
        Me.lblCredUtilizado.AutoSize = True
        Me.lblCredUtilizado.Location = New System.Drawing.Point(581, 332)
        Me.lblCredUtilizado.Name = "lblCredUtilizado"
        Me.lblCredUtilizado.Size = New System.Drawing.Size(36, 17)
        Me.lblCredUtilizado.TabIndex = 101
        Me.lblCredUtilizado.Text = "0,00"
        '
        'chkSPC
        '
        Me.chkSPC.AutoSize = True
        Me.chkSPC.Location = New System.Drawing.Point(6, 361)
        Me.chkSPC.Name = "chkSPC"
        Me.chkSPC.Size = New System.Drawing.Size(45, 21)
        Me.chkSPC.TabIndex = 102
        Me.chkSPC.Text = "SPC"
        '
        'LblSPCInc
        '
        Me.LblSPCInc.AutoSize = True
        Me.LblSPCInc.Location = New System.Drawing.Point(57, 361)
        Me.LblSPCInc.Name = "LblSPCInc"
        Me.LblSPCInc.Size = New System.Drawing.Size(66, 17)
        Me.LblSPCInc.TabIndex = 103
        Me.LblSPCInc.Text = "Inclusão"
        '
        'dtpDataSPCInc
        '
        Me.dtpDataSPCInc.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataSPCInc.Location = New System.Drawing.Point(129, 361)
        Me.dtpDataSPCInc.Name = "dtpDataSPCInc"
        Me.dtpDataSPCInc.Size = New System.Drawing.Size(100, 23)
        Me.dtpDataSPCInc.TabIndex = 104
        '
        'lblSPC
        '
        Me.lblSPC.AutoSize = True
        Me.lblSPC.Location = New System.Drawing.Point(235, 361)
        Me.lblSPC.Name = "lblSPC"
        Me.lblSPC.Size = New System.Drawing.Size(28, 17)
        Me.lblSPC.TabIndex = 105
        Me.lblSPC.Text = "SPC"
        Me.lblSPC.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(269, 361)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(43, 17)
        Me.Label59.TabIndex = 106
        Me.Label59.Text = "Grupo"
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.Location = New System.Drawing.Point(318, 361)
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Size = New System.Drawing.Size(120, 23)
        Me.txtGrupoInterno.TabIndex = 107
        '
        'cmdGrupoFind
        '
        Me.cmdGrupoFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.BorderSize = 0
        Me.cmdGrupoFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoFind.Image = My.Resources.Resources.procura
        Me.cmdGrupoFind.Location = New System.Drawing.Point(444, 361)
        Me.cmdGrupoFind.Name = "cmdGrupoFind"
        Me.cmdGrupoFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdGrupoFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdGrupoFind.Size = New System.Drawing.Size(26, 26)
        Me.cmdGrupoFind.TabIndex = 108
        Me.cmdGrupoFind.UseVisualStyleBackColor = False
        '
        'cmdGrupoPAdd
        '
        Me.cmdGrupoPAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatAppearance.BorderSize = 0
        Me.cmdGrupoPAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGrupoPAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrupoPAdd.Image = My.Resources.Resources.Add
        Me.cmdGrupoPAdd.Location = New System.Drawing.Point(476, 361)
        Me.cmdGrupoPAdd.Name = "cmdGrupoPAdd"
        Me.cmdGrupoPAdd.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdGrupoPAdd.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdGrupoPAdd.Size = New System.Drawing.Size(26, 26)
        Me.cmdGrupoPAdd.TabIndex = 109
        Me.cmdGrupoPAdd.UseVisualStyleBackColor = False
        '
        'lblGrupo
        '
        Me.lblGrupo.AutoSize = True
        Me.lblGrupo.Location = New System.Drawing.Point(508, 361)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(20, 17)
        Me.lblGrupo.TabIndex = 110
        Me.lblGrupo.Text = ""
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 393)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(133, 17)
        Me.Label61.TabIndex = 111
        Me.Label61.Text = "Desconto especial"
        '
        'txtDescEspecial
        '
        Me.txtDescEspecial.Location = New System.Drawing.Point(145, 393)
        Me.txtDescEspecial.Name = "txtDescEspecial"
        Me.txtDescEspecial.Size = New System.Drawing.Size(50, 23)
        Me.txtDescEspecial.TabIndex = 112
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(201, 393)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 17)
        Me.Label62.TabIndex = 113
        Me.Label62.Text = "%"
        '
        'chkPrecoCusto
        '
        Me.chkPrecoCusto.AutoSize = True
        Me.chkPrecoCusto.Location = New System.Drawing.Point(227, 393)
        Me.chkPrecoCusto.Name = "chkPrecoCusto"
        Me.chkPrecoCusto.Size = New System.Drawing.Size(122, 21)
        Me.chkPrecoCusto.TabIndex = 114
        Me.chkPrecoCusto.Text = "Preço de custo"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(355, 393)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(20, 17)
        Me.Label60.TabIndex = 115
        Me.Label60.Text = ""
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 422)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 17)
        Me.Label50.TabIndex = 116
        Me.Label50.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(93, 422)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(600, 23)
        Me.txtObservacao.TabIndex = 117
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.grdRefP)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.cmdFindDep)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.grdDep)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(860, 282)
        Me.TabPage2.TabIndex = 118
        Me.TabPage2.Text = "Referências"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(171, 17)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Referências comerciais"
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.RowHeadersWidth = 25
        Me.DataGridView1.Location = New System.Drawing.Point(6, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(840, 60)
        Me.DataGridView1.TabIndex = 120
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 95)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 17)
        Me.Label25.TabIndex = 121
        Me.Label25.Text = "Referências pessoais"
        '
        'grdRefP
        '
        Me.grdRefP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.rpCodigo, Me.rpNome, Me.rpRelacao, Me.rpTelefone, Me.rpObservacao})
        Me.grdRefP.BackgroundColor = System.Drawing.Color.White
        Me.grdRefP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRefP.RowHeadersWidth = 25
        Me.grdRefP.Location = New System.Drawing.Point(6, 118)
        Me.grdRefP.Name = "grdRefP"
        Me.grdRefP.Size = New System.Drawing.Size(840, 60)
        Me.grdRefP.TabIndex = 122
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 184)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(88, 17)
        Me.Label56.TabIndex = 123
        Me.Label56.Text = "Dependentes"
        '
        'cmdFindDep
        '
        Me.cmdFindDep.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindDep.FlatAppearance.BorderSize = 0
        Me.cmdFindDep.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindDep.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindDep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindDep.Image = My.Resources.Resources.procura
        Me.cmdFindDep.Location = New System.Drawing.Point(100, 184)
        Me.cmdFindDep.Name = "cmdFindDep"
        Me.cmdFindDep.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindDep.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindDep.Size = New System.Drawing.Size(26, 26)
        Me.cmdFindDep.TabIndex = 124
        Me.cmdFindDep.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(132, 184)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 17)
        Me.Label58.TabIndex = 125
        Me.Label58.Text = ""
        '
        'grdDep
        '
        Me.grdDep.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.depCodigo, Me.depNome, Me.depRelacao, Me.depTelefone, Me.depObservacao})
        Me.grdDep.BackgroundColor = System.Drawing.Color.White
        Me.grdDep.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDep.RowHeadersWidth = 25
        Me.grdDep.Location = New System.Drawing.Point(6, 216)
        Me.grdDep.Name = "grdDep"
        Me.grdDep.Size = New System.Drawing.Size(840, 60)
        Me.grdDep.TabIndex = 126
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 262)
        Me.TabPage3.TabIndex = 127
        Me.TabPage3.Text = "Trabalho"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtProfissao)
        Me.Panel1.Controls.Add(Me.cmdProfissao)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtLocalTrabalho)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtDataAdmissao)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtRendaP)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.txtRendaO)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.txtOrigemOutraRenda)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txtTEndereco)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.txtTNumero)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.txtTComplemento)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.txtTBairro)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtTCEP)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.cboTUF)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.cboTMunicpio)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.grdTelefoneLT)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 250)
        Me.Panel1.TabIndex = 128
        Me.Panel1.AutoScroll = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 17)
        Me.Label19.TabIndex = 129
        Me.Label19.Text = "Profissão"
        '
        'txtProfissao
        '
        Me.txtProfissao.Location = New System.Drawing.Point(82, 3)
        Me.txtProfissao.Name = "txtProfissao"
        Me.txtProfissao.Size = New System.Drawing.Size(120, 23)
        Me.txtProfissao.TabIndex = 130
        '
        'cmdProfissao
        '
        Me.cmdProfissao.BackColor = System.Drawing.Color.Transparent
        Me.cmdProfissao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProfissao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProfissao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProfissao.Location = New System.Drawing.Point(208, 3)
        Me.cmdProfissao.Name = "cmdProfissao"
        Me.cmdProfissao.Size = New System.Drawing.Size(60, 30)
        Me.cmdProfissao.TabIndex = 131
        Me.cmdProfissao.Text = "..."
        Me.cmdProfissao.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(274, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 17)
        Me.Label20.TabIndex = 132
        Me.Label20.Text = "Local de trabalho"
        '
        'txtLocalTrabalho
        '
        Me.txtLocalTrabalho.Location = New System.Drawing.Point(413, 3)
        Me.txtLocalTrabalho.Name = "txtLocalTrabalho"
        Me.txtLocalTrabalho.Size = New System.Drawing.Size(120, 23)
        Me.txtLocalTrabalho.TabIndex = 133
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 17)
        Me.Label21.TabIndex = 134
        Me.Label21.Text = "Admissão"
        '
        'txtDataAdmissao
        '
        Me.txtDataAdmissao.Location = New System.Drawing.Point(75, 39)
        Me.txtDataAdmissao.Name = "txtDataAdmissao"
        Me.txtDataAdmissao.Size = New System.Drawing.Size(80, 23)
        Me.txtDataAdmissao.TabIndex = 135
        Me.txtDataAdmissao.Mask = "00/00/0000"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(161, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 17)
        Me.Label31.TabIndex = 136
        Me.Label31.Text = "Renda"
        '
        'txtRendaP
        '
        Me.txtRendaP.Location = New System.Drawing.Point(210, 39)
        Me.txtRendaP.Name = "txtRendaP"
        Me.txtRendaP.Size = New System.Drawing.Size(120, 23)
        Me.txtRendaP.TabIndex = 137
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(336, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 17)
        Me.Label32.TabIndex = 138
        Me.Label32.Text = "Outra renda"
        '
        'txtRendaO
        '
        Me.txtRendaO.Location = New System.Drawing.Point(430, 39)
        Me.txtRendaO.Name = "txtRendaO"
        Me.txtRendaO.Size = New System.Drawing.Size(120, 23)
        Me.txtRendaO.TabIndex = 139
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(556, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 17)
        Me.Label33.TabIndex = 140
        Me.Label33.Text = "Origem"
        '
        'txtOrigemOutraRenda
        '
        Me.txtOrigemOutraRenda.Location = New System.Drawing.Point(613, 39)
        Me.txtOrigemOutraRenda.Name = "txtOrigemOutraRenda"
        Me.txtOrigemOutraRenda.Size = New System.Drawing.Size(120, 23)
        Me.txtOrigemOutraRenda.TabIndex = 141
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(739, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 17)
        Me.Label34.TabIndex = 142
        Me.Label34.Text = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(765, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 17)
        Me.Label18.TabIndex = 143
        Me.Label18.Text = ""
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 17)
        Me.Label29.TabIndex = 144
        Me.Label29.Text = "Endereço"
        '
        'txtTEndereco
        '
        Me.txtTEndereco.Location = New System.Drawing.Point(75, 68)
        Me.txtTEndereco.Name = "txtTEndereco"
        Me.txtTEndereco.Size = New System.Drawing.Size(300, 23)
        Me.txtTEndereco.TabIndex = 145
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(381, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 17)
        Me.Label28.TabIndex = 146
        Me.Label28.Text = "Número"
        '
        'txtTNumero
        '
        Me.txtTNumero.Location = New System.Drawing.Point(438, 68)
        Me.txtTNumero.Name = "txtTNumero"
        Me.txtTNumero.Size = New System.Drawing.Size(60, 23)
        Me.txtTNumero.TabIndex = 147
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(504, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 17)
        Me.Label27.TabIndex = 148
        Me.Label27.Text = "Complemento"
        '
        'txtTComplemento
        '
        Me.txtTComplemento.Location = New System.Drawing.Point(598, 68)
        Me.txtTComplemento.Name = "txtTComplemento"
        Me.txtTComplemento.Size = New System.Drawing.Size(120, 23)
        Me.txtTComplemento.TabIndex = 149
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 17)
        Me.Label26.TabIndex = 150
        Me.Label26.Text = "Bairro"
        '
        'txtTBairro
        '
        Me.txtTBairro.Location = New System.Drawing.Point(60, 97)
        Me.txtTBairro.Name = "txtTBairro"
        Me.txtTBairro.Size = New System.Drawing.Size(120, 23)
        Me.txtTBairro.TabIndex = 151
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(186, 97)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 17)
        Me.Label24.TabIndex = 152
        Me.Label24.Text = "CEP"
        '
        'txtTCEP
        '
        Me.txtTCEP.Location = New System.Drawing.Point(220, 97)
        Me.txtTCEP.Name = "txtTCEP"
        Me.txtTCEP.Size = New System.Drawing.Size(80, 23)
        Me.txtTCEP.TabIndex = 153
        Me.txtTCEP.Mask = "00000-000"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(306, 97)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 17)
        Me.Label22.TabIndex = 154
        Me.Label22.Text = "UF"
        '
        'cboTUF
        '
        Me.cboTUF.Location = New System.Drawing.Point(333, 97)
        Me.cboTUF.Name = "cboTUF"
        Me.cboTUF.Size = New System.Drawing.Size(50, 23)
        Me.cboTUF.TabIndex = 155
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(389, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 17)
        Me.Label23.TabIndex = 156
        Me.Label23.Text = "Município"
        '
        'cboTMunicpio
        '
        Me.cboTMunicpio.Location = New System.Drawing.Point(468, 97)
        Me.cboTMunicpio.Name = "cboTMunicpio"
        Me.cboTMunicpio.Size = New System.Drawing.Size(160, 23)
        Me.cboTMunicpio.TabIndex = 157
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(163, 17)
        Me.Label30.TabIndex = 158
        Me.Label30.Text = "Telefones do trabalho"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(172, 126)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 17)
        Me.Label35.TabIndex = 159
        Me.Label35.Text = ""
        '
        'grdTelefoneLT
        '
        Me.grdTelefoneLT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.TelefoneLT, Me.TipoLT})
        Me.grdTelefoneLT.BackgroundColor = System.Drawing.Color.White
        Me.grdTelefoneLT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTelefoneLT.RowHeadersWidth = 25
        Me.grdTelefoneLT.Location = New System.Drawing.Point(3, 149)
        Me.grdTelefoneLT.Name = "grdTelefoneLT"
        Me.grdTelefoneLT.Size = New System.Drawing.Size(700, 60)
        Me.grdTelefoneLT.TabIndex = 160
        '
        'barRodape
        '
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdExcluir)
        Me.barRodape.Controls.Add(Me.cmdReferencias)
        Me.barRodape.Controls.Add(Me.PN_BotaoFlat5)
        Me.barRodape.Controls.Add(Me.LblStatus)
        Me.barRodape.Controls.Add(Me.LblModal)
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(884, 52)
        Me.barRodape.TabIndex = 161
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = My.Resources.Resources.Save
        Me.cmdGravar.Location = New System.Drawing.Point(3, 3)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(40, 40)
        Me.cmdGravar.TabIndex = 162
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Cancelar
        Me.cmdCancelar.Location = New System.Drawing.Point(49, 3)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.cancel_p
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 163
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = My.Resources.Resources.Excluir
        Me.cmdExcluir.Location = New System.Drawing.Point(95, 3)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(40, 40)
        Me.cmdExcluir.TabIndex = 164
        Me.cmdExcluir.UseVisualStyleBackColor = False
        '
        'cmdReferencias
        '
        Me.cmdReferencias.BackColor = System.Drawing.Color.Transparent
        Me.cmdReferencias.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdReferencias.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdReferencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReferencias.Location = New System.Drawing.Point(141, 3)
        Me.cmdReferencias.Name = "cmdReferencias"
        Me.cmdReferencias.Size = New System.Drawing.Size(104, 30)
        Me.cmdReferencias.TabIndex = 165
        Me.cmdReferencias.Text = "Referências"
        Me.cmdReferencias.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat5
        '
        Me.PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat5.Location = New System.Drawing.Point(251, 3)
        Me.PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        Me.PN_BotaoFlat5.Size = New System.Drawing.Size(80, 30)
        Me.PN_BotaoFlat5.TabIndex = 166
        Me.PN_BotaoFlat5.Text = "Trabalho"
        Me.PN_BotaoFlat5.UseVisualStyleBackColor = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(337, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(20, 17)
        Me.LblStatus.TabIndex = 167
        Me.LblStatus.Text = ""
        '
        'LblModal
        '
        Me.LblModal.AutoSize = True
        Me.LblModal.ForeColor = System.Drawing.Color.White
        Me.LblModal.Location = New System.Drawing.Point(363, 3)
        Me.LblModal.Name = "LblModal"
        Me.LblModal.Size = New System.Drawing.Size(43, 17)
        Me.LblModal.TabIndex = 168
        Me.LblModal.Text = "Modal"
        Me.LblModal.Visible = False
        '
        'barTitulo
        '
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Controls.Add(Me.LblID)
        Me.barTitulo.Controls.Add(Me.picInternet)
        Me.barTitulo.Controls.Add(Me.cmdTassociada)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(884, 59)
        Me.barTitulo.TabIndex = 169
        '
        'picIcone
        '
        Me.picIcone.Location = New System.Drawing.Point(12, 12)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.TabIndex = 170
        Me.picIcone.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(70, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(160, 50)
        Me.lblTitulo.TabIndex = 171
        Me.lblTitulo.Text = "Clientes"
        '
        'LblID
        '
        Me.LblID.AutoSize = True
        Me.LblID.ForeColor = System.Drawing.Color.White
        Me.LblID.Location = New System.Drawing.Point(240, 21)
        Me.LblID.Name = "LblID"
        Me.LblID.Size = New System.Drawing.Size(20, 17)
        Me.LblID.TabIndex = 172
        Me.LblID.Text = ""
        '
        'picInternet
        '
        Me.picInternet.Location = New System.Drawing.Point(708, 13)
        Me.picInternet.Name = "picInternet"
        Me.picInternet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInternet.Size = New System.Drawing.Size(32, 32)
        Me.picInternet.TabIndex = 173
        Me.picInternet.TabStop = False
        '
        'cmdTassociada
        '
        Me.cmdTassociada.BackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.BorderSize = 0
        Me.cmdTassociada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdTassociada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTassociada.Image = My.Resources.Resources.TelasAssociadas_B
        Me.cmdTassociada.Location = New System.Drawing.Point(746, 9)
        Me.cmdTassociada.Name = "cmdTassociada"
        Me.cmdTassociada.PN_ImageOff = My.Resources.Resources.TelasAssociadas_B
        Me.cmdTassociada.PN_ImageOn = My.Resources.Resources.TelasAssociadas_P
        Me.cmdTassociada.Size = New System.Drawing.Size(40, 40)
        Me.cmdTassociada.TabIndex = 174
        Me.cmdTassociada.UseVisualStyleBackColor = False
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
        Me.cmdMinimizar.TabIndex = 175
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
        Me.cmdSair.TabIndex = 176
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'TelefoneLT
        '
        Me.TelefoneLT.HeaderText = "Telefone"
        Me.TelefoneLT.Name = "TelefoneLT"
        '
        'TipoLT
        '
        Me.TipoLT.Items.AddRange(New Object() {"Comercial", "Residencial", "Celular", "Fax", "Recado"})
        Me.TipoLT.HeaderText = "Tipo"
        Me.TipoLT.Name = "TipoLT"
        '
        'IDChave
        '
        Me.IDChave.HeaderText = "ID"
        Me.IDChave.Name = "IDChave"
        Me.IDChave.Visible = False
        '
        'Telefone
        '
        Me.Telefone.HeaderText = "Telefone"
        Me.Telefone.Name = "Telefone"
        '
        'Tipo
        '
        Me.Tipo.Items.AddRange(New Object() {"Comercial", "Residencial", "Celular", "Fax", "Recado"})
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Empresa"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Contato"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Telefone"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Observação"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'ToolTip1
        '
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'depCodigo
        '
        Me.depCodigo.HeaderText = "Código"
        Me.depCodigo.Name = "depCodigo"
        '
        'depNome
        '
        Me.depNome.HeaderText = "Nome"
        Me.depNome.Name = "depNome"
        '
        'depRelacao
        '
        Me.depRelacao.HeaderText = "Relação"
        Me.depRelacao.Name = "depRelacao"
        '
        'depTelefone
        '
        Me.depTelefone.HeaderText = "Telefone"
        Me.depTelefone.Name = "depTelefone"
        '
        'depObservacao
        '
        Me.depObservacao.HeaderText = "Observação"
        Me.depObservacao.Name = "depObservacao"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'rpCodigo
        '
        Me.rpCodigo.HeaderText = "Código"
        Me.rpCodigo.Name = "rpCodigo"
        '
        'rpNome
        '
        Me.rpNome.HeaderText = "Nome"
        Me.rpNome.Name = "rpNome"
        '
        'rpRelacao
        '
        Me.rpRelacao.HeaderText = "Relação"
        Me.rpRelacao.Name = "rpRelacao"
        '
        'rpTelefone
        '
        Me.rpTelefone.HeaderText = "Telefone"
        Me.rpTelefone.Name = "rpTelefone"
        '
        'rpObservacao
        '
        Me.rpObservacao.HeaderText = "Observação"
        Me.rpObservacao.Name = "rpObservacao"
        '
        'f_Clientes_Cad
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 505)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.optFisico)
        Me.Controls.Add(Me.optJuridico)
        Me.Controls.Add(Me.chkAtivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.LblNFantasia)
        Me.Controls.Add(Me.txtNomeFantasia)
        Me.Controls.Add(Me.lblTipoCF)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.picUsuarioFoto)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Clientes_Cad"
        Me.ShowInTaskbar = False
        Me.Text = "Cadastro de Clientes"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tabEnd.ResumeLayout(False)
        Me.tabEnd.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tabDoc.ResumeLayout(False)
        Me.tabDoc.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.tab1.PerformLayout()
        Me.fraEnds.ResumeLayout(False)
        Me.fraEnds.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdTelefoneLT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsuarioFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTelefone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRefP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInternet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
