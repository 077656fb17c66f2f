<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class m_VendaPrazo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(m_VendaPrazo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlModal = New System.Windows.Forms.Panel()
        Me.lblClassificacao = New System.Windows.Forms.Label()
        Me.btnConfirma = New ZenteVio.PN_Picture()
        Me.btnCancelar = New ZenteVio.PN_Picture()
        Me.txtClassificacao = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grdVencimentos = New System.Windows.Forms.DataGridView()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPrazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtParcelas = New System.Windows.Forms.TextBox()
        Me.lblTotalVenda = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnClassificacao = New ZenteVio.PN_Picture()
        Me.cmbCobranca = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.pnlModal.SuspendLayout()
        CType(Me.btnConfirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancelar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClassificacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlModal
        '
        Me.pnlModal.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlModal.BackColor = System.Drawing.Color.White
        Me.pnlModal.Controls.Add(Me.lblClassificacao)
        Me.pnlModal.Controls.Add(Me.btnConfirma)
        Me.pnlModal.Controls.Add(Me.btnCancelar)
        Me.pnlModal.Controls.Add(Me.txtClassificacao)
        Me.pnlModal.Controls.Add(Me.Label7)
        Me.pnlModal.Controls.Add(Me.grdVencimentos)
        Me.pnlModal.Controls.Add(Me.txtParcelas)
        Me.pnlModal.Controls.Add(Me.lblTotalVenda)
        Me.pnlModal.Controls.Add(Me.Label3)
        Me.pnlModal.Controls.Add(Me.Label6)
        Me.pnlModal.Controls.Add(Me.btnClassificacao)
        Me.pnlModal.Controls.Add(Me.cmbCobranca)
        Me.pnlModal.Controls.Add(Me.Label4)
        Me.pnlModal.Controls.Add(Me.Label1)
        Me.pnlModal.Controls.Add(Me.txtObservacao)
        Me.pnlModal.Controls.Add(Me.Label5)
        Me.pnlModal.Controls.Add(Me.txtDoc)
        Me.pnlModal.Controls.Add(Me.Label2)
        Me.pnlModal.Location = New System.Drawing.Point(36, 39)
        Me.pnlModal.Name = "pnlModal"
        Me.pnlModal.Size = New System.Drawing.Size(953, 418)
        Me.pnlModal.TabIndex = 1
        '
        'lblClassificacao
        '
        Me.lblClassificacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblClassificacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassificacao.ForeColor = System.Drawing.Color.Black
        Me.lblClassificacao.Location = New System.Drawing.Point(177, 141)
        Me.lblClassificacao.Name = "lblClassificacao"
        Me.lblClassificacao.Size = New System.Drawing.Size(340, 23)
        Me.lblClassificacao.TabIndex = 394
        Me.lblClassificacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfirma
        '
        Me.btnConfirma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfirma.Image = CType(resources.GetObject("btnConfirma.Image"), System.Drawing.Image)
        Me.btnConfirma.Location = New System.Drawing.Point(520, 357)
        Me.btnConfirma.Name = "btnConfirma"
        Me.btnConfirma.PN_ImageOff = My.Resources.Resources.button_B_off
        Me.btnConfirma.PN_ImageOn = My.Resources.Resources.button_G_off
        Me.btnConfirma.PN_Text = "Confirma"
        Me.btnConfirma.Size = New System.Drawing.Size(80, 20)
        Me.btnConfirma.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnConfirma.TabIndex = 366
        Me.btnConfirma.TabStop = False
        '
        'btnCancelar
        '
        Me.btnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.Location = New System.Drawing.Point(425, 357)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.PN_ImageOff = My.Resources.Resources.button_off
        Me.btnCancelar.PN_ImageOn = My.Resources.Resources.button_R_on
        Me.btnCancelar.PN_Text = "Cancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(80, 20)
        Me.btnCancelar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnCancelar.TabIndex = 369
        Me.btnCancelar.TabStop = False
        '
        'txtClassificacao
        '
        Me.txtClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClassificacao.ForeColor = System.Drawing.Color.Black
        Me.txtClassificacao.Location = New System.Drawing.Point(63, 141)
        Me.txtClassificacao.Multiline = True
        Me.txtClassificacao.Name = "txtClassificacao"
        Me.txtClassificacao.Size = New System.Drawing.Size(127, 23)
        Me.txtClassificacao.TabIndex = 348
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(669, 177)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 15)
        Me.Label7.TabIndex = 368
        Me.Label7.Text = "Vencimentos"
        '
        'grdVencimentos
        '
        Me.grdVencimentos.AllowUserToAddRows = False
        Me.grdVencimentos.AllowUserToDeleteRows = False
        Me.grdVencimentos.AllowUserToResizeColumns = False
        Me.grdVencimentos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdVencimentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdVencimentos.BackgroundColor = System.Drawing.Color.White
        Me.grdVencimentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVencimentos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.grdVencimentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVencimentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdVencimentos.ColumnHeadersHeight = 35
        Me.grdVencimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVencimentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parcela, Me.Prazo, Me.Vencimento, Me.ValorPrazo})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVencimentos.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdVencimentos.EnableHeadersVisualStyles = False
        Me.grdVencimentos.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.grdVencimentos.Location = New System.Drawing.Point(672, 200)
        Me.grdVencimentos.MultiSelect = False
        Me.grdVencimentos.Name = "grdVencimentos"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Comfortaa", 10.5!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVencimentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdVencimentos.RowHeadersVisible = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Comfortaa", 10.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdVencimentos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdVencimentos.RowTemplate.Height = 24
        Me.grdVencimentos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdVencimentos.ShowEditingIcon = False
        Me.grdVencimentos.Size = New System.Drawing.Size(223, 97)
        Me.grdVencimentos.TabIndex = 367
        '
        'Parcela
        '
        Me.Parcela.HeaderText = "Parcela"
        Me.Parcela.Name = "Parcela"
        Me.Parcela.Visible = False
        Me.Parcela.Width = 60
        '
        'Prazo
        '
        Me.Prazo.HeaderText = "Prazo"
        Me.Prazo.Name = "Prazo"
        Me.Prazo.Visible = False
        Me.Prazo.Width = 50
        '
        'Vencimento
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Vencimento.DefaultCellStyle = DataGridViewCellStyle6
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'ValorPrazo
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValorPrazo.DefaultCellStyle = DataGridViewCellStyle7
        Me.ValorPrazo.HeaderText = "Valor"
        Me.ValorPrazo.Name = "ValorPrazo"
        '
        'txtParcelas
        '
        Me.txtParcelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParcelas.ForeColor = System.Drawing.Color.Black
        Me.txtParcelas.Location = New System.Drawing.Point(841, 65)
        Me.txtParcelas.Multiline = True
        Me.txtParcelas.Name = "txtParcelas"
        Me.txtParcelas.Size = New System.Drawing.Size(54, 23)
        Me.txtParcelas.TabIndex = 365
        '
        'lblTotalVenda
        '
        Me.lblTotalVenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVenda.ForeColor = System.Drawing.Color.Black
        Me.lblTotalVenda.Location = New System.Drawing.Point(592, 66)
        Me.lblTotalVenda.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotalVenda.Name = "lblTotalVenda"
        Me.lblTotalVenda.Size = New System.Drawing.Size(125, 30)
        Me.lblTotalVenda.TabIndex = 364
        Me.lblTotalVenda.Text = "999,99"
        Me.lblTotalVenda.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(787, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 362
        Me.Label3.Text = "Parcelas"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(657, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 18)
        Me.Label6.TabIndex = 361
        Me.Label6.Text = "Valor"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnClassificacao
        '
        Me.btnClassificacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClassificacao.ErrorImage = Nothing
        Me.btnClassificacao.Image = CType(resources.GetObject("btnClassificacao.Image"), System.Drawing.Image)
        Me.btnClassificacao.Location = New System.Drawing.Point(520, 141)
        Me.btnClassificacao.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClassificacao.Name = "btnClassificacao"
        Me.btnClassificacao.PN_ImageOff = My.Resources.Resources.button_R_on
        Me.btnClassificacao.PN_ImageOn = My.Resources.Resources.button_R_on
        Me.btnClassificacao.PN_Text = Nothing
        Me.btnClassificacao.Size = New System.Drawing.Size(30, 23)
        Me.btnClassificacao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnClassificacao.TabIndex = 351
        Me.btnClassificacao.TabStop = False
        '
        'cmbCobranca
        '
        Me.cmbCobranca.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCobranca.FormattingEnabled = True
        Me.cmbCobranca.Location = New System.Drawing.Point(216, 68)
        Me.cmbCobranca.Name = "cmbCobranca"
        Me.cmbCobranca.Size = New System.Drawing.Size(186, 26)
        Me.cmbCobranca.TabIndex = 350
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(213, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 18)
        Me.Label4.TabIndex = 349
        Me.Label4.Text = "Tipo de cobrança"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(59, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 18)
        Me.Label1.TabIndex = 347
        Me.Label1.Text = "Classificação"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(63, 216)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(339, 81)
        Me.txtObservacao.TabIndex = 345
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(59, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(230, 18)
        Me.Label5.TabIndex = 344
        Me.Label5.Text = "Observação"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDoc
        '
        Me.txtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoc.ForeColor = System.Drawing.Color.Black
        Me.txtDoc.Location = New System.Drawing.Point(63, 68)
        Me.txtDoc.Multiline = True
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.Size = New System.Drawing.Size(127, 23)
        Me.txtDoc.TabIndex = 323
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(59, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 18)
        Me.Label2.TabIndex = 322
        Me.Label2.Text = "Doc. Origem"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.lblTitulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitulo.Font = New System.Drawing.Font("Comfortaa", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(0, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(1024, 41)
        Me.lblTitulo.TabIndex = 8
        Me.lblTitulo.Text = "Pagamento a Prazo"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm_VendaPrazo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 441)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.pnlModal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "m_VendaPrazo"
        Me.ShowInTaskbar = False
        Me.Text = "Pagamento a Prazo"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.pnlModal.ResumeLayout(False)
        Me.pnlModal.PerformLayout()
        CType(Me.btnConfirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancelar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVencimentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClassificacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlModal As System.Windows.Forms.Panel
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClassificacao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCobranca As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClassificacao As ZenteVio.PN_Picture
    Friend WithEvents lblTotalVenda As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtParcelas As System.Windows.Forms.TextBox
    Friend WithEvents btnConfirma As PN_Picture
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grdVencimentos As System.Windows.Forms.DataGridView
    Friend WithEvents Parcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorPrazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCancelar As ZenteVio.PN_Picture
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lblClassificacao As System.Windows.Forms.Label

End Class
