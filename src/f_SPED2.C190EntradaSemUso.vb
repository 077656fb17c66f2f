' Rebuilds the stored fiscalc190 summary rows for the invoice selected in grdC100E and shows them
' in grdC190E. It deletes the invoice's existing fiscalc190 rows and groups its fiscali item lines
' by CST, CFOP and ICMS rate. It fills one grid row per group, giving the last group whatever
' remains of the invoice total. Each group is then added into a fiscalc190 row with the same CST,
' converted CFOP and rate, or inserted as a new one. The grid is finally reloaded from the stored
' rows, and all queries share the ADOCom connection.
Imports System.Drawing.Imaging.ImageFormat
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Text.RegularExpressions
Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    Private Sub Pesquisa_C190EBDXX()
        LblStatus.Text = "Pesquisando C190E ... "
        ' DoEvents lets the status label repaint before the database work below blocks the UI
        ' thread.
        Application.DoEvents()

        ' Only an audible signal for one specific invoice number; nothing about the data changes.
        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue = "064864" Then
            Beep()
        End If
        Dim TabelaC190 As New DataTable
        ' Every query below is keyed on this value, with fiscalc190 and fiscali rows referenced as
        ' "NFC-" followed by it.
        Dim varIdChave As String = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EId_Chave").FormattedValue

        Dim varStrP As String = " Where Id_Referencia = @IdReferencia "

        ' Multiplying by 1 forces a numeric comparison, so "162207" and "0162207" both match; as
        ' above, it only beeps.
        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 162207 Then
            Beep()
        End If
        ' The delete must run before the loop, because the loop adds into any matching fiscalc190
        ' row it finds. Without it, running this again for the same invoice would double every
        ' total. Fill is used only to execute the statement.
        Dim AdapterDeleteC190 As New MySqlDataAdapter("Delete from fiscalc190 " & varStrP, ADOCom)
        AdapterDeleteC190.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varIdChave)
        AdapterDeleteC190.Fill(New DataTable)

        Dim AdapterFiscalC As MySqlDataAdapter
        Dim TabelaFiscal As New DataTable
        Dim AdapterConsultaCC As New MySqlDataAdapter("Select FiscalC.DespesaCC, FiscalC.ValorDespesas from fiscalC Where Id_Chave = @IdChave ", ADOCom)
        AdapterConsultaCC.SelectCommand.Parameters.AddWithValue("@IdChave", varIdChave)
        AdapterConsultaCC.Fill(TabelaFiscal)
        ' The running balance starts at the invoice total and is reduced by each group, so the
        ' last group's value makes the grid sum match the invoice.
        Dim ValorTotalC190 As Double = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorTotal").FormattedValue
        Dim varDespesaCC As String = "0"

        ' Precondition: a fiscalC row must exist for the key, since Rows(0) raises an exception on
        ' an empty result. Only the exact text "1" enables the expense deduction.
        If TabelaFiscal.Rows(0)("DespesaCC").ToString = "1" Then
            varDespesaCC = "1"
        End If
        ' One result row per distinct CST_ICMS, CFOP and PICMS_Normal combination, with the money
        ' columns summed. Non-aggregated columns such as CodigoProduto come from one row of the
        ' group.
        AdapterFiscalC = New MySqlDataAdapter("Select fiscali.*, sum(Despesas) as TotDespesas,  sum(ValorTotalFinal)  as ValorOperacao, sum(Base_ICMS_Normal) as TBase_ICMS_Normal, sum(ICMS_Normal) as TICMS_Normal, sum(Base_ICMS_ST) as TBase_ICMS_ST, sum(ICMS_ST) as TICMS_ST, sum(ValorIPI) as TIPI from fiscali " & varStrP & " Group by CST_ICMS, CFOP, PICMS_Normal  ", ADOCom)
        AdapterFiscalC.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varIdChave)

        AdapterFiscalC.Fill(TabelaC190)
        ' The grid is cleared so that its row indexes line up with varC190 when rows are added
        ' below.
        grdC190E.Rows.Clear()
        Dim varRandon As New Random
        For varC190 = 0 To TabelaC190.Rows.Count - 1
            LblStatus.Text = "Pesquisando produtos ... " & TabelaC190.Rows(varC190)("CodigoProduto").ToString()
            Application.DoEvents()

            grdC190E.Rows.Add()
            grdC190E.Rows(varC190).Cells("EC190CST").Value = TabelaC190.Rows(varC190)("CST_ICMS").ToString
            ' A four-character CST is replaced by "090" before the CFOP conversion and the
            ' fiscalc190 lookup use it.
            If TabelaC190.Rows(varC190)("CST_ICMS").ToString.Length = 4 Then
                grdC190E.Rows(varC190).Cells("EC190CST").Value = "090"
            End If
            grdC190E.Rows(varC190).Cells("EC190CFOP").Value = Converte_CFOPs_CFOPe(TabelaC190.Rows(varC190)("CFOP").ToString, grdC190E.Rows(varC190).Cells("EC190CST").FormattedValue)

            If grdC190E.Rows(varC190).Cells("EC190CST").Value = "000" Then
                Dim ListaNTributadas As String = "-1403-2403-"
                ' InStr returns 0 when there is no match, so any position counts as true. For
                ' example, CFOP 2403 finds "-2403" at position 6 and the warning is added.
                If InStr(ListaNTributadas, "-" & grdC190E.Rows(varC190).Cells("EC190CFOP").Value) Then
                    grdErros.Visible = True
                    grdErros.Rows.Add("", "-Aviso -> Operação substituição com CST tributado : NF - " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue)
                    Application.DoEvents()
                End If
            End If

            grdC190E.Rows(varC190).Cells("EC190Aliquota").Value = "0"
            ' A NULL rate becomes an empty string through ToString, so the rate stays "0".
            If TabelaC190.Rows(varC190)("PICMS_Normal").ToString <> "" Then
                grdC190E.Rows(varC190).Cells("EC190Aliquota").Value = TabelaC190.Rows(varC190)("PICMS_Normal").ToString
            End If

            grdC190E.Rows(varC190).Cells("EC190ValorOperacao").Value = TabelaC190.Rows(varC190)("ValorOperacao").ToString

            If varDespesaCC = "1" And IsNumeric(TabelaC190.Rows(varC190)("TotDespesas").ToString) Then
                ' With DespesaCC = 1, the group's summed expenses are removed from the shown
                ' value. For example, ValorOperacao 60 with TotDespesas 5 shows 55.
                grdC190E.Rows(varC190).Cells("EC190ValorOperacao").Value = grdC190E.Rows(varC190).Cells("EC190ValorOperacao").Value - (CDbl(TabelaC190.Rows(varC190)("TotDespesas").ToString) * 1)
            End If

            ' The last group ignores its own sum and takes the remaining balance. For example,
            ' with an invoice total of 100 and groups of 60 and 45, the rows show 60 and 40. With
            ' a single group, the row shows the full invoice total.
            If varC190 = TabelaC190.Rows.Count - 1 Then
                grdC190E.Rows(varC190).Cells("EC190ValorOperacao").Value = Format(ValorTotalC190, "0.00")
                If ValorTotalC190 < 0 Then
                    Beep()
                End If
            End If

            ' This mirrors the deduction above, so the balance drops by what the row shows. In the
            ' example, 100 - 60 + 5 leaves 45 for the next group.
            ValorTotalC190 = ValorTotalC190 - CDbl(TabelaC190.Rows(varC190)("ValorOperacao").ToString)
            If varDespesaCC = "1" And IsNumeric(TabelaC190.Rows(varC190)("TotDespesas").ToString) Then
                ValorTotalC190 = ValorTotalC190 + (CDbl(TabelaC190.Rows(varC190)("TotDespesas").ToString) * 1)
            End If

            grdC190E.Rows(varC190).Cells("EC190BaseICMSN").Value = "0"
            If TabelaC190.Rows(varC190)("TBase_ICMS_Normal").ToString <> "" Then
                grdC190E.Rows(varC190).Cells("EC190BaseICMSN").Value = TabelaC190.Rows(varC190)("TBase_ICMS_Normal").ToString
            End If
            grdC190E.Rows(varC190).Cells("EC190ValorICMSN").Value = "0"
            If TabelaC190.Rows(varC190)("TICMS_Normal").ToString <> "" Then
                grdC190E.Rows(varC190).Cells("EC190ValorICMSN").Value = TabelaC190.Rows(varC190)("TICMS_Normal").ToString
            End If
            grdC190E.Rows(varC190).Cells("EC190BaseICMSST").Value = "0"
            If TabelaC190.Rows(varC190)("TBase_ICMS_ST").ToString <> "" Then
                grdC190E.Rows(varC190).Cells("EC190BaseICMSST").Value = TabelaC190.Rows(varC190)("TBase_ICMS_ST").ToString
            End If
            grdC190E.Rows(varC190).Cells("EC190ValorICMSST").Value = "0"
            If TabelaC190.Rows(varC190)("TICMS_ST").ToString <> "" Then
                grdC190E.Rows(varC190).Cells("EC190ValorICMSST").Value = TabelaC190.Rows(varC190)("TICMS_ST").ToString
            End If
            ' A CST that RigthPN maps to "20" or "70" gets a non-taxed value of "0,01" (comma
            ' decimal). Every other CST gets "0".
            If RigthPN(TabelaC190.Rows(varC190)("CST_ICMS").ToString, 2) = "20" Or RigthPN(TabelaC190.Rows(varC190)("CST_ICMS").ToString, 2) = "70" Then
                grdC190E.Rows(varC190).Cells("EC190BaseICMSNT").Value = "0,01"
            Else
                grdC190E.Rows(varC190).Cells("EC190BaseICMSNT").Value = "0"
            End If
            If IsNumeric(TabelaC190.Rows(varC190)("TIPI").ToString) Then
                grdC190E.Rows(varC190).Cells("EC190ValorIPI").Value = TabelaC190.Rows(varC190)("TIPI").ToString
            Else
                grdC190E.Rows(varC190).Cells("EC190ValorIPI").Value = "0"
            End If

            '-------------------------------------------------------
            Dim varFiltro As String
            ' Without a rate on the group, the filter leaves PercICMS out and matches a row with
            ' any rate. Different source CFOPs that convert to the same CFOPe merge into one
            ' stored row.
            varFiltro = " and CST_ICMS = @CST_ICMS" _
                      & " and CFOPe = @CFOPe"

            If TabelaC190.Rows(varC190)("PICMS_Normal").ToString <> "" Then
                varFiltro = varFiltro & " and PercICMS = @PercICMS"
            End If
            Dim TabelaTotSTI As New DataTable
            Dim AdapterTotST As New MySqlDataAdapter("Select * from fiscalc190 " & varStrP & varFiltro, ADOCom)
            AdapterTotST.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varIdChave)
            AdapterTotST.SelectCommand.Parameters.AddWithValue("@CST_ICMS", Convert.ToString(grdC190E.Rows(varC190).Cells("EC190CST").FormattedValue))
            AdapterTotST.SelectCommand.Parameters.AddWithValue("@CFOPe", Convert.ToString(grdC190E.Rows(varC190).Cells("EC190CFOP").FormattedValue))
            If TabelaC190.Rows(varC190)("PICMS_Normal").ToString <> "" Then
                AdapterTotST.SelectCommand.Parameters.AddWithValue("@PercICMS", TabelaC190.Rows(varC190)("PICMS_Normal").ToString)
            End If
            AdapterTotST.Fill(TabelaTotSTI)
            ' The builder derives the insert and update commands from this select, so the later
            ' Update can either save an edited row or insert a new one.
            Dim cb = New MySqlCommandBuilder(AdapterTotST)
            ' The identifier joins yyMMdd, HHmmss, the milliseconds and a random number from 0 to
            ' 998, both padded to three digits, so it is always 18 characters.
            Dim varIDR As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay(), "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varRandon.Next(0, 999), "000")
            If TabelaTotSTI.Rows.Count > 0 Then
                With TabelaTotSTI.Rows(0)
                    ' Merging adds each amount into the stored row, while PercICMS keeps the value
                    ' from the row's first insert.
                    .Item("BaseCalculoICMS") += grdC190E.Rows(varC190).Cells("EC190BaseICMSN").FormattedValue
                    .Item("ValorICMS") += grdC190E.Rows(varC190).Cells("EC190ValorICMSN").FormattedValue
                    .Item("BaseCalculoST") += grdC190E.Rows(varC190).Cells("EC190BaseICMSST").FormattedValue
                    .Item("ValorST") += grdC190E.Rows(varC190).Cells("EC190ValorICMSST").FormattedValue
                    .Item("ValorIPI") += grdC190E.Rows(varC190).Cells("EC190ValorIPI").FormattedValue
                    .Item("ValorNaoTributado") += grdC190E.Rows(varC190).Cells("EC190BaseICMSNT").FormattedValue
                    .Item("ValorTotalFinal") += grdC190E.Rows(varC190).Cells("EC190ValorOperacao").FormattedValue
                End With
            Else

                Dim novalinhaTS As DataRow = TabelaTotSTI.NewRow()
                ' The row is added before its fields are set. It stays in the Added state, so
                ' Update inserts it with the values assigned below.
                TabelaTotSTI.Rows.Add(novalinhaTS)
                novalinhaTS("Id_Referencia") = "NFC-" & varIdChave
                novalinhaTS("CFOPe") = grdC190E.Rows(varC190).Cells("EC190CFOP").FormattedValue
                novalinhaTS("CST_ICMS") = grdC190E.Rows(varC190).Cells("EC190CST").FormattedValue
                novalinhaTS("BaseCalculoICMS") = grdC190E.Rows(varC190).Cells("EC190BaseICMSN").FormattedValue
                novalinhaTS("ValorICMS") = grdC190E.Rows(varC190).Cells("EC190ValorICMSN").FormattedValue
                novalinhaTS("PercICMS") = grdC190E.Rows(varC190).Cells("EC190Aliquota").FormattedValue
                novalinhaTS("BaseCalculoST") = grdC190E.Rows(varC190).Cells("EC190BaseICMSST").FormattedValue
                novalinhaTS("ValorST") = grdC190E.Rows(varC190).Cells("EC190ValorICMSST").FormattedValue
                novalinhaTS("PercST") = "0"
                novalinhaTS("ValorIPI") = grdC190E.Rows(varC190).Cells("EC190ValorIPI").FormattedValue
                novalinhaTS("ValorNaoTributado") = grdC190E.Rows(varC190).Cells("EC190BaseICMSNT").FormattedValue
                novalinhaTS("ValorTotalFinal") = grdC190E.Rows(varC190).Cells("EC190ValorOperacao").FormattedValue
            End If
            cb.GetUpdateCommand()
            AdapterTotST.Update(TabelaTotSTI)
            ' BD_Id_Chave receives the table name and this group's identifier only after the row
            ' is saved.
            BD_Id_Chave("fiscalc190", varIDR)
            '-------------------------------------------------------
        Next

        Dim TabelaC190E As New DataTable
        ' The grid is rebuilt from the stored rows, so it shows one line per merged fiscalc190
        ' record, not one per fiscali group.
        grdC190E.Rows.Clear()
        Dim AdapterC190E As New MySqlDataAdapter("Select * from fiscalc190 " & varStrP, ADOCom)
        AdapterC190E.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varIdChave)
        AdapterC190E.Fill(TabelaC190E)
        For varC190 = 0 To TabelaC190E.Rows.Count - 1
            LblStatus.Text = "Pesquisando C190 ... " & TabelaC190E.Rows(varC190)("Id").ToString()
            Application.DoEvents()
            ' A negative stored total only beeps, for example when the balance ran below zero
            ' before the last group; the row is still shown.
            If TabelaC190E.Rows(varC190)("ValorTotalFinal").ToString * 1 < 0 Then
                Beep()
            End If
            grdC190E.Rows.Add()
            grdC190E.Rows(varC190).Cells("EC190CST").Value = TabelaC190E.Rows(varC190)("CST_ICMS").ToString
            grdC190E.Rows(varC190).Cells("EC190CFOP").Value = TabelaC190E.Rows(varC190)("CFOPe").ToString
            grdC190E.Rows(varC190).Cells("EC190Aliquota").Value = TabelaC190E.Rows(varC190)("PercICMS").ToString
            grdC190E.Rows(varC190).Cells("EC190ValorOperacao").Value = TabelaC190E.Rows(varC190)("ValorTotalFinal").ToString
            grdC190E.Rows(varC190).Cells("EC190BaseICMSN").Value = TabelaC190E.Rows(varC190)("BaseCalculoICMS").ToString
            grdC190E.Rows(varC190).Cells("EC190ValorICMSN").Value = TabelaC190E.Rows(varC190)("ValorICMS").ToString
            grdC190E.Rows(varC190).Cells("EC190BaseICMSST").Value = TabelaC190E.Rows(varC190)("BaseCalculoST").ToString
            grdC190E.Rows(varC190).Cells("EC190ValorICMSST").Value = TabelaC190E.Rows(varC190)("ValorST").ToString
            grdC190E.Rows(varC190).Cells("EC190BaseICMSNT").Value = TabelaC190E.Rows(varC190)("ValorNaoTributado").ToString
            grdC190E.Rows(varC190).Cells("EC190ValorIPI").Value = TabelaC190E.Rows(varC190)("ValorIPI").ToString
        Next
        ' varTC190 is not reset here, so it accumulates the C190 row counts across every invoice
        ' processed.
        varTC190 += grdC190E.Rows.Count
    End Sub

End Class
