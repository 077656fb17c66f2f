Partial Class f_SPED2
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_SPED2))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdC190S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdC190S.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC190S.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewCheckBoxColumn4, Me.SC190CST, Me.SC190CFOP, Me.SC190Aliquota, Me.SC190ValorOperacao, Me.SC190BaseICMSN, Me.SC190ValorICMSN, Me.SC190BaseICMSST, Me.SC190ValorICMSST, Me.SC190BaseICMSNT, Me.SC190ValorIPI, Me.SC190Observacao})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdC190S.DefaultCellStyle = DataGridViewCellStyle17
        Me.grdC190S.EnableHeadersVisualStyles = False
        Me.grdC190S.Location = New System.Drawing.Point(8, 287)
        Me.grdC190S.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdC190S.MultiSelect = False
        Me.grdC190S.Name = "grdC190S"
        Me.grdC190S.RowHeadersVisible = False
        Me.grdC190S.RowTemplate.Height = 24
        Me.grdC190S.Size = New System.Drawing.Size(1113, 90)
        Me.grdC190S.TabIndex = 215
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn4.Width = 28
        '
        'SC190CST
        '
        Me.SC190CST.HeaderText = "SC190CST"
        Me.SC190CST.Name = "SC190CST"
        '
        'SC190CFOP
        '
        Me.SC190CFOP.HeaderText = "SC190CFOP"
        Me.SC190CFOP.Name = "SC190CFOP"
        '
        'SC190Aliquota
        '
        Me.SC190Aliquota.HeaderText = "SC190Aliquota"
        Me.SC190Aliquota.Name = "SC190Aliquota"
        '
        'SC190ValorOperacao
        '
        Me.SC190ValorOperacao.HeaderText = "SC190ValorOperacao"
        Me.SC190ValorOperacao.Name = "SC190ValorOperacao"
        '
        'SC190BaseICMSN
        '
        Me.SC190BaseICMSN.HeaderText = "SC190BaseICMSN"
        Me.SC190BaseICMSN.Name = "SC190BaseICMSN"
        '
        'SC190ValorICMSN
        '
        Me.SC190ValorICMSN.HeaderText = "SC190ValorICMSN"
        Me.SC190ValorICMSN.Name = "SC190ValorICMSN"
        '
        'SC190BaseICMSST
        '
        Me.SC190BaseICMSST.HeaderText = "SC190BaseICMSST"
        Me.SC190BaseICMSST.Name = "SC190BaseICMSST"
        '
        'SC190ValorICMSST
        '
        Me.SC190ValorICMSST.HeaderText = "SC190ValorICMSST"
        Me.SC190ValorICMSST.Name = "SC190ValorICMSST"
        '
        'SC190BaseICMSNT
        '
        Me.SC190BaseICMSNT.HeaderText = "SC190BaseICMSNT"
        Me.SC190BaseICMSNT.Name = "SC190BaseICMSNT"
        '
        'SC190ValorIPI
        '
        Me.SC190ValorIPI.HeaderText = "SC190ValorIPI"
        Me.SC190ValorIPI.Name = "SC190ValorIPI"
        '
        'SC190Observacao
        '
        Me.SC190Observacao.HeaderText = "SC190Observacao"
        Me.SC190Observacao.Name = "SC190Observacao"
        '
        'grdC170S
        '
        Me.grdC170S.AllowUserToAddRows = False
        Me.grdC170S.AllowUserToDeleteRows = False
        Me.grdC170S.AllowUserToOrderColumns = True
        Me.grdC170S.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdC170S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdC170S.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdC170S.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdC170S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.grdC170S.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC170S.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewCheckBoxColumn5, Me.SSequencial, Me.SCodProduto, Me.SDescricao, Me.SQuantidade, Me.SUnidade, Me.SpValorTotal, Me.SpValorDesconto, Me.SMovEstoque, Me.SCSTICMS, Me.SCFOP, Me.SCodNaturezaOperacao, Me.SpBaseICMSN, Me.SPercICMSN, Me.SpValorICMSN, Me.SpBaseICMSST, Me.SPercICMSST, Me.SpValorICMSST, Me.SPeriodoApuracao, Me.SCSTIPI, Me.SEnquadraIPI, Me.SBaseIPI, Me.SPercIPI, Me.SpValorIPI, Me.SCSTPIS, Me.SBasePIS, Me.SPercPIS, Me.SQtdPIS, Me.SPIS_RS, Me.SpValorPIS, Me.SCSTCofins, Me.SBaseCofins, Me.SPercCofins, Me.SQtdCofins, Me.SCofins_RS, Me.SpValorCofins, Me.SContaAnalitica})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdC170S.DefaultCellStyle = DataGridViewCellStyle20
        Me.grdC170S.EnableHeadersVisualStyles = False
        Me.grdC170S.Location = New System.Drawing.Point(12, 161)
        Me.grdC170S.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdC170S.MultiSelect = False
        Me.grdC170S.Name = "grdC170S"
        Me.grdC170S.RowHeadersVisible = False
        Me.grdC170S.RowTemplate.Height = 24
        Me.grdC170S.Size = New System.Drawing.Size(1109, 118)
        Me.grdC170S.TabIndex = 214
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.HeaderText = "Sel."
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn5.Width = 28
        '
        'SSequencial
        '
        Me.SSequencial.HeaderText = "SSequencial"
        Me.SSequencial.Name = "SSequencial"
        '
        'SCodProduto
        '
        Me.SCodProduto.HeaderText = "SCodProduto"
        Me.SCodProduto.Name = "SCodProduto"
        '
        'SDescricao
        '
        Me.SDescricao.HeaderText = "SDescricao"
        Me.SDescricao.Name = "SDescricao"
        '
        'SQuantidade
        '
        Me.SQuantidade.HeaderText = "SQuantidade"
        Me.SQuantidade.Name = "SQuantidade"
        '
        'SUnidade
        '
        Me.SUnidade.HeaderText = "SUnidade"
        Me.SUnidade.Name = "SUnidade"
        '
        'SpValorTotal
        '
        Me.SpValorTotal.HeaderText = "SpValorTotal"
        Me.SpValorTotal.Name = "SpValorTotal"
        '
        'SpValorDesconto
        '
        Me.SpValorDesconto.HeaderText = "SpValorDesconto"
        Me.SpValorDesconto.Name = "SpValorDesconto"
        '
        'SMovEstoque
        '
        Me.SMovEstoque.HeaderText = "SMovEstoque"
        Me.SMovEstoque.Name = "SMovEstoque"
        '
        'SCSTICMS
        '
        Me.SCSTICMS.HeaderText = "SCSTICMS"
        Me.SCSTICMS.Name = "SCSTICMS"
        '
        'SCFOP
        '
        Me.SCFOP.HeaderText = "SCFOP"
        Me.SCFOP.Name = "SCFOP"
        '
        'SCodNaturezaOperacao
        '
        Me.SCodNaturezaOperacao.HeaderText = "SCodNaturezaOperacao"
        Me.SCodNaturezaOperacao.Name = "SCodNaturezaOperacao"
        '
        'SpBaseICMSN
        '
        Me.SpBaseICMSN.HeaderText = "SpBaseICMSN"
        Me.SpBaseICMSN.Name = "SpBaseICMSN"
        '
        'SPercICMSN
        '
        Me.SPercICMSN.HeaderText = "SPercICMSN"
        Me.SPercICMSN.Name = "SPercICMSN"
        '
        'SpValorICMSN
        '
        Me.SpValorICMSN.HeaderText = "SpValorICMSN"
        Me.SpValorICMSN.Name = "SpValorICMSN"
        '
        'SpBaseICMSST
        '
        Me.SpBaseICMSST.HeaderText = "SpBaseICMSST"
        Me.SpBaseICMSST.Name = "SpBaseICMSST"
        '
        'SPercICMSST
        '
        Me.SPercICMSST.HeaderText = "SPercICMSST"
        Me.SPercICMSST.Name = "SPercICMSST"
        '
        'SpValorICMSST
        '
        Me.SpValorICMSST.HeaderText = "SpValorICMSST"
        Me.SpValorICMSST.Name = "SpValorICMSST"
        '
        'SPeriodoApuracao
        '
        Me.SPeriodoApuracao.HeaderText = "SPeriodoApuracao"
        Me.SPeriodoApuracao.Name = "SPeriodoApuracao"
        '
        'SCSTIPI
        '
        Me.SCSTIPI.HeaderText = "SCSTIPI"
        Me.SCSTIPI.Name = "SCSTIPI"
        '
        'SEnquadraIPI
        '
        Me.SEnquadraIPI.HeaderText = "SEnquadraIPI"
        Me.SEnquadraIPI.Name = "SEnquadraIPI"
        '
        'SBaseIPI
        '
        Me.SBaseIPI.HeaderText = "SBaseIPI"
        Me.SBaseIPI.Name = "SBaseIPI"
        '
        'SPercIPI
        '
        Me.SPercIPI.HeaderText = "SPercIPI"
        Me.SPercIPI.Name = "SPercIPI"
        '
        'SpValorIPI
        '
        Me.SpValorIPI.HeaderText = "SpValorIPI"
        Me.SpValorIPI.Name = "SpValorIPI"
        '
        'SCSTPIS
        '
        Me.SCSTPIS.HeaderText = "SCSTPIS"
        Me.SCSTPIS.Name = "SCSTPIS"
        '
        'SBasePIS
        '
        Me.SBasePIS.HeaderText = "SBasePIS"
        Me.SBasePIS.Name = "SBasePIS"
        '
        'SPercPIS
        '
        Me.SPercPIS.HeaderText = "SPercPIS"
        Me.SPercPIS.Name = "SPercPIS"
        '
        'SQtdPIS
        '
        Me.SQtdPIS.HeaderText = "SQtdPIS"
        Me.SQtdPIS.Name = "SQtdPIS"
        '
        'SPIS_RS
        '
        Me.SPIS_RS.HeaderText = "SPIS_RS"
        Me.SPIS_RS.Name = "SPIS_RS"
        '
        'SpValorPIS
        '
        Me.SpValorPIS.HeaderText = "SpValorPIS"
        Me.SpValorPIS.Name = "SpValorPIS"
        '
        'SCSTCofins
        '
        Me.SCSTCofins.HeaderText = "SCSTCofins"
        Me.SCSTCofins.Name = "SCSTCofins"
        '
        'SBaseCofins
        '
        Me.SBaseCofins.HeaderText = "SBaseCofins"
        Me.SBaseCofins.Name = "SBaseCofins"
        '
        'SPercCofins
        '
        Me.SPercCofins.HeaderText = "SPercCofins"
        Me.SPercCofins.Name = "SPercCofins"
        '
        'SQtdCofins
        '
        Me.SQtdCofins.HeaderText = "SQtdCofins"
        Me.SQtdCofins.Name = "SQtdCofins"
        '
        'SCofins_RS
        '
        Me.SCofins_RS.HeaderText = "SCofins_RS"
        Me.SCofins_RS.Name = "SCofins_RS"
        '
        'SpValorCofins
        '
        Me.SpValorCofins.HeaderText = "SpValorCofins"
        Me.SpValorCofins.Name = "SpValorCofins"
        '
        'SContaAnalitica
        '
        Me.SContaAnalitica.HeaderText = "SContaAnalitica"
        Me.SContaAnalitica.Name = "SContaAnalitica"
        '
        'grdC100S
        '
        Me.grdC100S.AllowUserToAddRows = False
        Me.grdC100S.AllowUserToDeleteRows = False
        Me.grdC100S.AllowUserToOrderColumns = True
        Me.grdC100S.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdC100S.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdC100S.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdC100S.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdC100S.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdC100S.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdC100S.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SId_Chave, Me.TipoES, Me.SEmitente, Me.SParticipante, Me.STipoNF, Me.SSituacao, Me.SSerie, Me.SNumero, Me.SChave, Me.SDataEmissao, Me.SDataEntrada, Me.SValorTotal, Me.SPagamento, Me.SDesconto, Me.SAbatimento, Me.SValorProdutos, Me.STipoFrete, Me.SValorFrete, Me.SValorSeguro, Me.SValorDespesas, Me.SBaseICMSN, Me.SValorICMSN, Me.SBaseICMSST, Me.SValorICMSST, Me.SValorIPI, Me.SValorPIS, Me.SValorCofins, Me.SValorPISST, Me.SValorCofinsST})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdC100S.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdC100S.EnableHeadersVisualStyles = False
        Me.grdC100S.Location = New System.Drawing.Point(12, 27)
        Me.grdC100S.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdC100S.MultiSelect = False
        Me.grdC100S.Name = "grdC100S"
        Me.grdC100S.RowHeadersVisible = False
        Me.grdC100S.RowTemplate.Height = 24
        Me.grdC100S.Size = New System.Drawing.Size(1109, 127)
        Me.grdC100S.TabIndex = 213
        '
        'SId_Chave
        '
        Me.SId_Chave.DataPropertyName = "Id_Chave"
        Me.SId_Chave.HeaderText = "SId_Chave"
        Me.SId_Chave.Name = "SId_Chave"
        Me.SId_Chave.Visible = False
        '
        'TipoES
        '
        Me.TipoES.HeaderText = "TipoES"
        Me.TipoES.Name = "TipoES"
        '
        'SEmitente
        '
        Me.SEmitente.HeaderText = "SEmitente"
        Me.SEmitente.Name = "SEmitente"
        '
        'SParticipante
        '
        Me.SParticipante.HeaderText = "SParticipante"
        Me.SParticipante.Name = "SParticipante"
        '
        'STipoNF
        '
        Me.STipoNF.HeaderText = "STipoNF"
        Me.STipoNF.Name = "STipoNF"
        '
        'SSituacao
        '
        Me.SSituacao.HeaderText = "SSituacao"
        Me.SSituacao.Name = "SSituacao"
        '
        'SSerie
        '
        Me.SSerie.HeaderText = "SSerie"
        Me.SSerie.Name = "SSerie"
        '
        'SNumero
        '
        Me.SNumero.HeaderText = "SNumero"
        Me.SNumero.Name = "SNumero"
        '
        'SChave
        '
        Me.SChave.HeaderText = "SChave"
        Me.SChave.Name = "SChave"
        '
        'SDataEmissao
        '
        Me.SDataEmissao.HeaderText = "SDataEmissao"
        Me.SDataEmissao.Name = "SDataEmissao"
        '
        'SDataEntrada
        '
        Me.SDataEntrada.HeaderText = "SDataEntrada"
        Me.SDataEntrada.Name = "SDataEntrada"
        '
        'SValorTotal
        '
        Me.SValorTotal.HeaderText = "SValorTotal"
        Me.SValorTotal.Name = "SValorTotal"
        '
        'SPagamento
        '
        Me.SPagamento.HeaderText = "SPagamento"
        Me.SPagamento.Name = "SPagamento"
        '
        'SDesconto
        '
        Me.SDesconto.HeaderText = "SDesconto"
        Me.SDesconto.Name = "SDesconto"
        '
        'SAbatimento
        '
        Me.SAbatimento.HeaderText = "SAbatimento"
        Me.SAbatimento.Name = "SAbatimento"
        '
        'SValorProdutos
        '
        Me.SValorProdutos.HeaderText = "SValorProdutos"
        Me.SValorProdutos.Name = "SValorProdutos"
        '
        'STipoFrete
        '
        Me.STipoFrete.HeaderText = "STipoFrete"
        Me.STipoFrete.Name = "STipoFrete"
        '
        'SValorFrete
        '
        Me.SValorFrete.HeaderText = "SValorFrete"
        Me.SValorFrete.Name = "SValorFrete"
        '
        'SValorSeguro
        '
        Me.SValorSeguro.HeaderText = "SValorSeguro"
        Me.SValorSeguro.Name = "SValorSeguro"
        '
        'SValorDespesas
        '
        Me.SValorDespesas.HeaderText = "SValorDespesas"
        Me.SValorDespesas.Name = "SValorDespesas"
        '
        'SBaseICMSN
        '
        Me.SBaseICMSN.HeaderText = "SBaseICMSN"
        Me.SBaseICMSN.Name = "SBaseICMSN"
        '
        'SValorICMSN
        '
        Me.SValorICMSN.HeaderText = "SValorICMSN"
        Me.SValorICMSN.Name = "SValorICMSN"
        '
        'SBaseICMSST
        '
        Me.SBaseICMSST.HeaderText = "SBaseICMSST"
        Me.SBaseICMSST.Name = "SBaseICMSST"
        '
        'SValorICMSST
        '
        Me.SValorICMSST.HeaderText = "SValorICMSST"
        Me.SValorICMSST.Name = "SValorICMSST"
        '
        'SValorIPI
        '
        Me.SValorIPI.HeaderText = "SValorIPI"
        Me.SValorIPI.Name = "SValorIPI"
        '
        'SValorPIS
        '
        Me.SValorPIS.HeaderText = "SValorPIS"
        Me.SValorPIS.Name = "SValorPIS"
        '
        'SValorCofins
        '
        Me.SValorCofins.HeaderText = "SValorCofins"
        Me.SValorCofins.Name = "SValorCofins"
        '
        'SValorPISST
        '
        Me.SValorPISST.HeaderText = "SValorPISST"
        Me.SValorPISST.Name = "SValorPISST"
        '
        'SValorCofinsST
        '
        Me.SValorCofinsST.HeaderText = "SValorCofinsST"
        Me.SValorCofinsST.Name = "SValorCofinsST"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.grdH010)
        Me.TabPage5.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage5.Size = New System.Drawing.Size(1802, 554)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Estoque"
        '
        'grdH010
        '
        Me.grdH010.AllowUserToAddRows = False
        Me.grdH010.AllowUserToDeleteRows = False
        Me.grdH010.AllowUserToOrderColumns = True
        Me.grdH010.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdH010.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.grdH010.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdH010.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdH010.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.grdH010.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdH010.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.H000, Me.HCodigo, Me.HUnidade, Me.HQuantidade, Me.HValorUnitario, Me.HValorTotal, Me.HPropriedade, Me.HParticipante, Me.HComplemento, Me.HContaAnalitica, Me.HValorIR})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdH010.DefaultCellStyle = DataGridViewCellStyle26
        Me.grdH010.EnableHeadersVisualStyles = False
        Me.grdH010.Location = New System.Drawing.Point(12, 25)
        Me.grdH010.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdH010.MultiSelect = False
        Me.grdH010.Name = "grdH010"
        Me.grdH010.RowHeadersVisible = False
        Me.grdH010.RowTemplate.Height = 24
        Me.grdH010.Size = New System.Drawing.Size(1128, 378)
        Me.grdH010.TabIndex = 210
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'H000
        '
        Me.H000.HeaderText = "CST"
        Me.H000.Name = "H000"
        Me.H000.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.H000.Width = 28
        '
        'HCodigo
        '
        Me.HCodigo.HeaderText = "HCodigo"
        Me.HCodigo.Name = "HCodigo"
        '
        'HUnidade
        '
        Me.HUnidade.HeaderText = "HUnidade"
        Me.HUnidade.Name = "HUnidade"
        '
        'HQuantidade
        '
        Me.HQuantidade.HeaderText = "HQuantidade"
        Me.HQuantidade.Name = "HQuantidade"
        '
        'HValorUnitario
        '
        Me.HValorUnitario.HeaderText = "HValorUnitario"
        Me.HValorUnitario.Name = "HValorUnitario"
        '
        'HValorTotal
        '
        Me.HValorTotal.HeaderText = "HValorTotal"
        Me.HValorTotal.Name = "HValorTotal"
        '
        'HPropriedade
        '
        Me.HPropriedade.HeaderText = "HPropriedade"
        Me.HPropriedade.Name = "HPropriedade"
        '
        'HParticipante
        '
        Me.HParticipante.HeaderText = "HParticipante"
        Me.HParticipante.Name = "HParticipante"
        '
        'HComplemento
        '
        Me.HComplemento.HeaderText = "HComplemento"
        Me.HComplemento.Name = "HComplemento"
        '
        'HContaAnalitica
        '
        Me.HContaAnalitica.HeaderText = "HContaAnalitica"
        Me.HContaAnalitica.Name = "HContaAnalitica"
        '
        'HValorIR
        '
        Me.HValorIR.HeaderText = "HValorIR"
        Me.HValorIR.Name = "HValorIR"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.CheckBox4)
        Me.TabPage2.Controls.Add(Me.CheckBox3)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.cmdDataIC)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.chkTributar)
        Me.TabPage2.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(1802, 554)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Resumo"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Location = New System.Drawing.Point(261, 342)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(258, 24)
        Me.CheckBox5.TabIndex = 267
        Me.CheckBox5.Text = "SPED Contribuições (formato TXT)"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(261, 314)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(253, 24)
        Me.CheckBox4.TabIndex = 266
        Me.CheckBox4.Text = "SPED ICMS/IPI (PVA formato TXT)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(261, 286)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(157, 24)
        Me.CheckBox3.TabIndex = 265
        Me.CheckBox3.Text = "Nota Fiscal Gaúcha"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(261, 257)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(176, 24)
        Me.CheckBox2.TabIndex = 264
        Me.CheckBox2.Text = "NFC-e emitidas (XML)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(275, 228)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(167, 24)
        Me.CheckBox1.TabIndex = 263
        Me.CheckBox1.Text = "NF-e emitidas (XML)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(813, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 20)
        Me.Label2.TabIndex = 262
        Me.Label2.Text = "Mês de referência"
        '
        'cmdDataIC
        '
        Me.cmdDataIC.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataIC.Checked = False
        Me.cmdDataIC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmdDataIC.Location = New System.Drawing.Point(819, 228)
        Me.cmdDataIC.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdDataIC.Name = "cmdDataIC"
        Me.cmdDataIC.Size = New System.Drawing.Size(141, 22)
        Me.cmdDataIC.TabIndex = 261
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(232, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(385, 20)
        Me.Label7.TabIndex = 260
        Me.Label7.Text = "Enviar os seguintes documentos para escritório contábil :"
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(865, 281)
        Me.PN_BotaoFlat1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(53, 49)
        Me.PN_BotaoFlat1.TabIndex = 259
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(187, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(288, 32)
        Me.Label24.TabIndex = 258
        Me.Label24.Text = "Integração Contablilidade"
        '
        'chkTributar
        '
        Me.chkTributar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTributar.AutoSize = True
        Me.chkTributar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTributar.ForeColor = System.Drawing.Color.White
        Me.chkTributar.Location = New System.Drawing.Point(279, 199)
        Me.chkTributar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkTributar.Name = "chkTributar"
        Me.chkTributar.Size = New System.Drawing.Size(265, 24)
        Me.chkTributar.TabIndex = 257
        Me.chkTributar.Text = "NF-e recebidas (XML fornecedores)"
        Me.chkTributar.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage6.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage6.Size = New System.Drawing.Size(1802, 554)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "TabPage6"
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.tabEcac)
        Me.TabPage7.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage7.Size = New System.Drawing.Size(1802, 554)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "TabPage7"
        '
        'tabEcac
        '
        Me.tabEcac.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabEcac.Controls.Add(Me.TabPage8)
        Me.tabEcac.Controls.Add(Me.TabPage9)
        Me.tabEcac.Controls.Add(Me.TabPage10)
        Me.tabEcac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabEcac.Location = New System.Drawing.Point(4, 4)
        Me.tabEcac.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabEcac.Name = "tabEcac"
        Me.tabEcac.SelectedIndex = 0
        Me.tabEcac.Size = New System.Drawing.Size(1794, 546)
        Me.tabEcac.TabIndex = 316
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.chkAjustaXML)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat16)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat15)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat4)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat6)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.LblCaminhoNFe)
        Me.TabPage8.Controls.Add(Me.OptNFe)
        Me.TabPage8.Controls.Add(Me.grdEventos)
        Me.TabPage8.Controls.Add(Me.optNFCe)
        Me.TabPage8.Controls.Add(Me.LblEcac)
        Me.TabPage8.Controls.Add(Me.chkGeraSEPDAuto)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.LblResConferencia)
        Me.TabPage8.Controls.Add(Me.LblTotalNFCe)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.LblQtdNFCe)
        Me.TabPage8.Controls.Add(Me.LblDataFinalSistema)
        Me.TabPage8.Controls.Add(Me.LblEcacTotal)
        Me.TabPage8.Controls.Add(Me.cmdFindFolder)
        Me.TabPage8.Controls.Add(Me.LblEcacQtd)
        Me.TabPage8.Controls.Add(Me.cmdVerificaEcac)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.LblDataFinalEcac)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.LblArquivoEcac)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.PN_BotaoFlat5)
        Me.TabPage8.Controls.Add(Me.Label20)
        Me.TabPage8.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage8.Size = New System.Drawing.Size(1796, 532)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "TabPage8"
        '
        'chkAjustaXML
        '
        Me.chkAjustaXML.AutoSize = True
        Me.chkAjustaXML.Checked = True
        Me.chkAjustaXML.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAjustaXML.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAjustaXML.ForeColor = System.Drawing.Color.White
        Me.chkAjustaXML.Location = New System.Drawing.Point(789, 90)
        Me.chkAjustaXML.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAjustaXML.Name = "chkAjustaXML"
        Me.chkAjustaXML.Size = New System.Drawing.Size(105, 24)
        Me.chkAjustaXML.TabIndex = 320
        Me.chkAjustaXML.Text = "Ajusta XML"
        Me.chkAjustaXML.UseVisualStyleBackColor = True
        Me.chkAjustaXML.Visible = False
        '
        'PN_BotaoFlat16
        '
        Me.PN_BotaoFlat16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PN_BotaoFlat16.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat16.Image = CType(resources.GetObject("PN_BotaoFlat16.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat16.Location = New System.Drawing.Point(1631, 481)
        Me.PN_BotaoFlat16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat16.Name = "PN_BotaoFlat16"
        Me.PN_BotaoFlat16.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat16.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat16.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat16.TabIndex = 319
        Me.PN_BotaoFlat16.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat15
        '
        Me.PN_BotaoFlat15.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat15.Image = CType(resources.GetObject("PN_BotaoFlat15.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat15.Location = New System.Drawing.Point(504, 134)
        Me.PN_BotaoFlat15.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat15.Name = "PN_BotaoFlat15"
        Me.PN_BotaoFlat15.PN_ImageOff = My.Resources.Resources.Down_b
        Me.PN_BotaoFlat15.PN_ImageOn = My.Resources.Resources.Down_p
        Me.PN_BotaoFlat15.Size = New System.Drawing.Size(48, 41)
        Me.PN_BotaoFlat15.TabIndex = 318
        Me.PN_BotaoFlat15.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat4
        '
        Me.PN_BotaoFlat4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PN_BotaoFlat4.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat4.Image = CType(resources.GetObject("PN_BotaoFlat4.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat4.Location = New System.Drawing.Point(1679, 484)
        Me.PN_BotaoFlat4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat4.Name = "PN_BotaoFlat4"
        Me.PN_BotaoFlat4.PN_ImageOff = My.Resources.Resources.procura
        Me.PN_BotaoFlat4.PN_ImageOn = My.Resources.Resources.procura_P
        Me.PN_BotaoFlat4.Size = New System.Drawing.Size(41, 38)
        Me.PN_BotaoFlat4.TabIndex = 317
        Me.PN_BotaoFlat4.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat6
        '
        Me.PN_BotaoFlat6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PN_BotaoFlat6.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat6.Image = CType(resources.GetObject("PN_BotaoFlat6.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat6.Location = New System.Drawing.Point(1736, 485)
        Me.PN_BotaoFlat6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat6.Name = "PN_BotaoFlat6"
        Me.PN_BotaoFlat6.PN_ImageOff = My.Resources.Resources.Config_b
        Me.PN_BotaoFlat6.PN_ImageOn = My.Resources.Resources.Config_p
        Me.PN_BotaoFlat6.Size = New System.Drawing.Size(40, 34)
        Me.PN_BotaoFlat6.TabIndex = 316
        Me.PN_BotaoFlat6.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(785, 145)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 20)
        Me.Label26.TabIndex = 304
        Me.Label26.Text = "Andamento :"
        '
        'LblCaminhoNFe
        '
        Me.LblCaminhoNFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCaminhoNFe.BackColor = System.Drawing.Color.Transparent
        Me.LblCaminhoNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblCaminhoNFe.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblCaminhoNFe.ForeColor = System.Drawing.Color.Black
        Me.LblCaminhoNFe.Location = New System.Drawing.Point(120, 493)
        Me.LblCaminhoNFe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCaminhoNFe.Name = "LblCaminhoNFe"
        Me.LblCaminhoNFe.Size = New System.Drawing.Size(1067, 33)
        Me.LblCaminhoNFe.TabIndex = 306
        Me.LblCaminhoNFe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptNFe
        '
        Me.OptNFe.AutoSize = True
        Me.OptNFe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptNFe.ForeColor = System.Drawing.Color.White
        Me.OptNFe.Location = New System.Drawing.Point(412, 74)
        Me.OptNFe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OptNFe.Name = "OptNFe"
        Me.OptNFe.Size = New System.Drawing.Size(62, 24)
        Me.OptNFe.TabIndex = 315
        Me.OptNFe.Text = "NF-e"
        Me.OptNFe.UseVisualStyleBackColor = True
        Me.OptNFe.Visible = False
        '
        'grdEventos
        '
        Me.grdEventos.AllowUserToAddRows = False
        Me.grdEventos.AllowUserToDeleteRows = False
        Me.grdEventos.AllowUserToResizeColumns = False
        Me.grdEventos.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Silver
        Me.grdEventos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.grdEventos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdEventos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.grdEventos.ColumnHeadersHeight = 35
        Me.grdEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdEventos.ColumnHeadersVisible = False
        Me.grdEventos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Evento, Me.Situacao})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdEventos.DefaultCellStyle = DataGridViewCellStyle29
        Me.grdEventos.EnableHeadersVisualStyles = False
        Me.grdEventos.Location = New System.Drawing.Point(789, 172)
        Me.grdEventos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdEventos.MultiSelect = False
        Me.grdEventos.Name = "grdEventos"
        Me.grdEventos.ReadOnly = True
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.grdEventos.RowHeadersVisible = False
        Me.grdEventos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.Transparent
        Me.grdEventos.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.grdEventos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdEventos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdEventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdEventos.ShowEditingIcon = False
        Me.grdEventos.Size = New System.Drawing.Size(631, 279)
        Me.grdEventos.TabIndex = 301
        '
        'Evento
        '
        Me.Evento.DataPropertyName = "Valor"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "C2"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.Evento.DefaultCellStyle = DataGridViewCellStyle32
        Me.Evento.HeaderText = "Evento"
        Me.Evento.Name = "Evento"
        Me.Evento.ReadOnly = True
        Me.Evento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Evento.Width = 300
        '
        'Situacao
        '
        DataGridViewCellStyle33.Format = "F"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.Situacao.DefaultCellStyle = DataGridViewCellStyle33
        Me.Situacao.HeaderText = "Situacao"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Width = 150
        '
        'optNFCe
        '
        Me.optNFCe.AutoSize = True
        Me.optNFCe.Checked = True
        Me.optNFCe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNFCe.ForeColor = System.Drawing.Color.White
        Me.optNFCe.Location = New System.Drawing.Point(325, 73)
        Me.optNFCe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optNFCe.Name = "optNFCe"
        Me.optNFCe.Size = New System.Drawing.Size(71, 24)
        Me.optNFCe.TabIndex = 314
        Me.optNFCe.TabStop = True
        Me.optNFCe.Text = "NFC-e"
        Me.optNFCe.UseVisualStyleBackColor = True
        Me.optNFCe.Visible = False
        '
        'LblEcac
        '
        Me.LblEcac.AutoSize = True
        Me.LblEcac.BackColor = System.Drawing.Color.Transparent
        Me.LblEcac.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblEcac.ForeColor = System.Drawing.Color.White
        Me.LblEcac.Location = New System.Drawing.Point(893, 140)
        Me.LblEcac.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEcac.Name = "LblEcac"
        Me.LblEcac.Size = New System.Drawing.Size(17, 23)
        Me.LblEcac.TabIndex = 303
        Me.LblEcac.Text = "-"
        Me.LblEcac.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGeraSEPDAuto
        '
        Me.chkGeraSEPDAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkGeraSEPDAuto.AutoSize = True
        Me.chkGeraSEPDAuto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGeraSEPDAuto.ForeColor = System.Drawing.Color.White
        Me.chkGeraSEPDAuto.Location = New System.Drawing.Point(85, 445)
        Me.chkGeraSEPDAuto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGeraSEPDAuto.Name = "chkGeraSEPDAuto"
        Me.chkGeraSEPDAuto.Size = New System.Drawing.Size(249, 24)
        Me.chkGeraSEPDAuto.TabIndex = 312
        Me.chkGeraSEPDAuto.Text = "Gerar o SPED Fiscal na sequência"
        Me.chkGeraSEPDAuto.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(81, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(176, 23)
        Me.Label16.TabIndex = 288
        Me.Label16.Text = "Conferência de dados"
        '
        'LblResConferencia
        '
        Me.LblResConferencia.AutoSize = True
        Me.LblResConferencia.BackColor = System.Drawing.Color.Transparent
        Me.LblResConferencia.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblResConferencia.ForeColor = System.Drawing.Color.Green
        Me.LblResConferencia.Location = New System.Drawing.Point(184, 384)
        Me.LblResConferencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblResConferencia.Name = "LblResConferencia"
        Me.LblResConferencia.Size = New System.Drawing.Size(209, 23)
        Me.LblResConferencia.TabIndex = 311
        Me.LblResConferencia.Text = "Sem diferenças de valores"
        Me.LblResConferencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblResConferencia.Visible = False
        '
        'LblTotalNFCe
        '
        Me.LblTotalNFCe.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalNFCe.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblTotalNFCe.ForeColor = System.Drawing.Color.White
        Me.LblTotalNFCe.Location = New System.Drawing.Point(337, 345)
        Me.LblTotalNFCe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTotalNFCe.Name = "LblTotalNFCe"
        Me.LblTotalNFCe.Size = New System.Drawing.Size(156, 23)
        Me.LblTotalNFCe.TabIndex = 261
        Me.LblTotalNFCe.Text = "0,00"
        Me.LblTotalNFCe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotalNFCe.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(159, 222)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(162, 20)
        Me.Label25.TabIndex = 309
        Me.Label25.Text = "Última data no sistema"
        '
        'LblQtdNFCe
        '
        Me.LblQtdNFCe.BackColor = System.Drawing.Color.Transparent
        Me.LblQtdNFCe.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblQtdNFCe.ForeColor = System.Drawing.Color.White
        Me.LblQtdNFCe.Location = New System.Drawing.Point(257, 345)
        Me.LblQtdNFCe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblQtdNFCe.Name = "LblQtdNFCe"
        Me.LblQtdNFCe.Size = New System.Drawing.Size(72, 23)
        Me.LblQtdNFCe.TabIndex = 262
        Me.LblQtdNFCe.Text = "0"
        Me.LblQtdNFCe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblQtdNFCe.Visible = False
        '
        'LblDataFinalSistema
        '
        Me.LblDataFinalSistema.BackColor = System.Drawing.Color.Transparent
        Me.LblDataFinalSistema.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblDataFinalSistema.ForeColor = System.Drawing.Color.White
        Me.LblDataFinalSistema.Location = New System.Drawing.Point(329, 218)
        Me.LblDataFinalSistema.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDataFinalSistema.Name = "LblDataFinalSistema"
        Me.LblDataFinalSistema.Size = New System.Drawing.Size(115, 23)
        Me.LblDataFinalSistema.TabIndex = 308
        Me.LblDataFinalSistema.Text = "00/00/0000"
        Me.LblDataFinalSistema.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEcacTotal
        '
        Me.LblEcacTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblEcacTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblEcacTotal.ForeColor = System.Drawing.Color.White
        Me.LblEcacTotal.Location = New System.Drawing.Point(337, 315)
        Me.LblEcacTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEcacTotal.Name = "LblEcacTotal"
        Me.LblEcacTotal.Size = New System.Drawing.Size(156, 23)
        Me.LblEcacTotal.TabIndex = 283
        Me.LblEcacTotal.Text = "0,00"
        Me.LblEcacTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblEcacTotal.Visible = False
        '
        'cmdFindFolder
        '
        Me.cmdFindFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFindFolder.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.BorderSize = 0
        Me.cmdFindFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindFolder.Image = CType(resources.GetObject("cmdFindFolder.Image"), System.Drawing.Image)
        Me.cmdFindFolder.Location = New System.Drawing.Point(436, 463)
        Me.cmdFindFolder.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdFindFolder.Name = "cmdFindFolder"
        Me.cmdFindFolder.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindFolder.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindFolder.Size = New System.Drawing.Size(29, 26)
        Me.cmdFindFolder.TabIndex = 307
        Me.cmdFindFolder.UseVisualStyleBackColor = False
        '
        'LblEcacQtd
        '
        Me.LblEcacQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblEcacQtd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblEcacQtd.ForeColor = System.Drawing.Color.White
        Me.LblEcacQtd.Location = New System.Drawing.Point(257, 315)
        Me.LblEcacQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEcacQtd.Name = "LblEcacQtd"
        Me.LblEcacQtd.Size = New System.Drawing.Size(72, 23)
        Me.LblEcacQtd.TabIndex = 284
        Me.LblEcacQtd.Text = "0"
        Me.LblEcacQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblEcacQtd.Visible = False
        '
        'cmdVerificaEcac
        '
        Me.cmdVerificaEcac.BackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaEcac.FlatAppearance.BorderSize = 0
        Me.cmdVerificaEcac.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaEcac.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdVerificaEcac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVerificaEcac.Image = CType(resources.GetObject("cmdVerificaEcac.Image"), System.Drawing.Image)
        Me.cmdVerificaEcac.Location = New System.Drawing.Point(504, 260)
        Me.cmdVerificaEcac.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdVerificaEcac.Name = "cmdVerificaEcac"
        Me.cmdVerificaEcac.PN_ImageOff = My.Resources.Resources.check2_b
        Me.cmdVerificaEcac.PN_ImageOn = My.Resources.Resources.check2_p
        Me.cmdVerificaEcac.Size = New System.Drawing.Size(41, 42)
        Me.cmdVerificaEcac.TabIndex = 287
        Me.cmdVerificaEcac.UseVisualStyleBackColor = False
        Me.cmdVerificaEcac.Visible = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(81, 471)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(321, 20)
        Me.Label33.TabIndex = 305
        Me.Label33.Text = "Caminho para guardar cópias dos arquivos XLS"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(79, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(191, 32)
        Me.Label17.TabIndex = 289
        Me.Label17.Text = "Sistema x e-CAC"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(159, 198)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(154, 20)
        Me.Label23.TabIndex = 302
        Me.Label23.Text = "Última data no e-CAC"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
    End Sub

End Class
