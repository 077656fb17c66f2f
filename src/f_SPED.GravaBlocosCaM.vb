' Writes the pipe-delimited SPED records for the exit documents of block C and for blocks B, D, E,
' F, G, H, I, K and M into the open writer varArqTXT, one record per line. Detail records are
' built from the form's grids by joining every cell from column index 2 onward. Totals, periods
' and indicators come from labels, date pickers and fixed literals. Every written line increments
' the shared counter varT0999, and each block ends with an x990 record whose count is either fixed
' or derived from grid row counts, so adding or removing a write inside a block means changing
' that block's count too. varSPED chooses between the PIS/Cofins ("PC") and "PVA" layouts in block
' C. Grava_C990 reads varTC170, varTC175 and varTC190 as they stand when it is called, so they
' must already hold the block's detail counts.
Imports System.IO
Imports ZenteVio.AFuncoes
Imports System.Data.SqlClient
Imports BarcodeLib.Barcode

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    ' Variveis

    Private Sub Grava_C175S()
        ' Writes one C175 per row of grdC175S, joining the cells from column index 2 onward with a
        ' trailing pipe each. The column count is read from Rows(0) only inside the row loop, so
        ' an empty grid writes nothing and never touches Rows(0). varTC175 is not changed here;
        ' Grava_C990 uses it as it stands.
        Dim i As Integer
        For i = 0 To grdC175S.Rows.Count - 1
            varLinha = "|C175|"
            For a = 2 To grdC175S.Rows(0).Cells.Count - 1
                varLinha += grdC175S.Rows(i).Cells(a).FormattedValue & "|"
            Next

            ' varT0999 must grow with every line written, here and in every other writer, because
            ' it is the running total of the file's lines.
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            ' DoEvents lets the status label repaint and keeps the form responsive while long
            ' grids are written.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Same row-to-record pattern as Grava_C175S, used for the PVA file after each exit C100. It
    ''' leaves varTC190 unchanged.
    ''' </summary>
    Private Sub Grava_C190S()
        Dim i As Integer
        For i = 0 To grdC190S.Rows.Count - 1
            varLinha = "|C190|"
            For a = 2 To grdC190S.Rows(0).Cells.Count - 1
                varLinha += grdC190S.Rows(i).Cells(a).FormattedValue & "|"
            Next

            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Grava as linhas C190 da nota de entrada atual (grdC190E, preenchida por Pesquisa_C190EBD);
    ''' a contagem de varTC190 já é feita na pesquisa.
    ''' </summary>
    Private Sub Grava_C190E()
        For i As Integer = 0 To grdC190E.Rows.Count - 1
            varLinha = "|C190|"
            For a = 2 To grdC190E.Rows(0).Cells.Count - 1
                varLinha += grdC190E.Rows(i).Cells(a).FormattedValue & "|"
            Next

            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Grava um C100 por documento de saída (grdC100S, com o indicador de operação da coluna TipoES)
    ''' seguido das suas linhas, que Pesquisa_C170S carrega: C170 das NF-e e C175 das NFC-e no arquivo
    ''' PIS/Cofins, C190 no arquivo PVA, como contadas em Grava_C990.
    ''' </summary>
    Private Sub Grava_C100S_NFCe()
        For varI1 As Integer = 0 To grdC100S.Rows.Count - 1
            ' Moves the grid's current cell to this row before Pesquisa_C170S runs, so the child
            ' grids are loaded for this document before its children are written.
            grdC100S.CurrentCell = grdC100S.Rows(varI1).Cells(1)
            ' An entry ("0") has its PIS/Cofins CSTs converted to the entry codes in Pesquisa_C170S.
            varTipoES_NFS = IIf(grdC100S.Rows(varI1).Cells("TipoES").FormattedValue.ToString = "0", "E", "S")
            Pesquisa_C170S()
            ' The C100 begins with the TipoES value as the operation indicator, followed by every
            ' cell from column index 2. The record is written before its children, so C170, C175
            ' or C190 lines follow their parent directly.
            varLinha = "|C100|" & grdC100S.Rows(varI1).Cells("TipoES").FormattedValue & "|"

            For varI2 = 2 To grdC100S.Rows(0).Cells.Count - 1
                varLinha += grdC100S.Rows(varI1).Cells(varI2).FormattedValue & "|"
            Next

            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()

            ' The STipoNF model decides the children in the PC file: "55" writes C170 item lines
            ' inline and "65" calls Grava_C175S. The PVA file writes C190 for every model. A PC
            ' document with any other model gets no child lines.
            Dim varModelo As String = grdC100S.Rows(varI1).Cells("STipoNF").FormattedValue
            If varSPED = "PC" And varModelo = "55" Then
                ' Unlike the other grid writers, these C170 lines do not update the status label
                ' or call DoEvents.
                For i As Integer = 0 To grdC170S.Rows.Count - 1
                    varLinha = "|C170|"
                    For a = 2 To grdC170S.Rows(0).Cells.Count - 1
                        varLinha += grdC170S.Rows(i).Cells(a).FormattedValue & "|"
                    Next
                    varArqTXT.Write(varLinha + vbNewLine)
                    varT0999 += 1
                Next
            End If
            If varSPED = "PC" And varModelo = "65" Then Grava_C175S()
            If varSPED = "PVA" Then Grava_C190S()
        Next
    End Sub

    ''' <summary>
    ''' Counts block C's lines: one opening line, every entry and exit C100, varTC170, then varTC190
    ''' for PVA, or one extra line plus varTC175 otherwise, and one for C990 itself. Example: 3
    ''' entries, 5 exits, 12 C170 and 8 C190 in PVA give 1+3+5+12+8+1 = 30. The same documents in PC
    ''' with 4 C175 give 1+3+5+12+1+4+1 = 27.
    ''' </summary>
    Private Sub Grava_C990()

        Dim varQTD_LIN_C As Long = 0

        varQTD_LIN_C += 1
        varQTD_LIN_C += grdC100E.Rows.Count
        varQTD_LIN_C += grdC100S.Rows.Count
        varQTD_LIN_C += varTC170
        If varSPED = "PVA" Then
            varQTD_LIN_C += varTC190
        Else
            varQTD_LIN_C += 1
            varQTD_LIN_C += varTC175
        End If
        varQTD_LIN_C += 1

        Dim Linha = "|C990|" & varQTD_LIN_C & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

    End Sub

    ''' <summary>
    ''' Writes block B as empty: opening indicator 1 and a closing count of 2, covering B001 and
    ''' B990.
    ''' </summary>
    Private Sub Grava_B()
        Dim Linha As String = "|B001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|B990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Empty block D, written the same way as block B, with a fixed count of 2.
    ''' </summary>
    Private Sub Grava_D()
        Dim Linha As String = "|D001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|D990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Writes block E with data (E001 indicator 0). It holds the ICMS period, its totals, one
    ''' payment line, and one E200/E210 pair per grdE210 row.
    ''' </summary>
    Private Sub Grava_E()
        Dim Linha As String
        Dim y As Integer
        Dim varICMS_Apurado As Double
        Dim varICMS_Recolher As Double
        Dim varProximoMes As Date
        Dim varDTVencimento As String

        Linha = "|E001|0|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        ' item 7
        Linha = "|E100|" & varDataIni & "|" & varDataFim & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        ' item 8
        varICMS_Apurado = Format(CDbl(lblICMSDebito.Text) - (CDbl(lblICMSCredito.Text) * 1), "0.00")
        varICMS_Recolher = 0.00
        If varICMS_Apurado < 0 Then
            varICMS_Recolher = Format(varICMS_Apurado * (-1), "0.00")
            varICMS_Apurado = 0.00
        End If

        '|E110|VL_TOT_DEBITOS|VL_AJ_DEBITOS|VL_TOT_AJ_DEBITOS|VL_ESTORNOS_CRED|VL_TOT_CREDITOS|VL_AJ_CREDITOS|
        'VL_TOT_AJ_CREDITOS|VL_ESTORNOS_DEB|VL_SLD_CREDOR_ANT|VL_SLD_APURADO|VL_TOT_DED|VL_ICMS_RECOLHER|VL_SLD_CREDOR_TRANSPORTAR|DEB_ESP|
        Linha = "|E110|" & CDbl(lblICMSDebito.Text) * 1 & "|0|0|0|" & CDbl(lblICMSCredito.Text) * 1 & "|0|0|0|0|" & varICMS_Apurado & "|0|" & varICMS_Apurado & "|" & varICMS_Recolher & "|0|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        ' item 9
        varProximoMes = cmdMesAno.Value.AddMonths(1)
        ' The due date is day 10 of the month after cmdMesAno, as ddMMyyyy. AddMonths rolls a
        ' December period into January of the next year. The last field is the period itself as
        ' MMyyyy, and the amount is zero when the period ended with a credit balance.
        varDTVencimento = "10" & Format(varProximoMes, "MMyyyy")
        Linha = "|E116|000|" & varICMS_Apurado & "|" & varDTVencimento & "|0285|||||" & Format(cmdMesAno.Value, "MMyyyy") & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1


        ' item 10
        ' |E200|UF|DT_INI|DT_FIN|
        ' |E210|IND_MOV_ST|VL_SLD_CRED_ANT_ST|VL_DEVOL_ST|VL_RESSARC_ST|VL_OUT_CRED_ST|VL_AJ_CREDITOS_ST|
        '      VL_RETENCAO_ST|VL_OUT_DEB_ST|VL_AJ_DEBITOS_ST|VL_SLD_DEV_ANT_ST|VL_DEDUCOES_ST|VL_ICMS_RECOL_ST|
        '      VL_SLD_CRED_ST_TRANSPORTAR|DEB_ESP_ST|

        For y = 0 To grdE210.Rows.Count - 1
            ' Each grdE210 row gives one E200 with its UF and the period dates, followed by its
            ' E210.
            Linha = "|E200|" & grdE210.Rows(y).Cells("E210UF").FormattedValue & "|" & varDataIni & "|" & varDataFim & "|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            ' The row's E210Valor fills two of the 14 fields, VL_OUT_CRED_ST and
            ' VL_SLD_CRED_ST_TRANSPORTAR. IND_MOV_ST is 1 and every other field is 0.
            Linha = "|E210|1|0|0|0|" & grdE210.Rows(y).Cells("E210Valor").FormattedValue & "|0|0|0|0|0|0|0|" _
            & grdE210.Rows(y).Cells("E210Valor").FormattedValue & "|0|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()

        Next

        ' Counts E001, E100, E110, E116 and E990 (5) plus two lines per UF row. Example: 3 rows
        ' give 5 + 6 = 11.
        Linha = "|E990|" & 5 + grdE210.Rows.Count * 2 & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

    End Sub

    ''' <summary>
    ''' Empty block F, with a fixed count of 2.
    ''' </summary>
    Private Sub Grava_F()
        Dim Linha As String = "|F001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|F990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Empty block G, with a fixed count of 2.
    ''' </summary>
    Private Sub Grava_G()
        Dim Linha As String = "|G001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|G990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Writes the inventory block. When chkEstoque is unchecked it writes an empty block with a
    ''' count of 2. When it is checked it writes H005 and one H010 per grdH010 row.
    ''' </summary>
    Private Sub Grava_H()
        Dim y As Integer
        Dim Linha As String

        ' item 2
        If chkEstoque.Checked = False Then

            Linha = "|H001|1|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            Linha = "|H990|2|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

        Else

            Dim varDTFechamento As String
            ' The closing date is the result of UltimoDia for the picked stock date, reduced by
            ' Somente_Numero.
            varDTFechamento = UltimoDia(cmdDataEstoque.Value)
            varDTFechamento = Somente_Numero(varDTFechamento)

            Linha = "|H001|0|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            ' H005 carries the closing date, the inventory total exactly as lblTotalEstoque
            ' displays it, and the motive "01".
            Linha = "|H005|" & varDTFechamento & "|" & lblTotalEstoque.Text & "|01|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            ' item 3
            '|H010|COD_ITEM|UNID|QTD|VL_UNIT|VL_ITEM|IND_PROP|COD_PART|TXT_COMPL|COD_CTA|

            For i = 0 To grdH010.Rows.Count - 1
                Linha = "|H010|"
                For a = 2 To grdH010.Rows(0).Cells.Count - 1
                    Linha += grdH010.Rows(i).Cells(a).FormattedValue & "|"
                Next

                varLinha = Linha
                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
                LblStatus.Text = "Gravando ... " & varLinha
                Application.DoEvents()


            Next

            ' Counts H001, H005 and H990 plus one H010 per row. Example: 40 items give 43.
            Linha = "|H990|" & grdH010.Rows.Count + 3 & "|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1


        End If
    End Sub

    ''' <summary>
    ''' Same inventory block as Grava_H, but with motive "02" in H005 and an H020 written right
    ''' after each H010.
    ''' </summary>
    Private Sub Grava_HST()
        Dim y As Integer
        Dim Linha As String
        Dim varTotalIPI As String

        ' item 2
        If chkEstoque.Checked = False Then

            Linha = "|H001|1|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            Linha = "|H990|2|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

        Else

            Dim varDTFechamento As String
            varDTFechamento = UltimoDia(cmdDataEstoque.Value)
            varDTFechamento = Somente_Numero(varDTFechamento)

            Linha = "|H001|0|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            Linha = "|H005|" & varDTFechamento & "|" & lblTotalEstoque.Text & "|02|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            ' item 3
            '|H010|COD_ITEM|UNID|QTD|VL_UNIT|VL_ITEM|IND_PROP|COD_PART|TXT_COMPL|COD_CTA|

            varTotalIPI = "0"
            For i = 0 To grdH010.Rows.Count - 1
                Linha = "|H010|"
                For a = 2 To grdH010.Rows(0).Cells.Count - 1
                    Linha += grdH010.Rows(i).Cells(a).FormattedValue & "|"
                Next

                varLinha = Linha
                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1

                If InStr(varLinha, "001763") Then
                    Beep()
                End If

                '|H020|COD_ITEM|IND_AJ|BC_ICMS|ALIQ_ICMS|VL_ICMS|VL_OPR|

                If grdH010.Rows(i).Cells("H000").FormattedValue = "000" Then
                    varLinha = "|H020|000|"
                    varLinha += grdH010.Rows(i).Cells("HValorTotal").FormattedValue & "|" & Format(grdH010.Rows(i).Cells("HValorTotal").FormattedValue * 0.175, "0.00") & "|"
                    varTotalIPI = Format(varTotalIPI * 1 + (Format(grdH010.Rows(i).Cells("HValorTotal").FormattedValue * 0.175, "0.00") * 1), "0.00")
                Else
                    If grdH010.Rows(i).Cells("H000").FormattedValue = "040" Then
                        varLinha = "|H020|040|"
                        varLinha += "0|0|"
                    Else
                        varLinha = "|H020|060|"
                        varLinha += "0|0|"
                    End If
                End If


                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1

                LblStatus.Text = "Gravando ... " & varLinha
                Application.DoEvents()
            Next

            ' Counts H001, H005 and H990 plus an H010 and an H020 per row. Example: 40 items give
            ' 83.
            Linha = "|H990|" & grdH010.Rows.Count * 2 + 3 & "|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1


        End If
    End Sub


    ''' <summary>
    ''' Empty block I, with a fixed count of 2.
    ''' </summary>
    Private Sub Grava_I()
        Dim Linha As String = "|I001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|I990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Empty block K, with a fixed count of 2.
    ''' </summary>
    Private Sub Grava_K()
        Dim Linha As String = "|K001|1|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|K990|2|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Writes the PIS/Cofins block M. The rates and nature code depend on RegimeApuracao, and the
    ''' credit lines M100/M105 and M500/M505 are written only for "LR".
    ''' </summary>
    Private Sub Grava_M()
        Dim Linha As String
        Dim y As Integer
        Dim varNatureza As String
        Dim varAliq_PIS_Ativo As Double
        Dim varAliq_COFINS_Ativo As Double
        Dim varPIS_Cred_AuxV_Ativo As Double
        Dim varCOFINS_Cred_AuxV_Ativo As Double
        Dim varPIS_Cred_AuxV_Passivo As Double
        Dim varCOFINS_Cred_AuxV_Passivo As Double
        Dim varPisCred_LR_Ativo As Double
        Dim varCOFINSCred_LR_Ativo As Double
        Dim varPisCred_LR_Passivo As Double
        Dim varCOFINSCred_LR_Passivo As Double
        Dim varTotalPISCofins_Recuperar As Double

        ' Rewrites the base labels in place as two-decimal text. The later calculations multiply
        ' these label strings directly, relying on implicit string-to-number conversion.
        LblBasePISCred.Text = Format(CDbl(LblBasePISCred.Text), "0.00")
        LblBasePISt.Text = Format(CDbl(LblBasePISt.Text), "0.00")
        LblBasePISi.Text = Format(CDbl(LblBasePISi.Text), "0.00")

        varNatureza = "01"
        varAliq_PIS_Ativo = 1.65
        varAliq_COFINS_Ativo = 7.6

        ' "LP" switches the nature code to "51" and the rates to 0.65% and 3%. Every other regime
        ' keeps "01" with 1.65% and 7.6%, which is why the LR lines below can hard-code 1.65 and
        ' 7.6.
        If varVG_Empresa.RegimeApuracao = "LP" Then
            varNatureza = "51"
            varAliq_PIS_Ativo = 0.65
            varAliq_COFINS_Ativo = 3
        End If
        'PIS Valor Calculado:
        varPIS_Cred_AuxV_Ativo = Format((LblBasePISCred.Text * varAliq_PIS_Ativo) / 100, "0.00")
        varCOFINS_Cred_AuxV_Ativo = Format((LblBasePISCred.Text * varAliq_COFINS_Ativo) / 100, "0.00")

        varPIS_Cred_AuxV_Passivo = Format((LblBasePISt.Text * varAliq_PIS_Ativo) / 100, "0.00")       'Valor à Recolher - lblTotalPIS
        varCOFINS_Cred_AuxV_Passivo = Format((LblBasePISt.Text * varAliq_COFINS_Ativo) / 100, "0.00") 'Valor à Recolher - lblTotalCOFINS

        ' Outside LR the amount due is the full payable value. Under LR the credit is subtracted
        ' and the result floors at 0. Example LR: base 10000 and credit base 4000 give PIS 165.00
        ' - 66.00 = 99.00 and COFINS 760.00 - 304.00 = 456.00.
        varPisCred_LR_Ativo = Format(varPIS_Cred_AuxV_Passivo, "0.00")
        If varVG_Empresa.RegimeApuracao = "LR" Then varPisCred_LR_Ativo = Format(varPIS_Cred_AuxV_Passivo - varPIS_Cred_AuxV_Ativo, "0.00")
        If varPisCred_LR_Ativo < 0 Then varPisCred_LR_Ativo = 0

        varCOFINSCred_LR_Ativo = Format(varCOFINS_Cred_AuxV_Passivo, "0.00")
        If varVG_Empresa.RegimeApuracao = "LR" Then varCOFINSCred_LR_Ativo = Format(varCOFINS_Cred_AuxV_Passivo - varCOFINS_Cred_AuxV_Ativo, "0.00")
        If varCOFINSCred_LR_Ativo < 0 Then varCOFINSCred_LR_Ativo = 0


        Dim varTotalNotas As Double = 0
        ' varTotalNotas sums M105_Valor over every grdM105_M505 row and is the credit base for
        ' M100 and M500.
        For i = 0 To grdM105_M505.Rows.Count - 1
            varTotalNotas += grdM105_M505.Rows(i).Cells("M105_Valor").FormattedValue
        Next
        varTotalNotas = Format(varTotalNotas, "0.00")

        Linha = "|M001|0|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1


        If varVG_Empresa.RegimeApuracao = "LR" Then

            '|M100|Cod_CRED|Ind_Cred_Ori|VL_BC_PIS|ALIQ_PIS(%)|QUANT_BC_PIS|ALIQ_PIS(R$)|VL_CRED|VL_AJUS_Acres|VL_AJUS_REDUC|VL_CRED_Dif|VL_CRED_DISP|Ind_Desc_CRED|VL_CRED_Desc|SLD_CRED|BLBLB

            Linha = "|M100|101|0|" & varTotalNotas & "|1,65|||" & Format(varTotalNotas * 0.0165, "0.00") & "|0|0|0|" & Format(varTotalNotas * 0.0165, "0.00") & "|0|" & Format(varTotalNotas * 0.0165, "0.00") & "|0|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            For i = 0 To grdM105_M505.Rows.Count - 1
                Dim varPISNota As String = Format(CDbl(grdM105_M505.Rows(i).Cells("M105_Valor").FormattedValue), "0.00")
                ' One M105 per grid row with its CST. The row's value is repeated in three value
                ' fields, with 0 in the field between the first and second.
                Linha = "|M105|01|" & grdM105_M505.Rows(i).Cells("M105_CST").FormattedValue & "|" & varPISNota & "|0|" & varPISNota & "|" & varPISNota & "||||"
                varLinha = Linha
                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
            Next

        End If


        If varVG_Empresa.RegimeApuracao = "LR" Then
            Linha = "|M200|" & varPIS_Cred_AuxV_Passivo & "|" & Format(varTotalNotas * (varAliq_PIS_Ativo / 100), "0.00") & "|0|" & varPisCred_LR_Ativo & "|0|0|" & varPisCred_LR_Ativo & "|0|0|0|0|" & (varPisCred_LR_Ativo) & "|"
        Else
            Linha = "|M200|0|0|0|0|0|0|0|" & varPisCred_LR_Ativo & "|0|0|" & varPisCred_LR_Ativo & "|" & varPisCred_LR_Ativo & "|"
        End If

        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        ' M205 carries the net PIS due with fixed codes. M605 does the same for COFINS.
        Linha = "|M205|08|691201|" & varPisCred_LR_Ativo & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        'Grava M210 Contribuição para o PIS/PASEP
        '|M210|COD_CONT|VL_REC_BRUTA|VL_BC_CONT|ALIQ_PIS|QUANT_BC_PIS|ALIQ_PIS(R$)|VL_CONT_APUR|VL_AJUS_ACRES|VL_AJUS_REDUC|VL_CONT_DIFER|VL_CONT_DIFER_ANT|VL_CONT_PER|

        Linha = "|M210|" & varNatureza & "|" & LblBasePISt.Text & "|" & LblBasePISt.Text & "|" & varAliq_PIS_Ativo & "|||" & varPIS_Cred_AuxV_Passivo & "|0|0|0|0|" & varPIS_Cred_AuxV_Passivo & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        '|M500|Cod_CRED|Ind_Cred_Ori|VL_BC_COFINS|ALIQ_COFINS(%)|QUANT_BC_COFINS|ALIQ_COFINS(R$)|VL_CRED|VL_AJUS_Acres|VL_AJUS_REDUC|VL_CRED_Dif|VL_CRED_DISP|Ind_Desc_CRED|VL_CRED_Desc|SLD_CRED|BLBLB
        If varVG_Empresa.RegimeApuracao = "LR" Then

            ' The LR regime always uses 7.6% here, so the 0.076 literals and varAliq_COFINS_Ativo
            ' / 100 give the same value.
            Linha = "|M500|101|0|" & varTotalNotas & "|7,60|||" & Format(varTotalNotas * 0.076, "0.00") & "|0|0|0|" & Format(varTotalNotas * varAliq_COFINS_Ativo / 100, "0.00") & "|0|" & Format(varTotalNotas * 0.076, "0.00") & "|0|"
            varLinha = Linha
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1

            For i = 0 To grdM105_M505.Rows.Count - 1
                Dim varCOFINSNota As String = Format(CDbl(grdM105_M505.Rows(i).Cells("M105_Valor").FormattedValue), "0.00")
                Linha = "|M505|01|" & grdM105_M505.Rows(i).Cells("M105_CST").FormattedValue & "|" & varCOFINSNota & "|0|" & varCOFINSNota & "|" & varCOFINSNota & "||||"
                varLinha = Linha
                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
            Next

        End If

        'grava total dos créditos

        If varVG_Empresa.RegimeApuracao = "LR" Then
            Linha = "|M600|" & (varCOFINS_Cred_AuxV_Passivo) & "|" & Format(varTotalNotas * varAliq_COFINS_Ativo / 100, "0.00") & "|0|" & varCOFINSCred_LR_Ativo & "|0|0|" & varCOFINSCred_LR_Ativo & "|0|0|0|0|" & varCOFINSCred_LR_Ativo & "|"
        Else
            Linha = "|M600|0|0|0|0|0|0|0|" & varCOFINSCred_LR_Ativo & "|0|0|" & varCOFINSCred_LR_Ativo & "|" & varCOFINSCred_LR_Ativo & "|"
        End If
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        Linha = "|M605|08|585601|" & varCOFINSCred_LR_Ativo & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        'Grava M610 Contribuição para a COFINS
        '|M610|COD_CONT|VL_REC_BRUTA|VL_BC_CONT|ALIQ_COFINS|QUANT_BC_COFINS|ALIQ_COFINS(R$)|VL_CONT_APUR|VL_AJUS_ACRES|VL_AJUS_REDUC|VL_CONT_DIFER|VL_CONT_DIFER_ANT|VL_CONT_PER|

        Linha = "|M610|" & varNatureza & "|" & LblBasePISt.Text & "|" & LblBasePISt.Text & "|" & varAliq_COFINS_Ativo & "|||" & (varCOFINS_Cred_AuxV_Passivo) & "|0|0|0|0|" & varCOFINS_Cred_AuxV_Passivo & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        ' Outside LR the block has 8 fixed lines: M001, M200, M205, M210, M600, M605, M610 and
        ' M990. LR adds M100, M500, and an M105 and an M505 per row. Example: 3 rows give 10 + 6 =
        ' 16.
        If varVG_Empresa.RegimeApuracao <> "LR" Then Linha = "|M990|" & 8 & "|"
        If varVG_Empresa.RegimeApuracao = "LR" Then Linha = "|M990|" & 10 + grdM105_M505.Rows.Count * 2 & "|"
        varLinha = Linha
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1
    End Sub

End Class
