<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Compras_ConsE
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNotaFiscal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmdProcurar = New ZenteVio.PN_BotaoFlat()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.grdDet = New System.Windows.Forms.DataGridView()
        Me.DataEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerieNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeParticipante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataEmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalNotaFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdChave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grdProd = New System.Windows.Forms.DataGridView()
        Me.iCodigoProduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iQuantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iUnidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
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
        Me.lblTitulo.Text = "Consulta de Compras"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.produto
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Entrada de"
        '
        'cmdDate
        '
        Me.cmdDate.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDate.Location = New System.Drawing.Point(38, 92)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.ShowCheckBox = True
        Me.cmdDate.Size = New System.Drawing.Size(130, 27)
        Me.cmdDate.TabIndex = 1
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
        Me.Label3.Text = "Nota fiscal"
        '
        'txtNotaFiscal
        '
        Me.txtNotaFiscal.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtNotaFiscal.Location = New System.Drawing.Point(330, 92)
        Me.txtNotaFiscal.Name = "txtNotaFiscal"
        Me.txtNotaFiscal.Size = New System.Drawing.Size(120, 27)
        Me.txtNotaFiscal.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(462, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Fornecedor"
        '
        'txtCliente
        '
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCliente.Location = New System.Drawing.Point(465, 92)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 27)
        Me.txtCliente.TabIndex = 4
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = False
        Me.lblCliente.Size = New System.Drawing.Size(330, 21)
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblCliente.ForeColor = System.Drawing.Color.White
        Me.lblCliente.Location = New System.Drawing.Point(560, 95)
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
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(35, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Produto"
        '
        'txtProduto
        '
        Me.txtProduto.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtProduto.Location = New System.Drawing.Point(38, 147)
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(120, 27)
        Me.txtProduto.TabIndex = 6
        '
        'lblProduto
        '
        Me.lblProduto.AutoSize = False
        Me.lblProduto.Size = New System.Drawing.Size(400, 21)
        Me.lblProduto.BackColor = System.Drawing.Color.Transparent
        Me.lblProduto.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblProduto.ForeColor = System.Drawing.Color.White
        Me.lblProduto.Location = New System.Drawing.Point(165, 150)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(697, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Total das notas"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = False
        Me.LblTotal.Size = New System.Drawing.Size(260, 21)
        Me.LblTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblTotal.ForeColor = System.Drawing.Color.White
        Me.LblTotal.Location = New System.Drawing.Point(700, 150)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Text = ""
        '
        'grdDet
        '
        Me.grdDet.AllowUserToAddRows = False
        Me.grdDet.AllowUserToDeleteRows = False
        Me.grdDet.AutoGenerateColumns = False
        Me.grdDet.BackgroundColor = System.Drawing.Color.White
        Me.grdDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataEntrada, Me.NumeroNFe, Me.SerieNFe, Me.CodigoParticipante, Me.NomeParticipante, Me.DataEmissao, Me.TotalNotaFiscal, Me.IdChave})
        Me.grdDet.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdDet.Location = New System.Drawing.Point(38, 185)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.RowHeadersVisible = False
        Me.grdDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDet.Size = New System.Drawing.Size(924, 230)
        Me.grdDet.TabIndex = 7
        Me.grdDet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'DataEntrada
        '
        Me.DataEntrada.DataPropertyName = "DataEntrada"
        Me.DataEntrada.HeaderText = "Entrada"
        Me.DataEntrada.Name = "DataEntrada"
        Me.DataEntrada.Width = 90
        Me.DataEntrada.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'NumeroNFe
        '
        Me.NumeroNFe.DataPropertyName = "NumeroNFe"
        Me.NumeroNFe.HeaderText = "Nota fiscal"
        Me.NumeroNFe.Name = "NumeroNFe"
        Me.NumeroNFe.Width = 100
        '
        'SerieNFe
        '
        Me.SerieNFe.DataPropertyName = "SerieNFe"
        Me.SerieNFe.HeaderText = "Série"
        Me.SerieNFe.Name = "SerieNFe"
        Me.SerieNFe.Width = 50
        '
        'CodigoParticipante
        '
        Me.CodigoParticipante.DataPropertyName = "CodigoParticipante"
        Me.CodigoParticipante.HeaderText = "Fornecedor"
        Me.CodigoParticipante.Name = "CodigoParticipante"
        Me.CodigoParticipante.Width = 90
        '
        'NomeParticipante
        '
        Me.NomeParticipante.DataPropertyName = "NomeParticipante"
        Me.NomeParticipante.HeaderText = "Nome"
        Me.NomeParticipante.Name = "NomeParticipante"
        Me.NomeParticipante.Width = 300
        Me.NomeParticipante.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'DataEmissao
        '
        Me.DataEmissao.DataPropertyName = "DataEmissao"
        Me.DataEmissao.HeaderText = "Emissão"
        Me.DataEmissao.Name = "DataEmissao"
        Me.DataEmissao.Width = 90
        Me.DataEmissao.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'TotalNotaFiscal
        '
        Me.TotalNotaFiscal.DataPropertyName = "TotalNotaFiscal"
        Me.TotalNotaFiscal.HeaderText = "Total"
        Me.TotalNotaFiscal.Name = "TotalNotaFiscal"
        Me.TotalNotaFiscal.Width = 110
        Me.TotalNotaFiscal.DefaultCellStyle.Format = "N2"
        Me.TotalNotaFiscal.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'IdChave
        '
        Me.IdChave.DataPropertyName = "Id_Chave"
        Me.IdChave.HeaderText = "Id_Chave"
        Me.IdChave.Name = "IdChave"
        Me.IdChave.Width = 60
        Me.IdChave.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(35, 422)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Produtos da nota"
        '
        'grdProd
        '
        Me.grdProd.AllowUserToAddRows = False
        Me.grdProd.AllowUserToDeleteRows = False
        Me.grdProd.AutoGenerateColumns = False
        Me.grdProd.BackgroundColor = System.Drawing.Color.White
        Me.grdProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iCodigoProduto, Me.iDescricao, Me.iQuantidade, Me.iUnidade, Me.iValorUnitario, Me.iTotal})
        Me.grdProd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdProd.Location = New System.Drawing.Point(38, 440)
        Me.grdProd.Name = "grdProd"
        Me.grdProd.ReadOnly = True
        Me.grdProd.RowHeadersVisible = False
        Me.grdProd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProd.Size = New System.Drawing.Size(924, 140)
        Me.grdProd.TabIndex = 8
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
        Me.iDescricao.Width = 380
        Me.iDescricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'iQuantidade
        '
        Me.iQuantidade.DataPropertyName = "Quantidade"
        Me.iQuantidade.HeaderText = "Quantidade"
        Me.iQuantidade.Name = "iQuantidade"
        Me.iQuantidade.Width = 90
        Me.iQuantidade.DefaultCellStyle.Format = "N3"
        Me.iQuantidade.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'iUnidade
        '
        Me.iUnidade.DataPropertyName = "Unidade"
        Me.iUnidade.HeaderText = "Un."
        Me.iUnidade.Name = "iUnidade"
        Me.iUnidade.Width = 50
        '
        'iValorUnitario
        '
        Me.iValorUnitario.DataPropertyName = "ValorUnitario"
        Me.iValorUnitario.HeaderText = "Valor unit."
        Me.iValorUnitario.Name = "iValorUnitario"
        Me.iValorUnitario.Width = 100
        Me.iValorUnitario.DefaultCellStyle.Format = "N2"
        Me.iValorUnitario.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'iTotal
        '
        Me.iTotal.DataPropertyName = "TotalItem"
        Me.iTotal.HeaderText = "Total"
        Me.iTotal.Name = "iTotal"
        Me.iTotal.Width = 110
        Me.iTotal.DefaultCellStyle.Format = "N2"
        Me.iTotal.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'f_Compras_ConsE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.grdProd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.grdDet)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblProduto)
        Me.Controls.Add(Me.txtProduto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdProcurar)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNotaFiscal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdDataFim)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Compras_ConsE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Compras"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotaFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmdProcurar As PN_BotaoFlat
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProduto As System.Windows.Forms.TextBox
    Friend WithEvents lblProduto As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents grdDet As System.Windows.Forms.DataGridView
    Friend WithEvents DataEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerieNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoParticipante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeParticipante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataEmissao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalNotaFiscal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grdProd As System.Windows.Forms.DataGridView
    Friend WithEvents iCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iQuantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iUnidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iTotal As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
