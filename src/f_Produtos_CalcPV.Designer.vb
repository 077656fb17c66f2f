<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Produtos_CalcPV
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Produtos_CalcPV))
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.LblMensagem = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.txtPrecoVenda = New System.Windows.Forms.TextBox()
        Me.txtICMSCompra = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkPIS = New System.Windows.Forms.CheckBox()
        Me.txtValorUnitario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMargemRS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblPISCredito = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCustoNF = New System.Windows.Forms.Label()
        Me.lblIPI = New System.Windows.Forms.Label()
        Me.lblICMSCompra = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSTCompra = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtIPIP = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblPPIS = New System.Windows.Forms.Label()
        Me.lblPISCofins = New System.Windows.Forms.Label()
        Me.lblCustoOp = New System.Windows.Forms.Label()
        Me.lblDespesasFixas = New System.Windows.Forms.Label()
        Me.lblDescontos = New System.Windows.Forms.Label()
        Me.lblCartoes = New System.Windows.Forms.Label()
        Me.lblICMSVenda = New System.Windows.Forms.Label()
        Me.lblComissao = New System.Windows.Forms.Label()
        Me.txtCartao = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComissao = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDespesa = New System.Windows.Forms.TextBox()
        Me.txtICMSVenda = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdCalcPVenda = New ZenteVio.PN_BotaoFlat()
        Me.lblLucroBuscar = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblPVendaMin = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblMarkupMin = New System.Windows.Forms.Label()
        Me.txtMarkup = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblLucroSDesc = New System.Windows.Forms.Label()
        Me.cmdCalcPMargem = New ZenteVio.PN_BotaoFlat()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMargemPerc = New System.Windows.Forms.TextBox()
        Me.barRodape.SuspendLayout()
        Me.barTitulo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.LblMensagem)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 482)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 25)
        Me.barRodape.TabIndex = 101
        '
        'LblMensagem
        '
        Me.LblMensagem.BackColor = System.Drawing.Color.Transparent
        Me.LblMensagem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMensagem.ForeColor = System.Drawing.Color.White
        Me.LblMensagem.Location = New System.Drawing.Point(57, 9)
        Me.LblMensagem.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblMensagem.Name = "LblMensagem"
        Me.LblMensagem.Size = New System.Drawing.Size(728, 14)
        Me.LblMensagem.TabIndex = 236
        Me.LblMensagem.Text = "---"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 3)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(279, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Calcula MarkUp"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(834, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = Global.ZenteVio.My.Resources.Resources.calculadora_b
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Margin = New System.Windows.Forms.Padding(2)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'txtPrecoVenda
        '
        Me.txtPrecoVenda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecoVenda.Location = New System.Drawing.Point(50, 37)
        Me.txtPrecoVenda.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPrecoVenda.Name = "txtPrecoVenda"
        Me.txtPrecoVenda.Size = New System.Drawing.Size(133, 27)
        Me.txtPrecoVenda.TabIndex = 199
        Me.txtPrecoVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSCompra
        '
        Me.txtICMSCompra.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICMSCompra.Location = New System.Drawing.Point(195, 56)
        Me.txtICMSCompra.Margin = New System.Windows.Forms.Padding(2)
        Me.txtICMSCompra.Name = "txtICMSCompra"
        Me.txtICMSCompra.Size = New System.Drawing.Size(54, 27)
        Me.txtICMSCompra.TabIndex = 201
        Me.txtICMSCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(48, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 15)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "% ICMS Compra"
        '
        'chkPIS
        '
        Me.chkPIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPIS.AutoSize = True
        Me.chkPIS.Checked = True
        Me.chkPIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPIS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPIS.ForeColor = System.Drawing.Color.White
        Me.chkPIS.Location = New System.Drawing.Point(37, 200)
        Me.chkPIS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPIS.Name = "chkPIS"
        Me.chkPIS.Size = New System.Drawing.Size(122, 19)
        Me.chkPIS.TabIndex = 202
        Me.chkPIS.Text = "Tributa PIS/Cofins"
        Me.chkPIS.UseVisualStyleBackColor = True
        '
        'txtValorUnitario
        '
        Me.txtValorUnitario.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorUnitario.Location = New System.Drawing.Point(254, 22)
        Me.txtValorUnitario.Margin = New System.Windows.Forms.Padding(2)
        Me.txtValorUnitario.Name = "txtValorUnitario"
        Me.txtValorUnitario.Size = New System.Drawing.Size(94, 27)
        Me.txtValorUnitario.TabIndex = 204
        Me.txtValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(39, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 15)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "Valor Unitário (R$)"
        '
        'txtMargemRS
        '
        Me.txtMargemRS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargemRS.Location = New System.Drawing.Point(96, 36)
        Me.txtMargemRS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMargemRS.Name = "txtMargemRS"
        Me.txtMargemRS.Size = New System.Drawing.Size(96, 27)
        Me.txtMargemRS.TabIndex = 210
        Me.txtMargemRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(17, 239)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 15)
        Me.Label11.TabIndex = 218
        Me.Label11.Text = "Custo Nota Fiscal (R$)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPISCredito)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.lblCustoNF)
        Me.GroupBox1.Controls.Add(Me.lblIPI)
        Me.GroupBox1.Controls.Add(Me.lblICMSCompra)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtSTCompra)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtValorUnitario)
        Me.GroupBox1.Controls.Add(Me.txtIPIP)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtICMSCompra)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(57, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 273)
        Me.GroupBox1.TabIndex = 220
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Custo de Compra"
        '
        'lblPISCredito
        '
        Me.lblPISCredito.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPISCredito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPISCredito.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblPISCredito.ForeColor = System.Drawing.Color.Black
        Me.lblPISCredito.Location = New System.Drawing.Point(254, 158)
        Me.lblPISCredito.Name = "lblPISCredito"
        Me.lblPISCredito.Size = New System.Drawing.Size(94, 27)
        Me.lblPISCredito.TabIndex = 236
        Me.lblPISCredito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(38, 170)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 15)
        Me.Label17.TabIndex = 235
        Me.Label17.Text = "Crédito PIS/Cofins"
        '
        'lblCustoNF
        '
        Me.lblCustoNF.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCustoNF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCustoNF.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCustoNF.ForeColor = System.Drawing.Color.Black
        Me.lblCustoNF.Location = New System.Drawing.Point(195, 227)
        Me.lblCustoNF.Name = "lblCustoNF"
        Me.lblCustoNF.Size = New System.Drawing.Size(153, 27)
        Me.lblCustoNF.TabIndex = 234
        Me.lblCustoNF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIPI
        '
        Me.lblIPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblIPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblIPI.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblIPI.ForeColor = System.Drawing.Color.Black
        Me.lblIPI.Location = New System.Drawing.Point(254, 124)
        Me.lblIPI.Name = "lblIPI"
        Me.lblIPI.Size = New System.Drawing.Size(94, 27)
        Me.lblIPI.TabIndex = 233
        Me.lblIPI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblICMSCompra
        '
        Me.lblICMSCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblICMSCompra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblICMSCompra.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblICMSCompra.ForeColor = System.Drawing.Color.Black
        Me.lblICMSCompra.Location = New System.Drawing.Point(254, 56)
        Me.lblICMSCompra.Name = "lblICMSCompra"
        Me.lblICMSCompra.Size = New System.Drawing.Size(94, 27)
        Me.lblICMSCompra.TabIndex = 232
        Me.lblICMSCompra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(27, 102)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 15)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "Substituição Trib. R$"
        '
        'txtSTCompra
        '
        Me.txtSTCompra.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTCompra.Location = New System.Drawing.Point(254, 90)
        Me.txtSTCompra.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSTCompra.Name = "txtSTCompra"
        Me.txtSTCompra.Size = New System.Drawing.Size(94, 27)
        Me.txtSTCompra.TabIndex = 224
        Me.txtSTCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(93, 136)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 221
        Me.Label12.Text = "% de IPI"
        '
        'txtIPIP
        '
        Me.txtIPIP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPIP.Location = New System.Drawing.Point(195, 124)
        Me.txtIPIP.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIPIP.Name = "txtIPIP"
        Me.txtIPIP.Size = New System.Drawing.Size(54, 27)
        Me.txtIPIP.TabIndex = 222
        Me.txtIPIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPPIS)
        Me.GroupBox2.Controls.Add(Me.lblPISCofins)
        Me.GroupBox2.Controls.Add(Me.lblCustoOp)
        Me.GroupBox2.Controls.Add(Me.lblDespesasFixas)
        Me.GroupBox2.Controls.Add(Me.lblDescontos)
        Me.GroupBox2.Controls.Add(Me.lblCartoes)
        Me.GroupBox2.Controls.Add(Me.lblICMSVenda)
        Me.GroupBox2.Controls.Add(Me.lblComissao)
        Me.GroupBox2.Controls.Add(Me.txtCartao)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDesconto)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtComissao)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtDespesa)
        Me.GroupBox2.Controls.Add(Me.chkPIS)
        Me.GroupBox2.Controls.Add(Me.txtICMSVenda)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(432, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 273)
        Me.GroupBox2.TabIndex = 223
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Custo Operacional"
        '
        'lblPPIS
        '
        Me.lblPPIS.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPPIS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPPIS.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblPPIS.ForeColor = System.Drawing.Color.Black
        Me.lblPPIS.Location = New System.Drawing.Point(178, 194)
        Me.lblPPIS.Name = "lblPPIS"
        Me.lblPPIS.Size = New System.Drawing.Size(54, 27)
        Me.lblPPIS.TabIndex = 235
        Me.lblPPIS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPISCofins
        '
        Me.lblPISCofins.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblPISCofins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPISCofins.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblPISCofins.ForeColor = System.Drawing.Color.Black
        Me.lblPISCofins.Location = New System.Drawing.Point(237, 194)
        Me.lblPISCofins.Name = "lblPISCofins"
        Me.lblPISCofins.Size = New System.Drawing.Size(94, 27)
        Me.lblPISCofins.TabIndex = 234
        Me.lblPISCofins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustoOp
        '
        Me.lblCustoOp.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCustoOp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCustoOp.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCustoOp.ForeColor = System.Drawing.Color.Black
        Me.lblCustoOp.Location = New System.Drawing.Point(178, 227)
        Me.lblCustoOp.Name = "lblCustoOp"
        Me.lblCustoOp.Size = New System.Drawing.Size(153, 27)
        Me.lblCustoOp.TabIndex = 233
        Me.lblCustoOp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDespesasFixas
        '
        Me.lblDespesasFixas.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDespesasFixas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDespesasFixas.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblDespesasFixas.ForeColor = System.Drawing.Color.Black
        Me.lblDespesasFixas.Location = New System.Drawing.Point(237, 158)
        Me.lblDespesasFixas.Name = "lblDespesasFixas"
        Me.lblDespesasFixas.Size = New System.Drawing.Size(94, 27)
        Me.lblDespesasFixas.TabIndex = 232
        Me.lblDespesasFixas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescontos
        '
        Me.lblDescontos.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblDescontos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDescontos.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblDescontos.ForeColor = System.Drawing.Color.Black
        Me.lblDescontos.Location = New System.Drawing.Point(237, 124)
        Me.lblDescontos.Name = "lblDescontos"
        Me.lblDescontos.Size = New System.Drawing.Size(94, 27)
        Me.lblDescontos.TabIndex = 231
        Me.lblDescontos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCartoes
        '
        Me.lblCartoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblCartoes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCartoes.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCartoes.ForeColor = System.Drawing.Color.Black
        Me.lblCartoes.Location = New System.Drawing.Point(237, 90)
        Me.lblCartoes.Name = "lblCartoes"
        Me.lblCartoes.Size = New System.Drawing.Size(94, 27)
        Me.lblCartoes.TabIndex = 230
        Me.lblCartoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblICMSVenda
        '
        Me.lblICMSVenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblICMSVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblICMSVenda.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblICMSVenda.ForeColor = System.Drawing.Color.Black
        Me.lblICMSVenda.Location = New System.Drawing.Point(237, 56)
        Me.lblICMSVenda.Name = "lblICMSVenda"
        Me.lblICMSVenda.Size = New System.Drawing.Size(94, 27)
        Me.lblICMSVenda.TabIndex = 229
        Me.lblICMSVenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComissao
        '
        Me.lblComissao.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblComissao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblComissao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblComissao.ForeColor = System.Drawing.Color.Black
        Me.lblComissao.Location = New System.Drawing.Point(237, 22)
        Me.lblComissao.Name = "lblComissao"
        Me.lblComissao.Size = New System.Drawing.Size(94, 27)
        Me.lblComissao.TabIndex = 228
        Me.lblComissao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCartao
        '
        Me.txtCartao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCartao.Location = New System.Drawing.Point(178, 90)
        Me.txtCartao.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCartao.Name = "txtCartao"
        Me.txtCartao.Size = New System.Drawing.Size(54, 27)
        Me.txtCartao.TabIndex = 227
        Me.txtCartao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(63, 170)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 15)
        Me.Label13.TabIndex = 221
        Me.Label13.Text = "Despesas Fixas %"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(42, 102)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 15)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "Taxas com cartões %"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(33, 239)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 15)
        Me.Label14.TabIndex = 218
        Me.Label14.Text = "Custo Operacional (R$)"
        '
        'txtDesconto
        '
        Me.txtDesconto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesconto.Location = New System.Drawing.Point(178, 124)
        Me.txtDesconto.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(54, 27)
        Me.txtDesconto.TabIndex = 225
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(20, 136)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 15)
        Me.Label3.TabIndex = 224
        Me.Label3.Text = "Descontos concedidos %"
        '
        'txtComissao
        '
        Me.txtComissao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComissao.Location = New System.Drawing.Point(178, 22)
        Me.txtComissao.Margin = New System.Windows.Forms.Padding(2)
        Me.txtComissao.Name = "txtComissao"
        Me.txtComissao.Size = New System.Drawing.Size(54, 27)
        Me.txtComissao.TabIndex = 204
        Me.txtComissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(82, 34)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 15)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Comissões %"
        '
        'txtDespesa
        '
        Me.txtDespesa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDespesa.Location = New System.Drawing.Point(178, 158)
        Me.txtDespesa.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDespesa.Name = "txtDespesa"
        Me.txtDespesa.Size = New System.Drawing.Size(54, 27)
        Me.txtDespesa.TabIndex = 222
        Me.txtDespesa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtICMSVenda
        '
        Me.txtICMSVenda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICMSVenda.Location = New System.Drawing.Point(178, 56)
        Me.txtICMSVenda.Margin = New System.Windows.Forms.Padding(2)
        Me.txtICMSVenda.Name = "txtICMSVenda"
        Me.txtICMSVenda.Size = New System.Drawing.Size(54, 27)
        Me.txtICMSVenda.TabIndex = 201
        Me.txtICMSVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(75, 68)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 15)
        Me.Label16.TabIndex = 200
        Me.Label16.Text = "ICMS Venda % "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdCalcPVenda)
        Me.GroupBox3.Controls.Add(Me.lblLucroBuscar)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.LblPVendaMin)
        Me.GroupBox3.Controls.Add(Me.txtPrecoVenda)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(536, 368)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(249, 95)
        Me.GroupBox3.TabIndex = 254
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Preço de Venda"
        '
        'cmdCalcPVenda
        '
        Me.cmdCalcPVenda.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPVenda.FlatAppearance.BorderSize = 0
        Me.cmdCalcPVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalcPVenda.Image = CType(resources.GetObject("cmdCalcPVenda.Image"), System.Drawing.Image)
        Me.cmdCalcPVenda.Location = New System.Drawing.Point(192, 25)
        Me.cmdCalcPVenda.Name = "cmdCalcPVenda"
        Me.cmdCalcPVenda.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.calculadora_b
        Me.cmdCalcPVenda.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.calculadora_p
        Me.cmdCalcPVenda.Size = New System.Drawing.Size(35, 39)
        Me.cmdCalcPVenda.TabIndex = 265
        Me.cmdCalcPVenda.UseVisualStyleBackColor = False
        Me.cmdCalcPVenda.Visible = False
        '
        'lblLucroBuscar
        '
        Me.lblLucroBuscar.BackColor = System.Drawing.Color.Transparent
        Me.lblLucroBuscar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLucroBuscar.ForeColor = System.Drawing.Color.White
        Me.lblLucroBuscar.Location = New System.Drawing.Point(82, 16)
        Me.lblLucroBuscar.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLucroBuscar.Name = "lblLucroBuscar"
        Me.lblLucroBuscar.Size = New System.Drawing.Size(105, 15)
        Me.lblLucroBuscar.TabIndex = 263
        Me.lblLucroBuscar.Text = "0.0"
        Me.lblLucroBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLucroBuscar.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(47, 22)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 15)
        Me.Label7.TabIndex = 263
        Me.Label7.Text = "Valor R$"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(31, 77)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 261
        Me.Label19.Text = "Mín. :"
        Me.Label19.Visible = False
        '
        'LblPVendaMin
        '
        Me.LblPVendaMin.BackColor = System.Drawing.Color.Transparent
        Me.LblPVendaMin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPVendaMin.ForeColor = System.Drawing.Color.White
        Me.LblPVendaMin.Location = New System.Drawing.Point(63, 77)
        Me.LblPVendaMin.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblPVendaMin.Name = "LblPVendaMin"
        Me.LblPVendaMin.Size = New System.Drawing.Size(148, 15)
        Me.LblPVendaMin.TabIndex = 260
        Me.LblPVendaMin.Text = "0.0"
        Me.LblPVendaMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblPVendaMin.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.lblMarkupMin)
        Me.GroupBox4.Controls.Add(Me.txtMarkup)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(57, 368)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(180, 95)
        Me.GroupBox4.TabIndex = 255
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Markup %"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(114, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 15)
        Me.Label4.TabIndex = 260
        Me.Label4.Text = "%"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(16, 77)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 15)
        Me.Label18.TabIndex = 259
        Me.Label18.Text = "Mín. :"
        Me.Label18.Visible = False
        '
        'lblMarkupMin
        '
        Me.lblMarkupMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkupMin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkupMin.ForeColor = System.Drawing.Color.White
        Me.lblMarkupMin.Location = New System.Drawing.Point(48, 77)
        Me.lblMarkupMin.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMarkupMin.Name = "lblMarkupMin"
        Me.lblMarkupMin.Size = New System.Drawing.Size(107, 15)
        Me.lblMarkupMin.TabIndex = 258
        Me.lblMarkupMin.Text = "0.0"
        Me.lblMarkupMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMarkupMin.Visible = False
        '
        'txtMarkup
        '
        Me.txtMarkup.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarkup.Location = New System.Drawing.Point(51, 37)
        Me.txtMarkup.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMarkup.Name = "txtMarkup"
        Me.txtMarkup.Size = New System.Drawing.Size(80, 27)
        Me.txtMarkup.TabIndex = 257
        Me.txtMarkup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblLucroSDesc)
        Me.GroupBox5.Controls.Add(Me.cmdCalcPMargem)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.txtMargemPerc)
        Me.GroupBox5.Controls.Add(Me.txtMargemRS)
        Me.GroupBox5.ForeColor = System.Drawing.Color.White
        Me.GroupBox5.Location = New System.Drawing.Point(260, 368)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(252, 95)
        Me.GroupBox5.TabIndex = 256
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Lucro (sobre preço de venda)"
        '
        'lblLucroSDesc
        '
        Me.lblLucroSDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblLucroSDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLucroSDesc.ForeColor = System.Drawing.Color.Black
        Me.lblLucroSDesc.Location = New System.Drawing.Point(5, 77)
        Me.lblLucroSDesc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLucroSDesc.Name = "lblLucroSDesc"
        Me.lblLucroSDesc.Size = New System.Drawing.Size(242, 15)
        Me.lblLucroSDesc.TabIndex = 265
        Me.lblLucroSDesc.Text = "0.0"
        Me.lblLucroSDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLucroSDesc.Visible = False
        '
        'cmdCalcPMargem
        '
        Me.cmdCalcPMargem.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPMargem.FlatAppearance.BorderSize = 0
        Me.cmdCalcPMargem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPMargem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCalcPMargem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalcPMargem.Image = CType(resources.GetObject("cmdCalcPMargem.Image"), System.Drawing.Image)
        Me.cmdCalcPMargem.Location = New System.Drawing.Point(201, 24)
        Me.cmdCalcPMargem.Name = "cmdCalcPMargem"
        Me.cmdCalcPMargem.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.calculadora_b
        Me.cmdCalcPMargem.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.calculadora_p
        Me.cmdCalcPMargem.Size = New System.Drawing.Size(35, 39)
        Me.cmdCalcPMargem.TabIndex = 264
        Me.cmdCalcPMargem.UseVisualStyleBackColor = False
        Me.cmdCalcPMargem.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(93, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 15)
        Me.Label6.TabIndex = 262
        Me.Label6.Text = "Valor R$"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(61, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 15)
        Me.Label5.TabIndex = 261
        Me.Label5.Text = "%"
        '
        'txtMargemPerc
        '
        Me.txtMargemPerc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargemPerc.Location = New System.Drawing.Point(24, 37)
        Me.txtMargemPerc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMargemPerc.Name = "txtMargemPerc"
        Me.txtMargemPerc.Size = New System.Drawing.Size(54, 27)
        Me.txtMargemPerc.TabIndex = 255
        Me.txtMargemPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'f_Produtos_CalcPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(886, 507)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Produtos_CalcPV"
        Me.ShowInTaskbar = False
        Me.Text = "Grupo Fiscal"
        Me.barRodape.ResumeLayout(False)
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents txtPrecoVenda As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkPIS As System.Windows.Forms.CheckBox
    Friend WithEvents txtValorUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMargemRS As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIPIP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtComissao As System.Windows.Forms.TextBox
    Friend WithEvents txtDespesa As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtICMSVenda As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCartao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSTCompra As System.Windows.Forms.TextBox
    Friend WithEvents lblCustoNF As System.Windows.Forms.Label
    Friend WithEvents lblIPI As System.Windows.Forms.Label
    Friend WithEvents lblICMSCompra As System.Windows.Forms.Label
    Friend WithEvents lblCustoOp As System.Windows.Forms.Label
    Friend WithEvents lblDespesasFixas As System.Windows.Forms.Label
    Friend WithEvents lblDescontos As System.Windows.Forms.Label
    Friend WithEvents lblCartoes As System.Windows.Forms.Label
    Friend WithEvents lblICMSVenda As System.Windows.Forms.Label
    Friend WithEvents lblComissao As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMarkup As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMargemPerc As System.Windows.Forms.TextBox
    Friend WithEvents lblPISCofins As System.Windows.Forms.Label
    Friend WithEvents lblPISCredito As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblPPIS As System.Windows.Forms.Label
    Friend WithEvents LblMensagem As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblPVendaMin As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblMarkupMin As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblLucroBuscar As Label
    Friend WithEvents cmdCalcPMargem As PN_BotaoFlat
    Friend WithEvents cmdCalcPVenda As PN_BotaoFlat
    Friend WithEvents lblLucroSDesc As Label
End Class
