' Builds two sales reports on the form. The first takes a date range and the product groups
' checked in tvGrupo. It fills grdGrafGs with one row per day and one column per group, holding
' daily totals from vendaresumo. It fills grdpG with each group's period total, then feeds both
' grids into HTML chart templates shown in two browser controls. The second takes the month in
' cmdAnoMesV and fills grdComissao with sales, commission and sale counts per salesperson.
' Procura_VdVendGrupos then lists the product groups sold by the selected salesperson. Every query
' filters by varVG_Empresa.CodigoLoja and runs on ADOCom.
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    '------------------------ Grafico Vendas Grupos ----------------------------

    Private Sub cmdProcessaG_Click(sender As Object, e As EventArgs) Handles cmdProcessaG.Click
        ' Start dates before 2016 are refused before anything is cleared or queried, so the grids
        ' and charts keep their previous content.
        If cmdDataIni.Value.Year < 2016 Then
            MsgBox("Esta informação está disponível somente apartir de 2016.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        ' A start date later than the end date moves the end up to the start, so the range always
        ' covers at least one day and the day loop below runs at least once.
        If cmdDataIni.Value > cmdDataFim.Value Then
            cmdDataFim.Value = cmdDataIni.Value
        End If
        Dim varData As String
        Dim varExtra As String

        ' The log key joins both dates, e.g. 1 to 3 March 2016 becomes "20160301-20160303".
        varData = Format(cmdDataIni.Value, "yyyyMMdd")
        varData = varData & "-" & Format(cmdDataFim.Value, "yyyyMMdd")
        Grava_Log_US("VendasGrupo", Me.Name, varData, "")
        ' Outputs are hidden while processing, and DoEvents lets the label paint before the long
        ' query loop starts.
        LblProcessandoG.Visible = True
        webGrafG.Visible = False
        webGrafGpzz.Visible = False
        grdpG.Visible = False
        ' grdpG is emptied before Verifica_Nodes refills it; without this, groups from an earlier
        ' run would be queried again.
        grdpG.Rows.Clear()
        Application.DoEvents()

        For Each Node In tvGrupo.Nodes
            Verifica_Nodes(Node)
        Next

        Dim varTable As New DataTable

        grdGrafGs.Columns.Clear()
        grdGrafGs.Columns.Add("Titulo", "Titulo ->")

        grdGrafGs.Rows.Clear()
        ' DateDiff counts whole days, so the loop is inclusive: 1 to 3 March gives varX = 0, 1, 2.
        ' Each day's row is requested here, keyed as dd/MM/yyyy, so rows exist in date order
        ' before any totals are written.
        For varX = 0 To DateDiff(DateInterval.Day, cmdDataIni.Value, cmdDataFim.Value)
            ConfereResumo(cmdDataIni.Value.AddDays(varX))
            Find_Row(grdGrafGs, "Titulo", Format(cmdDataIni.Value.AddDays(varX), "dd/MM/yyyy"), True)
        Next

        ' One query per selected group. The group code is passed with "%" to LIKE, so a code "01"
        ' also matches "0101" and "0102". The dates are inlined as yyyy-MM-dd, and the store and
        ' group are parameters.
        For varI = 0 To grdpG.Rows.Count - 1
            Dim varColunn As String = grdpG.Rows(varI).Cells(0).FormattedValue.ToString
            varExtra = " Where vendaresumo.CodigoProduto <> '000000' and vendaresumo.CodigoLoja = @loja "
            varExtra = varExtra & " and DataVenda >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            varExtra = varExtra & " and DataVenda <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
            varExtra = varExtra & " and CodigoGrupo like @grupo Group by DataVenda "
            Dim varAdapter As New MySqlDataAdapter("Select DataVenda, CodigoGrupo, sum(ValorTotal) as  TotalG from vendaresumo " & varExtra, ADOCom)
            varAdapter.SelectCommand.Parameters.AddWithValue("@grupo", varColunn & "%")
            varAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja)

            ' varTable is reused across queries, so its rows are cleared before each Fill to keep
            ' the previous group's days from being added again.
            varTable.Clear()
            varAdapter.Fill(varTable)

            For varX = 0 To varTable.Rows.Count - 1
                ' Columns are named by the group code with spaces removed and headed by the code
                ' as-is. Only groups with at least one sale row in the range get a column.
                Dim varColunna As Integer = Find_Col(grdGrafGs, varColunn.Replace(" ", ""), varColunn, True)
                grdGrafGs.Columns(varColunna).DefaultCellStyle.Format = "N2"
                Dim varLinha As Integer
                ' DataVenda is reformatted as dd/MM/yyyy so it matches the row keys created in the
                ' day loop.
                Dim varData1 As String = Format(CDate(varTable.Rows(varX).Item("DataVenda").ToString), "dd/MM/yyyy")
                varLinha = Find_Row(grdGrafGs, "Titulo", varData1, True)

                ' An empty cell is seeded with "0" so the late-bound += below adds numbers;
                ' multiplying TotalG's string by 1 forces numeric conversion.
                If grdGrafGs.Rows(varLinha).Cells(varColunna).FormattedValue = "" Then
                    grdGrafGs.Rows(varLinha).Cells(varColunna).Value = "0"
                End If
                grdGrafGs.Rows(varLinha).Cells(varColunna).Value += varTable.Rows(varX).Item("TotalG").ToString * 1
            Next
        Next
        ' Any remaining blank cell becomes 0, so later sums and the chart data see only numbers.
        ' Column 0 is skipped because it holds the date.
        For varI = 0 To grdGrafGs.Rows.Count - 1
            For varX = 1 To grdGrafGs.Columns.Count - 1
                If IsNumeric(grdGrafGs.Rows(varI).Cells(varX).FormattedValue.ToString) = False Then
                    grdGrafGs.Rows(varI).Cells(varX).Value = 0
                End If
            Next
        Next

        Dim varAchou As Boolean = False
        ' Days where no group has a positive total are removed. The For bound is fixed when the
        ' loop starts, so after a removal varI is stepped back to re-check the row that slid into
        ' its place. The guard exits once varI passes the shrunken count. Example: 5 rows with row
        ' 1 empty gives index 1 checked twice and the loop leaving at 4.
        For varI = 0 To grdGrafGs.Rows.Count - 1
            varAchou = False
            If varI > grdGrafGs.Rows.Count - 1 Then
                Exit For
            End If
            For varX = 1 To grdGrafGs.Columns.Count - 1
                If grdGrafGs.Rows(varI).Cells(varX).FormattedValue.ToString * 1 > 0 Then
                    varAchou = True
                    Exit For
                End If
            Next
            If varAchou = False Then
                grdGrafGs.Rows.Remove(grdGrafGs.Rows(varI))
                varI = varI - 1
            End If
            grdGrafGs.Refresh()
        Next

        grdGrafGs.Refresh()
        ' At this point each column header still holds a group code. The column is summed over the
        ' remaining days, and the code is looked up in produtos_grupos. When it is found, the
        ' header becomes the description and the matching grdpG row receives the description and
        ' the total. An unknown code keeps its code header and leaves grdpG untouched.
        For varX = 1 To grdGrafGs.Columns.Count - 1
            If grdGrafGs.Columns(varX).HeaderText <> "" Then
                Dim varValor As Double = 0
                For varI = 0 To grdGrafGs.Rows.Count - 1
                    varValor += grdGrafGs.Rows(varI).Cells(varX).FormattedValue * 1
                Next
                varExtra = " Where Codigo = @codigo "
                Dim varAdapter As New MySqlDataAdapter("Select Codigo, Descricao from produtos_grupos " & varExtra, ADOCom)
                varAdapter.SelectCommand.Parameters.AddWithValue("@codigo", grdGrafGs.Columns(varX).HeaderText)

                varTable.Clear()
                varAdapter.Fill(varTable)
                If varTable.Rows.Count > 0 Then
                    grdGrafGs.Columns(varX).HeaderText = varTable.Rows(0).Item("Descricao").ToString
                    Dim varLin As Integer = Find_Row(grdpG, "GGrupo", grdGrafGs.Columns(varX).Name, True)
                    grdpG.Rows(varLin).Cells("GGrupo").Value = varTable.Rows(0).Item("Descricao").ToString
                    grdpG.Rows(varLin).Cells("GValor").Value = varValor
                End If
            End If
        Next

        ' grdpG rows that never received a numeric value are removed, such as checked groups with
        ' no sales in the range. This uses the same step-back and guard as the day cleanup above.
        For varI = 0 To grdpG.Rows.Count - 1
            varAchou = False
            If varI > grdpG.Rows.Count - 1 Then
                Exit For
            End If
            For varX = 1 To grdpG.Columns.Count - 1
                If IsNumeric(grdpG.Rows(varI).Cells(varX).FormattedValue.ToString) = True Then
                    varAchou = True
                    Exit For
                End If
            Next
            If varAchou = False Then
                grdpG.Rows.Remove(grdpG.Rows(varI))
                varI = varI - 1
            End If
        Next

        ' The pie template's #dados# placeholder is replaced by HTML built from grdpG. ReadAllText
        ' throws if the template under Relatorios\Vendas is absent.
        Dim varCaminho As String = App_Path() & "\Relatorios\Vendas\PizzaGrupos.html"
        Dim varArquivo As String = System.IO.File.ReadAllText(varCaminho)
        varArquivo = ReplaceRegex(varArquivo, "#dados#", GridToHTML_THinRow(grdpG, False, True, 0, 0, "", True, False, 9999))
        ' Navigation is allowed while DocumentText loads the page, then switched off again after
        ' the one-second TempoMilisec wait.
        webGrafGpzz.AllowNavigation = True
        webGrafGpzz.DocumentText = varArquivo
        TempoMilisec(1000, True)
        webGrafGpzz.AllowNavigation = False

        varCaminho = App_Path() & "\Relatorios\Vendas\LinhasGrupos.html"
        varArquivo = System.IO.File.ReadAllText(varCaminho)
        ' The line template receives the series built from grdGrafGs's columns as well as the
        ' table data.
        varArquivo = ReplaceRegex(varArquivo, "//#series#//", GridToHTML_Series(grdGrafGs, ""))
        varArquivo = ReplaceRegex(varArquivo, "#dados#", GridToHTML_THinRow(grdGrafGs, False, True, 0, 0, "", True, False, 9999))
        webGrafG.AllowNavigation = True
        webGrafG.DocumentText = varArquivo
        TempoMilisec(1000, True)
        webGrafG.AllowNavigation = False
        ' Selecting a cell fails when grdpG has no rows left, and that exception is swallowed so
        ' the charts still show.
        Try
            grdpG.CurrentCell = grdpG.Rows(0).Cells(2)
        Catch ex As Exception
        End Try

        webGrafG.Visible = True
        webGrafGpzz.Visible = True
        Application.DoEvents()
        LblProcessandoG.Visible = False
        grdpG.Visible = True
    End Sub

    ''' <summary>
    ''' A checked node adds its Name and stops, so its children are not added separately; LIKE on
    ''' its code already covers them. An unchecked node recurses into its children, and Nothing is
    ''' ignored.
    ''' </summary>
    Private Sub Verifica_Nodes(ByVal treeNode As TreeNode)
        If IsNothing(treeNode) Then
            Exit Sub
        End If
        If treeNode.Checked = True Then
            grdpG.Rows.Add(treeNode.Name)
        Else
            For Each Node In treeNode.Nodes
                Verifica_Nodes(Node)
            Next
        End If
    End Sub


    Private Sub grdpG_LocationChanged(sender As Object, e As EventArgs) Handles grdpG.LocationChanged
        ' Hiding and re-showing the grid forces a full repaint after it moves.
        sender.Visible = False
        Application.DoEvents()
        sender.Visible = True
    End Sub

    Private Sub cmdGrupos_Click(sender As Object, e As EventArgs) Handles cmdGrupos.Click
        ' Switches to the second tab before Procura_Registro runs.
        Tab1.SelectedIndex = 1
        Call Procura_Registro()
    End Sub

    Private Sub cmdCalendario_Click(sender As Object, e As EventArgs) Handles cmdCalendario.Click
        Tab1.SelectedIndex = 0
    End Sub


    '-------------------------------- Vendas Vendedores

    Private Sub Procura_Vendas_Vendedores()
        ' Builds grdComissao for the month in three passes. Types 001 and 051 add sales and
        ' commission, type 003 subtracts them, and a header count gives the number of sales.
        ' Example: 1000 sold with 50 commission, then a 200 type-003 item at 5%, leaves 800 sales
        ' and 40 commission.
        grdComissao.Rows.Clear()
        Dim varTable As New DataTable
        Dim varAdapter As MySqlDataAdapter

        Dim varAnoMes As String = Format(cmdAnoMesV.Value, "yyyyMM")
        ' The month is matched with year() and month(). Situacao '2' and SituacaoNF '99' are
        ' excluded, and headers with no store pass the store filter.
        Dim StrWhere As String = " (VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051') and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' " & _
            " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @loja) "
        Dim mStrSQL As String = ""
        ' Items reach their header because vendai.id_referencia equals 'VDC-' followed by
        ' vendac.id_Chave.
        Dim mStrF As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        mStrF &= " Left join produtos on vendai.codigoproduto = produtos.codigoproduto "


        ' With VendaMostraVendedor set to "1", the salesperson is VendaC.CodigoVendedor; otherwise
        ' it is the first three characters of cabin_usu. The same switch appears in every query
        ' here and in Procura_VdVendGrupos, keeping the grid codes and the per-group filter
        ' consistent.
        If Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            ' Grouping by salesperson and product lets each row carry one product's Comissao
            ' percentage; the grid then sums the per-product commissions.
            mStrSQL = "Select count(vendac.id) as QtdVd, vendaC.CodigoVendedor as codvendedor, usuarios.nome as nvendedor, produtos.Comissao, sum(vendai.subtotal) as Valor from vendai"
            mStrF &= " Left join usuarios on vendaC.CodigoVendedor = usuarios.codigo "
            mStrSQL &= mStrF & " Where " & StrWhere & " Group by vendaC.CodigoVendedor, vendai.codigoproduto" &
        " order by vendaC.CodigoVendedor "
        Else
            mStrSQL = "Select count(vendac.id) as QtdVd, mid(vendaC.cabin_usu,1,3) as codvendedor, usuarios.nome as nvendedor, produtos.Comissao, sum(vendai.subtotal) as Valor from vendai"
            mStrF &= " Left join usuarios on mid(vendaC.cabin_usu,1,3) = usuarios.codigo "
            mStrSQL &= mStrF & " Where " & StrWhere & " Group by mid(vendaC.cabin_usu,1,3), vendai.codigoproduto" &
        " order by mid(vendaC.cabin_usu,1,3) "
        End If


        varAdapter = New MySqlDataAdapter(mStrSQL, ADOCom)
        varAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja & "")
        varAdapter.Fill(varTable)

        Dim varVendedor As String
        Dim varComissao As Double
        For varI = 0 To varTable.Rows.Count - 1
            varVendedor = varTable.Rows(varI).Item("codvendedor").ToString
            ' Commission is Comissao percent of Valor, e.g. 5 and 200 give 10. A non-numeric
            ' Comissao, such as a null, gives 0 commission while the sale value still counts.
            If IsNumeric(varTable.Rows(varI).Item("Comissao").ToString) = True Then
                varComissao = varTable.Rows(varI).Item("Comissao").ToString * varTable.Rows(varI).Item("Valor").ToString / 100
            Else
                varComissao = 0
            End If

            ' One grid row per salesperson code. A code with no matching user gets " ** sem
            ' vendedor **".
            Dim varLin As Integer = Find_Row(grdComissao, "vdCodigo", varVendedor, True)
            If varTable.Rows(varI).Item("nvendedor").ToString <> "" Then
                grdComissao.Rows(varLin).Cells("vdVendedor").Value = varTable.Rows(varI).Item("nvendedor").ToString
            Else
                grdComissao.Rows(varLin).Cells("vdVendedor").Value = " ** sem vendedor **"
            End If
            If grdComissao.Rows(varLin).Cells("vdComissao").FormattedValue = "" Then
                grdComissao.Rows(varLin).Cells("vdComissao").Value = "0"
            End If
            If grdComissao.Rows(varLin).Cells("QtdVendasVd").FormattedValue = "" Then
                grdComissao.Rows(varLin).Cells("QtdVendasVd").Value = "0"
            End If
            If grdComissao.Rows(varLin).Cells("vdVendas").FormattedValue = "" Then
                grdComissao.Rows(varLin).Cells("vdVendas").Value = "0"
            End If
            ' QtdVendasVd is reset for every product row, so this query's count is not kept; the
            ' third pass fills the sale count.
            grdComissao.Rows(varLin).Cells("QtdVendasVd").Value = "0"

            grdComissao.Rows(varLin).Cells("vdComissao").Value += varComissao * 1
            grdComissao.Rows(varLin).Cells("vdVendas").Value += varTable.Rows(varI).Item("Valor").ToString * 1
        Next

        varTable = New DataTable

        ' Second pass: type 003 items for the same month and filters, subtracted from the
        ' salesperson's totals.
        StrWhere = " VendaC.CodigoTipoVenda = '003' and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' " & _
            "and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @loja) "
        mStrF = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        mStrF &= " Left join produtos on vendai.codigoproduto = produtos.codigoproduto "
        If Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            mStrSQL = "Select vendaC.CodigoVendedor, produtos.Comissao, sum(vendai.subtotal) as Valor from vendai"
            mStrSQL &= mStrF & " Where " & StrWhere & " Group by vendaC.CodigoVendedor, vendai.codigoproduto" &
        " order by vendaC.CodigoVendedor "
        Else
            mStrSQL = "Select mid(vendaC.cabin_usu,1,3) as CodigoVendedor, produtos.Comissao, sum(vendai.subtotal) as Valor from vendai"
            mStrSQL &= mStrF & " Where " & StrWhere & " Group by mid(vendaC.cabin_usu,1,3), vendai.codigoproduto" &
        " order by mid(vendaC.cabin_usu,1,3)"
        End If

        varAdapter = New MySqlDataAdapter(mStrSQL, ADOCom)
        varAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja & "")
        varAdapter.Fill(varTable)


        For varI = 0 To varTable.Rows.Count - 1
            varVendedor = varTable.Rows(varI).Item("CodigoVendedor").ToString
            If IsNumeric(varTable.Rows(varI).Item("Comissao").ToString) = True Then
                varComissao = varTable.Rows(varI).Item("Comissao").ToString * varTable.Rows(varI).Item("Valor").ToString / 100
            Else
                varComissao = 0
            End If

            Dim varLin As Integer = Find_Row(grdComissao, "vdCodigo", varVendedor, True)
            ' The code is written explicitly because a salesperson seen only in this pass gets a
            ' new row with no name.
            grdComissao.Rows(varLin).Cells("vdCodigo").Value = varVendedor
            If grdComissao.Rows(varLin).Cells("vdComissao").FormattedValue = "" Then
                grdComissao.Rows(varLin).Cells("vdComissao").Value = "0"
            End If
            If grdComissao.Rows(varLin).Cells("vdVendas").FormattedValue = "" Then
                grdComissao.Rows(varLin).Cells("vdVendas").Value = "0"
            End If
            grdComissao.Rows(varLin).Cells("vdComissao").Value -= varComissao * 1
            grdComissao.Rows(varLin).Cells("vdVendas").Value -= varTable.Rows(varI).Item("Valor").ToString * 1
        Next

        varTable = New DataTable
        ' Third pass counts headers rather than items, grouped by salesperson and type, so each
        ' sale counts once however many items it has.
        StrWhere = " (VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '003' or VendaC.CodigoTipoVenda = '051') and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @loja) "
        If Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            mStrSQL = "Select count(vendaC.id) as QtdVdC, VendaC.CodigoTipoVenda, vendac.codigovendedor from VendaC "
            mStrSQL &= " Where " & StrWhere & " Group by vendaC.CodigoVendedor, VendaC.CodigoTipoVenda" &
        " order by vendaC.CodigoVendedor "
        Else
            mStrSQL = "Select count(vendaC.id) as QtdVdC, mid(vendaC.cabin_usu,1,3) as codigovendedor, VendaC.CodigoTipoVenda from VendaC "
            ' This branch counts headers straight from VendaC, grouped by salesperson and sale type.
            mStrSQL &= " Where " & StrWhere & " Group by mid(vendaC.cabin_usu,1,3), VendaC.CodigoTipoVenda" &
        " order by mid(vendaC.cabin_usu,1,3)"
        End If

        varAdapter = New MySqlDataAdapter(mStrSQL, ADOCom)
        varAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja & "")
        varAdapter.Fill(varTable)

        For varI = 0 To varTable.Rows.Count - 1
            varVendedor = varTable.Rows(varI).Item("CodigoVendedor").ToString
            Dim varLin As Integer = Find_Row(grdComissao, "vdCodigo", varVendedor, True)
            grdComissao.Rows(varLin).Cells("vdCodigo").Value = varVendedor
            ' Counts of 001 and 051 headers add to the sale count and 003 headers subtract from
            ' it.
            If varTable.Rows(varI).Item("CodigoTipoVenda").ToString = "001" Or varTable.Rows(varI).Item("CodigoTipoVenda").ToString = "051" Then
                grdComissao.Rows(varLin).Cells("QtdVendasVd").Value += varTable.Rows(varI).Item("QtdVdC").ToString * 1
            Else
                grdComissao.Rows(varLin).Cells("QtdVendasVd").Value -= varTable.Rows(varI).Item("QtdVdC").ToString * 1
            End If
        Next


        ' Once totals are complete, the group breakdown is loaded for whichever grdComissao row is
        ' current.
        Call Procura_VdVendGrupos()
        grdComissao.Visible = False
        Application.DoEvents()
        grdComissao.Visible = True
    End Sub

    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        Procura_Vendas_Vendedores()
    End Sub

    Private Sub grdComissao_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdComissao.ColumnHeaderMouseClick
        ' Hiding and re-showing the grid forces a repaint after a header click.
        grdComissao.Visible = False
        Application.DoEvents()
        grdComissao.Visible = True

    End Sub

    Private Sub cmdVendedores_Click(sender As Object, e As EventArgs) Handles cmdVendedores.Click
        Tab1.SelectedIndex = 2
        Procura_Vendas_Vendedores()
    End Sub

    Private Sub cmdMesAno_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdMesAno.KeyDown
        ' Any key press resets the day to 20 and keeps the month and year. The "20/MM/yyyy" string
        ' is parsed by CDate under the current culture.
        cmdMesAno.Value = CDate("20/" & Format(cmdMesAno.Value, "MM/yyyy"))
    End Sub

    Public Sub Procura_VdVendGrupos(Optional ByVal varDia As String = "")
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim varTable As New DataTable

        ' The optional varDia is appended to the year-month, but the filter below still selects
        ' the whole month.
        Dim varAnoMes As String = Format(cmdAnoMesV.Value, "yyyyMM") & varDia
        Dim StrWhere As String = " ( VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051') and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @loja) "
        Dim mStrSQL As String = ""

        ' Groups are matched on the first three characters of the product's group, so sales roll
        ' up to the top-level group, e.g. a product in "01502" counts under "015".
        Dim vndCodigoG As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "
        Dim mStrF As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        mStrF &= " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        Dim mstrFV As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        mStrSQL = "Select sum(vendai.subtotal) as Valor, sum(vendai.quantidade) as vdItens, " & vndCodigoG & " from vendai"


        Dim varCodigo As String

        ' With no current row in grdComissao, reading CurrentRow.Index throws; the catch clears
        ' grdVGrupos, hides the label and returns.
        Try
            If IsNothing(grdComissao.CurrentRow.Index) Then Exit Sub
        Catch ex As Exception
            grdVGrupos.DataSource = Nothing
            LblProcessando.Visible = False
            Exit Sub
        End Try

        ' The selected salesperson code becomes the @vendedor parameter, filtered in the same way
        ' it was grouped in grdComissao.
        varCodigo = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        If Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            StrWhere &= " and VendaC.CodigoVendedor = @vendedor "
        Else
            StrWhere &= " and mid(vendaC.cabin_usu,1,3) = @vendedor "
        End If
        ' Groups are listed by sales value, highest first.
        mStrSQL &= mstrFV & mStrF & " Where " & StrWhere & " Group by CodigoGG Order by sum(vendai.subtotal) desc"

        Dim varAdapter As New MySqlDataAdapter(mStrSQL, ADOCom)
        varAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja & "")
        varAdapter.SelectCommand.Parameters.AddWithValue("@vendedor", varCodigo & "")
        varAdapter.Fill(varTable)


        ' With AutoGenerateColumns off, only the columns already defined on grdVGrupos are shown
        ' from the bound table.
        grdVGrupos.AutoGenerateColumns = False
        grdVGrupos.DataSource = varTable
        grdVGrupos.Refresh()
        Procura_EstVendGrupos("")

        grdVGrupos.Visible = False
        Application.DoEvents()
        grdVGrupos.Visible = True
        LblProcessando.Visible = False
    End Sub


End Class
