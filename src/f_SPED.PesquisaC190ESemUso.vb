' Rebuilds the C190 summary for the invoice selected in grdC100E: it deletes that invoice's
' fiscalc190 rows, groups its fiscali lines by CST, CFOP and ICMS rate, and writes one fiscalc190
' row per resulting CST/CFOPe/rate key. The last group's operation value is forced to whatever
' remains of the invoice total, so the groups add up to that total. Groups that map to the same
' key are merged into one stored row. The grid grdC190E is then reloaded from fiscalc190, so it
' shows the merged rows rather than the raw groups.
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    Private Sub Pesquisa_C190EBDXX()
        LblStatus.Text = "Pesquisando C190E ... "
        Application.DoEvents()

        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue = "064864" Then
            Beep()
        End If


        Dim varTab As New DataTable
        Dim varq As MySqlDataAdapter

        ' Every query here links to the invoice through the key of the current grdC100E row,
        ' stored in fiscalc190 and fiscali as Id_Referencia 'NFC-' plus that key.
        Dim varId_Chave As String = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EId_Chave").FormattedValue
        Dim varCriterio As String = " Where Id_Referencia = 'NFC-" & MySqlHelper.EscapeString(varId_Chave) & "' "

        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 162207 Then
            Beep()
        End If
        ' Existing summary rows go first, so a second run replaces the rows instead of adding to
        ' their stored totals.
        Comando_SQL("Delete from fiscalc190 " & varCriterio, False)

        Dim varTabD As New DataTable
        Dim varqD = New MySqlDataAdapter("Select FiscalC.DespesaCC, FiscalC.ValorDespesas from fiscalC Where Id_Chave = '" & MySqlHelper.EscapeString(varId_Chave) & "' ", ADOCom)
        varqD.Fill(varTabD)

        ' Running remainder of the invoice total, reduced by each group's value, so the last group
        ' can take what is left.
        Dim varvalorNota As Double = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorTotal").FormattedValue
        Dim varDespesaCC As String = "0"
        If varTabD.Rows(0)("DespesaCC").ToString = "1" Then varDespesaCC = "1"

        ' One result row per distinct CST_ICMS, CFOP and PICMS_Normal, with the money columns
        ' summed over the fiscali lines in that group.
        varq = New MySqlDataAdapter("Select fiscali.*, sum(Despesas) as TotDespesas,  sum(ValorTotalFinal)  as ValorOperacao, sum(Base_ICMS_Normal) as TBase_ICMS_Normal, sum(ICMS_Normal) as TICMS_Normal, sum(Base_ICMS_ST) as TBase_ICMS_ST, sum(ICMS_ST) as TICMS_ST, sum(ValorIPI) as TIPI from fiscali " & varCriterio & " Group by CST_ICMS, CFOP, PICMS_Normal  ", ADOCom)
        varq.Fill(varTab)

        grdC190E.Rows.Clear()
        Dim oRandom As New Random
        For varIndice As Integer = 0 To varTab.Rows.Count - 1

            LblStatus.Text = "Pesquisando produtos ... " & varTab.Rows(varIndice)("CodigoProduto").ToString()
            Application.DoEvents()

            grdC190E.Rows.Add()

            grdC190E.Rows(varIndice).Cells("EC190CST").Value = varTab.Rows(varIndice)("CST_ICMS").ToString()
            ' A four-character CST is stored as "090".
            If varTab.Rows(varIndice)("CST_ICMS").ToString().Length = 4 Then
                grdC190E.Rows(varIndice).Cells("EC190CST").Value = "090"
            End If

            grdC190E.Rows(varIndice).Cells("EC190CFOP").Value = Converte_CFOPs_CFOPe(varTab.Rows(varIndice)("CFOP").ToString())

            ' A warning goes to lstErros when CST is "000" and the converted CFOP is 1403 or 2403;
            ' InStr of "-1403" in "-1403-2403-" returns 1, which counts as True.
            If grdC190E.Rows(varIndice).Cells("EC190CST").Value = "000" Then
                Dim varCFOP As String = "-1403-2403-"
                If InStr(varCFOP, "-" & grdC190E.Rows(varIndice).Cells("EC190CFOP").Value) Then
                    LblErros.Visible = True
                    lstErros.Items.Add("-Aviso -> Operação substituição com CST tributado : NF - " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue)
                    Application.DoEvents()
                End If
            End If

            grdC190E.Rows(varIndice).Cells("EC190Aliquota").Value = "0"
            If varTab.Rows(varIndice)("PICMS_Normal").ToString() <> "" Then grdC190E.Rows(varIndice).Cells("EC190Aliquota").Value = varTab.Rows(varIndice)("PICMS_Normal").ToString()

            grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").Value = varTab.Rows(varIndice)("ValorOperacao").ToString()

            ' When DespesaCC is "1", the group's expenses are taken out of its operation value.
            If varDespesaCC = "1" And IsNumeric(varTab.Rows(varIndice)("TotDespesas").ToString()) Then
                grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").Value -= varTab.Rows(varIndice)("TotDespesas").ToString() * 1
            End If

            ' The last group ignores its own sum and takes the remainder, formatted to two
            ' decimals. Example: invoice 100.00, groups 60.00 and 39.98 with no expenses; after
            ' the first group the remainder is 40.00, so the second shows 40.00.
            If varIndice = varTab.Rows.Count - 1 Then
                grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").Value = Format(varvalorNota, "0.00")
                If varvalorNota < 0 Then Beep()
            End If

            varvalorNota -= varTab.Rows(varIndice)("ValorOperacao").ToString()
            If varDespesaCC = "1" And IsNumeric(varTab.Rows(varIndice)("TotDespesas").ToString()) Then
                varvalorNota += varTab.Rows(varIndice)("TotDespesas").ToString() * 1
            End If

            ' Each total defaults to "0" when its SUM came back null (empty string); otherwise it
            ' is copied as text.
            grdC190E.Rows(varIndice).Cells("EC190BaseICMSN").Value = "0"
            If varTab.Rows(varIndice)("TBase_ICMS_Normal").ToString() <> "" Then grdC190E.Rows(varIndice).Cells("EC190BaseICMSN").Value = varTab.Rows(varIndice)("TBase_ICMS_Normal").ToString()

            grdC190E.Rows(varIndice).Cells("EC190ValorICMSN").Value = "0"
            If varTab.Rows(varIndice)("TICMS_Normal").ToString() <> "" Then grdC190E.Rows(varIndice).Cells("EC190ValorICMSN").Value = varTab.Rows(varIndice)("TICMS_Normal").ToString()

            grdC190E.Rows(varIndice).Cells("EC190BaseICMSST").Value = "0"
            If varTab.Rows(varIndice)("TBase_ICMS_ST").ToString() <> "" Then grdC190E.Rows(varIndice).Cells("EC190BaseICMSST").Value = varTab.Rows(varIndice)("TBase_ICMS_ST").ToString()

            grdC190E.Rows(varIndice).Cells("EC190ValorICMSST").Value = "0"
            If varTab.Rows(varIndice)("TICMS_ST").ToString() <> "" Then grdC190E.Rows(varIndice).Cells("EC190ValorICMSST").Value = varTab.Rows(varIndice)("TICMS_ST").ToString()

            ' When RigthPN of the CST with 2 gives "20" or "70", the not-taxed value is set to
            ' "0,01"; every other CST gets "0".
            If RigthPN(varTab.Rows(varIndice)("CST_ICMS").ToString(), 2) = "20" Or RigthPN(varTab.Rows(varIndice)("CST_ICMS").ToString(), 2) = "70" Then
                grdC190E.Rows(varIndice).Cells("EC190BaseICMSNT").Value = "0,01"
            Else
                grdC190E.Rows(varIndice).Cells("EC190BaseICMSNT").Value = "0"
            End If

            If IsNumeric(varTab.Rows(varIndice)("TIPI").ToString()) Then
                grdC190E.Rows(varIndice).Cells("EC190ValorIPI").Value = varTab.Rows(varIndice)("TIPI").ToString()
            Else
                grdC190E.Rows(varIndice).Cells("EC190ValorIPI").Value = "0"
            End If

            ' The lookup uses the converted CST and CFOPe rather than the raw ones. Two SQL groups
            ' can end up with the same key, and the second then adds to the row the first created.
            ' PercICMS is matched only when the rate is not null.
            Dim varCriterioA As String = " and CST_ICMS = '" & MySqlHelper.EscapeString(CStr(grdC190E.Rows(varIndice).Cells("EC190CST").FormattedValue)) & "' and CFOPe = '" & MySqlHelper.EscapeString(CStr(grdC190E.Rows(varIndice).Cells("EC190CFOP").FormattedValue)) & "'"
            If varTab.Rows(varIndice)("PICMS_Normal").ToString() <> "" Then varCriterioA &= " and PercICMS = '" & MySqlHelper.EscapeString(varTab.Rows(varIndice)("PICMS_Normal").ToString()) & "'"

            Dim varTabC190 As New DataTable
            Dim varqC190 = New MySqlDataAdapter("Select * from fiscalc190 " & varCriterio & varCriterioA, ADOCom)
            varqC190.Fill(varTabC190)

            Dim cmd As MySqlCommandBuilder
            cmd = New MySqlCommandBuilder(varqC190)

            ' The key is six digits of date, six of time, then milliseconds and a random number,
            ' both padded to three digits, so it is always 18 characters.
            Dim varChaveNova As String = Format(Date.Now(), "yyMMdd") & Format(TimeOfDay(), "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(oRandom.Next(0, 999), "000")

            Dim varLinha As DataRow
            If varTabC190.Rows.Count > 0 Then
                varLinha = varTabC190.Rows(0)
                With varLinha
                    ' Merging adds the grid's formatted text to the stored values through
                    ' late-bound conversion. CST, CFOPe and PercICMS stay as they were, because
                    ' the lookup matched them.
                    .Item("BaseCalculoICMS") += grdC190E.Rows(varIndice).Cells("EC190BaseICMSN").FormattedValue
                    .Item("ValorICMS") += grdC190E.Rows(varIndice).Cells("EC190ValorICMSN").FormattedValue
                    .Item("BaseCalculoST") += grdC190E.Rows(varIndice).Cells("EC190BaseICMSST").FormattedValue
                    .Item("ValorST") += grdC190E.Rows(varIndice).Cells("EC190ValorICMSST").FormattedValue
                    .Item("ValorIPI") += grdC190E.Rows(varIndice).Cells("EC190ValorIPI").FormattedValue
                    .Item("ValorNaoTributado") += grdC190E.Rows(varIndice).Cells("EC190BaseICMSNT").FormattedValue
                    .Item("ValorTotalFinal") += grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").FormattedValue
                End With
            Else
                varLinha = varTabC190.NewRow
                varTabC190.Rows.Add(varLinha)
                varLinha("Id_Referencia") = "NFC-" & varId_Chave
                varLinha("CFOPe") = grdC190E.Rows(varIndice).Cells("EC190CFOP").FormattedValue
                varLinha("CST_ICMS") = grdC190E.Rows(varIndice).Cells("EC190CST").FormattedValue
                varLinha("BaseCalculoICMS") = grdC190E.Rows(varIndice).Cells("EC190BaseICMSN").FormattedValue
                varLinha("ValorICMS") = grdC190E.Rows(varIndice).Cells("EC190ValorICMSN").FormattedValue
                varLinha("PercICMS") = grdC190E.Rows(varIndice).Cells("EC190Aliquota").FormattedValue
                varLinha("BaseCalculoST") = grdC190E.Rows(varIndice).Cells("EC190BaseICMSST").FormattedValue
                varLinha("ValorST") = grdC190E.Rows(varIndice).Cells("EC190ValorICMSST").FormattedValue
                ' PercST is always stored as "0"; no ST rate is read from fiscali.
                varLinha("PercST") = "0"
                varLinha("ValorIPI") = grdC190E.Rows(varIndice).Cells("EC190ValorIPI").FormattedValue
                varLinha("ValorNaoTributado") = grdC190E.Rows(varIndice).Cells("EC190BaseICMSNT").FormattedValue
                varLinha("ValorTotalFinal") = grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").FormattedValue

            End If
            cmd.GetUpdateCommand()
            ' Each group is written right away, so the next iteration's lookup can find the row it
            ' created or changed.
            varqC190.Update(varTabC190)
            ' The generated key is not set on varLinha; it goes to BD_Id_Chave with the table name
            ' after the row is written.
            BD_Id_Chave("fiscalc190", varChaveNova)
        Next

        Dim varTabC As New DataTable
        ' The grid is rebuilt from the stored rows, so merged keys show as one line each, with
        ' their accumulated totals.
        grdC190E.Rows.Clear()
        Dim varqC As New MySqlDataAdapter("Select * from fiscalc190 " & varCriterio, ADOCom)
        varqC.Fill(varTabC)
        For varIndice As Integer = 0 To varTabC.Rows.Count - 1

            LblStatus.Text = "Pesquisando C190 ... " & varTabC.Rows(varIndice)("Id").ToString()
            Application.DoEvents()

            ' Negative stored totals only trigger a Beep; they are still shown.
            If varTabC.Rows(varIndice)("ValorTotalFinal").ToString() * 1 < 0 Then
                Beep()
            End If


            grdC190E.Rows.Add()
            grdC190E.Rows(varIndice).Cells("EC190CST").Value = varTabC.Rows(varIndice)("CST_ICMS").ToString()
            grdC190E.Rows(varIndice).Cells("EC190CFOP").Value = varTabC.Rows(varIndice)("CFOPe").ToString()
            grdC190E.Rows(varIndice).Cells("EC190Aliquota").Value = varTabC.Rows(varIndice)("PercICMS").ToString()
            grdC190E.Rows(varIndice).Cells("EC190ValorOperacao").Value = varTabC.Rows(varIndice)("ValorTotalFinal").ToString()
            grdC190E.Rows(varIndice).Cells("EC190BaseICMSN").Value = varTabC.Rows(varIndice)("BaseCalculoICMS").ToString()
            grdC190E.Rows(varIndice).Cells("EC190ValorICMSN").Value = varTabC.Rows(varIndice)("ValorICMS").ToString()
            grdC190E.Rows(varIndice).Cells("EC190BaseICMSST").Value = varTabC.Rows(varIndice)("BaseCalculoST").ToString()
            grdC190E.Rows(varIndice).Cells("EC190ValorICMSST").Value = varTabC.Rows(varIndice)("ValorST").ToString()
            grdC190E.Rows(varIndice).Cells("EC190BaseICMSNT").Value = varTabC.Rows(varIndice)("ValorNaoTributado").ToString()
            grdC190E.Rows(varIndice).Cells("EC190ValorIPI").Value = varTabC.Rows(varIndice)("ValorIPI").ToString()
        Next

        ' varTC190 grows by the number of summary rows left for this invoice, so it adds up across
        ' invoices.
        varTC190 += grdC190E.Rows.Count

    End Sub

End Class
