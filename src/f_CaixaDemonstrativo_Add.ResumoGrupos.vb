' Builds the summary tab of the cash statement form. The groups checked in the account tree become
' grid rows, and each row is totalled from caixa_demonstrativo for the current and the previous
' month. Rows are then coloured as income or expense and rendered into an HTML chart page and a
' saved report copy. Processa_Resumo first collects rows through Verifica_Nodes, then queries,
' then hands over to Processa_Det06, and the level checkboxes and the refresh button rerun it. A
' separate routine totals one day's payments by type and cash register, adds row and column
' totals, and ends by calling LancaFechamentoCx.
Imports MySql.Data.MySqlClient

Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    Private Sub Processa_Resumo()
        Dim Data_Ini As String = Format(cmdMesAno.Value, "yyyyMM")
        Grava_Log_US("Resumo", Me.Name, "", "")
        ' The grid stays hidden while it is rebuilt and is shown again only after the HTML chart
        ' is produced.
        grdpG.Visible = False
        grdpG.Rows.Clear()
        grdDet.Rows.Clear()
        Application.DoEvents()
        ' Rows come only from the tree, so an empty grid here means nothing was checked and the
        ' query loop does no work.
        For Each a In tvGrupo.Nodes()
            Verifica_Nodes(a)
        Next
        Application.DoEvents()

        Dim TbSoma As DataTable
        Dim DSoma As MySqlDataAdapter
        TbSoma = New DataTable
        Dim vLenN As Integer = 9
        If chkN2.Checked = False Then vLenN = 6
        If chkN3.Checked = True Then vLenN = 99
        ' Pass 1 fills gValor with the current month and pass 2 fills ValorMA with the previous
        ' month, so both columns come from the same grid rows.
        For vAtualiza = 1 To 2
            For xf = 0 To grdpG.Rows.Count - 1
                Dim vCodGrupo As String = grdpG.Rows(xf).Cells(0).FormattedValue.ToString
                Dim SQLT As String = " Where caixa_demonstrativo.CodigoLoja = @loja "
                If lblCaixaDescricao.Text <> "" Then SQLT = SQLT & " and caixa_demonstrativo.CodigoCaixa = @caixa "
                ' Builds day 01 of the month given by Now.AddMonths(0) on pass 1 or
                ' Now.AddMonths(-1) on pass 2, and UltimoDia's result becomes the upper bound; the
                ' period follows the clock, not cmdMesAno.
                Dim vDataIni As Date = CDate("01/" & Format(Now.AddMonths((vAtualiza - 1) * -1), "MM/yyyy"))
                Dim vDataFT As Date = UltimoDia(vDataIni)
                If vAtualiza = 1 Then
                    SQLT = SQLT & " and Data >= '" & Format(vDataIni, "yyyy-MM-dd") & "'  "
                    SQLT = SQLT & " and Data <= '" & Format(vDataFT, "yyyy-MM-dd") & "'  "
                Else
                    SQLT = SQLT & " and Data >= '" & Format(vDataIni, "yyyy-MM-dd") & "'  "
                    SQLT = SQLT & " and Data <= '" & Format(vDataFT, "yyyy-MM-dd") & "'  "
                End If
                ' When the box is checked, histories TE and TS are left out of every group total.
                If chkTransferencias.Checked = True Then SQLT = SQLT & " and CodigoHistorico <> 'TE' and CodigoHistorico <> 'TS' "

                ' The prefix match makes a group code such as 004 sum every history beneath it in
                ' the plan.
                SQLT = SQLT & " and CodigoHistorico like concat(@grupo, '%') "

                SQLT = SQLT & " group by caixa_demonstrativo.tipoes Order by caixa_demonstrativo.CodigoHistorico "

                ' The join length follows the group code, so for 004 it compares
                ' mid(CodigoHistorico,1,3) with caixa_planocontas.Codigo and the description comes
                ' from the group's own account.
                vLenN = Len(vCodGrupo)

                Dim SQLL As String = " "
                SQLL = SQLL & " LEFT JOIN caixa_planocontas ON "
                SQLL = SQLL & " mid(caixa_demonstrativo.CodigoHistorico, 1, " & vLenN & ") = "
                SQLL = SQLL & " caixa_planocontas.Codigo"

                DSoma = New MySqlDataAdapter("Select caixa_demonstrativo.tipoES, caixa_demonstrativo.CodigoHistorico, caixa_planocontas.descricao as planocontas, sum(caixa_demonstrativo.valor) as VTotal from caixa_demonstrativo " & SQLL & SQLT, ADOCom)
                DSoma.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja)
                DSoma.SelectCommand.Parameters.AddWithValue("@caixa", lblCaixaCod.Text)
                DSoma.SelectCommand.Parameters.AddWithValue("@grupo", vCodGrupo)
                ' The same DataTable is reused across every group and both passes, so it is
                ' cleared before each fill.
                TbSoma.Clear()
                DSoma.Fill(TbSoma)
                ' Only the first result row is read, so its description names the group and its
                ' VTotal is added to the cell for this pass.
                If TbSoma.Rows.Count > 0 Then
                    Dim vRowLoc As Integer = Find_Row(grdpG, "CodigoGrupo", vCodGrupo, True)
                    ' Codes starting with 004 are marked as entries (E) and all other codes as
                    ' exits (S), which drives the colours below.
                    If Mid(vCodGrupo, 1, 3) = "004" Then
                        grdpG.Rows(vRowLoc).Cells("gTipoES").Value = "E"
                    Else
                        grdpG.Rows(vRowLoc).Cells("gTipoES").Value = "S"
                    End If
                    grdpG.Rows(vRowLoc).Cells("Grupo").Value = TbSoma.Rows(0).Item("planocontas").ToString
                    If vAtualiza = 1 Then
                        grdpG.Rows(vRowLoc).Cells("gValor").Value += (TbSoma.Rows(0).Item("VTotal").ToString * 1)
                    Else
                        grdpG.Rows(vRowLoc).Cells("ValorMA").Value += (TbSoma.Rows(0).Item("VTotal").ToString * 1)
                    End If
                End If

            Next
        Next

        ' The colour carries over from the previous row when gTipoES is neither E nor S, and
        ' starts as Firebrick.
        Dim vCorLinha As Color = Color.Firebrick
        For xf = 0 To grdpG.RowCount - 1
            ' The upper bound is fixed when the loop starts, so this guard stops it once removals
            ' have shortened the grid.
            If xf > grdpG.RowCount - 1 Then Exit For
            If grdpG.Rows(xf).Cells("gTipoES").FormattedValue.ToString = "E" Then vCorLinha = Color.DarkGreen
            If grdpG.Rows(xf).Cells("gTipoES").FormattedValue.ToString = "S" Then vCorLinha = Color.Firebrick
            If grdpG.Rows(xf).Cells("CodigoGrupo").FormattedValue = "004" Then grdpG.Rows(xf).Cells("Grupo").Value = "Receitas"
            If grdpG.Rows(xf).Cells("CodigoGrupo").FormattedValue = "003" Then grdpG.Rows(xf).Cells("Grupo").Value = "Despesas"
            grdpG.Rows(xf).Cells("Grupo").Style.ForeColor = vCorLinha
            grdpG.Rows(xf).Cells("Grupo").Style.SelectionForeColor = vCorLinha
            grdpG.Rows(xf).Cells("gValor").Style.ForeColor = vCorLinha
            grdpG.Rows(xf).Cells("gValor").Style.SelectionForeColor = vCorLinha
            ' Rows that got no description found no data and are dropped; stepping xf back
            ' rechecks the row that moved up. For example, with four rows, removing row 1 sets xf
            ' to 0, and the next turn reads the old row 2.
            If grdpG.Rows(xf).Cells("Grupo").FormattedValue = "" Then
                grdpG.Rows.Remove(grdpG.Rows(xf))
                xf = xf - 1
            End If
        Next
        ' ValorMA is hidden while the grid is turned into HTML and made visible again afterwards.
        grdpG.Columns("ValorMA").Visible = False

        Dim varCorpo As String
        Dim varArquivoLeitura As String = App_Path() & "\Relatorios\Caixa\PizzaPC.html"
        Dim varArquivoGravacao As String

        varCorpo = System.IO.File.ReadAllText(varArquivoLeitura)
        ' The #dados# placeholder in the chart template is replaced with the grid rendered as
        ' HTML.
        varCorpo = ReplaceRegex(varCorpo, "#dados#", Af_html.GridToHTML_THinRow(grdpG, False, True, 0, 0, "", False, True, 25))
        ' Navigation is allowed only while the document text loads, with a one-second pause before
        ' it is turned off again.
        webGrafGpzz.AllowNavigation = True
        webGrafGpzz.DocumentText = varCorpo
        TempoMilisec(1000, True)
        webGrafGpzz.AllowNavigation = False

        varArquivoGravacao = App_Path() & "\Relatorios\Caixa\Rel-PizzaPC.html"

        ' Any earlier report file is deleted before the new page is written under the same name.
        If System.IO.File.Exists(Path_Local(varArquivoGravacao)) Then Kill(Path_Local(varArquivoGravacao))
        System.IO.File.WriteAllText(varArquivoGravacao, varCorpo)

        varArquivoLeitura = App_Path() & "\Relatorios\Caixa\PizzaPC.html"
        varCorpo = System.IO.File.ReadAllText(varArquivoLeitura)
        TempoMilisec(1000, True)

        Try
        Catch ex As Exception
        End Try

        webGrafGpzz.Visible = True
        Application.DoEvents()

        grdpG.Columns("ValorMA").Visible = True

        grdpG.Visible = True

        ' The detail pass runs only after the summary grid is complete and visible.
        Processa_Det06()

    End Sub

    ''' <summary>
    ''' Unchecking level 2 also clears level 3. That change fires chkN3's own handler, so the
    ''' summary can be rebuilt twice.
    ''' </summary>
    Private Sub chkN2_CheckedChanged(sender As Object, e As EventArgs) Handles chkN2.CheckedChanged
        If chkN2.Checked = False Then
            chkN3.Checked = False
        End If
        Processa_Resumo()
    End Sub

    ''' <summary>
    ''' Level 3 requires level 2. Checking N3 while N2 is off fires chkN2's handler first, and each
    ''' handler calls Processa_Resumo.
    ''' </summary>
    Private Sub chkN3_CheckedChanged(sender As Object, e As EventArgs) Handles chkN3.CheckedChanged
        If chkN3.Checked = True Then
            chkN2.Checked = True
        End If
        Processa_Resumo()
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        Dim vArquivoOrigem As String = App_Path() & "\Relatorios\Caixa\DemonstrativoCaixa.html"
        Dim vArquivoGravacao As String = App_Path() & "\Relatorios\Caixa\Rel-DemonstrativoCaixa.html"
        Dim varMargens As String
        Dim varPaginas As String
        ' varPaginas and varMargens are tested after this call. When margins come back, the values
        ' shown are taken from varHTMLMargens.
        Form_to_HTML(Me, vArquivoOrigem, vArquivoGravacao, varPaginas, varMargens)
        If varMargens <> "" Then
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right
        End If
        ' The page count defaults to 01 unless the HTML step returned one.
        f_Relatorio.LblPaginas.Text = "01"
        If varPaginas <> "" Then f_Relatorio.LblPaginas.Text = varPaginas
        f_Relatorio.varArquivo = vArquivoGravacao
        f_Relatorio.Show()
        f_Relatorio.Select()
    End Sub

    Private Sub cmdAtualizaResumo_Click(sender As Object, e As EventArgs) Handles cmdAtualizaResumo.Click
        Processa_Resumo()
    End Sub
    ''' <summary>
    ''' A checked node adds its Name as a row to both grids and stands for its whole subtree. Only
    ''' unchecked nodes are searched further, so a child of a checked node is never added on its
    ''' own.
    ''' </summary>
    Private Sub Verifica_Nodes(treeNode As TreeNode)

        If IsNothing(treeNode) Then
            Exit Sub
        End If

        If treeNode.Checked = True Then
            grdpG.Rows.Add(treeNode.Name)
            grdDet.Rows.Add(treeNode.Name)
        Else
            For Each tn As TreeNode In treeNode.Nodes
                Verifica_Nodes(tn)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Flips between the two chart tabs, then collapses the tree and opens the 004 and 003
    ''' branches. The search covers all levels, and the code takes the first match of each, so both
    ''' keys must exist.
    ''' </summary>
    Private Sub PN_BotaoFlat4_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat4.Click
        If tabGrafPzz.SelectedIndex = 0 Then
            tabGrafPzz.SelectedIndex = 1
        Else
            tabGrafPzz.SelectedIndex = 0
        End If

        tvGrupo.CollapseAll()
        Dim vTreeView As TreeNode()
        vTreeView = tvGrupo.Nodes.Find("004", True)
        tvGrupo.SelectedNode = vTreeView(0)
        tvGrupo.SelectedNode.Expand()
        vTreeView = tvGrupo.Nodes.Find("003", True)
        tvGrupo.SelectedNode = vTreeView(0)
        tvGrupo.SelectedNode.Expand()

    End Sub

    Private Sub tvGrupo_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterCheck
        ' Checks set from code raise AfterCheck with action Unknown, so changes made by the
        ' helpers below do not start this handler again.
        If e.Action = TreeViewAction.Unknown Then
            Exit Sub
        End If
        If e.Node.Nodes.Count > 0 Then
            CheckAllChildNodes(e.Node, e.Node.Checked)
        End If

        ' Only unchecking is passed up to the parent nodes; checking a node does not change its
        ' parents.
        If e.Node.Checked = False Then
            CheckAllPaiNodes(e.Node, False)
        End If
    End Sub

    Private Sub Processa_Caixas()
        grdPgtos.Rows.Clear()

        Dim vTabela As New DataTable
        Dim vAdapter As MySqlDataAdapter
        Dim vSQL As String
        Dim varDataFecha As String = cmdDataFt.Value
        ' Payments are limited to the single day in cmdDataFt, compared against DataIND in
        ' yyyyMMdd form, and grouped per payment code and cash register.
        vSQL = " Where Codigoloja = @loja and DataIND = '" & Format(CDate(varDataFecha), "yyyyMMdd") & "' "
        vSQL = vSQL & " Group by pagamentos.codigopagamento, pagamentos.caixa Order by pagamentos.id "

        ' Card codes are joined to cartoes on characters 5 to 13 of codigopagamento, and the card
        ' description plus tipocd names the payment.
        vAdapter = New MySqlDataAdapter("Select pagamentos.caixa, pagamentos.codigopagamento, count(pagamentos.id) as Quantidade, sum(pagamentos.Valor) as valor, concat(cartoes.descricao, ' ',pagamentos.tipocd) as Pagamento from pagamentos left join cartoes on mid(pagamentos.codigopagamento,5,9) = cartoes.codigobandeira " & vSQL, ADOCom)
        vAdapter.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja)
        vAdapter.Fill(vTabela)

        For xf = 0 To vTabela.Rows.Count - 1
            Dim vDescPgto As String = vTabela.Rows(xf)("Pagamento").ToString
            Dim vCaixaN As String = vTabela.Rows(xf)("caixa").ToString
            Dim vValor As String = vTabela.Rows(xf)("Valor").ToString
            ' Known codes get fixed labels; any other code keeps the card-based description from
            ' the query.
            If vTabela.Rows(xf)("codigopagamento").ToString = "Din" Then vDescPgto = "Dinheiro"
            If vTabela.Rows(xf)("codigopagamento").ToString = "EstVd" Then vDescPgto = "Estornos de Venda (mercadorias)"
            If vTabela.Rows(xf)("codigopagamento").ToString = "Prz" Then vDescPgto = "a Prazo"
            If vTabela.Rows(xf)("codigopagamento").ToString = "Chq" Then vDescPgto = "Cheque"
            If vTabela.Rows(xf)("codigopagamento").ToString = "Crt" Then vDescPgto = "Cartão (não definido)"
            If vTabela.Rows(xf)("codigopagamento").ToString = "VCred" Then vDescPgto = "Vale Crédito"
            If vTabela.Rows(xf)("codigopagamento").ToString = "Outros" Then vDescPgto = "Outros"

            If vDescPgto = "" Then
                Beep()
            End If
            ' Each register gets its own column, named without spaces (Cx.N) and headed Cx. N, so
            ' new registers add columns.
            Dim vCol As String = "Cx. " & vTabela.Rows(xf)("Caixa").ToString

            Dim vRowN As Integer = Find_Row(grdPgtos, "Descricao", vDescPgto, True)
            Dim vColN As Integer = Find_Col(grdPgtos, vCol.Replace(" ", ""), vCol, True)

            grdPgtos.Rows(vRowN).Cells(vColN).Value = vValor * 1
        Next
        ' PgtoTotal fica sempre como última coluna, depois das colunas de caixa acrescentadas acima.
        If Find_Col(grdPgtos, "PgtoTotal", "Total") <> -1 Then grdPgtos.Columns.Remove("PgtoTotal")
        Find_Col(grdPgtos, "PgtoTotal", "Total", True)

        grdPgtos.Refresh()

        For xf = 0 To grdPgtos.Rows.Count - 1
            Dim vTotal As Double = 0
            ' Row totals cover columns from index 2 up to the one before last, which leaves out
            ' PgtoTotal itself.
            For xp = 2 To grdPgtos.Columns.Count - 2
                If IsNumeric(grdPgtos.Rows(xf).Cells(xp).FormattedValue.ToString) Then
                    vTotal = vTotal + (grdPgtos.Rows(xf).Cells(xp).FormattedValue.ToString * 1)
                End If
            Next
            grdPgtos.Rows(xf).Cells("PgtoTotal").Value = vTotal
        Next
        grdPgtos.Refresh()

        ' Column totals include PgtoTotal and are written into the Totais row.
        For xp = 2 To grdPgtos.Columns.Count - 1
            Dim vTotal As Double = 0
            For xf = 0 To grdPgtos.Rows.Count - 1
                If IsNumeric(grdPgtos.Rows(xf).Cells(xp).FormattedValue.ToString) Then
                    vTotal = vTotal + (grdPgtos.Rows(xf).Cells(xp).FormattedValue.ToString * 1)
                End If
            Next
            Dim vRowTot As Integer = Find_Row(grdPgtos, "Descricao", "Totais", True)
            grdPgtos.Rows(vRowTot).Cells(xp).Value = vTotal
            grdPgtos.Refresh()
        Next

        ' Each row is given 24 pixels, plus 50 for the header; five rows give a height of 170.
        grdPgtos.Height = (grdPgtos.Rows.Count * 24) + 50

        ' The day's closing is posted after the grid is filled, using the same date as the query.
        LancaFechamentoCx(cmdDataFt.Value)

    End Sub


End Class
