<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Condicional_ConsE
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
        Me.cmdAbrir = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSituacao = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmdProcurar = New ZenteVio.PN_BotaoFlat()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.DataCond = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataLimite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFaturamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.iCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iEntregue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iDevolvido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        Me.barRodape.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barTitulo.Size = New System.Drawing.Size(1000, 59)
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
        Me.lblTitulo.Text = "Consulta de Condicionais"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.Faturamento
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
        Me.cmdSair.Location = New System.Drawing.Point(948, 7)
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
        Me.barRodape.Controls.Add(Me.cmdAbrir)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 538)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1000, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdAbrir
        '
        Me.cmdAbrir.BackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.BorderSize = 0
        Me.cmdAbrir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrir.Image = My.Resources.Resources.Editar
        Me.cmdAbrir.Location = New System.Drawing.Point(37, 6)
        Me.cmdAbrir.Name = "cmdAbrir"
        Me.cmdAbrir.PN_ImageOff = My.Resources.Resources.Editar
        Me.cmdAbrir.PN_ImageOn = My.Resources.Resources.editar_p
        Me.cmdAbrir.Size = New System.Drawing.Size(40, 40)
        Me.cmdAbrir.TabIndex = 90
        Me.cmdAbrir.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Data de"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(38, 92)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.ShowCheckBox = True
        Me.cmdDataIni.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataIni.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(182, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "até"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(185, 92)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.ShowCheckBox = True
        Me.cmdDataFim.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataFim.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(327, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Situação"
        '
        'cboSituacao
        '
        Me.cboSituacao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cboSituacao.Location = New System.Drawing.Point(330, 92)
        Me.cboSituacao.Name = "cboSituacao"
        Me.cboSituacao.Size = New System.Drawing.Size(150, 27)
        Me.cboSituacao.TabIndex = 3
        Me.cboSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacao.Items.AddRange(New Object() {"Todas", "Em Aberto", "Faturada", "Encerrada"})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(492, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCliente.Location = New System.Drawing.Point(495, 92)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 27)
        Me.txtCliente.TabIndex = 4
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = False
        Me.lblCliente.Size = New System.Drawing.Size(300, 21)
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCliente.ForeColor = System.Drawing.Color.White
        Me.lblCliente.Location = New System.Drawing.Point(590, 95)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = ""
        '
        'cmdProcurar
        '
        Me.cmdProcurar.BackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatAppearance.BorderSize = 0
        Me.cmdProcurar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProcurar.Image = My.Resources.Resources.procura
        Me.cmdProcurar.Location = New System.Drawing.Point(920, 82)
        Me.cmdProcurar.Name = "cmdProcurar"
        Me.cmdProcurar.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProcurar.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProcurar.Size = New System.Drawing.Size(40, 40)
        Me.cmdProcurar.TabIndex = 155
        Me.cmdProcurar.UseVisualStyleBackColor = False
        '
        'grdDet
        '
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.AllowUserToDeleteRows = False
        Me.grdDet.AutoGenerateColumns = False
        Me.grdDet.BackgroundColor = System.Drawing.Color.White
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataCond, Me.CodigoCliente, Me.NomeCliente, Me.Vendedor, Me.DataLimite, Me.Situacao, Me.DataFaturamento, Me.IdChave})
        Me.grdDet.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdDet.Location = New System.Drawing.Point(38, 135)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.RowHeadersVisible = False
        Me.grdDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDet.Size = New System.Drawing.Size(924, 260)
        Me.grdDet.TabIndex = 6
        Me.grdDet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'DataCond
        '
        Me.DataCond.DataPropertyName = "cabin_data"
        Me.DataCond.HeaderText = "Data"
        Me.DataCond.Name = "DataCond"
        Me.DataCond.Width = 90
        Me.DataCond.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "Cliente"
        Me.CodigoCliente.Name = "CodigoCliente"
        Me.CodigoCliente.Width = 80
        '
        'NomeCliente
        '
        Me.NomeCliente.DataPropertyName = "NomeCliente"
        Me.NomeCliente.HeaderText = "Nome"
        Me.NomeCliente.Name = "NomeCliente"
        Me.NomeCliente.Width = 260
        Me.NomeCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Vendedor
        '
        Me.Vendedor.DataPropertyName = "Vendedor"
        Me.Vendedor.HeaderText = "Vendedor"
        Me.Vendedor.Name = "Vendedor"
        Me.Vendedor.Width = 140
        '
        'DataLimite
        '
        Me.DataLimite.DataPropertyName = "DataLimite"
        Me.DataLimite.HeaderText = "Limite"
        Me.DataLimite.Name = "DataLimite"
        Me.DataLimite.Width = 90
        Me.DataLimite.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'Situacao
        '
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "Situação"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.Width = 100
        '
        'DataFaturamento
        '
        Me.DataFaturamento.DataPropertyName = "DataFaturamento"
        Me.DataFaturamento.HeaderText = "Faturada em"
        Me.DataFaturamento.Name = "DataFaturamento"
        Me.DataFaturamento.Width = 90
        Me.DataFaturamento.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'IdChave
        '
        Me.IdChave.DataPropertyName = "Id_Chave"
        Me.IdChave.HeaderText = "Id_Chave"
        Me.IdChave.Name = "IdChave"
        Me.IdChave.Width = 60
        Me.IdChave.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(35, 402)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Produtos da condicional"
        '
        'grdProd
        '
        Me.grdProd.AllowUserToAddRows = False
        Me.grdProd.AllowUserToDeleteRows = False
        Me.grdProd.AutoGenerateColumns = False
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iCodigoProduto, Me.iDescricao, Me.iEntregue, Me.iDevolvido, Me.iValorUnitario})
        Me.grdProd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdProd.Location = New System.Drawing.Point(38, 420)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.ReadOnly = True
        Me.grdProd.RowHeadersVisible = False
        Me.grdProd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProd.Size = New System.Drawing.Size(924, 110)
        Me.grdProd.TabIndex = 7
        Me.grdProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        '
        'iCodigoProduto
        '
        Me.iCodigoProduto.DataPropertyName = "CodigoProduto"
        Me.iCodigoProduto.HeaderText = "Código"
        Me.iCodigoProduto.Name = "iCodigoProduto"
        Me.iCodigoProduto.Width = 90
        '
        'iDescricao
        '
        Me.iDescricao.DataPropertyName = "Descricao"
        Me.iDescricao.HeaderText = "Descrição"
        Me.iDescricao.Name = "iDescricao"
        Me.iDescricao.Width = 420
        Me.iDescricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'iEntregue
        '
        Me.iEntregue.DataPropertyName = "Entregue"
        Me.iEntregue.HeaderText = "Entregue"
        Me.iEntregue.Name = "iEntregue"
        Me.iEntregue.Width = 90
        '
        'iDevolvido
        '
        Me.iDevolvido.DataPropertyName = "Devolvido"
        Me.iDevolvido.HeaderText = "Devolvido"
        Me.iDevolvido.Name = "iDevolvido"
        Me.iDevolvido.Width = 90
        '
        'iValorUnitario
        '
        Me.iValorUnitario.DataPropertyName = "ValorUnitario"
        Me.iValorUnitario.HeaderText = "Valor unit."
        Me.iValorUnitario.Name = "iValorUnitario"
        Me.iValorUnitario.Width = 110
        Me.iValorUnitario.DefaultCellStyle.Format = "N2"
        Me.iValorUnitario.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'f_Condicional_ConsE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 590)
        Me.Controls.Add(Me.grdProd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.grdDet)
        Me.Controls.Add(Me.cmdProcurar)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboSituacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdDataFim)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdDataIni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Condicional_ConsE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Condicionais"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.barRodape.ResumeLayout(False)
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdAbrir As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmdProcurar As PN_BotaoFlat
    Friend WithEvents grdDet As System.Windows.Forms.DataGridView
    Friend WithEvents DataCond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataLimite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataFaturamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
    Friend WithEvents iCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iEntregue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iDevolvido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
