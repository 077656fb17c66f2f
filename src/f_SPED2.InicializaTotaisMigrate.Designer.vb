Partial Class f_SPED2
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_SPED2))
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.NFeSNumero.HeaderText = "Nota Fiscal"
        Me.NFeSNumero.Name = "NFeSNumero"
        Me.DataGridViewTextBoxColumn22.HeaderText = "SChave"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.NFeSData.HeaderText = "Data Emissão"
        Me.NFeSData.Name = "NFeSData"
        Me.DataGridViewTextBoxColumn24.HeaderText = "SDataEntrada"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.NFeSValorTotal.HeaderText = "Valor N.F."
        Me.NFeSValorTotal.Name = "NFeSValorTotal"
        Me.NFeSBase.HeaderText = "Base"
        Me.NFeSBase.Name = "NFeSBase"
        Me.NFeSICMS.HeaderText = "ICMS"
        Me.NFeSICMS.Name = "NFeSICMS"
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(1137, 70)
        Me.cmdImprimir.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(33, 30)
        Me.cmdImprimir.TabIndex = 260
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'LblQtdNFeS
        '
        Me.LblQtdNFeS.BackColor = System.Drawing.Color.Transparent
        Me.LblQtdNFeS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblQtdNFeS.ForeColor = System.Drawing.Color.White
        Me.LblQtdNFeS.Location = New System.Drawing.Point(281, 31)
        Me.LblQtdNFeS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblQtdNFeS.Name = "LblQtdNFeS"
        Me.LblQtdNFeS.Size = New System.Drawing.Size(72, 23)
        Me.LblQtdNFeS.TabIndex = 266
        Me.LblQtdNFeS.Text = "0"
        Me.LblQtdNFeS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalNFeS
        '
        Me.LblTotalNFeS.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalNFeS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblTotalNFeS.ForeColor = System.Drawing.Color.White
        Me.LblTotalNFeS.Location = New System.Drawing.Point(441, 36)
        Me.LblTotalNFeS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTotalNFeS.Name = "LblTotalNFeS"
        Me.LblTotalNFeS.Size = New System.Drawing.Size(156, 23)
        Me.LblTotalNFeS.TabIndex = 265
        Me.LblTotalNFeS.Text = "0,00"
        Me.LblTotalNFeS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage15.Controls.Add(Me.Label10)
        Me.TabPage15.Controls.Add(Me.PN_BotaoFlat2)
        Me.TabPage15.Controls.Add(Me.grdNFeE)
        Me.TabPage15.Controls.Add(Me.LblTotalNFeE)
        Me.TabPage15.Controls.Add(Me.LblQtdNFeE)
        Me.TabPage15.Controls.Add(Me.Label11)
        Me.TabPage15.Location = New System.Drawing.Point(-1, -5)
        Me.TabPage15.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage15.Size = New System.Drawing.Size(906, 386)
        Me.TabPage15.TabIndex = 4
        Me.TabPage15.Text = "NF-e E"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(36, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(223, 20)
        Me.Label10.TabIndex = 275
        Me.Label10.Text = "Entradas NF-e (Emissão própria)"
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(509, 23)
        Me.PN_BotaoFlat2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(33, 30)
        Me.PN_BotaoFlat2.TabIndex = 277
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = False
        '
        'grdNFeE
        '
        Me.grdNFeE.AllowUserToAddRows = False
        Me.grdNFeE.AllowUserToDeleteRows = False
        Me.grdNFeE.AllowUserToOrderColumns = True
        Me.grdNFeE.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.grdNFeE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.grdNFeE.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.grdNFeE.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNFeE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.grdNFeE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdNFeE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.NFeECliente, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn17, Me.NFeENumero, Me.DataGridViewTextBoxColumn25, Me.NFeEData, Me.DataGridViewTextBoxColumn27, Me.NFeEValorTotal})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdNFeE.DefaultCellStyle = DataGridViewCellStyle30
        Me.grdNFeE.EnableHeadersVisualStyles = False
        Me.grdNFeE.Location = New System.Drawing.Point(40, 57)
        Me.grdNFeE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grdNFeE.MultiSelect = False
        Me.grdNFeE.Name = "grdNFeE"
        Me.grdNFeE.RowHeadersVisible = False
        Me.grdNFeE.RowTemplate.Height = 24
        Me.grdNFeE.Size = New System.Drawing.Size(588, 326)
        Me.grdNFeE.TabIndex = 257
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Id_Chave"
        Me.DataGridViewTextBoxColumn11.HeaderText = "SId_Chave"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'NFeECliente
        '
        Me.NFeECliente.HeaderText = "Cliente"
        Me.NFeECliente.Name = "NFeECliente"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "STipoNF"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "SSerie"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'NFeENumero
        '
        Me.NFeENumero.HeaderText = "Nota Fiscal"
        Me.NFeENumero.Name = "NFeENumero"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "SChave"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'NFeEData
        '
        Me.NFeEData.HeaderText = "Data Emissão"
        Me.NFeEData.Name = "NFeEData"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "SDataEntrada"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'NFeEValorTotal
        '
        Me.NFeEValorTotal.HeaderText = "Valor N.F."
        Me.NFeEValorTotal.Name = "NFeEValorTotal"
        '
        'LblTotalNFeE
        '
        Me.LblTotalNFeE.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalNFeE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblTotalNFeE.ForeColor = System.Drawing.Color.White
        Me.LblTotalNFeE.Location = New System.Drawing.Point(387, 402)
        Me.LblTotalNFeE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTotalNFeE.Name = "LblTotalNFeE"
        Me.LblTotalNFeE.Size = New System.Drawing.Size(156, 23)
        Me.LblTotalNFeE.TabIndex = 267
        Me.LblTotalNFeE.Text = "0,00"
        Me.LblTotalNFeE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblQtdNFeE
        '
        Me.LblQtdNFeE.BackColor = System.Drawing.Color.Transparent
        Me.LblQtdNFeE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblQtdNFeE.ForeColor = System.Drawing.Color.White
        Me.LblQtdNFeE.Location = New System.Drawing.Point(281, 402)
        Me.LblQtdNFeE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblQtdNFeE.Name = "LblQtdNFeE"
        Me.LblQtdNFeE.Size = New System.Drawing.Size(72, 23)
        Me.LblQtdNFeE.TabIndex = 268
        Me.LblQtdNFeE.Text = "0"
        Me.LblQtdNFeE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(195, 402)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 274
        Me.Label11.Text = "Totais"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1384, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 296
        Me.Label29.Text = "NF-e Saídas"
        '
        'LblMigTotSQtd
        '
        Me.LblMigTotSQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblMigTotSQtd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigTotSQtd.ForeColor = System.Drawing.Color.White
        Me.LblMigTotSQtd.Location = New System.Drawing.Point(203, 287)
        Me.LblMigTotSQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigTotSQtd.Name = "LblMigTotSQtd"
        Me.LblMigTotSQtd.Size = New System.Drawing.Size(88, 23)
        Me.LblMigTotSQtd.TabIndex = 346
        Me.LblMigTotSQtd.Text = "0"
        Me.LblMigTotSQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigTotSBase
        '
        Me.LblMigTotSBase.BackColor = System.Drawing.Color.Transparent
        Me.LblMigTotSBase.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigTotSBase.ForeColor = System.Drawing.Color.White
        Me.LblMigTotSBase.Location = New System.Drawing.Point(497, 290)
        Me.LblMigTotSBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigTotSBase.Name = "LblMigTotSBase"
        Me.LblMigTotSBase.Size = New System.Drawing.Size(137, 23)
        Me.LblMigTotSBase.TabIndex = 343
        Me.LblMigTotSBase.Text = "0,00"
        Me.LblMigTotSBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(1220, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 20)
        Me.Label28.TabIndex = 295
        Me.Label28.Text = "NFC-e"
        '
        'LblMigTotSICMS
        '
        Me.LblMigTotSICMS.BackColor = System.Drawing.Color.Transparent
        Me.LblMigTotSICMS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigTotSICMS.ForeColor = System.Drawing.Color.White
        Me.LblMigTotSICMS.Location = New System.Drawing.Point(645, 290)
        Me.LblMigTotSICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigTotSICMS.Name = "LblMigTotSICMS"
        Me.LblMigTotSICMS.Size = New System.Drawing.Size(137, 23)
        Me.LblMigTotSICMS.TabIndex = 344
        Me.LblMigTotSICMS.Text = "0,00"
        Me.LblMigTotSICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigTotSTotal
        '
        Me.LblMigTotSTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblMigTotSTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigTotSTotal.ForeColor = System.Drawing.Color.White
        Me.LblMigTotSTotal.Location = New System.Drawing.Point(317, 290)
        Me.LblMigTotSTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigTotSTotal.Name = "LblMigTotSTotal"
        Me.LblMigTotSTotal.Size = New System.Drawing.Size(161, 23)
        Me.LblMigTotSTotal.TabIndex = 345
        Me.LblMigTotSTotal.Text = "0,00"
        Me.LblMigTotSTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(1080, 62)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 20)
        Me.Label27.TabIndex = 294
        Me.Label27.Text = "Compras"
        '
        'PN_BotaoFlat18
        '
        Me.PN_BotaoFlat18.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat18.Image = CType(resources.GetObject("PN_BotaoFlat18.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat18.Location = New System.Drawing.Point(735, 69)
        Me.PN_BotaoFlat18.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat18.Name = "PN_BotaoFlat18"
        Me.PN_BotaoFlat18.PN_ImageOff = My.Resources.Resources.Seta_D_B
        Me.PN_BotaoFlat18.PN_ImageOn = My.Resources.Resources.Seta_D_Preta
        Me.PN_BotaoFlat18.Size = New System.Drawing.Size(48, 42)
        Me.PN_BotaoFlat18.TabIndex = 342
        Me.PN_BotaoFlat18.UseVisualStyleBackColor = False
        '
        'LblMigQtd
        '
        Me.LblMigQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblMigQtd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigQtd.ForeColor = System.Drawing.Color.White
        Me.LblMigQtd.Location = New System.Drawing.Point(203, 393)
        Me.LblMigQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigQtd.Name = "LblMigQtd"
        Me.LblMigQtd.Size = New System.Drawing.Size(88, 23)
        Me.LblMigQtd.TabIndex = 341
        Me.LblMigQtd.Text = "0"
        Me.LblMigQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMigQtd.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(936, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 20)
        Me.Label22.TabIndex = 293
        Me.Label22.Text = "Resumo"
        '
        'LblMigBase
        '
        Me.LblMigBase.BackColor = System.Drawing.Color.Transparent
        Me.LblMigBase.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigBase.ForeColor = System.Drawing.Color.White
        Me.LblMigBase.Location = New System.Drawing.Point(497, 396)
        Me.LblMigBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigBase.Name = "LblMigBase"
        Me.LblMigBase.Size = New System.Drawing.Size(137, 23)
        Me.LblMigBase.TabIndex = 338
        Me.LblMigBase.Text = "0,00"
        Me.LblMigBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMigBase.Visible = False
        '
        'LblMigICMS
        '
        Me.LblMigICMS.BackColor = System.Drawing.Color.Transparent
        Me.LblMigICMS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigICMS.ForeColor = System.Drawing.Color.White
        Me.LblMigICMS.Location = New System.Drawing.Point(645, 396)
        Me.LblMigICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigICMS.Name = "LblMigICMS"
        Me.LblMigICMS.Size = New System.Drawing.Size(137, 23)
        Me.LblMigICMS.TabIndex = 339
        Me.LblMigICMS.Text = "0,00"
        Me.LblMigICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMigICMS.Visible = False
        '
        'PN_BotaoFlat12
        '
        Me.PN_BotaoFlat12.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat12.Image = CType(resources.GetObject("PN_BotaoFlat12.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat12.Location = New System.Drawing.Point(1496, 38)
        Me.PN_BotaoFlat12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat12.Name = "PN_BotaoFlat12"
        Me.PN_BotaoFlat12.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat12.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat12.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat12.TabIndex = 292
        Me.PN_BotaoFlat12.UseVisualStyleBackColor = False
        '
        'LblMigTotal
        '
        Me.LblMigTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblMigTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigTotal.ForeColor = System.Drawing.Color.White
        Me.LblMigTotal.Location = New System.Drawing.Point(317, 396)
        Me.LblMigTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigTotal.Name = "LblMigTotal"
        Me.LblMigTotal.Size = New System.Drawing.Size(161, 23)
        Me.LblMigTotal.TabIndex = 340
        Me.LblMigTotal.Text = "0,00"
        Me.LblMigTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMigTotal.Visible = False
        '
        'PN_BotaoFlat11
        '
        Me.PN_BotaoFlat11.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat11.Image = CType(resources.GetObject("PN_BotaoFlat11.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat11.Location = New System.Drawing.Point(1336, 38)
        Me.PN_BotaoFlat11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat11.Name = "PN_BotaoFlat11"
        Me.PN_BotaoFlat11.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat11.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat11.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat11.TabIndex = 291
        Me.PN_BotaoFlat11.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat17
        '
        Me.PN_BotaoFlat17.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat17.Image = CType(resources.GetObject("PN_BotaoFlat17.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat17.Location = New System.Drawing.Point(311, 62)
        Me.PN_BotaoFlat17.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat17.Name = "PN_BotaoFlat17"
        Me.PN_BotaoFlat17.PN_ImageOff = My.Resources.Resources.atualizar_b
        Me.PN_BotaoFlat17.PN_ImageOn = My.Resources.Resources.atualizar_lr
        Me.PN_BotaoFlat17.Size = New System.Drawing.Size(41, 38)
        Me.PN_BotaoFlat17.TabIndex = 337
        Me.PN_BotaoFlat17.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat8
        '
        Me.PN_BotaoFlat8.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat8.Image = CType(resources.GetObject("PN_BotaoFlat8.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat8.Location = New System.Drawing.Point(893, 38)
        Me.PN_BotaoFlat8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat8.Name = "PN_BotaoFlat8"
        Me.PN_BotaoFlat8.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat8.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat8.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat8.TabIndex = 288
        Me.PN_BotaoFlat8.UseVisualStyleBackColor = False
        '
        'LblMigNFeEQtd
        '
        Me.LblMigNFeEQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeEQtd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeEQtd.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeEQtd.Location = New System.Drawing.Point(203, 341)
        Me.LblMigNFeEQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeEQtd.Name = "LblMigNFeEQtd"
        Me.LblMigNFeEQtd.Size = New System.Drawing.Size(88, 23)
        Me.LblMigNFeEQtd.TabIndex = 336
        Me.LblMigNFeEQtd.Text = "0"
        Me.LblMigNFeEQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PN_BotaoFlat10
        '
        Me.PN_BotaoFlat10.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat10.Image = CType(resources.GetObject("PN_BotaoFlat10.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat10.Location = New System.Drawing.Point(1172, 38)
        Me.PN_BotaoFlat10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat10.Name = "PN_BotaoFlat10"
        Me.PN_BotaoFlat10.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat10.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat10.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat10.TabIndex = 290
        Me.PN_BotaoFlat10.UseVisualStyleBackColor = False
        '
        'LblMigNFeEBase
        '
        Me.LblMigNFeEBase.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeEBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeEBase.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeEBase.Location = New System.Drawing.Point(497, 345)
        Me.LblMigNFeEBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeEBase.Name = "LblMigNFeEBase"
        Me.LblMigNFeEBase.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFeEBase.TabIndex = 333
        Me.LblMigNFeEBase.Text = "0,00"
        Me.LblMigNFeEBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PN_BotaoFlat9
        '
        Me.PN_BotaoFlat9.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat9.Image = CType(resources.GetObject("PN_BotaoFlat9.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat9.Location = New System.Drawing.Point(1031, 38)
        Me.PN_BotaoFlat9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PN_BotaoFlat9.Name = "PN_BotaoFlat9"
        Me.PN_BotaoFlat9.PN_ImageOff = My.Resources.Resources.check2_b
        Me.PN_BotaoFlat9.PN_ImageOn = My.Resources.Resources.check2_p
        Me.PN_BotaoFlat9.Size = New System.Drawing.Size(41, 42)
        Me.PN_BotaoFlat9.TabIndex = 289
        Me.PN_BotaoFlat9.UseVisualStyleBackColor = False
        '
        'LblMigNFeEICMS
        '
        Me.LblMigNFeEICMS.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeEICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeEICMS.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeEICMS.Location = New System.Drawing.Point(645, 345)
        Me.LblMigNFeEICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeEICMS.Name = "LblMigNFeEICMS"
        Me.LblMigNFeEICMS.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFeEICMS.TabIndex = 334
        Me.LblMigNFeEICMS.Text = "0,00"
        Me.LblMigNFeEICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFeETotal
        '
        Me.LblMigNFeETotal.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeETotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeETotal.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeETotal.Location = New System.Drawing.Point(317, 345)
        Me.LblMigNFeETotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeETotal.Name = "LblMigNFeETotal"
        Me.LblMigNFeETotal.Size = New System.Drawing.Size(161, 23)
        Me.LblMigNFeETotal.TabIndex = 335
        Me.LblMigNFeETotal.Text = "0,00"
        Me.LblMigNFeETotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFeSQtd
        '
        Me.LblMigNFeSQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeSQtd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeSQtd.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeSQtd.Location = New System.Drawing.Point(203, 241)
        Me.LblMigNFeSQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeSQtd.Name = "LblMigNFeSQtd"
        Me.LblMigNFeSQtd.Size = New System.Drawing.Size(88, 23)
        Me.LblMigNFeSQtd.TabIndex = 332
        Me.LblMigNFeSQtd.Text = "0"
        Me.LblMigNFeSQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFeSBase
        '
        Me.LblMigNFeSBase.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeSBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeSBase.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeSBase.Location = New System.Drawing.Point(497, 245)
        Me.LblMigNFeSBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeSBase.Name = "LblMigNFeSBase"
        Me.LblMigNFeSBase.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFeSBase.TabIndex = 329
        Me.LblMigNFeSBase.Text = "0,00"
        Me.LblMigNFeSBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFeSICMS
        '
        Me.LblMigNFeSICMS.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeSICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeSICMS.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeSICMS.Location = New System.Drawing.Point(645, 245)
        Me.LblMigNFeSICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeSICMS.Name = "LblMigNFeSICMS"
        Me.LblMigNFeSICMS.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFeSICMS.TabIndex = 330
        Me.LblMigNFeSICMS.Text = "0,00"
        Me.LblMigNFeSICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFeSTotal
        '
        Me.LblMigNFeSTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFeSTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFeSTotal.ForeColor = System.Drawing.Color.White
        Me.LblMigNFeSTotal.Location = New System.Drawing.Point(317, 245)
        Me.LblMigNFeSTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFeSTotal.Name = "LblMigNFeSTotal"
        Me.LblMigNFeSTotal.Size = New System.Drawing.Size(161, 23)
        Me.LblMigNFeSTotal.TabIndex = 331
        Me.LblMigNFeSTotal.Text = "0,00"
        Me.LblMigNFeSTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(696, 177)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(81, 20)
        Me.Label45.TabIndex = 328
        Me.Label45.Text = "Valor ICMS"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(552, 177)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 20)
        Me.Label44.TabIndex = 327
        Me.Label44.Text = "Base ICMS"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(393, 177)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(80, 20)
        Me.Label43.TabIndex = 326
        Me.Label43.Text = "Valor Total"
        '
        'LblMigNFCeQtd
        '
        Me.LblMigNFCeQtd.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFCeQtd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFCeQtd.ForeColor = System.Drawing.Color.White
        Me.LblMigNFCeQtd.Location = New System.Drawing.Point(203, 213)
        Me.LblMigNFCeQtd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFCeQtd.Name = "LblMigNFCeQtd"
        Me.LblMigNFCeQtd.Size = New System.Drawing.Size(88, 23)
        Me.LblMigNFCeQtd.TabIndex = 325
        Me.LblMigNFCeQtd.Text = "0"
        Me.LblMigNFCeQtd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(199, 177)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 20)
        Me.Label41.TabIndex = 324
        Me.Label41.Text = "Quantidade"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(27, 350)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(74, 20)
        Me.Label40.TabIndex = 323
        Me.Label40.Text = "NF-e Entr."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(27, 249)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 20)
        Me.Label39.TabIndex = 322
        Me.Label39.Text = "NF-e Saídas"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(27, 217)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 20)
        Me.Label37.TabIndex = 321
        Me.Label37.Text = "NFC-e"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(23, 119)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(115, 23)
        Me.Label38.TabIndex = 320
        Me.Label38.Text = "00/00/0000"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label38.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(51, 69)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(203, 32)
        Me.Label36.TabIndex = 319
        Me.Label36.Text = "Leitura dos XML´s"
        '
        'LblMigNFCeBase
        '
        Me.LblMigNFCeBase.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFCeBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFCeBase.ForeColor = System.Drawing.Color.White
        Me.LblMigNFCeBase.Location = New System.Drawing.Point(497, 217)
        Me.LblMigNFCeBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFCeBase.Name = "LblMigNFCeBase"
        Me.LblMigNFCeBase.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFCeBase.TabIndex = 252
        Me.LblMigNFCeBase.Text = "0,00"
        Me.LblMigNFCeBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFCeICMS
        '
        Me.LblMigNFCeICMS.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFCeICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFCeICMS.ForeColor = System.Drawing.Color.White
        Me.LblMigNFCeICMS.Location = New System.Drawing.Point(645, 217)
        Me.LblMigNFCeICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFCeICMS.Name = "LblMigNFCeICMS"
        Me.LblMigNFCeICMS.Size = New System.Drawing.Size(137, 23)
        Me.LblMigNFCeICMS.TabIndex = 253
        Me.LblMigNFCeICMS.Text = "0,00"
        Me.LblMigNFCeICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMigNFCeTotal
        '
        Me.LblMigNFCeTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblMigNFCeTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMigNFCeTotal.ForeColor = System.Drawing.Color.White
        Me.LblMigNFCeTotal.Location = New System.Drawing.Point(317, 217)
        Me.LblMigNFCeTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMigNFCeTotal.Name = "LblMigNFCeTotal"
        Me.LblMigNFCeTotal.Size = New System.Drawing.Size(161, 23)
        Me.LblMigNFCeTotal.TabIndex = 254
        Me.LblMigNFCeTotal.Text = "0,00"
        Me.LblMigNFCeTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'f_SPED2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1800, 695)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barTitulo)
        Me.Controls.Add(Me.barRodape)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "f_SPED2"
        Me.ShowInTaskbar = False
        Me.Text = "Notas Fiscais"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grdErros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraImpostos.ResumeLayout(False)
        Me.fraImpostos.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.grdM105_M505, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdE210, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd190, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd150, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBaixar.ResumeLayout(False)
        CType(Me.grdC190E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdC170E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdC100E, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.grdC175S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdC190S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdC170S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdC100S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.grdH010, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.tabEcac.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.grdEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.tabConsDocs.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.grdCFOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNFeEnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.grdEcac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNFCe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        CType(Me.grdNFeS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        CType(Me.grdNFeE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
