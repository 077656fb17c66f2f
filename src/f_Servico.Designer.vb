<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Servico
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulários para limpar a lista de componentes.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSituacao = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDataEntrada = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdDataPrevisao = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdDataEntrega = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEquipamento = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDefeito = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtServicoExec = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grdOS = New System.Windows.Forms.DataGridView()
        Me.osCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.osDataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.osCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.osEquipamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.osSituacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.osValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(860, 59)
        Me.barTitulo.TabIndex = 102
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 37)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Ordem de Serviço"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.OS
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(808, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdExcluir)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 538)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(860, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = My.Resources.Resources.Save
        Me.cmdGravar.Location = New System.Drawing.Point(37, 6)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(40, 40)
        Me.cmdGravar.TabIndex = 90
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
        Me.cmdCancelar.Location = New System.Drawing.Point(93, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 91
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
        Me.cmdExcluir.Location = New System.Drawing.Point(149, 6)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(40, 40)
        Me.cmdExcluir.TabIndex = 92
        Me.cmdExcluir.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Nº OS"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCodigo.Location = New System.Drawing.Point(38, 92)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 27)
        Me.txtCodigo.TabIndex = 1
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.BorderSize = 0
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Image = My.Resources.Resources.Add
        Me.cmdNew.Location = New System.Drawing.Point(145, 82)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdNew.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdNew.Size = New System.Drawing.Size(40, 40)
        Me.cmdNew.TabIndex = 152
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(197, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Situação"
        '
        'cboSituacao
        '
        Me.cboSituacao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cboSituacao.Location = New System.Drawing.Point(200, 92)
        Me.cboSituacao.Name = "cboSituacao"
        Me.cboSituacao.Size = New System.Drawing.Size(160, 27)
        Me.cboSituacao.TabIndex = 3
        Me.cboSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacao.Items.AddRange(New Object() {"Aberta", "Em execução", "Concluída", "Entregue", "Cancelada"})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(372, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Entrada"
        '
        'cmdDataEntrada
        '
        Me.cmdDataEntrada.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataEntrada.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataEntrada.Location = New System.Drawing.Point(375, 92)
        Me.cmdDataEntrada.Name = "cmdDataEntrada"
        Me.cmdDataEntrada.ShowCheckBox = False
        Me.cmdDataEntrada.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataEntrada.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(517, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Previsão"
        '
        'cmdDataPrevisao
        '
        Me.cmdDataPrevisao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataPrevisao.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataPrevisao.Location = New System.Drawing.Point(520, 92)
        Me.cmdDataPrevisao.Name = "cmdDataPrevisao"
        Me.cmdDataPrevisao.ShowCheckBox = True
        Me.cmdDataPrevisao.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataPrevisao.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(662, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Entrega"
        '
        'cmdDataEntrega
        '
        Me.cmdDataEntrega.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataEntrega.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataEntrega.Location = New System.Drawing.Point(665, 92)
        Me.cmdDataEntrega.Name = "cmdDataEntrega"
        Me.cmdDataEntrega.ShowCheckBox = True
        Me.cmdDataEntrega.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataEntrega.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(35, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCliente.Location = New System.Drawing.Point(38, 147)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 27)
        Me.txtCliente.TabIndex = 7
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = False
        Me.lblCliente.Size = New System.Drawing.Size(350, 21)
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCliente.ForeColor = System.Drawing.Color.White
        Me.lblCliente.Location = New System.Drawing.Point(135, 150)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(497, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Valor"
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtValor.Location = New System.Drawing.Point(500, 147)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(120, 27)
        Me.txtValor.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(35, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Equipamento / objeto"
        '
        'txtEquipamento
        '
        Me.txtEquipamento.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtEquipamento.Location = New System.Drawing.Point(38, 202)
        Me.txtEquipamento.Name = "txtEquipamento"
        Me.txtEquipamento.Size = New System.Drawing.Size(784, 27)
        Me.txtEquipamento.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(35, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Defeito / solicitação"
        '
        'txtDefeito
        '
        Me.txtDefeito.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDefeito.Location = New System.Drawing.Point(38, 257)
        Me.txtDefeito.Name = "txtDefeito"
        Me.txtDefeito.Size = New System.Drawing.Size(784, 27)
        Me.txtDefeito.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(35, 295)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Serviço executado"
        '
        'txtServicoExec
        '
        Me.txtServicoExec.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtServicoExec.Location = New System.Drawing.Point(38, 312)
        Me.txtServicoExec.Name = "txtServicoExec"
        Me.txtServicoExec.Size = New System.Drawing.Size(784, 27)
        Me.txtServicoExec.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(35, 350)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Observação"
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtObservacao.Location = New System.Drawing.Point(38, 367)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(784, 27)
        Me.txtObservacao.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(35, 405)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Ordens de serviço não entregues"
        '
        'grdOS
        '
        Me.grdOS.AllowUserToAddRows = False
        Me.grdOS.AllowUserToDeleteRows = False
        Me.grdOS.AutoGenerateColumns = False
        Me.grdOS.BackgroundColor = System.Drawing.Color.White
        Me.grdOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.osCodigo, Me.osDataEntrada, Me.osCliente, Me.osEquipamento, Me.osSituacao, Me.osValor})
        Me.grdOS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdOS.Location = New System.Drawing.Point(38, 422)
        Me.grdOS.Name = "grdOS"
        Me.grdOS.ReadOnly = True
        Me.grdOS.RowHeadersVisible = False
        Me.grdOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOS.Size = New System.Drawing.Size(784, 110)
        Me.grdOS.TabIndex = 13
        Me.grdOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        '
        'osCodigo
        '
        Me.osCodigo.DataPropertyName = "Codigo"
        Me.osCodigo.HeaderText = "Nº OS"
        Me.osCodigo.Name = "osCodigo"
        Me.osCodigo.Width = 80
        '
        'osDataEntrada
        '
        Me.osDataEntrada.DataPropertyName = "DataEntrada"
        Me.osDataEntrada.HeaderText = "Entrada"
        Me.osDataEntrada.Name = "osDataEntrada"
        Me.osDataEntrada.Width = 90
        Me.osDataEntrada.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'osCliente
        '
        Me.osCliente.DataPropertyName = "NomeCliente"
        Me.osCliente.HeaderText = "Cliente"
        Me.osCliente.Name = "osCliente"
        Me.osCliente.Width = 220
        '
        'osEquipamento
        '
        Me.osEquipamento.DataPropertyName = "Equipamento"
        Me.osEquipamento.HeaderText = "Equipamento"
        Me.osEquipamento.Name = "osEquipamento"
        Me.osEquipamento.Width = 200
        Me.osEquipamento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'osSituacao
        '
        Me.osSituacao.DataPropertyName = "Situacao"
        Me.osSituacao.HeaderText = "Situação"
        Me.osSituacao.Name = "osSituacao"
        Me.osSituacao.Width = 100
        '
        'osValor
        '
        Me.osValor.DataPropertyName = "Valor"
        Me.osValor.HeaderText = "Valor"
        Me.osValor.Name = "osValor"
        Me.osValor.Width = 90
        Me.osValor.DefaultCellStyle.Format = "N2"
        Me.osValor.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'f_Servico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(860, 590)
        Me.Controls.Add(Me.grdOS)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtObservacao)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtServicoExec)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDefeito)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtEquipamento)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdDataEntrega)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdDataPrevisao)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdDataEntrada)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboSituacao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Servico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordem de Serviço"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.barRodape.ResumeLayout(False)
        CType(Me.grdOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDataEntrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdDataPrevisao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdDataEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEquipamento As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDefeito As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtServicoExec As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents grdOS As System.Windows.Forms.DataGridView
    Friend WithEvents osCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osDataEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osEquipamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osSituacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osValor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
