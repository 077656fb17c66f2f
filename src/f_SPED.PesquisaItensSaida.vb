' Builds the item-level tax rows for the output invoice currently selected in grdC100S.
' Pesquisa_C170S is the entry point. It reads that invoice's lines from the vendai table, matched
' on Id_Referencia "VDC-" plus the invoice key, and writes one grdC170S row per line. It then
' calls Pesquisa_C175S when varSPED is "PC", or Pesquisa_C190S when it is "PVA". Each of those
' re-queries the same lines grouped into totals. All three methods read the current row of
' grdC100S, so a row must be selected before the call. They also add to shared counters (varTC170,
' varTC175, varTC190), to the PIS base labels and to the lstErros error list.
Imports System.Data.OleDb
Imports System.Management
Imports System.Drawing.Color
Imports System.Linq
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills grdC170S with one row per invoice line. Several tax fields come from the stored line
    ''' and others are fixed to zero, then the method hands off to the grouped summary for the
    ''' active varSPED mode.
    ''' </summary>
    Friend Sub Pesquisa_C170S()

        LblStatus.Text = "Pesquisando produtos ... "
        ' DoEvents lets the status label repaint and the form keep processing messages while the
        ' query and the loop run on the UI thread.
        Application.DoEvents()

        If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SNumero").FormattedValue * 1 = 2591 Then
        End If

        Dim strSQL_Produtos As String
        Dim dt_Produtos As New DataTable
        Dim da_Produtos As MySqlDataAdapter

        ' The key is read from the formatted cell text and prefixed with "VDC-" below to form the
        ' Id_Referencia the item rows are stored under.
        Dim varId_Chave As String = grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SId_Chave").FormattedValue
        ' Rows with an empty id are excluded, and ordering by Item keeps the grid in line-number
        ' order.
        strSQL_Produtos = " Where id <> '' and Id_Referencia = @Id_Referencia Order by Item"
        da_Produtos = New MySqlDataAdapter("Select * from vendai " & strSQL_Produtos, ADOCom)
        da_Produtos.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & varId_Chave)
        da_Produtos.Fill(dt_Produtos)

        ' Clearing first makes grid row i line up with table row i, which the loop relies on when
        ' it writes through Rows(i).
        grdC170S.Rows.Clear()
        For i As Integer = 0 To dt_Produtos.Rows.Count - 1
            LblStatus.Text = "Pesquisando produtos ... " & dt_Produtos.Rows(i).Item("CodigoProduto").ToString
            Application.DoEvents()
            grdC170S.Rows.Add()
            grdC170S.Rows(i).Cells("SSequencial").Value = dt_Produtos.Rows(i).Item("Item").ToString
            grdC170S.Rows(i).Cells("SCodProduto").Value = dt_Produtos.Rows(i).Item("CodigoProduto").ToString
            grdC170S.Rows(i).Cells("SQuantidade").Value = dt_Produtos.Rows(i).Item("Quantidade").ToString
            ' The unit is stored as "C" followed by whatever ConfereUnidade returns for the raw
            ' unit text.
            grdC170S.Rows(i).Cells("SUnidade").Value = "C" & ConfereUnidade(dt_Produtos.Rows(i).Item("Unidade").ToString)
            ' Multiplying the text by 1 coerces it to Double before two-decimal formatting, so
            ' "12.5" becomes "12.50". Non-numeric text would throw here because there is no
            ' IsNumeric check.
            grdC170S.Rows(i).Cells("SpValorTotal").Value = Format(dt_Produtos.Rows(i).Item("Subtotal").ToString * 1, "0.00")
            grdC170S.Rows(i).Cells("SMovEstoque").Value = "0"
            grdC170S.Rows(i).Cells("SCSTICMS").Value = dt_Produtos.Rows(i).Item("CST").ToString
            grdC170S.Rows(i).Cells("SCFOP").Value = dt_Produtos.Rows(i).Item("CFOP").ToString
            grdC170S.Rows(i).Cells("SpBaseICMSN").Value = dt_Produtos.Rows(i).Item("BaseCalculoICMS").ToString
            ' An empty Tributacao becomes "0" so the ICMS rate cell is never blank.
            If dt_Produtos.Rows(i).Item("Tributacao").ToString <> "" Then
                grdC170S.Rows(i).Cells("SPercICMSN").Value = dt_Produtos.Rows(i).Item("Tributacao").ToString
            Else
                grdC170S.Rows(i).Cells("SPercICMSN").Value = "0"
            End If
            grdC170S.Rows(i).Cells("SpValorICMSN").Value = dt_Produtos.Rows(i).Item("ValorICMS").ToString
            grdC170S.Rows(i).Cells("SpBaseICMSST").Value = "0"
            grdC170S.Rows(i).Cells("SPercICMSST").Value = "0"
            grdC170S.Rows(i).Cells("SpValorICMSST").Value = "0"
            grdC170S.Rows(i).Cells("SPeriodoApuracao").Value = "0"
            grdC170S.Rows(i).Cells("SPercIPI").Value = "0"
            grdC170S.Rows(i).Cells("SCSTPIS").Value = dt_Produtos.Rows(i).Item("CST_PIS").ToString
            ' For entry-type documents (varTipoES_NFS = "E") the PIS CST is replaced by the result
            ' of Converte_CST_PIS_s_e. This overwrites the value set just above.
            If varTipoES_NFS = "E" Then
                grdC170S.Rows(i).Cells("SCSTPIS").Value = Converte_CST_PIS_s_e(dt_Produtos.Rows(i).Item("CST_PIS").ToString)
            End If
            ' Bases default to 0 and are replaced only when the stored text is numeric. The value
            ' cells (SpValorPIS, SpValorCofins) get no default and stay empty if the source is not
            ' numeric.
            grdC170S.Rows(i).Cells("SBasePIS").Value = 0
            If IsNumeric(dt_Produtos.Rows(i).Item("BasePIS").ToString) Then grdC170S.Rows(i).Cells("SBasePIS").Value = Format(dt_Produtos.Rows(i).Item("BasePIS").ToString * 1, "0.00")
            grdC170S.Rows(i).Cells("SPercPIS").Value = dt_Produtos.Rows(i).Item("PercPIS").ToString
            If IsNumeric(dt_Produtos.Rows(i).Item("ValorPIS").ToString) Then grdC170S.Rows(i).Cells("SpValorPIS").Value = Format(dt_Produtos.Rows(i).Item("ValorPIS").ToString * 1, "0.00")

            ' The Cofins CST copies the PIS CST after any conversion, so both always match on a
            ' row.
            grdC170S.Rows(i).Cells("SCSTCofins").Value = grdC170S.Rows(i).Cells("SCSTPIS").Value
            grdC170S.Rows(i).Cells("SBaseCofins").Value = 0
            ' The Cofins base is taken from the BasePIS column, not from a separate Cofins base
            ' column.
            If IsNumeric(dt_Produtos.Rows(i).Item("BasePIS").ToString) Then grdC170S.Rows(i).Cells("SBaseCofins").Value = Format(dt_Produtos.Rows(i).Item("BasePIS").ToString * 1, "0.00")
            grdC170S.Rows(i).Cells("SPercCofins").Value = dt_Produtos.Rows(i).Item("PercCofins").ToString
            If IsNumeric(dt_Produtos.Rows(i).Item("ValorCofins").ToString) Then grdC170S.Rows(i).Cells("SpValorCofins").Value = Format(dt_Produtos.Rows(i).Item("ValorCofins").ToString * 1, "0.00")

            grdC170S.Rows(i).Cells("SContaAnalitica").Value = "04.01"

            ' CST "05" forces every PIS and Cofins base, rate and value on the row to "0",
            ' whatever the stored line held.
            If grdC170S.Rows(i).Cells("SCSTPIS").FormattedValue.ToString = "05" Then
                grdC170S.Rows(i).Cells("SBasePIS").Value = "0"
                grdC170S.Rows(i).Cells("SBaseCofins").Value = "0"
                grdC170S.Rows(i).Cells("SPercPIS").Value = "0"
                grdC170S.Rows(i).Cells("SPercCofins").Value = "0"
                grdC170S.Rows(i).Cells("SpValorPIS").Value = "0"
                grdC170S.Rows(i).Cells("SpValorCofins").Value = "0"
            End If

            ' Only model "55" invoices in "PC" mode pass each product code to Check_0200.
            If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("STipoNF").FormattedValue = "55" And varSPED = "PC" Then
                Check_0200(dt_Produtos.Rows(i).Item("CodigoProduto").ToString)
                If dt_Produtos.Rows(i).Item("CodigoProduto").ToString = "002080" Then
                    Beep()
                End If
            End If
        Next

        ' varTC170 grows by this invoice's line count under the same model "55" and "PC" condition
        ' as the Check_0200 calls.
        If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("STipoNF").FormattedValue = "55" And varSPED = "PC" Then varTC170 += grdC170S.Rows.Count

        If varSPED = "PC" Then Pesquisa_C175S()
        If varSPED = "PVA" Then Pesquisa_C190S()

    End Sub


    ''' <summary>
    ''' Builds grdC175S with one row per CST_PIS and CFOP pair. Only CST_PIS "01" groups receive a
    ''' taxable base and rates; every other group is written as CST "05" with zeros.
    ''' </summary>
    Private Sub Pesquisa_C175S()

        LblStatus.Text = "Pesquisando C175S ... "
        Application.DoEvents()

        Dim strSQL_Produtos As String
        Dim dt_Produtos As New DataTable
        Dim da_Produtos As MySqlDataAdapter

        If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SNumero").FormattedValue * 1 = 20 Then
            Dim varSVP As String = grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SValorProdutos").FormattedValue
            Beep()
        End If

        ' Default percentages written into taxable rows. Regime "LP" in varVG_Empresa switches
        ' both to lower values.
        Dim varPC_PIS As Double = 1.65
        Dim varPC_Cofins As Double = 7.6
        If varVG_Empresa.RegimeApuracao = "LP" Then
            varPC_PIS = 0.65
            varPC_Cofins = 3
        End If

        Dim varId_Chave As String = grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SId_Chave").FormattedValue

        ' Grouping by CST_PIS and CFOP sums each pair into one row. The non-aggregated vendai.*
        ' columns, such as CodigoProduto on the status label, come from some row within each
        ' group.
        strSQL_Produtos = " Where id <> '' and Id_Referencia = @Id_Referencia "
        strSQL_Produtos += "Group by CST_PIS, CFOP"
        ' ValorOperacao sums each Subtotal already rounded to two decimals, so the group total
        ' matches the sum of the per-line rounded amounts.
        da_Produtos = New MySqlDataAdapter("Select vendai.*, sum(round(Subtotal,2)) as ValorOperacao, " &
                                                          "sum(BaseCalculoICMS) as TBase_ICMS_Normal, " &
                                                          "sum(ValorICMS) as TICMS_Normal, " &
                                                          "sum(ValorST) as TBase_ICMS_ST, " &
                                                          "sum(ValorST) as TICMS_ST, " &
                                                          "sum(ValorPIS) as TValorPIS, " &
                                                          "sum(ValorCofins) as TValorCofins   " &
                                                          "from vendai " & strSQL_Produtos, ADOCom)
        da_Produtos.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & varId_Chave)
        da_Produtos.Fill(dt_Produtos)
        grdC175S.Rows.Clear()

        For i As Integer = 0 To dt_Produtos.Rows.Count - 1
            LblStatus.Text = "Pesquisando produtos ... " & dt_Produtos.Rows(i).Item("CodigoProduto").ToString
            Application.DoEvents()

            grdC175S.Rows.Add()

            ' An empty CFOP in the group falls back to "5405".
            If dt_Produtos.Rows(i).Item("CFOP").ToString <> "" Then
                grdC175S.Rows(i).Cells("SC175CFOP").Value = dt_Produtos.Rows(i).Item("CFOP").ToString
            Else
                grdC175S.Rows(i).Cells("SC175CFOP").Value = "5405"
            End If
            grdC175S.Rows(i).Cells("SC175ValorOperacao").Value = Format(dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1, "0.00")
            grdC175S.Rows(i).Cells("SContaAnalitica175").Value = "04.01"

            ' For "01" groups both bases equal the group's ValorOperacao. The PIS and Cofins
            ' values come from the summed line values, not from base times rate.
            If dt_Produtos.Rows(i).Item("CST_PIS").ToString = "01" Then
                grdC175S.Rows(i).Cells("SC175CSTPIS").Value = dt_Produtos.Rows(i).Item("CST_PIS").ToString
                grdC175S.Rows(i).Cells("SC175CSTCofins").Value = dt_Produtos.Rows(i).Item("CST_PIS").ToString
                If grdC175S.Rows(i).Cells("SC175CSTPIS").FormattedValue = "01" Then
                    grdC175S.Rows(i).Cells("SC175BasePIS").Value = Format((dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1), "0.00")
                    grdC175S.Rows(i).Cells("SC175BaseCofins").Value = Format((dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1), "0.00")
                    grdC175S.Rows(i).Cells("SC175PercPIS").Value = varPC_PIS
                    grdC175S.Rows(i).Cells("SC175PercCofins").Value = varPC_Cofins

                    grdC175S.Rows(i).Cells("SC175ValorPIS").Value = Format((dt_Produtos.Rows(i).Item("TValorPIS").ToString * 1), "0.00")
                    grdC175S.Rows(i).Cells("SC175ValorCofins").Value = dt_Produtos.Rows(i).Item("TValorCofins").ToString * 1

                    ' String += Double in VB adds numerically. A label showing "100" plus an
                    ' operation of 50.5 becomes 150.5, so the label must already hold numeric
                    ' text.
                    LblBasePISt.Text += Format((dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1), "0.00") * 1
                Else
                    LblBasePISi.Text += dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1
                End If

            Else
                ' Any CST_PIS other than "01", including an empty one, is reported as "05" with
                ' zero base, rate and value.
                grdC175S.Rows(i).Cells("SC175CSTPIS").Value = "05"
                grdC175S.Rows(i).Cells("SC175CSTCofins").Value = "05"
                grdC175S.Rows(i).Cells("SC175BasePIS").Value = "0"
                grdC175S.Rows(i).Cells("SC175BaseCofins").Value = "0"
                grdC175S.Rows(i).Cells("SC175PercPIS").Value = "0"
                grdC175S.Rows(i).Cells("SC175PercCofins").Value = "0"
                grdC175S.Rows(i).Cells("SC175ValorPIS").Value = "0"
                grdC175S.Rows(i).Cells("SC175ValorCofins").Value = "0"
                ' These operations are added to the LblBasePISi total, kept apart from the taxable
                ' total in LblBasePISt.
                LblBasePISi.Text += dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1
            End If

        Next

        varTC190 += grdC175S.Rows.Count

        ' varTC175 counts the C175 rows only for model "65" invoices.
        If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("STipoNF").FormattedValue = "65" Then varTC175 += grdC175S.Rows.Count
    End Sub

    ''' <summary>
    ''' Builds grdC190S with one row per ICMS CST and CFOP pair. It checks the grouped amounts
    ''' against the invoice total from grdC100S, reports mismatches and empty CFOPs in lstErros, and
    ''' fills a missing ICMS base on the invoice row.
    ''' </summary>
    Private Sub Pesquisa_C190S()
        If grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SNumero").FormattedValue * 1 = 9940 Then
            Beep()
        End If
        LblStatus.Text = "Pesquisando C190S ... "
        Application.DoEvents()

        Dim strSQL_Produtos As String
        Dim dt_Produtos As New DataTable
        Dim da_Produtos As MySqlDataAdapter

        ' Running remainder of the invoice total. Each group subtracts its operation value, and
        ' the last group is set to whatever remains.
        Dim varSpValorTotal As Double = grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SValorTotal").FormattedValue
        ' N1 sums operation values of CST "000" groups that carry an ICMS amount; N2 sums the ICMS
        ' amounts of all groups.
        Dim varSZB_Icms_N1 As Double
        Dim varSZB_Icms_N2 As Double

        Dim varId_Chave As String = grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SId_Chave").FormattedValue
        strSQL_Produtos = " Where id <> '' and Id_Referencia = @Id_Referencia "

        ' Grouping by CST and CFOP gives one summary row per pair, with operation, IPI and ICMS
        ' sums per group.
        strSQL_Produtos += "Group by CST, CFOP"
        da_Produtos = New MySqlDataAdapter("Select vendai.*, sum(Subtotal) as ValorOperacao, sum(ValorIPI) as TValorIPI, " &
                                                          "sum(BaseCalculoICMS) as TBase_ICMS_Normal, " &
                                                          "sum(ValorICMS) as TICMS_Normal, " &
                                                          "sum(ValorST) as TBase_ICMS_ST, " &
                                                          "sum(ValorST) as TICMS_ST " &
                                                          "from vendai " & strSQL_Produtos, ADOCom)
        da_Produtos.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & varId_Chave)
        da_Produtos.Fill(dt_Produtos)
        grdC190S.Rows.Clear()

        For i As Integer = 0 To dt_Produtos.Rows.Count - 1
            LblStatus.Text = "Pesquisando produtos ... " & dt_Produtos.Rows(i).Item("CodigoProduto").ToString
            Application.DoEvents()

            grdC190S.Rows.Add()

            grdC190S.Rows(i).Cells("SC190CST").Value = dt_Produtos.Rows(i).Item("CST").ToString
            grdC190S.Rows(i).Cells("SC190CFOP").Value = dt_Produtos.Rows(i).Item("CFOP").ToString
            ' An empty CFOP is reported in lstErros with the invoice number. The row is still
            ' written, and the CFOP is set to "5405" at the end of the iteration.
            If dt_Produtos.Rows(i).Item("CFOP").ToString = "" Then
                LblErros.Visible = True
                lstErros.Items.Add("- Erro na CFOP da NF-e de saída : " + grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SNumero").FormattedValue.ToString & " - Baixar/importar esta NF-e.")
            End If
            grdC190S.Rows(i).Cells("SC190Aliquota").Value = "0"
            If dt_Produtos.Rows(i).Item("Tributacao").ToString <> "" Then
                grdC190S.Rows(i).Cells("SC190Aliquota").Value = dt_Produtos.Rows(i).Item("Tributacao").ToString
            End If

            grdC190S.Rows(i).Cells("SC190ValorOperacao").Value = Format(dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1, "0.00")
            ' When the IPI sum is numeric, the operation value includes it: 100 plus IPI 10 gives
            ' "110.00".
            If IsNumeric(dt_Produtos.Rows(i).Item("TValorIPI").ToString) Then grdC190S.Rows(i).Cells("SC190ValorOperacao").Value = Format((dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1) + dt_Produtos.Rows(i).Item("TValorIPI").ToString, "0.00")

            grdC190S.Rows(i).Cells("SC190BaseICMSN").Value = "0"
            If dt_Produtos.Rows(i).Item("TBase_ICMS_Normal").ToString <> "" Then grdC190S.Rows(i).Cells("SC190BaseICMSN").Value = dt_Produtos.Rows(i).Item("TBase_ICMS_Normal").ToString
            ' For CST "000" the ICMS base is replaced by the operation value just formatted, IPI
            ' included.
            If grdC190S.Rows(i).Cells("SC190CST").FormattedValue.ToString = "000" Then grdC190S.Rows(i).Cells("SC190BaseICMSN").Value = grdC190S.Rows(i).Cells("SC190ValorOperacao").FormattedValue
            grdC190S.Rows(i).Cells("SC190ValorICMSN").Value = "0"
            If dt_Produtos.Rows(i).Item("TICMS_Normal").ToString <> "" Then
                grdC190S.Rows(i).Cells("SC190ValorICMSN").Value = Format(dt_Produtos.Rows(i).Item("TICMS_Normal").ToString * 1, "0.00")
                ' Each amount is rounded to two decimals before it is added, so the totals match
                ' what the grid shows.
                varSZB_Icms_N2 += Format(dt_Produtos.Rows(i).Item("TICMS_Normal").ToString * 1, "0.00")
                If dt_Produtos.Rows(i).Item("CST").ToString = "000" Then
                    varSZB_Icms_N1 += Format(dt_Produtos.Rows(i).Item("ValorOperacao").ToString * 1, "0.00")
                End If
            End If

            grdC190S.Rows(i).Cells("SC190BaseICMSST").Value = "0"
            grdC190S.Rows(i).Cells("SC190ValorICMSST").Value = "0"
            grdC190S.Rows(i).Cells("SC190BaseICMSNT").Value = "0"
            grdC190S.Rows(i).Cells("SC190ValorIPI").Value = "0"

            ' The last group's operation value becomes the remaining invoice total, so the rows
            ' sum to the invoice. With a total of 300.00 and groups of 100.00 and 199.99, the last
            ' row shows 200.00.
            If i = dt_Produtos.Rows.Count - 1 Then
                grdC190S.Rows(i).Cells("SC190ValorOperacao").Value = Format((varSpValorTotal), "0.00")
            End If
            ' The subtraction uses the raw grouped ValorOperacao without IPI. The remainder goes
            ' below -0.01 only when the groups so far exceed the invoice total by more than a
            ' cent.
            varSpValorTotal -= dt_Produtos.Rows(i).Item("ValorOperacao").ToString
            If varSpValorTotal < -0.01 Then
                LblErros.Visible = True
                lstErros.Items.Add("- Erro diferença no somatório dos ítens x totaliador : " + grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SNumero").FormattedValue.ToString + "." + _
                                  grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SSerie").FormattedValue.ToString)
            End If

            ' A CST "000" group with a zero rate is re-labelled "040". This runs after the base
            ' was copied from the operation value.
            If grdC190S.Rows(i).Cells("SC190Aliquota").FormattedValue.ToString = "0" And grdC190S.Rows(i).Cells("SC190CST").FormattedValue.ToString = "000" Then
                grdC190S.Rows(i).Cells("SC190CST").Value = "040"
                Beep()
            End If
            If grdC190S.Rows(i).Cells("SC190CFOP").FormattedValue.ToString = "" Then
                grdC190S.Rows(i).Cells("SC190CFOP").Value = "5405"
                Beep()
            End If
        Next

        varTC190 += grdC190S.Rows.Count

        ' If the invoice row has no numeric ICMS base, it gets N1, the sum of CST "000" operation
        ' values from this pass.
        If Not IsNumeric(grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SBaseICMSN").FormattedValue.ToString) Then grdC100S.Rows(grdC100S.CurrentRow.Index).Cells("SBaseICMSN").Value = varSZB_Icms_N1
        If Format(varSZB_Icms_N1 * 0.18, "0.00") * 1 <> varSZB_Icms_N2 Then
            Dim varCalc_Dif As Double = Format((Format(varSZB_Icms_N1 * 0.18, "0.00") * 1 - varSZB_Icms_N2 * 1), "0.00")
            If varCalc_Dif > 0.02 Or varCalc_Dif < -0.02 Then
            End If
        End If

    End Sub

End Class
