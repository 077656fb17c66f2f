' Builds the monthly sales breakdowns on this form: by product group (grd1, Chart2), by payment
' method (grd2, Chart3), by salesperson (grd3, Chart4), and a per-day line for one group on
' Chart1. Each query uses the month picked in cmdMesAno and the store in varVG_Empresa.CodigoLoja.
' Sales queries (type '001' or '051') fill grd2 and grd3 and feed grdInc. Return queries (type
' '003') then adjust the rows already in grd1, grd2 or grd3 by matching code, and amounts with no
' match go to an "Outros" row. The payment and salesperson grids are cut to ten rows, and each
' chart builder reads its grid after these steps, so it must run last.
Imports ZenteVio.BancoDados
Imports MySql.Data.MySqlClient

Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    '==============================================================================================
    '========================================= Vendas por Grupo ===================================

    Public Sub Procura_EstGrupos(Optional ByVal varDia As String = "")

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM") & varDia

        ' Selects type '003' documents (the returns) dated in the chosen month, excluding Situacao
        ' '2' and SituacaoNF '99', for documents with no store or with the current store. Year and
        ' month are written into the SQL as text; only the store goes in as a parameter.
        Dim varWHERE As String = " VendaC.CodigoTipoVenda = '003' " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 " and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""
        ' The first three characters of the group code form CodigoGG, the key matched against
        ' grd1's CodigoGrupo. For example, a product with group '01204' joins group row '012' and
        ' is counted under CodigoGG '012'.
        Dim varCampos As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        '' FILTRA PRODUTOS
        Dim varProduto As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        varProduto = varProduto &
            " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        '' FILTRA CONVERSOR
        Dim varSQLE As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varSQLM = "Select sum(vendai.subtotal) as Valor, " & varCampos & " from vendai"
        ' One row per three-character group, largest return total first.
        varSQLM = varSQLM & varSQLE & varProduto & " Where " & varWHERE &
            " Group by CodigoGG " &
            "Order by sum(vendai.subtotal) desc"

        ''

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.Fill(Ds)

        Dim varAchei As Boolean = False
        Dim n As Integer

        ' Each group's return total is subtracted from the grd1 row whose CodigoGrupo text equals
        ' CodigoGG. For example, a return total of 150 for '012' turns a row showing 1000 into
        ' 850.
        For i = 0 To Ds.Rows.Count - 1
            varAchei = False
            For n = 0 To grd1.Rows.Count - 1
                If grd1.Rows(n).Cells("CodigoGrupo").FormattedValue.ToString = Ds.Rows(i).Item("CodigoGG").ToString Then
                    grd1.Rows(n).Cells("Valor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                    varAchei = True
                    Exit For
                End If
            Next
            ' With no matching group, only the last grid row is checked for an existing "Outros"
            ' row.
            If varAchei = False Then
                n = grd1.Rows.Count - 1
                If n >= 0 AndAlso grd1.Rows(n).Cells("CodigoGrupo").FormattedValue.ToString = "Outros" Then
                    grd1.Rows(n).Cells("Valor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                Else
                    ' The last row is a group's own (or there is none): the return goes to a new
                    ' "Outros" row at the end (Valor is the first column of the grid's table).
                    CType(grd1.DataSource, DataTable).Rows.Add(0)
                    ' The new row is now the last one, so later unmatched groups in this same loop
                    ' find it and subtract from it instead of adding another.
                    n = grd1.Rows.Count - 1
                    grd1.Rows(n).Cells("Valor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                    grd1.Rows(n).Cells("Grupo").Value = "Outros"
                    grd1.Rows(n).Cells("CodigoGrupo").Value = "Outros"
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds Chart2 as one pie series from grd1's current rows, so it reflects the returns only
    ''' if Procura_EstGrupos ran first. Point X is the row position plus one and Y is the Valor
    ''' cell.
    ''' </summary>
    Private Sub Monta_Grafico_Grupos()

        Dim Valor As Double
        ' Clearing first keeps repeated refreshes from stacking series on the chart.
        Chart2.Series.Clear()
        Chart2.Series.Add("Series1")
        Chart2.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        For i = 0 To grd1.Rows.Count - 1

            Valor = CDbl(grd1.Rows(i).Cells("Valor").FormattedValue.ToString) * 1
            Chart2.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint((i + 1), Valor))

            ' A blank group name is set to "Outros" in the grid itself, not only in the chart
            ' label.
            If grd1.Rows(i).Cells("Grupo").FormattedValue.ToString = "" Then
                grd1.Rows(i).Cells("Grupo").Value = "Outros"
            End If
            ' Axis labels keep the first 15 characters of the group name.
            Chart2.Series("Series1").Points(i).AxisLabel = Mid(grd1.Rows(i).Cells("Grupo").FormattedValue.ToString, 1, 15)
        Next i

        ' Label text is made transparent, so the slices show no text.
        Chart2.Series("Series1").LabelForeColor = Color.Transparent

    End Sub

    '==============================================================================================
    '========================================= Vendas por Incorporador ===================================

    Public Sub Procura_VdInc(ByVal varTipo As String, ByVal varCodigo As String, ByVal varNome As String)
        ' Shows the processing label and lets the form repaint before the query blocks the UI
        ' thread.
        LblProcessando.Visible = True
        Application.DoEvents()

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        ' Sales of type '001' or '051' in the chosen month, with the same exclusions and store
        ' filter as the return queries.
        Dim varWHERE As String = " ( VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051' ) " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 " and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""
        Dim varCampos As String

        ' Only varTipo "G" builds a query: sales of the one group whose first three characters
        ' equal varCodigo, summed per operation date, with the day of the month returned as Dia.
        If varTipo = "G" Then
            varWHERE = varWHERE & " and mid(produtos_grupos.Codigo, 1, 3) = @Codigo "
            varCampos = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, day(VendaC.Data) as Dia"

            '' FILTRA PRODUTOS
            Dim varProduto As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
            varProduto = varProduto &
                " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

            '' FILTRA CONVERSOR
            varProduto = varProduto & " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

            varSQLM = "Select sum(vendai.subtotal) as Valor, " & varCampos & " from vendai"
            varSQLM = varSQLM & varProduto & " Where " & varWHERE &
                " Group by VendaC.DataOperacao " &
                "Order by VendaC.DataOperacao"

        End If
        ''

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        ' With AutoGenerateColumns off, grdInc keeps only its designed columns and fills them by
        ' their DataPropertyName.
        grdInc.AutoGenerateColumns = False
        cmd.Fill(Ds)
        grdInc.DataSource = Ds

        ' Plots the per-day totals just bound into grdInc as a new line on Chart1.
        Monta_Grafico_Inc(varCodigo, varNome)

    End Sub

    ''' <summary>
    ''' Runs the same return query as Procura_EstVendedor (item totals of type '003' per
    ''' salesperson) and subtracts each total from the grd3 row with the same CodVendedor. Unlike
    ''' Procura_EstVendedor, it never adds a row.
    ''' </summary>
    Public Sub Procura_EstInc(ByVal varTipo As String, ByVal varCodigo As String)

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varWHERE As String = " VendaC.CodigoTipoVenda = '003' " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 " and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""
        ' Salesperson code and name come from usuarios, joined on the header's CodigoVendedor.
        Dim varCampos As String = " vendac.CodigoVendedor, usuarios.nome as Vendedor "

        '' FILTRA PRODUTOS
        Dim varProduto As String = " "

        '' FILTRA CONVERSOR
        varProduto = varProduto & " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varProduto = varProduto & " left join usuarios on usuarios.codigo = vendac.Codigovendedor "

        varSQLM = "Select sum(vendai.subtotal) as Valor, " & varCampos & " from vendai"
        varSQLM = varSQLM & varProduto & " Where " & varWHERE &
            " Group by vendac.CodigoVendedor " &
            "Order by sum(vendai.subtotal) desc"

        ''

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.Fill(Ds)

        Dim varAchei As Boolean = False

        For i = 0 To Ds.Rows.Count - 1
            varAchei = False
            For n = 0 To grd3.Rows.Count - 1
                ' The cell value is compared with the salesperson code as text.
                If grd3.Rows(n).Cells("CodVendedor").Value = Ds.Rows(i).Item("CodigoVendedor").ToString Then
                    grd3.Rows(n).Cells("VdValor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                    varAchei = True
                    Exit For
                End If
            Next
            If varAchei = False Then
                ' Unmatched returns only touch row 9, and only when grd3 holds at least ten rows.
                ' If row 9 is not "Outros", an unmatched return changes
                ' nothing.
                If grd3.Rows.Count > 9 AndAlso grd3.Rows(9).Cells("CodVendedor").Value = "Outros" Then
                    grd3.Rows(9).Cells("VdValor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                End If
            End If
        Next i

    End Sub

    '==============================================================================================
    '========================================= Vendas por Pagamento ==========================================
    Public Sub Procura_VdPgtos()

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        ' Payments are tied to their sale header the same way items are, through 'VDC-' plus
        ' id_Chave, and are filtered by the header's type, month, status and store.
        Dim varWHERE As String = " (VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051') " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 " and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""

        '' FILTRA CONVERSOR
        Dim varSQLE As String = " Left Join vendac on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave) "

        ' With Caixa-MostraCD at "0", payments are grouped by code alone, and 'Crédito', 'Débito'
        ' and 'Parcelado' are stripped from the description, so rows that differ only in tipocd
        ' merge into one. Otherwise each code and tipocd pair is its own row.
        If Config_VeltaTia("Caixa-MostraCD", "0", False, False, "*", "") = "0" Then

            Dim varCampos As String = "pagamentos.codigopagamento as CodigoPgto, REPLACE(REPLACE(REPLACE(pagamentos.descricaopagamento, 'Crédito',''), 'Débito',''), 'Parcelado','') as DPagamento"
            varSQLM = "Select " & varCampos & ", sum(pagamentos.valor) as ValorPgto from pagamentos " & varSQLE & " "
            varSQLM = varSQLM & " Where " & varWHERE &
                        " Group by pagamentos.codigopagamento " &
                        "Order by  sum(pagamentos.valor) desc"
            ''

        Else

            Dim varCampos As String = "pagamentos.codigopagamento as CodigoPgto, pagamentos.descricaopagamento as DPagamento"
            varSQLM = "Select " & varCampos & ", sum(pagamentos.valor) as ValorPgto from pagamentos " & varSQLE & " "
            varSQLM = varSQLM & " Where " & varWHERE &
                        " Group by pagamentos.codigopagamento, pagamentos.tipocd " &
                        " Order by  sum(pagamentos.valor) desc"
            ''

        End If

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        ' Columns are bound by their DataPropertyName, so the aliases CodigoPgto, DPagamento and
        ' ValorPgto must match the designed columns.
        grd2.AutoGenerateColumns = False
        cmd.Fill(Ds)
        grd2.DataSource = Ds
        ' Returns are merged before the fold below, while each payment still has its own row and
        ' code. After the fold, folded codes would no longer be in the grid to match.
        Procura_EstPgtos()

        ' More than ten rows are cut to ten: rows 9 onward are summed into row 9, which is
        ' relabelled "Outros". For example, with 13 rows, rows 9 to 12 are summed, the last three
        ' are removed, and 10 remain.
        If grd2.Rows.Count > 10 Then
            ' Concentra os menores valores em outros
            Dim Total As Double = 0
            For i = 9 To grd2.Rows.Count - 1
                Total += CDbl(grd2.Rows(i).Cells("ValorPgto").FormattedValue.ToString) * 1
            Next
            ' The loop runs Count minus 10 times and always removes the current last row, so rows
            ' 0 to 9 stay in place.
            For i = 10 To grd2.Rows.Count - 1
                grd2.Rows.Remove(grd2.Rows(grd2.Rows.Count - 1))
            Next
            ' Only the Pagamento text becomes "Outros"; the CodigoPgto cell of row 9 keeps its
            ' original code.
            grd2.Rows(9).Cells("ValorPgto").Value = Total
            grd2.Rows(9).Cells("Pagamento").Value = "Outros"
        End If

        ' The chart is built from grd2 only after the returns and the fold have been applied.
        Monta_Grafico_Pgtos()
        grd2.Refresh()

    End Sub

    ''' <summary>
    ''' Adds the month's type '003' payment totals into grd2's ValorPgto. Here amounts are added,
    ''' while the group and salesperson adjustments subtract.
    ''' </summary>
    Public Sub Procura_EstPgtos()

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varWHERE As String = " VendaC.CodigoTipoVenda = '003' " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 "and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""

        '' FILTRA CONVERSOR
        Dim varSQLE As String = " Left Join vendac on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave) "

        ' Always grouped by code and tipocd. When Caixa-MostraCD is "0", several rows here can
        ' share one code, and each of them adds into the same grd2 row.
        Dim varCampos As String = "pagamentos.codigopagamento as CodigoPgto, pagamentos.descricaopagamento as DPagamento"
        varSQLM = "Select " & varCampos & ", sum(pagamentos.valor) as ValorPgto from pagamentos " & varSQLE & " "
        varSQLM = varSQLM & " Where " & varWHERE &
        " Group by pagamentos.codigopagamento, pagamentos.tipocd " &
        " Order by  sum(pagamentos.valor) desc"

        ''

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.Fill(Ds)

        Dim varAchei As Boolean = False
        Dim n As Integer

        For i = 0 To Ds.Rows.Count - 1
            varAchei = False
            For n = 0 To grd2.Rows.Count - 1
                ' The grid cell is compared with the payment code as text; the first matching row
                ' takes the amount.
                If grd2.Rows(n).Cells("CodigoPgto").Value = Ds.Rows(i).Item("CodigoPgto").ToString Then
                    grd2.Rows(n).Cells("ValorPgto").Value += CDbl(Ds.Rows(i).Item("ValorPgto").ToString) * 1
                    varAchei = True
                    Exit For
                Else
                End If
            Next
            If varAchei = False Then
                n = grd2.Rows.Count - 1
                ' Within Procura_VdPgtos this runs before the fold, so an "Outros" last row here
                ' can only be one created earlier in this same loop.
                If n >= 0 AndAlso grd2.Rows(n).Cells("CodigoPgto").FormattedValue.ToString = "Outros" Then
                    grd2.Rows(n).Cells("ValorPgto").Value += CDbl(Ds.Rows(i).Item("ValorPgto").ToString) * 1
                Else
                    ' The last row is a payment's own (or there is none): the return goes to a new
                    ' "Outros" row at the end (ValorPgto is the third column of the grid's table).
                    CType(grd2.DataSource, DataTable).Rows.Add(Nothing, Nothing, 0)
                    n = grd2.Rows.Count - 1
                    grd2.Rows(n).Cells("ValorPgto").Value += CDbl(Ds.Rows(i).Item("ValorPgto").ToString) * 1
                    grd2.Rows(n).Cells("Pagamento").Value = "Outros"
                    grd2.Rows(n).Cells("CodigoPgto").Value = "Outros"
                End If

            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds the same pie layout as Monta_Grafico_Grupos, this time over grd2.
    ''' </summary>
    Private Sub Monta_Grafico_Pgtos()

        Dim Valor As Double

        Chart3.Series.Clear()
        Chart3.Series.Add("Series1")
        Chart3.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        For i = 0 To grd2.Rows.Count - 1

            Valor = CDbl(grd2.Rows(i).Cells("ValorPgto").FormattedValue.ToString) * 1
            Chart3.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint((i + 1), Valor))

            If grd2.Rows(i).Cells("Pagamento").FormattedValue.ToString = "" Then
                grd2.Rows(i).Cells("Pagamento").Value = "Outros"
            End If
            ' 'Cartão' is shortened to 'Crt.' before the 15-character cut, and only in the label.
            ' For example, 'Cartão Crédito Visa' becomes 'Crt. Crédito Vi'.
            Chart3.Series("Series1").Points(i).AxisLabel = Mid(grd2.Rows(i).Cells("Pagamento").FormattedValue.ToString.Replace("Cartão", "Crt."), 1, 15)
        Next i

        Chart3.Series("Series1").LabelForeColor = Color.Transparent

    End Sub

    '==============================================================================================
    '========================================= Vendas por Vendedor ===============================================

    Private Sub Procura_VdVend()

        ' Shows the processing label and repaints before the query runs.
        LblProcessando.Visible = True
        Application.DoEvents()

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varWHERE As String = " ( VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051' ) " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 " and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""

        Dim varCampos As String = " vendac.CodigoVendedor, usuarios.nome as Vendedor "

        '' FILTRA CONVERSOR
        Dim varSQLE As String = " "
        varSQLE = varSQLE & " left join usuarios on usuarios.codigo = vendac.Codigovendedor "

        ' Sales per salesperson come from the header's TotalVenda, while Procura_EstVendedor
        ' subtracts returns summed from item subtotals.
        varSQLM = "Select sum(vendac.TotalVenda) as Valor, " & varCampos & " from vendac"
        varSQLM = varSQLM & varSQLE & " Where " & varWHERE &
            " Group by vendac.CodigoVendedor " &
            "Order by sum(vendac.TotalVenda) desc"

        ''
        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        ' Only the designed grd3 columns are shown; they bind to Valor, CodigoVendedor and
        ' Vendedor through their DataPropertyName.
        grd3.AutoGenerateColumns = False
        cmd.Fill(Ds)
        grd3.DataSource = Ds

        ' Applies the same ten-row fold as Procura_VdPgtos, but here CodVendedor is set to
        ' "Outros". That value is what Procura_EstVendedor and Procura_EstInc look for when a
        ' return has no matching salesperson.
        If grd3.Rows.Count > 10 Then
            ' Concentra os menores valores em outros
            Dim Total As Double = 0
            For i = 9 To grd3.Rows.Count - 1
                Total += CDbl(grd3.Rows(i).Cells("VdValor").FormattedValue.ToString) * 1
            Next
            For i = 10 To grd3.Rows.Count - 1
                ' Removes the current last row Count minus 10 times, leaving rows 0 to 9.
                grd3.Rows.Remove(grd3.Rows(grd3.Rows.Count - 1))
            Next
            grd3.Rows(9).Cells("VdValor").Value = Total
            grd3.Rows(9).Cells("CodVendedor").Value = "Outros"
        End If

        ' This runs after the fold into "Outros". Returns of salespeople folded away match no row
        ' and are subtracted from the "Outros" row instead (a new one when there is none).
        Procura_EstVendedor()
        ' The chart reads grd3 after both the fold and the returns.
        Monta_Grafico_Vend()

    End Sub

    ''' <summary>
    ''' Runs from Procura_VdVend after the fold, with the same query as Procura_EstInc, but an
    ''' unmatched return can create a new "Outros" row.
    ''' </summary>
    Private Sub Procura_EstVendedor()

        '' Vendas - Grupos
        Dim cmd As MySqlDataAdapter
        ' Subtracts returns per salesperson from grd3. Unmatched ones go to the "Outros" row.
        Dim Ds As DataTable = New DataTable
        Dim varData As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varWHERE As String = " VendaC.CodigoTipoVenda = '003' " &
                                 "and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") &
                                 "' and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "' " &
                                 "and VendaC.Situacao <> '2' " &
                                 "and (SituacaoNF <> '99' or SituacaoNF is null) " &
                                 "and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varSQLM As String = ""
        Dim varCampos As String = " vendac.CodigoVendedor, usuarios.nome as Vendedor "

        '' FILTRA PRODUTOS
        Dim varProduto As String = " "

        '' FILTRA CONVERSOR
        varProduto = varProduto & " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varProduto = varProduto & " left join usuarios on usuarios.codigo = vendac.Codigovendedor "

        varSQLM = "Select sum(vendai.subtotal) as Valor, " & varCampos & " from vendai"
        varSQLM = varSQLM & varProduto & " Where " & varWHERE &
            " Group by vendac.CodigoVendedor " &
            "Order by sum(vendai.subtotal) desc"

        ''

        cmd = New MySqlDataAdapter(varSQLM, ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.Fill(Ds)

        Dim varAchei As Boolean = False
        Dim n As Integer

        For i = 0 To Ds.Rows.Count - 1
            varAchei = False
            For n = 0 To grd3.Rows.Count - 1
                ' The salesperson code is compared as text against each grd3 row in order.
                If grd3.Rows(n).Cells("CodVendedor").Value = Ds.Rows(i).Item("CodigoVendedor").ToString Then
                    grd3.Rows(n).Cells("VdValor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                    varAchei = True
                    Exit For
                Else
                End If
            Next
            If varAchei = False Then
                n = grd3.Rows.Count - 1
                ' The last row is "Outros" here when the fold in Procura_VdVend ran, or when an
                ' earlier unmatched return in this loop created that row.
                If n >= 0 AndAlso grd3.Rows(n).Cells("CodVendedor").FormattedValue.ToString = "Outros" Then
                    grd3.Rows(n).Cells("VdValor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                Else
                    ' The last row is a salesperson's own (or there is none): the return goes to a
                    ' new "Outros" row at the end (Valor is the first column of the grid's table).
                    CType(grd3.DataSource, DataTable).Rows.Add(0)
                    n = grd3.Rows.Count - 1
                    grd3.Rows(n).Cells("VdValor").Value -= CDbl(Ds.Rows(i).Item("Valor").ToString) * 1
                    grd3.Rows(n).Cells("Vendedor").Value = "Outros"
                    grd3.Rows(n).Cells("CodVendedor").Value = "Outros"
                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds a pie of grd3 the same way as the other charts, but the axis label uses the full
    ''' salesperson name without the 15-character cut.
    ''' </summary>
    Private Sub Monta_Grafico_Vend()

        Dim Valor As Double
        Chart4.Series.Clear()
        Chart4.Series.Add("Series1")
        Chart4.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        For i = 0 To grd3.Rows.Count - 1

            Valor = CDbl(grd3.Rows(i).Cells("VdValor").FormattedValue.ToString) * 1
            Chart4.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint((i + 1), Valor))

            If grd3.Rows(i).Cells("Vendedor").FormattedValue.ToString = "" Then
                grd3.Rows(i).Cells("Vendedor").Value = "Outros"
            End If
            Chart4.Series("Series1").Points(i).AxisLabel = grd3.Rows(i).Cells("Vendedor").FormattedValue.ToString
        Next i

        Chart4.Series("Series1").LabelForeColor = Color.Transparent

    End Sub

    '=======================================================================================

    Private Sub Monta_Grafico_Inc(ByVal varCodigo As String, ByVal varNome As String)

        ' The series is named "G" plus the group code. Chart1 series names must be unique, so the
        ' same code cannot be added again while its series is still on the chart.
        varCodigo = "G" & varCodigo

        Chart1.Series.Add(varCodigo)
        Chart1.Series(varCodigo).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(varCodigo)("PointWidth") = "0.5"

        Dim Dia As Integer
        Dim Valor As Double

        ' Creates one zero point for each point of the existing "CR" series, at the same X values,
        ' so the new line spans the same days and days without sales stay at zero.
        For dd = 0 To Chart1.Series("CR").Points.Count - 1
            Chart1.Series(varCodigo).Points.Add(New DataVisualization.Charting.DataPoint(Chart1.Series("CR").Points(dd).XValue, 0))
        Next

        For i = 0 To grdInc.Rows.Count - 1

            ' Dia passes through Double before Integer, so the cell text is read as a number
            ' first.
            Dia = CInt(CDbl(grdInc.Rows(i).Cells("Dia").FormattedValue.ToString) * 1)
            Valor = CDbl(grdInc.Rows(i).Cells("IncValor").FormattedValue.ToString) * 1

            ' The day number is used directly as the point index, and the plotted value is twice
            ' the day's total. A day with no point at that index raises an exception that the
            ' empty Catch absorbs, so that day stays at zero.
            Try
                Chart1.Series(varCodigo).Points(Dia).YValues(0) = Valor * 2
            Catch
            End Try

        Next i


    End Sub


    '==============================================================================================


    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint


    End Sub

    Private Sub grdCalendar_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdCalendar.CellClick

    End Sub

    Private Sub grd1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellContentClick

    End Sub

    Private Sub cmdAtualizar_Click(sender As Object, e As EventArgs) Handles cmdAtualizar.Click

        ' Months before 2016 are refused with a message, and nothing is loaded.
        If cmdMesAno.Value.Year < 2016 Then
            MsgBox("Esta informação está disponível somente apartir de 2016.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' The button stays disabled while loading, so a second click cannot start another refresh.
        ' The panel is scrolled to the top, and DoEvents lets both changes paint before the work
        ' starts.
        cmdAtualizar.Enabled = False
        Panel1.AutoScrollPosition = New Point(0, 0)
        Application.DoEvents()

        Dim varDataLog As String = Format(cmdMesAno.Value, "yyyyMM")

        ' Logs the view with the month in yyyyMM form.
        Grava_Log_US("Vendas", Me.Name, varDataLog, "")

        ' Draws the calendar first, then loads its sales data.
        Monta_Calendario()

        Procura_VdCalendario()

        cmdAtualizar.Enabled = True

    End Sub

    Private Sub Panel1_Scroll(sender As Object, e As ScrollEventArgs) Handles Panel1.Scroll

        ' Hiding and re-showing the grids, with DoEvents in between, forces them to repaint at
        ' their scrolled position.
        grd1.Visible = False
        grd2.Visible = False
        grd3.Visible = False
        Application.DoEvents()
        grd1.Visible = True
        grd2.Visible = True
        ' grd3 is shown again only when varSistemaVersao is not "prime", so in that edition
        ' scrolling leaves it hidden.
        If Not varSistemaVersao = "prime" Then
            grd3.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Uses the same hide, repaint and show toggle for one grid each time it moves.
    ''' </summary>
    Private Sub grd1_LocationChanged(sender As Object, e As EventArgs) Handles grd1.LocationChanged
        sender.Visible = False
        Application.DoEvents()
        sender.Visible = True
    End Sub

    ''' <summary>
    ''' Uses the same toggle as grd1_LocationChanged, for grd2.
    ''' </summary>
    Private Sub grd2_LocationChanged(sender As Object, e As EventArgs) Handles grd2.LocationChanged
        sender.Visible = False
        Application.DoEvents()
        sender.Visible = True
    End Sub

    ''' <summary>
    ''' Uses the same toggle as grd1_LocationChanged, for grd3.
    ''' </summary>
    Private Sub grd3_LocationChanged(sender As Object, e As EventArgs) Handles grd3.LocationChanged
        sender.Visible = False
        Application.DoEvents()
        sender.Visible = True
    End Sub

    Private Sub tvGrupo_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterCheck

        ' Only user-driven changes are handled. Checks set from code arrive with Action Unknown
        ' and are ignored, so changes made by the helpers below do not trigger this handler again.
        If e.Action <> TreeViewAction.Unknown Then

            ' A node with children passes its new checked state to CheckAllChildNodes.
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, e.Node.Checked)
            End If

            ' Unchecking any node also calls CheckAllPaiNodes with False.
            If e.Node.Checked = False Then
                CheckAllPaiNodes(e.Node, False)
            End If

        End If

    End Sub

End Class
