Partial Class f_SPED2
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer.
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_SPED2))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Label15.BackColor = System.Drawing.Color.Transparent
        Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.White
        Label15.Location = New System.Drawing.Point(253, 283)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(84, 20)
        Label15.TabIndex = 290
        Label15.Text = "Nº de Docs"
        Label15.Visible = False
        '
        'LblDataFinalEcac
        '
        LblDataFinalEcac.BackColor = System.Drawing.Color.Transparent
        LblDataFinalEcac.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblDataFinalEcac.ForeColor = System.Drawing.Color.White
        LblDataFinalEcac.Location = New System.Drawing.Point(329, 194)
        LblDataFinalEcac.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblDataFinalEcac.Name = "LblDataFinalEcac"
        LblDataFinalEcac.Size = New System.Drawing.Size(115, 23)
        LblDataFinalEcac.TabIndex = 300
        LblDataFinalEcac.Text = "00/00/0000"
        LblDataFinalEcac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.BackColor = System.Drawing.Color.Transparent
        Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.White
        Label18.Location = New System.Drawing.Point(411, 283)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(78, 20)
        Label18.TabIndex = 291
        Label18.Text = "Valor Final"
        Label18.Visible = False
        '
        'LblArquivoEcac
        '
        LblArquivoEcac.BackColor = System.Drawing.Color.Transparent
        LblArquivoEcac.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblArquivoEcac.ForeColor = System.Drawing.Color.White
        LblArquivoEcac.Location = New System.Drawing.Point(85, 149)
        LblArquivoEcac.Name = "LblArquivoEcac"
        LblArquivoEcac.Size = New System.Drawing.Size(408, 26)
        LblArquivoEcac.TabIndex = 299
        LblArquivoEcac.Text = "Conferir / baixar XML's por arquivo XLS"
        LblArquivoEcac.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.BackColor = System.Drawing.Color.Transparent
        Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.White
        Label19.Location = New System.Drawing.Point(159, 345)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(61, 20)
        Label19.TabIndex = 292
        Label19.Text = "Sistema"
        Label19.Visible = False
        '
        'PN_BotaoFlat5
        '
        PN_BotaoFlat5.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat5.FlatAppearance.BorderSize = 0
        PN_BotaoFlat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat5.Image = CType(resources.GetObject("PN_BotaoFlat5.Image"), System.Drawing.Image)
        PN_BotaoFlat5.Location = New System.Drawing.Point(488, 54)
        PN_BotaoFlat5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat5.Name = "PN_BotaoFlat5"
        PN_BotaoFlat5.PN_ImageOff = My.Resources.Resources.arquivo_txt_b
        PN_BotaoFlat5.PN_ImageOn = My.Resources.Resources.arquivo_txt_p
        PN_BotaoFlat5.Size = New System.Drawing.Size(36, 42)
        PN_BotaoFlat5.TabIndex = 298
        PN_BotaoFlat5.UseVisualStyleBackColor = False
        PN_BotaoFlat5.Visible = False
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.BackColor = System.Drawing.Color.Transparent
        Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.White
        Label20.Location = New System.Drawing.Point(159, 315)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(51, 20)
        Label20.TabIndex = 293
        Label20.Text = "e-CAC"
        Label20.Visible = False
        '
        'TabPage9
        '
        TabPage9.AutoScroll = True
        TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage9.Controls.Add(chkCalcICMSNull)
        TabPage9.Controls.Add(chkICMS)
        TabPage9.Controls.Add(Label5)
        TabPage9.Controls.Add(PN_BotaoFlat7)
        TabPage9.Controls.Add(chkIncluirNFCe)
        TabPage9.Controls.Add(chkNFeEmitidas)
        TabPage9.Controls.Add(chkIncluirVendas)
        TabPage9.Location = New System.Drawing.Point(-1, -5)
        TabPage9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage9.Size = New System.Drawing.Size(1794, 529)
        TabPage9.TabIndex = 1
        TabPage9.Text = "TabPage9"
        '
        'chkCalcICMSNull
        '
        chkCalcICMSNull.AutoSize = True
        chkCalcICMSNull.Checked = True
        chkCalcICMSNull.CheckState = System.Windows.Forms.CheckState.Checked
        chkCalcICMSNull.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCalcICMSNull.ForeColor = System.Drawing.Color.White
        chkCalcICMSNull.Location = New System.Drawing.Point(145, 215)
        chkCalcICMSNull.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkCalcICMSNull.Name = "chkCalcICMSNull"
        chkCalcICMSNull.Size = New System.Drawing.Size(199, 24)
        chkCalcICMSNull.TabIndex = 320
        chkCalcICMSNull.Text = "Somente os valores nulos"
        chkCalcICMSNull.UseVisualStyleBackColor = True
        '
        'chkICMS
        '
        chkICMS.AutoSize = True
        chkICMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkICMS.ForeColor = System.Drawing.Color.White
        chkICMS.Location = New System.Drawing.Point(97, 196)
        chkICMS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkICMS.Name = "chkICMS"
        chkICMS.Size = New System.Drawing.Size(372, 24)
        chkICMS.TabIndex = 319
        chkICMS.Text = "Recalcular ICMS baseado no cadastro dos produtos"
        chkICMS.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.BackColor = System.Drawing.Color.Transparent
        Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.White
        Label5.Location = New System.Drawing.Point(64, 59)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(190, 32)
        Label5.TabIndex = 318
        Label5.Text = "Opções ao gerar"
        '
        'PN_BotaoFlat7
        '
        PN_BotaoFlat7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PN_BotaoFlat7.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat7.FlatAppearance.BorderSize = 0
        PN_BotaoFlat7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat7.Image = CType(resources.GetObject("PN_BotaoFlat7.Image"), System.Drawing.Image)
        PN_BotaoFlat7.Location = New System.Drawing.Point(1729, 478)
        PN_BotaoFlat7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat7.Name = "PN_BotaoFlat7"
        PN_BotaoFlat7.PN_ImageOff = My.Resources.Resources.Seta_D_B
        PN_BotaoFlat7.PN_ImageOn = My.Resources.Resources.Seta_D_Preta
        PN_BotaoFlat7.Size = New System.Drawing.Size(48, 42)
        PN_BotaoFlat7.TabIndex = 317
        PN_BotaoFlat7.UseVisualStyleBackColor = False
        '
        'chkIncluirNFCe
        '
        chkIncluirNFCe.AutoSize = True
        chkIncluirNFCe.Checked = True
        chkIncluirNFCe.CheckState = System.Windows.Forms.CheckState.Checked
        chkIncluirNFCe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkIncluirNFCe.ForeColor = System.Drawing.Color.White
        chkIncluirNFCe.Location = New System.Drawing.Point(97, 129)
        chkIncluirNFCe.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkIncluirNFCe.Name = "chkIncluirNFCe"
        chkIncluirNFCe.Size = New System.Drawing.Size(200, 24)
        chkIncluirNFCe.TabIndex = 313
        chkIncluirNFCe.Text = "Incluir NFC-e's no arquivo"
        chkIncluirNFCe.UseVisualStyleBackColor = True
        '
        'chkNFeEmitidas
        '
        chkNFeEmitidas.AutoSize = True
        chkNFeEmitidas.Checked = True
        chkNFeEmitidas.CheckState = System.Windows.Forms.CheckState.Checked
        chkNFeEmitidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkNFeEmitidas.ForeColor = System.Drawing.Color.White
        chkNFeEmitidas.Location = New System.Drawing.Point(97, 154)
        chkNFeEmitidas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkNFeEmitidas.Name = "chkNFeEmitidas"
        chkNFeEmitidas.Size = New System.Drawing.Size(252, 24)
        chkNFeEmitidas.TabIndex = 254
        chkNFeEmitidas.Text = "Incluir NF-e's emitidas no arquivo"
        chkNFeEmitidas.UseVisualStyleBackColor = True
        '
        'chkIncluirVendas
        '
        chkIncluirVendas.AutoSize = True
        chkIncluirVendas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkIncluirVendas.ForeColor = System.Drawing.Color.White
        chkIncluirVendas.Location = New System.Drawing.Point(97, 242)
        chkIncluirVendas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkIncluirVendas.Name = "chkIncluirVendas"
        chkIncluirVendas.Size = New System.Drawing.Size(442, 24)
        chkIncluirVendas.TabIndex = 310
        chkIncluirVendas.Text = "Incluir no sistema vendas e-CAC posteriores a data do sistema"
        chkIncluirVendas.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage10.Controls.Add(chkConfereXMLBD)
        TabPage10.Controls.Add(chkNFCeKw)
        TabPage10.Controls.Add(Label30)
        TabPage10.Controls.Add(tabConsDocs)
        TabPage10.Controls.Add(Label29)
        TabPage10.Controls.Add(LblMigTotSQtd)
        TabPage10.Controls.Add(LblMigTotSBase)
        TabPage10.Controls.Add(Label28)
        TabPage10.Controls.Add(LblMigTotSICMS)
        TabPage10.Controls.Add(LblMigTotSTotal)
        TabPage10.Controls.Add(Label27)
        TabPage10.Controls.Add(PN_BotaoFlat18)
        TabPage10.Controls.Add(LblMigQtd)
        TabPage10.Controls.Add(Label22)
        TabPage10.Controls.Add(LblMigBase)
        TabPage10.Controls.Add(LblMigICMS)
        TabPage10.Controls.Add(PN_BotaoFlat12)
        TabPage10.Controls.Add(LblMigTotal)
        TabPage10.Controls.Add(PN_BotaoFlat11)
        TabPage10.Controls.Add(PN_BotaoFlat17)
        TabPage10.Controls.Add(PN_BotaoFlat8)
        TabPage10.Controls.Add(LblMigNFeEQtd)
        TabPage10.Controls.Add(PN_BotaoFlat10)
        TabPage10.Controls.Add(LblMigNFeEBase)
        TabPage10.Controls.Add(PN_BotaoFlat9)
        TabPage10.Controls.Add(LblMigNFeEICMS)
        TabPage10.Controls.Add(LblMigNFeETotal)
        TabPage10.Controls.Add(LblMigNFeSQtd)
        TabPage10.Controls.Add(LblMigNFeSBase)
        TabPage10.Controls.Add(LblMigNFeSICMS)
        TabPage10.Controls.Add(LblMigNFeSTotal)
        TabPage10.Controls.Add(Label45)
        TabPage10.Controls.Add(Label44)
        TabPage10.Controls.Add(Label43)
        TabPage10.Controls.Add(LblMigNFCeQtd)
        TabPage10.Controls.Add(Label41)
        TabPage10.Controls.Add(Label40)
        TabPage10.Controls.Add(Label39)
        TabPage10.Controls.Add(Label37)
        TabPage10.Controls.Add(Label38)
        TabPage10.Controls.Add(Label36)
        TabPage10.Controls.Add(LblMigNFCeBase)
        TabPage10.Controls.Add(LblMigNFCeICMS)
        TabPage10.Controls.Add(LblMigNFCeTotal)
        TabPage10.Location = New System.Drawing.Point(-1, -5)
        TabPage10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage10.Name = "TabPage10"
        TabPage10.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage10.Size = New System.Drawing.Size(1794, 529)
        TabPage10.TabIndex = 2
        TabPage10.Text = "Migrate XLS"
        '
        'chkConfereXMLBD
        '
        chkConfereXMLBD.AutoSize = True
        chkConfereXMLBD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkConfereXMLBD.ForeColor = System.Drawing.Color.White
        chkConfereXMLBD.Location = New System.Drawing.Point(279, 122)
        chkConfereXMLBD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkConfereXMLBD.Name = "chkConfereXMLBD"
        chkConfereXMLBD.Size = New System.Drawing.Size(279, 24)
        chkConfereXMLBD.TabIndex = 348
        chkConfereXMLBD.Text = "Conferir valores com banco de dados"
        chkConfereXMLBD.UseVisualStyleBackColor = True
        '
        'chkNFCeKw
        '
        chkNFCeKw.AutoSize = True
        chkNFCeKw.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkNFCeKw.ForeColor = System.Drawing.Color.White
        chkNFCeKw.Location = New System.Drawing.Point(97, 215)
        chkNFCeKw.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkNFCeKw.Name = "chkNFCeKw"
        chkNFCeKw.Size = New System.Drawing.Size(54, 24)
        chkNFCeKw.TabIndex = 347
        chkNFCeKw.Text = "KW"
        chkNFCeKw.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.BackColor = System.Drawing.Color.Transparent
        Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.White
        Label30.Location = New System.Drawing.Point(1544, 62)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(71, 20)
        Label30.TabIndex = 297
        Label30.Text = "NF-e Entr"
        '
        'tabConsDocs
        '
        tabConsDocs.Alignment = System.Windows.Forms.TabAlignment.Bottom
        tabConsDocs.Controls.Add(TabPage11)
        tabConsDocs.Controls.Add(TabPage12)
        tabConsDocs.Controls.Add(TabPage13)
        tabConsDocs.Controls.Add(TabPage14)
        tabConsDocs.Controls.Add(TabPage15)
        tabConsDocs.Location = New System.Drawing.Point(884, 119)
        tabConsDocs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        tabConsDocs.Name = "tabConsDocs"
        tabConsDocs.SelectedIndex = 0
        tabConsDocs.Size = New System.Drawing.Size(904, 400)
        tabConsDocs.TabIndex = 279
        '
        'TabPage11
        '
        TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage11.Controls.Add(Label21)
        TabPage11.Location = New System.Drawing.Point(-1, -5)
        TabPage11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage11.Name = "TabPage11"
        TabPage11.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage11.Size = New System.Drawing.Size(906, 386)
        TabPage11.TabIndex = 0
        TabPage11.Text = "Resumo"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.BackColor = System.Drawing.Color.Transparent
        Label21.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.White
        Label21.Location = New System.Drawing.Point(39, 17)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(100, 32)
        Label21.TabIndex = 290
        Label21.Text = "Resumo"
        '
        'TabPage12
        '
        TabPage12.AutoScroll = True
        TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage12.Controls.Add(optEntrCST)
        TabPage12.Controls.Add(optEntrForn)
        TabPage12.Controls.Add(grdCFOP)
        TabPage12.Controls.Add(PN_BotaoFlat19)
        TabPage12.Controls.Add(Label4)
        TabPage12.Controls.Add(PN_BotaoFlat3)
        TabPage12.Controls.Add(grdNFeEnt)
        TabPage12.Controls.Add(LblTotalEnt)
        TabPage12.Controls.Add(LblQtdEnt)
        TabPage12.Controls.Add(Label8)
        TabPage12.Location = New System.Drawing.Point(-1, -5)
        TabPage12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage12.Name = "TabPage12"
        TabPage12.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage12.Size = New System.Drawing.Size(906, 386)
        TabPage12.TabIndex = 1
        TabPage12.Text = "Compras"
        '
        'optEntrCST
        '
        optEntrCST.AutoSize = True
        optEntrCST.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optEntrCST.ForeColor = System.Drawing.Color.White
        optEntrCST.Location = New System.Drawing.Point(288, 421)
        optEntrCST.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        optEntrCST.Name = "optEntrCST"
        optEntrCST.Size = New System.Drawing.Size(130, 24)
        optEntrCST.TabIndex = 317
        optEntrCST.Text = "Por CST x CFOP"
        optEntrCST.UseVisualStyleBackColor = True
        '
        'optEntrForn
        '
        optEntrForn.AutoSize = True
        optEntrForn.Checked = True
        optEntrForn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optEntrForn.ForeColor = System.Drawing.Color.White
        optEntrForn.Location = New System.Drawing.Point(79, 421)
        optEntrForn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        optEntrForn.Name = "optEntrForn"
        optEntrForn.Size = New System.Drawing.Size(169, 24)
        optEntrForn.TabIndex = 316
        optEntrForn.TabStop = True
        optEntrForn.Text = "Por CFOP Fornecedor"
        optEntrForn.UseVisualStyleBackColor = True
        '
        'grdCFOP
        '
        grdCFOP.AllowUserToAddRows = False
        grdCFOP.AllowUserToDeleteRows = False
        grdCFOP.AllowUserToOrderColumns = True
        grdCFOP.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        grdCFOP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        grdCFOP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        grdCFOP.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        grdCFOP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        grdCFOP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdCFOP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {EntrFornCFOP, EntrFornecedor, EntrNF, EntrCST, EntrTrib, EntrCFOP, EntrValor})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        grdCFOP.DefaultCellStyle = DataGridViewCellStyle17
        grdCFOP.EnableHeadersVisualStyles = False
        grdCFOP.Location = New System.Drawing.Point(56, 463)
        grdCFOP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        grdCFOP.MultiSelect = False
        grdCFOP.Name = "grdCFOP"
        grdCFOP.RowHeadersVisible = False
        grdCFOP.RowTemplate.Height = 24
        grdCFOP.Size = New System.Drawing.Size(747, 310)
        grdCFOP.TabIndex = 280
        '
        'EntrFornCFOP
        '
        EntrFornCFOP.DataPropertyName = "Id_Chave"
        EntrFornCFOP.HeaderText = "EntrCFOP"
        EntrFornCFOP.Name = "EntrFornCFOP"
        EntrFornCFOP.Visible = False
        '
        'EntrFornecedor
        '
        EntrFornecedor.HeaderText = "Fornecedor"
        EntrFornecedor.Name = "EntrFornecedor"
        '
        'EntrNF
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        EntrNF.DefaultCellStyle = DataGridViewCellStyle18
        EntrNF.HeaderText = "Nota Fiscal"
        EntrNF.Name = "EntrNF"
        '
        'EntrCST
        '
        EntrCST.HeaderText = "EntrCST"
        EntrCST.Name = "EntrCST"
        '
        'EntrTrib
        '
        EntrTrib.HeaderText = "EntrTrib"
        EntrTrib.Name = "EntrTrib"
        '
        'EntrCFOP
        '
        EntrCFOP.HeaderText = "CFOP"
        EntrCFOP.Name = "EntrCFOP"
        '
        'EntrValor
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "C2"
        EntrValor.DefaultCellStyle = DataGridViewCellStyle19
        EntrValor.HeaderText = "Valor N.F."
        EntrValor.Name = "EntrValor"
        '
        'PN_BotaoFlat19
        '
        PN_BotaoFlat19.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat19.FlatAppearance.BorderSize = 0
        PN_BotaoFlat19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat19.Image = CType(resources.GetObject("PN_BotaoFlat19.Image"), System.Drawing.Image)
        PN_BotaoFlat19.Location = New System.Drawing.Point(28, 18)
        PN_BotaoFlat19.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat19.Name = "PN_BotaoFlat19"
        PN_BotaoFlat19.PN_ImageOff = My.Resources.Resources.atualizar_lr
        PN_BotaoFlat19.PN_ImageOn = My.Resources.Resources.atualizar_vd
        PN_BotaoFlat19.Size = New System.Drawing.Size(29, 27)
        PN_BotaoFlat19.TabIndex = 279
        PN_BotaoFlat19.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(52, 44)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(233, 20)
        Label4.TabIndex = 270
        Label4.Text = "Notas de Compras (NFe terceiros)"
        '
        'PN_BotaoFlat3
        '
        PN_BotaoFlat3.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat3.FlatAppearance.BorderSize = 0
        PN_BotaoFlat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat3.Image = CType(resources.GetObject("PN_BotaoFlat3.Image"), System.Drawing.Image)
        PN_BotaoFlat3.Location = New System.Drawing.Point(319, 18)
        PN_BotaoFlat3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat3.Name = "PN_BotaoFlat3"
        PN_BotaoFlat3.PN_ImageOff = My.Resources.Resources.Impressora_B
        PN_BotaoFlat3.PN_ImageOn = My.Resources.Resources.Impressora_P
        PN_BotaoFlat3.Size = New System.Drawing.Size(33, 27)
        PN_BotaoFlat3.TabIndex = 278
        PN_BotaoFlat3.UseVisualStyleBackColor = False
        '
        'grdNFeEnt
        '
        grdNFeEnt.AllowUserToAddRows = False
        grdNFeEnt.AllowUserToDeleteRows = False
        grdNFeEnt.AllowUserToOrderColumns = True
        grdNFeEnt.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        grdNFeEnt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        grdNFeEnt.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        grdNFeEnt.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        grdNFeEnt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        grdNFeEnt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFeEnt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn12, NFeEntrFornecedor, DataGridViewTextBoxColumn23, DataGridViewTextBoxColumn26, NFeEntNumero, DataGridViewTextBoxColumn29, NFeEntData, DataGridViewTextBoxColumn31, NFeEntValorTotal})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        grdNFeEnt.DefaultCellStyle = DataGridViewCellStyle22
        grdNFeEnt.EnableHeadersVisualStyles = False
        grdNFeEnt.Location = New System.Drawing.Point(56, 66)
        grdNFeEnt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        grdNFeEnt.MultiSelect = False
        grdNFeEnt.Name = "grdNFeEnt"
        grdNFeEnt.RowHeadersVisible = False
        grdNFeEnt.RowTemplate.Height = 24
        grdNFeEnt.Size = New System.Drawing.Size(812, 310)
        grdNFeEnt.TabIndex = 259
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewTextBoxColumn12.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn12.HeaderText = "SId_Chave"
        DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        DataGridViewTextBoxColumn12.Visible = False
        '
        'NFeEntrFornecedor
        '
        NFeEntrFornecedor.HeaderText = "Fornecedor"
        NFeEntrFornecedor.Name = "NFeEntrFornecedor"
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewTextBoxColumn23.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewTextBoxColumn26.HeaderText = "SSerie"
        DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        DataGridViewTextBoxColumn26.Visible = False
        '
        'NFeEntNumero
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        NFeEntNumero.DefaultCellStyle = DataGridViewCellStyle23
        NFeEntNumero.HeaderText = "Nota Fiscal"
        NFeEntNumero.Name = "NFeEntNumero"
        '
        'DataGridViewTextBoxColumn29
        '
        DataGridViewTextBoxColumn29.HeaderText = "SChave"
        DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        DataGridViewTextBoxColumn29.Visible = False
        '
        'NFeEntData
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        NFeEntData.DefaultCellStyle = DataGridViewCellStyle24
        NFeEntData.HeaderText = "Data Emissão"
        NFeEntData.Name = "NFeEntData"
        '
        'DataGridViewTextBoxColumn31
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle25
        DataGridViewTextBoxColumn31.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        DataGridViewTextBoxColumn31.Visible = False
        '
        'NFeEntValorTotal
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "C2"
        NFeEntValorTotal.DefaultCellStyle = DataGridViewCellStyle26
        NFeEntValorTotal.HeaderText = "Valor N.F."
        NFeEntValorTotal.Name = "NFeEntValorTotal"
        '
        'LblTotalEnt
        '
        LblTotalEnt.BackColor = System.Drawing.Color.Transparent
        LblTotalEnt.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblTotalEnt.ForeColor = System.Drawing.Color.White
        LblTotalEnt.Location = New System.Drawing.Point(659, 18)
        LblTotalEnt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblTotalEnt.Name = "LblTotalEnt"
        LblTotalEnt.Size = New System.Drawing.Size(156, 23)
        LblTotalEnt.TabIndex = 263
        LblTotalEnt.Text = "0,00"
        LblTotalEnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblQtdEnt
        '
        LblQtdEnt.BackColor = System.Drawing.Color.Transparent
        LblQtdEnt.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblQtdEnt.ForeColor = System.Drawing.Color.White
        LblQtdEnt.Location = New System.Drawing.Point(499, 18)
        LblQtdEnt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblQtdEnt.Name = "LblQtdEnt"
        LblQtdEnt.Size = New System.Drawing.Size(72, 23)
        LblQtdEnt.TabIndex = 264
        LblQtdEnt.Text = "0"
        LblQtdEnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.BackColor = System.Drawing.Color.Transparent
        Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.White
        Label8.Location = New System.Drawing.Point(412, 18)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(48, 20)
        Label8.TabIndex = 272
        Label8.Text = "Totais"
        '
        'TabPage13
        '
        TabPage13.AutoScroll = True
        TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage13.Controls.Add(grdEcac)
        TabPage13.Controls.Add(LblNFCeBase)
        TabPage13.Controls.Add(LblNFCeICMS)
        TabPage13.Controls.Add(LblNFCeValorTotal)
        TabPage13.Controls.Add(LblQtdNFCeBD)
        TabPage13.Controls.Add(PN_BotaoFlat14)
        TabPage13.Controls.Add(grdNFCe)
        TabPage13.Controls.Add(chkExcluirBDNFCe)
        TabPage13.Controls.Add(Label3)
        TabPage13.Controls.Add(PN_BotaoFlat13)
        TabPage13.Controls.Add(Label14)
        TabPage13.Location = New System.Drawing.Point(-1, -5)
        TabPage13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage13.Name = "TabPage13"
        TabPage13.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage13.Size = New System.Drawing.Size(906, 386)
        TabPage13.TabIndex = 2
        TabPage13.Text = "NFC-e"
        '
        'grdEcac
        '
        grdEcac.AllowUserToAddRows = False
        grdEcac.AllowUserToDeleteRows = False
        grdEcac.AllowUserToOrderColumns = True
        grdEcac.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        grdEcac.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        grdEcac.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        grdEcac.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        grdEcac.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        grdEcac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdEcac.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {ecacData, DataGridViewTextBoxColumn30, ecacSerie, ecacNumero, ecacCliente, DataGridViewTextBoxColumn34, DataGridViewTextBoxColumn37, ecacValor, ecacICMS, ecacSituacao})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        grdEcac.DefaultCellStyle = DataGridViewCellStyle29
        grdEcac.EnableHeadersVisualStyles = False
        grdEcac.Location = New System.Drawing.Point(884, 27)
        grdEcac.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        grdEcac.MultiSelect = False
        grdEcac.Name = "grdEcac"
        grdEcac.RowHeadersVisible = False
        grdEcac.RowTemplate.Height = 24
        grdEcac.Size = New System.Drawing.Size(639, 357)
        grdEcac.TabIndex = 281
        '
        'ecacData
        '
        DataGridViewCellStyle30.Format = "d"
        DataGridViewCellStyle30.NullValue = Nothing
        ecacData.DefaultCellStyle = DataGridViewCellStyle30
        ecacData.HeaderText = "Data Emissão"
        ecacData.Name = "ecacData"
        '
        'DataGridViewTextBoxColumn30
        '
        DataGridViewTextBoxColumn30.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        DataGridViewTextBoxColumn30.Visible = False
        '
        'ecacSerie
        '
        ecacSerie.HeaderText = "SSerie"
        ecacSerie.Name = "ecacSerie"
        ecacSerie.Width = 50
        '
        'ecacNumero
        '
        ecacNumero.HeaderText = "NFC-e"
        ecacNumero.Name = "ecacNumero"
        ecacNumero.Width = 75
        '
        'ecacCliente
        '
        ecacCliente.HeaderText = "Cliente"
        ecacCliente.Name = "ecacCliente"
        ecacCliente.Visible = False
        ecacCliente.Width = 50
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewTextBoxColumn34.HeaderText = "SChave"
        DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewTextBoxColumn37.HeaderText = "SDataEntrada"
        DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        DataGridViewTextBoxColumn37.Visible = False
        '
        'ecacValor
        '
        ecacValor.HeaderText = "Valor"
        ecacValor.Name = "ecacValor"
        ecacValor.Width = 75
        '
        'ecacICMS
        '
        ecacICMS.HeaderText = "ICMS"
        ecacICMS.Name = "ecacICMS"
        '
        'ecacSituacao
        '
        ecacSituacao.HeaderText = "Situação"
        ecacSituacao.Name = "ecacSituacao"
        '
        'LblNFCeBase
        '
        LblNFCeBase.BackColor = System.Drawing.Color.Transparent
        LblNFCeBase.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblNFCeBase.ForeColor = System.Drawing.Color.White
        LblNFCeBase.Location = New System.Drawing.Point(481, -1)
        LblNFCeBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblNFCeBase.Name = "LblNFCeBase"
        LblNFCeBase.Size = New System.Drawing.Size(156, 23)
        LblNFCeBase.TabIndex = 302
        LblNFCeBase.Text = "0,00"
        LblNFCeBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNFCeICMS
        '
        LblNFCeICMS.BackColor = System.Drawing.Color.Transparent
        LblNFCeICMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblNFCeICMS.ForeColor = System.Drawing.Color.White
        LblNFCeICMS.Location = New System.Drawing.Point(645, -1)
        LblNFCeICMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblNFCeICMS.Name = "LblNFCeICMS"
        LblNFCeICMS.Size = New System.Drawing.Size(105, 23)
        LblNFCeICMS.TabIndex = 301
        LblNFCeICMS.Text = "0,00"
        LblNFCeICMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNFCeValorTotal
        '
        LblNFCeValorTotal.BackColor = System.Drawing.Color.Transparent
        LblNFCeValorTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblNFCeValorTotal.ForeColor = System.Drawing.Color.White
        LblNFCeValorTotal.Location = New System.Drawing.Point(305, -1)
        LblNFCeValorTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblNFCeValorTotal.Name = "LblNFCeValorTotal"
        LblNFCeValorTotal.Size = New System.Drawing.Size(156, 23)
        LblNFCeValorTotal.TabIndex = 299
        LblNFCeValorTotal.Text = "0,00"
        LblNFCeValorTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblQtdNFCeBD
        '
        LblQtdNFCeBD.BackColor = System.Drawing.Color.Transparent
        LblQtdNFCeBD.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblQtdNFCeBD.ForeColor = System.Drawing.Color.White
        LblQtdNFCeBD.Location = New System.Drawing.Point(177, -1)
        LblQtdNFCeBD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblQtdNFCeBD.Name = "LblQtdNFCeBD"
        LblQtdNFCeBD.Size = New System.Drawing.Size(72, 23)
        LblQtdNFCeBD.TabIndex = 300
        LblQtdNFCeBD.Text = "0"
        LblQtdNFCeBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PN_BotaoFlat14
        '
        PN_BotaoFlat14.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat14.FlatAppearance.BorderSize = 0
        PN_BotaoFlat14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat14.Image = CType(resources.GetObject("PN_BotaoFlat14.Image"), System.Drawing.Image)
        PN_BotaoFlat14.Location = New System.Drawing.Point(796, 156)
        PN_BotaoFlat14.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat14.Name = "PN_BotaoFlat14"
        PN_BotaoFlat14.PN_ImageOff = My.Resources.Resources.check2_b
        PN_BotaoFlat14.PN_ImageOn = My.Resources.Resources.check2_p
        PN_BotaoFlat14.Size = New System.Drawing.Size(41, 42)
        PN_BotaoFlat14.TabIndex = 298
        PN_BotaoFlat14.UseVisualStyleBackColor = False
        '
        'grdNFCe
        '
        grdNFCe.AllowUserToAddRows = False
        grdNFCe.AllowUserToDeleteRows = False
        grdNFCe.AllowUserToOrderColumns = True
        grdNFCe.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        grdNFCe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        grdNFCe.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        grdNFCe.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        grdNFCe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        grdNFCe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFCe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {NFCeIdChave, NFCeData, DataGridViewTextBoxColumn35, NFCeSerie, NFCeNumero, NFCeCliente, DataGridViewTextBoxColumn38, NFCeValorTotal, NFCeBase, NFCeICMS})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        grdNFCe.DefaultCellStyle = DataGridViewCellStyle33
        grdNFCe.EnableHeadersVisualStyles = False
        grdNFCe.Location = New System.Drawing.Point(28, 26)
        grdNFCe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        grdNFCe.MultiSelect = False
        grdNFCe.Name = "grdNFCe"
        grdNFCe.RowHeadersVisible = False
        grdNFCe.RowTemplate.Height = 24
        grdNFCe.Size = New System.Drawing.Size(741, 341)
        grdNFCe.TabIndex = 258
        '
        'NFCeIdChave
        '
        NFCeIdChave.DataPropertyName = "Id_Chave"
        NFCeIdChave.HeaderText = "SId_Chave"
        NFCeIdChave.Name = "NFCeIdChave"
        NFCeIdChave.Visible = False
        '
        'NFCeData
        '
        NFCeData.HeaderText = "Data Emissão"
        NFCeData.Name = "NFCeData"
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewTextBoxColumn35.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        DataGridViewTextBoxColumn35.Visible = False
        '
        'NFCeSerie
        '
        NFCeSerie.HeaderText = "SSerie"
        NFCeSerie.Name = "NFCeSerie"
        NFCeSerie.Width = 50
        '
        'NFCeNumero
        '
        NFCeNumero.HeaderText = "NFC-e"
        NFCeNumero.Name = "NFCeNumero"
        NFCeNumero.Width = 75
        '
        'NFCeCliente
        '
        NFCeCliente.HeaderText = "Cliente"
        NFCeCliente.Name = "NFCeCliente"
        NFCeCliente.Width = 50
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewTextBoxColumn38.HeaderText = "SChave"
        DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        DataGridViewTextBoxColumn38.Visible = False
        '
        'NFCeValorTotal
        '
        NFCeValorTotal.HeaderText = "Valor"
        NFCeValorTotal.Name = "NFCeValorTotal"
        NFCeValorTotal.Width = 75
        '
        'NFCeBase
        '
        NFCeBase.HeaderText = "Base"
        NFCeBase.Name = "NFCeBase"
        '
        'NFCeICMS
        '
        NFCeICMS.HeaderText = "ICMS"
        NFCeICMS.Name = "NFCeICMS"
        '
        'chkExcluirBDNFCe
        '
        chkExcluirBDNFCe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkExcluirBDNFCe.ForeColor = System.Drawing.Color.White
        chkExcluirBDNFCe.Location = New System.Drawing.Point(776, 204)
        chkExcluirBDNFCe.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        chkExcluirBDNFCe.Name = "chkExcluirBDNFCe"
        chkExcluirBDNFCe.Size = New System.Drawing.Size(113, 81)
        chkExcluirBDNFCe.TabIndex = 286
        chkExcluirBDNFCe.Text = "Atualizar Situação para 99"
        chkExcluirBDNFCe.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.White
        Label3.Location = New System.Drawing.Point(24, 4)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(106, 20)
        Label3.TabIndex = 269
        Label3.Text = "Sistema NFC-e"
        '
        'PN_BotaoFlat13
        '
        PN_BotaoFlat13.BackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat13.FlatAppearance.BorderSize = 0
        PN_BotaoFlat13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        PN_BotaoFlat13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        PN_BotaoFlat13.Image = CType(resources.GetObject("PN_BotaoFlat13.Image"), System.Drawing.Image)
        PN_BotaoFlat13.Location = New System.Drawing.Point(792, 90)
        PN_BotaoFlat13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PN_BotaoFlat13.Name = "PN_BotaoFlat13"
        PN_BotaoFlat13.PN_ImageOff = My.Resources.Resources.atualizar_lr
        PN_BotaoFlat13.PN_ImageOn = My.Resources.Resources.atualizar_vd
        PN_BotaoFlat13.Size = New System.Drawing.Size(45, 44)
        PN_BotaoFlat13.TabIndex = 278
        PN_BotaoFlat13.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.BackColor = System.Drawing.Color.Transparent
        Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.White
        Label14.Location = New System.Drawing.Point(880, 5)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(79, 20)
        Label14.TabIndex = 282
        Label14.Text = "Diferenças"
        '
        'TabPage14
        '
        TabPage14.AutoScroll = True
        TabPage14.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        TabPage14.Controls.Add(LblTotBaseNFeS)
        TabPage14.Controls.Add(LblTotICMSNFeS)
        TabPage14.Controls.Add(cmdAtualizar)
        TabPage14.Controls.Add(Label12)
        TabPage14.Controls.Add(grdNFeS)
        TabPage14.Controls.Add(cmdImprimir)
        TabPage14.Controls.Add(LblQtdNFeS)
        TabPage14.Controls.Add(LblTotalNFeS)
        TabPage14.Location = New System.Drawing.Point(-1, -5)
        TabPage14.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage14.Name = "TabPage14"
        TabPage14.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage14.Size = New System.Drawing.Size(906, 386)
        TabPage14.TabIndex = 3
        TabPage14.Text = "NF-e S"
        '
        'LblTotBaseNFeS
        '
        LblTotBaseNFeS.BackColor = System.Drawing.Color.Transparent
        LblTotBaseNFeS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblTotBaseNFeS.ForeColor = System.Drawing.Color.White
        LblTotBaseNFeS.Location = New System.Drawing.Point(605, 36)
        LblTotBaseNFeS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblTotBaseNFeS.Name = "LblTotBaseNFeS"
        LblTotBaseNFeS.Size = New System.Drawing.Size(125, 23)
        LblTotBaseNFeS.TabIndex = 279
        LblTotBaseNFeS.Text = "0,00"
        LblTotBaseNFeS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotICMSNFeS
        '
        LblTotICMSNFeS.BackColor = System.Drawing.Color.Transparent
        LblTotICMSNFeS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        LblTotICMSNFeS.ForeColor = System.Drawing.Color.White
        LblTotICMSNFeS.Location = New System.Drawing.Point(739, 31)
        LblTotICMSNFeS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LblTotICMSNFeS.Name = "LblTotICMSNFeS"
        LblTotICMSNFeS.Size = New System.Drawing.Size(112, 23)
        LblTotICMSNFeS.TabIndex = 278
        LblTotICMSNFeS.Text = "0,00"
        LblTotICMSNFeS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdAtualizar
        '
        cmdAtualizar.BackColor = System.Drawing.Color.Transparent
        cmdAtualizar.FlatAppearance.BorderSize = 0
        cmdAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        cmdAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        cmdAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmdAtualizar.Image = CType(resources.GetObject("cmdAtualizar.Image"), System.Drawing.Image)
        cmdAtualizar.Location = New System.Drawing.Point(937, 36)
        cmdAtualizar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        cmdAtualizar.Name = "cmdAtualizar"
        cmdAtualizar.PN_ImageOff = My.Resources.Resources.atualizar_lr
        cmdAtualizar.PN_ImageOn = My.Resources.Resources.atualizar_vd
        cmdAtualizar.Size = New System.Drawing.Size(45, 44)
        cmdAtualizar.TabIndex = 277
        cmdAtualizar.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.BackColor = System.Drawing.Color.Transparent
        Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.White
        Label12.Location = New System.Drawing.Point(56, 36)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(209, 20)
        Label12.TabIndex = 276
        Label12.Text = "Saídas NF-e (Emissão própria)"
        '
        'grdNFeS
        '
        grdNFeS.AllowUserToAddRows = False
        grdNFeS.AllowUserToDeleteRows = False
        grdNFeS.AllowUserToOrderColumns = True
        grdNFeS.AllowUserToResizeRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        grdNFeS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        grdNFeS.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(175, Byte), Integer))
        grdNFeS.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        grdNFeS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        grdNFeS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        grdNFeS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn10, NFeSCliente, DataGridViewTextBoxColumn16, DataGridViewTextBoxColumn18, NFeSNumero, DataGridViewTextBoxColumn22, NFeSData, DataGridViewTextBoxColumn24, NFeSValorTotal, NFeSBase, NFeSICMS})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        grdNFeS.DefaultCellStyle = DataGridViewCellStyle36
        grdNFeS.EnableHeadersVisualStyles = False
        grdNFeS.Location = New System.Drawing.Point(60, 58)
        grdNFeS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        grdNFeS.MultiSelect = False
        grdNFeS.Name = "grdNFeS"
        grdNFeS.RowHeadersVisible = False
        grdNFeS.RowTemplate.Height = 24
        grdNFeS.Size = New System.Drawing.Size(813, 385)
        grdNFeS.TabIndex = 256
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewTextBoxColumn10.DataPropertyName = "Id_Chave"
        DataGridViewTextBoxColumn10.HeaderText = "SId_Chave"
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.Visible = False
        '
        'NFeSCliente
        '
        NFeSCliente.HeaderText = "Destinatário"
        NFeSCliente.Name = "NFeSCliente"
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewTextBoxColumn16.HeaderText = "STipoNF"
        DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewTextBoxColumn18.HeaderText = "SSerie"
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.Visible = False

    End Sub
End Class
