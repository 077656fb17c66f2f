' Builds SPED register rows for one note's grouped tax totals and for the month's NFC-e sales,
' showing them in grids on the form. Pesquisa_C190EBD works on whichever grdC100E row is current:
' it rebuilds the fiscalc190 rows for that note from grouped fiscali items, saving each group and
' then reloading grdC190E from what was stored. Pesquisa_C100S reads qualifying vendac sales,
' fills grdC100S and grdNFCe with one row per sale that has an NFC-e key, and then makes each
' grdC100S row current in turn before calling Pesquisa_C170S. Status labels are refreshed through
' Application.DoEvents so progress stays visible during the long loops.
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED
    Inherits Form

    ''' <summary>
    ''' Requires grdC100E to have a current row, since every read goes through CurrentRow; with no
    ''' current row the first access fails with a null reference.
    ''' </summary>
    Private Sub Pesquisa_C190EBD()
        LblStatus.Text = "Pesquisando C190E ... "
        Application.DoEvents()

        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue = "064864" Then
            Beep()
        End If

        Dim TabelaItens As New DataTable
        Dim TabelaDadosItens As MySqlDataAdapter
        Dim TabelaItensE As DataTable
        Dim TabelaItensDadosE As MySqlDataAdapter
        Dim TabelaItensEc190 As DataTable
        Dim TabelaItensDadosEc190 As MySqlDataAdapter
        Dim TabelaItensBuilder As MySqlCommandBuilder

        ' Every fiscal table in this method is tied to the note by the reference "NFC-" followed
        ' by this key.
        Dim Id_Chave As String = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EId_Chave").FormattedValue

        ' This single filter is reused for the delete, the grouped item query, the per-group
        ' lookup and the final reload, so all four touch the same note.
        Dim SQLf As String = " Where Id_Referencia = 'NFC-" & Id_Chave & "' "
        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 162207 Then
            Beep()
        End If
        ' Existing C190 rows are removed first so the loop below rebuilds them from scratch;
        ' without this, rerunning would add each group's values onto the totals from the previous
        ' run.
        Comando_SQL("Delete from fiscalc190 " & SQLf, False)

        Dim TotalDespesas As DataTable
        Dim TabelaDadosDespesas As MySqlDataAdapter
        TotalDespesas = New DataTable
        TabelaDadosDespesas = New MySqlDataAdapter("Select FiscalC.DespesaCC, FiscalC.ValorDespesas from fiscalC Where Id_Chave = '" & Id_Chave & "' ", ADOCom)
        TabelaDadosDespesas.Fill(TotalDespesas)

        ' Starting point for the remainder logic in the loop; it is reduced by each group's
        ' operation value as groups are processed.
        Dim TotNota As Double = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorTotal").FormattedValue

        ' One result row per CST, CFOP and rate combination, with the sums renamed; columns taken
        ' from fiscali.* outside the sums, such as CodigoProduto, come from one row of each group.
        TabelaDadosItens = New MySqlDataAdapter("Select fiscali.*, sum(DespesasCC) as TotDespesas,  sum(ValorTotalFinal)  as ValorOperacao, sum(Base_ICMS_Normal) as TBase_ICMS_Normal, sum(ICMS_Normal) as TICMS_Normal, sum(Base_ICMS_ST) as TBase_ICMS_ST, sum(ICMS_ST) as TICMS_ST, sum(ValorIPI) as TIPI from fiscali " & SQLf & " Group by CST_ICMS, CFOP, PICMS_Normal  ", ADOCom)
        TabelaDadosItens.Fill(TabelaItens)

        ' Clearing first makes grid row Xc line up with result row Xc, since each pass appends
        ' exactly one row.
        grdC190E.Rows.Clear()

        ' A single Random is used for every key in the loop so successive calls keep producing new
        ' values.
        Dim Rnd2 As New Random
        For Xc As Integer = 0 To TabelaItens.Rows.Count - 1
            LblStatus.Text = "Pesquisando produtos ... " & TabelaItens.Rows(Xc)("CodigoProduto").ToString
            Application.DoEvents()

            grdC190E.Rows.Add()
            grdC190E.Rows(Xc).Cells("EC190CST").Value = TabelaItens.Rows(Xc)("CST_ICMS").ToString

            ' Any four-character CST is written as "090"; the later lookup and the saved row use
            ' this grid value, not the raw code.
            If TabelaItens.Rows(Xc)("CST_ICMS").ToString.Length = 4 Then
                grdC190E.Rows(Xc).Cells("EC190CST").Value = "090"
            End If

            grdC190E.Rows(Xc).Cells("EC190CFOP").Value = Converte_CFOPs_CFOPe(TabelaItens.Rows(Xc)("CFOP").ToString)

            ' Raises a warning, without stopping, when a CST "000" group carries one of the listed
            ' CFOPs; InStr returns a nonzero position on a match, which If treats as true.
            If grdC190E.Rows(Xc).Cells("EC190CST").Value = "000" Then
                Dim CFOPs As String = "-1403-2403-"
                If InStr(CFOPs, "-" & grdC190E.Rows(Xc).Cells("EC190CFOP").Value) Then
                    LblErros.Visible = True
                    lstErros.Items.Add("-Aviso -> Operação substituição com CST tributado : NF - " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue)
                    Application.DoEvents()
                End If
            End If

            ' An empty rate from the query leaves the default "0".
            grdC190E.Rows(Xc).Cells("EC190Aliquota").Value = "0"
            If TabelaItens.Rows(Xc)("PICMS_Normal").ToString <> "" Then
                grdC190E.Rows(Xc).Cells("EC190Aliquota").Value = TabelaItens.Rows(Xc)("PICMS_Normal").ToString
            End If

            ' The operation value is the group's summed ValorTotalFinal less its summed
            ' DespesasCC, when that sum is numeric.
            grdC190E.Rows(Xc).Cells("EC190ValorOperacao").Value = TabelaItens.Rows(Xc)("ValorOperacao").ToString
            If IsNumeric(TabelaItens.Rows(Xc)("TotDespesas").ToString) Then
                grdC190E.Rows(Xc).Cells("EC190ValorOperacao").Value = grdC190E.Rows(Xc).Cells("EC190ValorOperacao").Value - (TabelaItens.Rows(Xc)("TotDespesas").ToString * 1)
            End If

            ' The last group takes whatever is left of the note total instead of its own sum, so
            ' the groups add up to the note total. Example: note total 100.00, first group 60.01
            ' leaves TotNota at 39.99, and the second group is written as 39.99 even if its own
            ' sum was 40.00.
            If Xc = TabelaItens.Rows.Count - 1 Then
                grdC190E.Rows(Xc).Cells("EC190ValorOperacao").Value = Format(TotNota, "0.00")
                If TotNota < 0 Then
                    Beep()
                End If
            End If
            ' The subtraction comes after the last-row check, so the final row receives the
            ' remainder left by the earlier groups only; the operand strings are converted to
            ' Double implicitly.
            TotNota -= TabelaItens.Rows(Xc)("ValorOperacao").ToString
            If IsNumeric(TabelaItens.Rows(Xc)("TotDespesas").ToString) Then
                TotNota += (TabelaItens.Rows(Xc)("TotDespesas").ToString * 1)
            End If


            grdC190E.Rows(Xc).Cells("EC190BaseICMSN").Value = "0"
            If TabelaItens.Rows(Xc)("TBase_ICMS_Normal").ToString <> "" Then
                grdC190E.Rows(Xc).Cells("EC190BaseICMSN").Value = TabelaItens.Rows(Xc)("TBase_ICMS_Normal").ToString
            End If
            grdC190E.Rows(Xc).Cells("EC190ValorICMSN").Value = "0"
            If TabelaItens.Rows(Xc)("TICMS_Normal").ToString <> "" Then
                grdC190E.Rows(Xc).Cells("EC190ValorICMSN").Value = TabelaItens.Rows(Xc)("TICMS_Normal").ToString
            End If

            ' ST base and value are always written as zero here, whatever the items' ST sums were.
            grdC190E.Rows(Xc).Cells("EC190BaseICMSST").Value = "0"
            grdC190E.Rows(Xc).Cells("EC190ValorICMSST").Value = "0"


            ' When RigthPN gives "20" or "70" for the CST, the non-taxed value is set to "0,01";
            ' that literal uses a comma decimal mark, so its numeric reading depends on the
            ' current culture.
            If RigthPN(TabelaItens.Rows(Xc)("CST_ICMS").ToString, 2) = "20" Or RigthPN(TabelaItens.Rows(Xc)("CST_ICMS").ToString, 2) = "70" Then
                grdC190E.Rows(Xc).Cells("EC190BaseICMSNT").Value = "0,01"
            Else
                grdC190E.Rows(Xc).Cells("EC190BaseICMSNT").Value = "0"
            End If

            ' IPI is rounded to two decimals when numeric; otherwise "0".
            If IsNumeric(TabelaItens.Rows(Xc)("TIPI").ToString) Then
                grdC190E.Rows(Xc).Cells("EC190ValorIPI").Value = Format(TabelaItens.Rows(Xc)("TIPI").ToString * 1, "0.00")
            Else
                grdC190E.Rows(Xc).Cells("EC190ValorIPI").Value = "0"
            End If

            ' The lookup uses the grid's converted CST and CFOP; the rate is added only when
            ' present, so a group with no rate matches any stored rate for that CST and CFOP.
            Dim SQ As String = " and CST_ICMS = '" & grdC190E.Rows(Xc).Cells("EC190CST").FormattedValue & "' and CFOPe = '" & grdC190E.Rows(Xc).Cells("EC190CFOP").FormattedValue & "'"
            If TabelaItens.Rows(Xc)("PICMS_Normal").ToString <> "" Then
                SQ = SQ & " and PercICMS = '" & TabelaItens.Rows(Xc)("PICMS_Normal").ToString & "'"
            End If
            TabelaItensEc190 = New DataTable
            TabelaItensDadosEc190 = New MySqlDataAdapter("Select * from fiscalc190 " & SQLf & SQ, ADOCom)
            TabelaItensDadosEc190.Fill(TabelaItensEc190)
            ' The command builder derives insert and update commands from the select just run,
            ' which Update below needs.
            TabelaItensBuilder = New MySqlCommandBuilder(TabelaItensDadosEc190)

            ' The key is built from the date, the time, the millisecond and a random 0 to 998, both
            ' padded to three digits.
            Dim Id_Chave2 As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Rnd2.Next(0, 999), "000")
            Dim linha As DataRow
            ' Since the note's rows were deleted at the start, a match here means an earlier group
            ' in this run mapped to the same CST, CFOP and rate after the conversions above; its
            ' values are merged into that row by adding.
            If TabelaItensEc190.Rows.Count > 0 Then
                linha = TabelaItensEc190.Rows(0)
                linha("BaseCalculoICMS") += grdC190E.Rows(Xc).Cells("EC190BaseICMSN").FormattedValue
                linha("ValorICMS") += grdC190E.Rows(Xc).Cells("EC190ValorICMSN").FormattedValue
                linha("BaseCalculoST") += grdC190E.Rows(Xc).Cells("EC190BaseICMSST").FormattedValue
                linha("ValorST") += grdC190E.Rows(Xc).Cells("EC190ValorICMSST").FormattedValue
                linha("ValorIPI") += grdC190E.Rows(Xc).Cells("EC190ValorIPI").FormattedValue
                linha("ValorNaoTributado") += grdC190E.Rows(Xc).Cells("EC190BaseICMSNT").FormattedValue
                linha("ValorTotalFinal") += grdC190E.Rows(Xc).Cells("EC190ValorOperacao").FormattedValue
            Else
                ' Otherwise a new row is added with this group's values and a fixed ST rate of
                ' "0".
                linha = TabelaItensEc190.NewRow
                TabelaItensEc190.Rows.Add(linha)
                linha("Id_Referencia") = "NFC-" & Id_Chave
                linha("CFOPe") = grdC190E.Rows(Xc).Cells("EC190CFOP").FormattedValue
                linha("CST_ICMS") = grdC190E.Rows(Xc).Cells("EC190CST").FormattedValue
                linha("BaseCalculoICMS") = grdC190E.Rows(Xc).Cells("EC190BaseICMSN").FormattedValue
                linha("ValorICMS") = grdC190E.Rows(Xc).Cells("EC190ValorICMSN").FormattedValue
                linha("PercICMS") = grdC190E.Rows(Xc).Cells("EC190Aliquota").FormattedValue
                linha("BaseCalculoST") = grdC190E.Rows(Xc).Cells("EC190BaseICMSST").FormattedValue
                linha("ValorST") = grdC190E.Rows(Xc).Cells("EC190ValorICMSST").FormattedValue
                linha("PercST") = "0"
                linha("ValorIPI") = grdC190E.Rows(Xc).Cells("EC190ValorIPI").FormattedValue
                linha("ValorNaoTributado") = grdC190E.Rows(Xc).Cells("EC190BaseICMSNT").FormattedValue
                linha("ValorTotalFinal") = grdC190E.Rows(Xc).Cells("EC190ValorOperacao").FormattedValue
            End If

            TabelaItensBuilder.GetUpdateCommand()
            ' Saves the change at once, so a later group in this loop can find and merge into this
            ' row.
            TabelaItensDadosEc190.Update(TabelaItensEc190)
            BD_Id_Chave("fiscalc190", Id_Chave2)

        Next

        ' The grid is rebuilt from the table rather than kept from the loop, because merged groups
        ' leave fewer stored rows than grid rows.
        TabelaItensE = New DataTable
        grdC190E.Rows.Clear()

        TabelaItensDadosE = New MySqlDataAdapter("Select * from fiscalc190 " & SQLf, ADOCom)
        TabelaItensDadosE.Fill(TabelaItensE)

        For I As Integer = 0 To TabelaItensE.Rows.Count - 1
            LblStatus.Text = "Pesquisando C190 ... " & TabelaItensE.Rows(I)("Id").ToString
            Application.DoEvents()

            If TabelaItensE.Rows(I)("ValorTotalFinal").ToString * 1 < 0 Then
                Beep()
            End If

            ' Rows are appended and addressed as the last row, so the grid index does not depend
            ' on I.
            grdC190E.Rows.Add()

            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190CST").Value = TabelaItensE.Rows(I)("CST_ICMS").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190CFOP").Value = TabelaItensE.Rows(I)("CFOPe").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190Aliquota").Value = TabelaItensE.Rows(I)("PercICMS").ToString

            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190ValorOperacao").Value = TabelaItensE.Rows(I)("ValorTotalFinal").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190BaseICMSN").Value = TabelaItensE.Rows(I)("BaseCalculoICMS").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190ValorICMSN").Value = TabelaItensE.Rows(I)("ValorICMS").ToString

            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190BaseICMSST").Value = TabelaItensE.Rows(I)("BaseCalculoST").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190ValorICMSST").Value = TabelaItensE.Rows(I)("ValorST").ToString

            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190BaseICMSNT").Value = TabelaItensE.Rows(I)("ValorNaoTributado").ToString
            grdC190E.Rows(grdC190E.Rows.Count - 1).Cells("EC190ValorIPI").Value = TabelaItensE.Rows(I)("ValorIPI").ToString

        Next

        ' Adds this note's row count to a running total that this method never resets.
        varTC190 += grdC190E.Rows.Count

    End Sub
    ''' <summary>
    ''' Lists the NFC-e sales of the chosen month in grdC100S and grdNFCe, then runs Pesquisa_C170S
    ''' for each listed sale.
    ''' </summary>
    Private Sub Pesquisa_C100S()

        ' The setting is read once and copied into every row's payment cell.
        Dim STIPAG As String = BancoDados.Config_VeltaTia("SPD-PVA-Pagamento", "2", False, False, "*", "")

        ' The NFC-e grid and its count and total labels start over on each run; the labels then
        ' act as running accumulators.
        grdNFCe.Rows.Clear()
        LblQtdNFCe.Text = "0"
        LblTotalNFCe.Text = "0"


        LblStatus.Text = "Pesquisando NFC-e ... "
        Application.DoEvents()

        Dim TabelaNota As New DataTable
        Dim TabelaDadosNota As MySqlDataAdapter



        Dim SQLf As String
        ' Only sales with a nonempty id and coupon number, Situacao "1" and SituacaoNF "00" or "0"
        ' are taken.
        SQLf = " Where vendac.id <> '' and vendac.N_CupomFiscal <> '' and vendac.Situacao = '1' and (vendac.SituacaoNF = '00' or vendac.SituacaoNF = '0') "
        ' The month match compares the first seven characters of Data with the picker's "yyyy-MM",
        ' so it assumes Data begins with year and month in that layout.
        SQLf = SQLf & " and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "

        ' On tab index 6 the month filter is narrowed further to the start and end dates, both
        ' inclusive.
        If tab1.SelectedIndex = 6 Then
            SQLf = SQLf & " and Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            SQLf = SQLf & " and Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
        End If
        ' Ordering by coupon number, then date and id fixes the order of the grid rows and of the
        ' Pesquisa_C170S calls below.
        SQLf = SQLf & " Order by N_CupomFiscal, Data, Id  "

        TabelaDadosNota = New MySqlDataAdapter("Select vendac.*, Clientes.nome as cliente from vendac left join Clientes on clientes.codigo = vendac.codigocliente " & SQLf, ADOCom)
        TabelaDadosNota.Fill(TabelaNota)
        Dim conta As Integer = 0
        grdC100S.Rows.Clear()
        ' A sale marked "Contigencia" or with an empty key only adds a warning and gets no grid
        ' row.
        For I As Integer = 0 To TabelaNota.Rows.Count - 1

            LblStatus.Text = "Pesquisando vendas ... " & TabelaNota.Rows(I)("Data").ToString
            Application.DoEvents()

            If TabelaNota.Rows(I)("N_CupomFiscal").ToString * 1 = 4 Then
                Beep()
            End If

            Dim xChaveNFCe As String = TabelaNota.Rows(I)("N_ChaveNFCe").ToString

            If xChaveNFCe = "Contigencia" Then
                LblErros.Visible = True
                lstErros.Items.Add("-Aviso -> NFC-e em contigência : " & TabelaNota.Rows(I)("N_CupomFiscal").ToString)
                Application.DoEvents()

            Else
                If xChaveNFCe = "" Then
                    LblErros.Visible = True
                    lstErros.Items.Add("- Aviso : " & TabelaNota.Rows(I)("N_CupomFiscal").ToString)
                    Application.DoEvents()
                Else
                    grdC100S.Rows.Add()
                    grdC100S.Rows(conta).Cells("SId_Chave").Value = TabelaNota.Rows(I)("Id_Chave").ToString

                    ' Entry type, issuer, model 65, situation "00", freight type 9 and the zero
                    ' discount, freight, insurance and expense values are fixed for every sale;
                    ' products value repeats TotalVenda.
                    grdC100S.Rows(conta).Cells("TipoES").Value = "1"
                    grdC100S.Rows(conta).Cells("SEmitente").Value = "0"
                    grdC100S.Rows(conta).Cells("SParticipante").Value = ""

                    grdC100S.Rows(conta).Cells("STipoNF").Value = "65"
                    grdC100S.Rows(conta).Cells("SSituacao").Value = "00"

                    grdC100S.Rows(conta).Cells("SSerie").Value = TabelaNota.Rows(I)("NumeroSerie").ToString

                    grdC100S.Rows(conta).Cells("SNumero").Value = TabelaNota.Rows(I)("N_CupomFiscal").ToString
                    ' The key is passed through Somente_Numero before being stored.
                    grdC100S.Rows(conta).Cells("SChave").Value = Somente_Numero(TabelaNota.Rows(I)("N_ChaveNFCe").ToString)

                    ' Data is converted with CDate and rewritten as ddMMyyyy; a value CDate cannot
                    ' read throws here.
                    grdC100S.Rows(conta).Cells("SDataEmissao").Value = Format(CDate(TabelaNota.Rows(I)("Data").ToString), "ddMMyyyy")
                    grdC100S.Rows(conta).Cells("SValorTotal").Value = TabelaNota.Rows(I)("TotalVenda").ToString

                    grdC100S.Rows(conta).Cells("SPagamento").Value = STIPAG

                    grdC100S.Rows(conta).Cells("SDesconto").Value = "0"
                    grdC100S.Rows(conta).Cells("SAbatimento").Value = "0"

                    grdC100S.Rows(conta).Cells("SValorProdutos").Value = TabelaNota.Rows(I)("TotalVenda").ToString

                    grdC100S.Rows(conta).Cells("STipoFrete").Value = "9"
                    grdC100S.Rows(conta).Cells("SValorFrete").Value = "0"
                    grdC100S.Rows(conta).Cells("SValorSeguro").Value = "0"
                    grdC100S.Rows(conta).Cells("SValorDespesas").Value = "0"

                    grdC100S.Rows(conta).Cells("SBaseICMSN").Value = "0"
                    grdC100S.Rows(conta).Cells("SValorICMSN").Value = TabelaNota.Rows(I)("ValorICMS").ToString

                    grdC100S.Rows(conta).Cells("SBaseICMSST").Value = ""
                    grdC100S.Rows(conta).Cells("SValorICMSST").Value = ""
                    grdC100S.Rows(conta).Cells("SValorIPI").Value = ""

                    grdC100S.Rows(conta).Cells("SValorPIS").Value = ""
                    ' PIS and COFINS are filled only when varSPED is "PC" and the stored value is
                    ' numeric and above zero; otherwise the cells stay empty.
                    If varSPED = "PC" Then
                        If IsNumeric(TabelaNota.Rows(I)("ValorPIS").ToString) Then
                            If TabelaNota.Rows(I)("ValorPIS").ToString * 1 > 0 Then
                                grdC100S.Rows(conta).Cells("SValorPIS").Value = TabelaNota.Rows(I)("ValorPIS").ToString
                            End If
                        End If
                    End If
                    grdC100S.Rows(conta).Cells("SValorCofins").Value = ""
                    If varSPED = "PC" And IsNumeric(TabelaNota.Rows(I)("ValorCofins").ToString) Then
                        If TabelaNota.Rows(I)("ValorCofins").ToString * 1 > 0 Then
                            grdC100S.Rows(conta).Cells("SValorCofins").Value = TabelaNota.Rows(I)("ValorCofins").ToString
                        End If
                    End If


                    grdC100S.Rows(conta).Cells("SValorPISST").Value = ""
                    grdC100S.Rows(conta).Cells("SValorCofinsST").Value = ""

                    ' The label text is converted to a number and the sale's ICMS is added to it;
                    ' this method does not reset it beforehand, so it keeps adding on every run.
                    If IsNumeric(TabelaNota.Rows(I)("ValorICMS").ToString) Then
                        lblICMSDebito.Text += TabelaNota.Rows(I)("ValorICMS").ToString * 1
                    End If


                    ' Each listed sale is also copied to grdNFCe, addressed through its last row.
                    grdNFCe.Rows.Add("")
                    grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeIdChave").Value = TabelaNota.Rows(I)("Id_Chave").ToString
                    grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeNumero").Value = TabelaNota.Rows(I)("N_CupomFiscal").ToString
                    grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeSerie").Value = TabelaNota.Rows(I)("NumeroSerie").ToString
                    grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeValorTotal").Value = TabelaNota.Rows(I)("TotalVenda").ToString
                    grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeData").Value = Format(CDate(TabelaNota.Rows(I)("Data").ToString), "dd/MM/yyyy")

                    ' Count and total are kept as label text and converted on each addition.
                    LblQtdNFCe.Text = (LblQtdNFCe.Text * 1) + 1
                    LblTotalNFCe.Text = (LblTotalNFCe.Text * 1) + (TabelaNota.Rows(I)("TotalVenda").ToString * 1)

                    conta += 1
                End If
            End If
        Next

        ' The total is formatted only once, after every addition has been made.
        LblTotalNFCe.Text = Format(LblTotalNFCe.Text * 1, "#,##0.00")
        Dim UltMod As String = ""
        For X As Integer = 0 To grdC100S.Rows.Count - 1
            If grdC100S.Rows(X).Cells("SNumero").FormattedValue * 1 = 277 Then
                Beep()
            End If

            ' Making each row current before the call means Pesquisa_C170S runs once per listed
            ' sale, with that sale's row selected.
            grdC100S.CurrentCell = grdC100S.Rows(X).Cells(1)
            Pesquisa_C170S()
        Next
    End Sub
End Class
