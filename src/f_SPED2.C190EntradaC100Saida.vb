' Rebuilds the per-invoice summary rows for the selected entry invoice, and lists the month's
' authorised NFC-e sales. Pesquisa_C190EBD deletes the fiscalc190 rows for the invoice in the
' current row of grdC100E. It then groups that invoice's fiscali items by CST, CFOP and ICMS rate,
' writes each group to fiscalc190 through the cells of grdC190E, and reloads grdC190E from the
' table it just wrote. Pesquisa_C100S reads authorised sales from vendac and fills grdC100S,
' grdNFCe and several total labels. Unless tab 6 or 7 is selected, it then makes each grdC100S row
' current in turn and calls f_SPED.Pesquisa_C170S once per row.
Imports MySql.Data.MySqlClient
Imports HtmlAgilityPack

Partial Public Class f_SPED2
    Inherits Form

    ''' <summary>
    ''' Reads grdC100E.CurrentRow throughout, so grdC100E must have a current row when this is
    ''' called.
    ''' </summary>
    Private Sub Pesquisa_C190EBD()

        LblStatus.Text = "Pesquisando C190E ... "
        ' DoEvents repaints the status label, and also lets other queued UI events run while this
        ' routine is still in progress.
        Application.DoEvents()

        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 36705 Then
            Beep()
        End If

        Dim tabGrupos As New DataTable
        Dim ADOGrupos As MySqlDataAdapter

        Dim Id_ChaveNF As String = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EId_Chave").FormattedValue
        ' This clause is shared by the delete, the fiscali grouping query, each per-group
        ' fiscalc190 lookup and the final reload. Its reference value is "NFC-" followed by the
        ' escaped invoice key.
        Dim STRSQLVS As String = " Where Id_Referencia = 'NFC-" & MySqlHelper.EscapeString(Id_ChaveNF) & "' "

        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 162207 Then
            Beep()
        End If

        ' Deleting first makes a rerun rebuild the summary from nothing. Without it, the merge
        ' branch below would add this run's group totals onto the totals left by an earlier run.
        Comando_SQL("Delete from fiscalc190 " & STRSQLVS, False)

        Dim TabDespesas As New DataTable
        Dim ADODespesas As New MySqlDataAdapter("Select FiscalC.DespesaCC, FiscalC.ValorDespesas from fiscalC Where Id_Chave = '" & MySqlHelper.EscapeString(Id_ChaveNF) & "' ", ADOCom)
        ADODespesas.Fill(TabDespesas)

        ' This starts at the invoice total and shrinks by each group's net value, so the last
        ' group receives the remainder. Example: a total of 100 with groups of 60 (expenses 5) and
        ' 45 shows 55, leaves 100 - 60 + 5 = 45, and the last group shows 45.00.
        Dim varTotalNF As Double = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorTotal").FormattedValue
        ' The query groups items by CST, CFOP and rate. The fiscali.* columns, such as
        ' CodigoProduto, come from one row of each group, which needs MySQL to allow
        ' non-aggregated columns. ValorOperacao treats a null Dif_ICMS_Normal as 0, while a sum
        ' over all-null values returns null, which is why later lines check for "" and IsNumeric.
        ADOGrupos = New MySqlDataAdapter("Select fiscali.*, sum(Dif_ICMS_Normal) as TotDifICMS,  sum(DespesasCC) as TotDespesas,  sum(ValorTotalFinal - if(Dif_ICMS_Normal is null, 0, Dif_ICMS_Normal))  as ValorOperacao, sum(Base_ICMS_Normal) as TBase_ICMS_Normal, sum(ICMS_Normal) as TICMS_Normal, sum(Base_ICMS_ST) as TBase_ICMS_ST, sum(ICMS_ST) as TICMS_ST, sum(ValorIPI) as TIPI from fiscali " & STRSQLVS & " Group by CST_ICMS, CFOP, PICMS_Normal  ", ADOCom)
        ADOGrupos.Fill(tabGrupos)
        grdC190E.Rows.Clear()

        ' One Random instance serves the whole loop, so the key suffixes do not all come from
        ' seeds that were created at nearly the same moment.
        Dim varId As Random = New Random()
        For x = 0 To tabGrupos.Rows.Count - 1

            LblStatus.Text = "Pesquisando produtos ... " & tabGrupos.Rows(x).Item("CodigoProduto").ToString

            Application.DoEvents()

            grdC190E.Rows.Add()

            grdC190E.Rows(x).Cells("EC190CST").Value = tabGrupos.Rows(x).Item("CST_ICMS").ToString()
            ' A CST of exactly four characters is stored as "090". Every later lookup and insert
            ' uses this stored value, not the raw CST.
            If tabGrupos.Rows(x).Item("CST_ICMS").ToString().Length = 4 Then grdC190E.Rows(x).Cells("EC190CST").Value = "090"
            ' The CFOP is converted using the CST already written to the cell, so the CST must be
            ' set before this line.
            grdC190E.Rows(x).Cells("EC190CFOP").Value = Converte_CFOPs_CFOPe(tabGrupos.Rows(x).Item("CFOP").ToString(), grdC190E.Rows(x).Cells("EC190CST").FormattedValue)

            If grdC190E.Rows(x).Cells("EC190CST").Value = "000" Then
                Dim cfopSubs As String = "-1403-2403-"
                ' The list is delimited by hyphens, and the CFOP is prefixed with "-", so a code
                ' cannot match starting in the middle of another code.
                If InStr(cfopSubs, "-" & grdC190E.Rows(x).Cells("EC190CFOP").Value) <> 0 Then
                    grdErros.Visible = True
                    grdErros.Rows.Add("", "-Aviso -> Operação substituição com CST tributado : NF - " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue)
                    Application.DoEvents()
                End If
            End If

            grdC190E.Rows(x).Cells("EC190Aliquota").Value = "0"
            ' A null rate from the grouping query leaves the rate cell at "0".
            If tabGrupos.Rows(x).Item("PICMS_Normal").ToString() <> "" Then grdC190E.Rows(x).Cells("EC190Aliquota").Value = tabGrupos.Rows(x).Item("PICMS_Normal").ToString()

            grdC190E.Rows(x).Cells("EC190ValorOperacao").Value = tabGrupos.Rows(x).Item("ValorOperacao").ToString()
            ' Group expenses are taken out of the operation value. The cell holds a string, so VB
            ' converts it to a number for the subtraction.
            If IsNumeric(tabGrupos.Rows(x).Item("TotDespesas").ToString()) = True Then grdC190E.Rows(x).Cells("EC190ValorOperacao").Value = grdC190E.Rows(x).Cells("EC190ValorOperacao").Value - (CDbl(tabGrupos.Rows(x).Item("TotDespesas").ToString()) * 1)

            ' The last group's value is replaced by the remainder of the invoice total, so the
            ' summary adds up to the total even when the item sums differ from it.
            If x = tabGrupos.Rows.Count - 1 Then

                grdC190E.Rows(x).Cells("EC190ValorOperacao").Value = Format(varTotalNF, "0.00")
                If varTotalNF < 0 Then
                    Beep()
                End If
            End If
            ' The gross ValorOperacao is subtracted here and the expenses are added back in the
            ' next line. For every group except the last, this removes exactly the net amount
            ' shown in the grid.
            varTotalNF = varTotalNF - tabGrupos.Rows(x).Item("ValorOperacao").ToString()
            If IsNumeric(tabGrupos.Rows(x).Item("TotDespesas").ToString()) = True Then varTotalNF = varTotalNF + (CDbl(tabGrupos.Rows(x).Item("TotDespesas").ToString()) * 1)

            grdC190E.Rows(x).Cells("EC190BaseICMSN").Value = "0"
            ' The ICMS base is formatted with two decimals. The ICMS value on the next line is
            ' copied exactly as the query returned it.
            If tabGrupos.Rows(x).Item("TBase_ICMS_Normal").ToString() <> "" Then grdC190E.Rows(x).Cells("EC190BaseICMSN").Value = Format((CDbl(tabGrupos.Rows(x).Item("TBase_ICMS_Normal").ToString()) * 1), "0.00")

            grdC190E.Rows(x).Cells("EC190ValorICMSN").Value = "0"
            If tabGrupos.Rows(x).Item("TICMS_Normal").ToString() <> "" Then grdC190E.Rows(x).Cells("EC190ValorICMSN").Value = tabGrupos.Rows(x).Item("TICMS_Normal").ToString()

            ' The ST base and ST value are always written as "0" here, even though the query sums
            ' both.
            grdC190E.Rows(x).Cells("EC190BaseICMSST").Value = "0"
            grdC190E.Rows(x).Cells("EC190ValorICMSST").Value = "0"


            ' A CST whose last two characters are "20" or "70" gets the non-taxed value "0,01",
            ' written with a comma as the decimal separator. Every other CST gets "0".
            If RigthPN(tabGrupos.Rows(x).Item("CST_ICMS").ToString(), 2) = "20" Or RigthPN(tabGrupos.Rows(x).Item("CST_ICMS").ToString(), 2) = "70" Then
                grdC190E.Rows(x).Cells("EC190BaseICMSNT").Value = "0,01"

            Else
                grdC190E.Rows(x).Cells("EC190BaseICMSNT").Value = "0"
            End If

            If IsNumeric(tabGrupos.Rows(x).Item("TIPI").ToString()) = True Then grdC190E.Rows(x).Cells("EC190ValorIPI").Value = Format((CDbl(tabGrupos.Rows(x).Item("TIPI").ToString()) * 1), "0.00") Else grdC190E.Rows(x).Cells("EC190ValorIPI").Value = "0"

            ' The lookup uses the converted CFOP and the stored CST. Two fiscali groups whose
            ' CFOPs convert to the same code therefore reach the same fiscalc190 row and are
            ' merged by the branch below.
            Dim SQLVS As String = " and CST_ICMS = '" & MySqlHelper.EscapeString(grdC190E.Rows(x).Cells("EC190CST").FormattedValue) & "' and CFOPe = '" & MySqlHelper.EscapeString(grdC190E.Rows(x).Cells("EC190CFOP").FormattedValue) & "'"
            ' The rate condition is added only when the rate is not null. A null-rate group can
            ' therefore match an existing row with any rate.
            If tabGrupos.Rows(x).Item("PICMS_Normal").ToString() <> "" Then SQLVS = SQLVS & " and PercICMS = '" & MySqlHelper.EscapeString(tabGrupos.Rows(x).Item("PICMS_Normal").ToString()) & "'"

            Dim tabC190 As New DataTable
            Dim ADOC190 As New MySqlDataAdapter("Select * from fiscalc190 " & STRSQLVS & SQLVS, ADOCom)
            ADOC190.Fill(tabC190)
            ' The command builder generates the insert and update commands from this single-table
            ' select. Generating the update needs the table's primary key to be part of the
            ' select.
            Dim cb5 As New MySqlCommandBuilder(ADOC190)

            ' Random.Next(0, 999) yields 0 to 998. It and the milliseconds are zero-padded to three
            ' digits, so the key is always 18 characters.
            Dim varChave As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(DateTime.Now.Millisecond, "000") & Format(varId.Next(0, 999), "000")

            ' When a row already exists for this CST/CFOP/rate, the group's values are added to
            ' it. The cell strings are converted by VB late binding during each +=.
            If tabC190.Rows.Count > 0 Then

                With tabC190.Rows(0)

                    .Item("BaseCalculoICMS") += grdC190E.Rows(x).Cells("EC190BaseICMSN").FormattedValue
                    .Item("ValorICMS") += grdC190E.Rows(x).Cells("EC190ValorICMSN").FormattedValue

                    .Item("BaseCalculoST") += grdC190E.Rows(x).Cells("EC190BaseICMSST").FormattedValue
                    .Item("ValorST") += grdC190E.Rows(x).Cells("EC190ValorICMSST").FormattedValue

                    .Item("ValorIPI") += grdC190E.Rows(x).Cells("EC190ValorIPI").FormattedValue
                    .Item("ValorNaoTributado") += grdC190E.Rows(x).Cells("EC190BaseICMSNT").FormattedValue
                    .Item("ValorTotalFinal") += grdC190E.Rows(x).Cells("EC190ValorOperacao").FormattedValue
                End With
            Else
                With tabC190
                    Dim NewRow As DataRow = tabC190.NewRow()
                    ' The row is added before its fields are filled. It stays in the Added state,
                    ' so Update inserts it with the values assigned afterwards.
                    tabC190.Rows.Add(NewRow)
                    NewRow("Id_Referencia") = "NFC-" & Id_ChaveNF
                    NewRow("CFOPe") = grdC190E.Rows(x).Cells("EC190CFOP").FormattedValue
                    NewRow("CST_ICMS") = grdC190E.Rows(x).Cells("EC190CST").FormattedValue

                    NewRow("BaseCalculoICMS") = grdC190E.Rows(x).Cells("EC190BaseICMSN").FormattedValue
                    NewRow("ValorICMS") = grdC190E.Rows(x).Cells("EC190ValorICMSN").FormattedValue
                    NewRow("PercICMS") = grdC190E.Rows(x).Cells("EC190Aliquota").FormattedValue

                    NewRow("BaseCalculoST") = grdC190E.Rows(x).Cells("EC190BaseICMSST").FormattedValue
                    NewRow("ValorST") = grdC190E.Rows(x).Cells("EC190ValorICMSST").FormattedValue
                    NewRow("PercST") = "0"

                    NewRow("ValorIPI") = grdC190E.Rows(x).Cells("EC190ValorIPI").FormattedValue
                    NewRow("ValorNaoTributado") = grdC190E.Rows(x).Cells("EC190BaseICMSNT").FormattedValue
                    NewRow("ValorTotalFinal") = grdC190E.Rows(x).Cells("EC190ValorOperacao").FormattedValue
                End With
            End If
            ' The update command is generated only in this call, before Update runs.
            cb5.GetUpdateCommand()
            ADOC190.Update(tabC190)
            ' BD_Id_Chave is called after each write with the table name and the key built for
            ' this group.
            BD_Id_Chave("fiscalc190", varChave)
        Next

        Dim tabC190Base As New DataTable
        ' The grid is cleared and refilled from fiscalc190, so it ends up showing the merged rows,
        ' not the per-group rows added above.
        grdC190E.Rows.Clear()
        Dim ADOC190Base = New MySqlDataAdapter("Select * from fiscalc190 " & STRSQLVS, ADOCom)
        ADOC190Base.Fill(tabC190Base)
        For x = 0 To tabC190Base.Rows.Count - 1

            LblStatus.Text = "Pesquisando C190 ... " & tabC190Base.Rows(x).Item("Id").ToString
            Application.DoEvents()
            If tabC190Base.Rows(x).Item("ValorTotalFinal").ToString() * 1 < 0 Then Beep()

            grdC190E.Rows.Add()

            grdC190E.Rows(x).Cells("EC190CST").Value = tabC190Base.Rows(x).Item("CST_ICMS").ToString()
            grdC190E.Rows(x).Cells("EC190CFOP").Value = tabC190Base.Rows(x).Item("CFOPe").ToString()
            grdC190E.Rows(x).Cells("EC190Aliquota").Value = tabC190Base.Rows(x).Item("PercICMS").ToString()

            grdC190E.Rows(x).Cells("EC190ValorOperacao").Value = tabC190Base.Rows(x).Item("ValorTotalFinal").ToString()
            grdC190E.Rows(x).Cells("EC190BaseICMSN").Value = tabC190Base.Rows(x).Item("BaseCalculoICMS").ToString()
            grdC190E.Rows(x).Cells("EC190ValorICMSN").Value = tabC190Base.Rows(x).Item("ValorICMS").ToString()
            grdC190E.Rows(x).Cells("EC190BaseICMSST").Value = tabC190Base.Rows(x).Item("BaseCalculoST").ToString()
            grdC190E.Rows(x).Cells("EC190ValorICMSST").Value = tabC190Base.Rows(x).Item("ValorST").ToString()
            grdC190E.Rows(x).Cells("EC190BaseICMSNT").Value = tabC190Base.Rows(x).Item("ValorNaoTributado").ToString()
            grdC190E.Rows(x).Cells("EC190ValorIPI").Value = tabC190Base.Rows(x).Item("ValorIPI").ToString()

        Next

        ' The count of summary rows is added to varTC190, which keeps accumulating across calls
        ' because nothing here resets it.
        varTC190 += (grdC190E.Rows.Count)

    End Sub

    Private Sub Pesquisa_C100S()

        ' varPagamento decides how the payment cell is filled. The value "T" also adds a join to
        ' the payments table.
        Dim varPagamento As String = Config_VeltaTia("SPD-PVA-Pagamento", "2", False, False, "*", "")

        grdNFCe.Rows.Clear()
        LblQtdNFCe.Text = "0"
        LblTotalNFCe.Text = "0"
        LblNFCeValorTotal.Text = "0"
        LblNFCeBase.Text = "0"
        LblNFCeICMS.Text = "0"
        LblQtdNFCeBD.Text = "0"

        LblStatus.Text = "Pesquisando NFC-e ... "
        Application.DoEvents()
        Dim TabNota As New DataTable
        Dim ADONota As MySqlDataAdapter
        Dim STRSQLNota As String
        ' Only sales with an id, a receipt number and return code '100' are kept. The month filter
        ' compares the first seven characters of Data with the selected year and month.
        STRSQLNota = " Where vendac.id <> '' and vendac.N_CupomFiscal <> '' and vendac.CodigoRetornoSefaz = '100' "
        STRSQLNota = STRSQLNota & " and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "

        ' On tab 6 the date range is applied in addition to the month filter, so only dates that
        ' fall inside both are returned.
        If tab1.SelectedIndex = 6 Then
            STRSQLNota = STRSQLNota & " and Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            STRSQLNota = STRSQLNota & " and Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
        End If
        If tab1.SelectedIndex = 7 Then

        End If

        Dim SQLNatRecPIS As String = ""
        If varPagamento = "T" Then
            SQLNatRecPIS = " pagamentos.CodigoPagamento, "
            ' The join is prepended to the WHERE clause, so it follows the Clientes join in the
            ' final SQL. Grouping by vendac.id keeps one row per sale when a sale has several
            ' payment rows, and CodigoPagamento then comes from just one of those rows.
            STRSQLNota = "Left Join pagamentos on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave)" & STRSQLNota
            STRSQLNota = STRSQLNota & "group by vendac.id"
        End If

        STRSQLNota = STRSQLNota & " Order by N_CupomFiscal, Data, Id  "
        ADONota = New MySqlDataAdapter("Select vendac.*, " & SQLNatRecPIS & " Clientes.nome as cliente from vendac left join Clientes on clientes.codigo = vendac.codigocliente " & STRSQLNota, ADOCom)
        ADONota.Fill(TabNota)

        ' The grid row index is kept apart from x because skipped sales do not add grid rows.
        Dim varLinhaS As Integer = 0
        grdC100S.Rows.Clear()

        For x = 0 To TabNota.Rows.Count - 1

            LblStatus.Text = "Pesquisando vendas ... " & TabNota.Rows(x).Item("Data").ToString
            Application.DoEvents()

            If TabNota.Rows(x).Item("N_CupomFiscal").ToString() * 1 = 771 Then Beep()
            ' A sale whose key reads "Contigencia" is logged as a warning and skipped. It adds no
            ' grid row and no totals.
            If TabNota.Rows(x).Item("N_ChaveNFCe").ToString() = "Contigencia" Then
                grdErros.Visible = True
                grdErros.Rows.Add("", "-Aviso -> NFC-e em contigência : " & TabNota.Rows(x).Item("N_CupomFiscal").ToString())
                Application.DoEvents()
                GoTo ProxReg
            End If
            ' A key with no digits is logged as an error, but the sale is still added, with an
            ' empty key.
            If Somente_Numero(TabNota.Rows(x).Item("N_ChaveNFCe").ToString()) = "" Then
                grdErros.Visible = True
                grdErros.Rows.Add("", "- Erro -> NFC-e sem chave " & TabNota.Rows(x).Item("N_CupomFiscal").ToString(), "Atualizar situação via transmissão de contigências.")
                Application.DoEvents()
            End If

            grdC100S.Rows.Add()
            grdC100S.Rows(varLinhaS).Cells("SId_Chave").Value = TabNota.Rows(x).Item("Id_Chave").ToString()
            grdC100S.Rows(varLinhaS).Cells("TipoES").Value = "1"
            grdC100S.Rows(varLinhaS).Cells("SEmitente").Value = "0"

            grdC100S.Rows(varLinhaS).Cells("SParticipante").Value = ""
            grdC100S.Rows(varLinhaS).Cells("STipoNF").Value = "65"
            grdC100S.Rows(varLinhaS).Cells("SSituacao").Value = "00"

            grdC100S.Rows(varLinhaS).Cells("SSerie").Value = TabNota.Rows(x).Item("NumeroSerie").ToString()
            grdC100S.Rows(varLinhaS).Cells("SNumero").Value = TabNota.Rows(x).Item("N_CupomFiscal").ToString()

            grdC100S.Rows(varLinhaS).Cells("SChave").Value = Somente_Numero(TabNota.Rows(x).Item("N_ChaveNFCe").ToString())
            grdC100S.Rows(varLinhaS).Cells("SDataEmissao").Value = Format(CDate(TabNota.Rows(x).Item("Data").ToString()), "ddMMyyyy")
            grdC100S.Rows(varLinhaS).Cells("SValorTotal").Value = TabNota.Rows(x).Item("TotalVenda").ToString()
            grdC100S.Rows(varLinhaS).Cells("SPagamento").Value = varPagamento

            ' With "T", a payment code of "Din" gives "0" and every other code, including none,
            ' gives "1". Otherwise the cell keeps the configuration value.
            If varPagamento = "T" Then
                If TabNota.Rows(x).Item("CodigoPagamento").ToString() = "Din" Then
                    grdC100S.Rows(varLinhaS).Cells("SPagamento").Value = "0"
                Else
                    grdC100S.Rows(varLinhaS).Cells("SPagamento").Value = "1"
                End If
            End If

            grdC100S.Rows(varLinhaS).Cells("SDesconto").Value = "0"
            grdC100S.Rows(varLinhaS).Cells("SAbatimento").Value = "0"

            grdC100S.Rows(varLinhaS).Cells("SValorProdutos").Value = TabNota.Rows(x).Item("TotalVenda").ToString()
            grdC100S.Rows(varLinhaS).Cells("STipoFrete").Value = "9"
            grdC100S.Rows(varLinhaS).Cells("SValorFrete").Value = "0"
            grdC100S.Rows(varLinhaS).Cells("SValorSeguro").Value = "0"
            grdC100S.Rows(varLinhaS).Cells("SValorDespesas").Value = "0"
            grdC100S.Rows(varLinhaS).Cells("SBaseICMSN").Value = TabNota.Rows(x).Item("BaseCalculoICMS").ToString()
            grdC100S.Rows(varLinhaS).Cells("SValorICMSN").Value = TabNota.Rows(x).Item("ValorICMS").ToString()

            grdC100S.Rows(varLinhaS).Cells("SBaseICMSST").Value = ""
            grdC100S.Rows(varLinhaS).Cells("SValorICMSST").Value = ""
            grdC100S.Rows(varLinhaS).Cells("SValorIPI").Value = ""

            grdC100S.Rows(varLinhaS).Cells("SValorPIS").Value = ""
            ' PIS is filled only when varSPED is "PC" and the value is numeric and positive. The
            ' trailing Else branches are empty.
            If varSPED = "PC" Then If IsNumeric(TabNota.Rows(x).Item("ValorPIS").ToString()) = True Then If TabNota.Rows(x).Item("ValorPIS").ToString() * 1 > 0 Then grdC100S.Rows(varLinhaS).Cells("SValorPIS").Value = TabNota.Rows(x).Item("ValorPIS").ToString() Else Else

            grdC100S.Rows(varLinhaS).Cells("SValorCofins").Value = ""
            ' And evaluates both conditions, which is harmless here because IsNumeric accepts any
            ' string.
            If varSPED = "PC" And IsNumeric(TabNota.Rows(x).Item("ValorCofins").ToString()) = True Then If TabNota.Rows(x).Item("ValorCofins").ToString() * 1 > 0 Then grdC100S.Rows(varLinhaS).Cells("SValorCofins").Value = TabNota.Rows(x).Item("ValorCofins").ToString()
            grdC100S.Rows(varLinhaS).Cells("SValorPISST").Value = ""
            grdC100S.Rows(varLinhaS).Cells("SValorCofinsST").Value = ""

            ' The label's text is converted to a number for the addition. This routine never
            ' resets the label, so it adds to whatever value the label already held.
            If IsNumeric(TabNota.Rows(x).Item("ValorICMS").ToString()) = True Then lblICMSDebito.Text = lblICMSDebito.Text + (CDbl(TabNota.Rows(x).Item("ValorICMS").ToString()) * 1)
            grdNFCe.Rows.Add("")
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeIdChave").Value = TabNota.Rows(x).Item("Id_Chave").ToString()
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeNumero").Value = TabNota.Rows(x).Item("N_CupomFiscal").ToString()
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeSerie").Value = TabNota.Rows(x).Item("NumeroSerie").ToString()
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeValorTotal").Value = TabNota.Rows(x).Item("TotalVenda").ToString()
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeBase").Value = TabNota.Rows(x).Item("BaseCalculoICMS").ToString()
            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeICMS").Value = TabNota.Rows(x).Item("ValorICMS").ToString()

            grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeData").Value = Format(CDate(TabNota.Rows(x).Item("Data").ToString()), "dd/MM/yyyy")

            ' Each counter label is read back with CDbl on every pass. Only LblTotalNFCe is
            ' formatted after the loop; the other labels keep their raw numbers.
            LblQtdNFCe.Text = CDbl(LblQtdNFCe.Text) * 1 + 1
            LblQtdNFCeBD.Text = CDbl(LblQtdNFCeBD.Text) * 1 + 1

            LblTotalNFCe.Text = CDbl(LblTotalNFCe.Text) * 1 + CDbl(TabNota.Rows(x).Item("TotalVenda").ToString()) * 1
            LblNFCeValorTotal.Text = CDbl(LblNFCeValorTotal.Text) * 1 + CDbl(TabNota.Rows(x).Item("TotalVenda").ToString()) * 1
            If IsNumeric(TabNota.Rows(x).Item("BaseCalculoICMS").ToString()) = True Then LblNFCeBase.Text = CDbl(LblNFCeBase.Text) * 1 + CDbl(TabNota.Rows(x).Item("BaseCalculoICMS").ToString()) * 1
            If IsNumeric(TabNota.Rows(x).Item("ValorICMS").ToString()) = True Then LblNFCeICMS.Text = CDbl(LblNFCeICMS.Text) * 1 + CDbl(TabNota.Rows(x).Item("ValorICMS").ToString()) * 1

            varLinhaS = varLinhaS + 1
ProxReg:

        Next

        ' The thousands-separator format is applied only after the loop, so CDbl inside the loop
        ' always reads unformatted text. The label is reset to "0" at the start of each call.
        LblTotalNFCe.Text = Format(CDbl(LblTotalNFCe.Text) * 1, "#,##0.00")

        ' Tabs 6 and 7 stop after the NFC-e list and do not load any items.
        If tab1.SelectedIndex = 6 Or tab1.SelectedIndex = 7 Then
            GoTo SairNFCe
        End If

        Dim varLinha As String = ""
        For x = 0 To grdC100S.Rows.Count - 1
            If grdC100S.Rows(x).Cells("SNumero").FormattedValue * 1 = 7519 Then Beep()
            ' Setting CurrentCell makes row x the current row of grdC100S before each call to
            ' Pesquisa_C170S.
            grdC100S.CurrentCell = grdC100S.Rows(x).Cells(1)
            f_SPED.Pesquisa_C170S()
        Next

SairNFCe:

    End Sub

End Class
