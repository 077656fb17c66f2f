' Lists products in a grid with a suggested sale price, recomputes that suggestion per row, and
' writes edited prices, margins, groups and tax fields back to the produtos table.
' Procura_Produtos_Sugestao builds the query in one of two modes: purchase invoice items, or
' products by date of their last price change. It fills grdSugestao row by row, calling
' Calcula_Sugestao on each new row and then Pinta_grdSugestao for colours. cmdGravar_Click picks
' one of three save routines by tab, and after a suggestion save it runs the search again. The
' emProcura and procuraPendente fields defer searches started by events while a fill is in
' progress.
Imports MySql.Data.MySqlClient

Partial Public Class f_Produtos_Edit
    Inherits Form

    ''' <summary>
    ''' True only while Application.DoEvents runs inside the fill loop, so a search requested from
    ''' an event handler at that moment is deferred instead of nested.
    ''' </summary>
    Private emProcura As Boolean
    ''' <summary>
    ''' Set by a deferred search request; checked once after the fill ends, so several requests
    ''' during one fill lead to a single rerun.
    ''' </summary>
    Private procuraPendente As Boolean

    ''' <summary>
    ''' Rebuilds grdSugestao from the database; callers include the save button, the consult button,
    ''' the checkbox and date handlers, and itself, when a deferred request is pending.
    ''' </summary>
    Private Sub Procura_Produtos_Sugestao()
        If emProcura Then
            procuraPendente = True
            Exit Sub
        End If
        Dim xsql, juncoes, xfiltro, xorder As String
        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim dtC As New DataTable
        Dim daC As MySqlDataAdapter
        Dim x, s As Integer

        ' Always-true base condition, so each later filter can simply append " and ...". In the
        ' invoice mode it also drops items whose LEFT JOIN found no product, because NULL <> '' is
        ' not true.
        xfiltro = " Where produtos.id <> ''  "

        ' The three stock checkboxes each exclude a band when unchecked: zero stock, quantities of
        ' 0.001 and up, or -0.001 and below. With all three unchecked, only nonzero values
        ' strictly between -0.001 and 0.001 pass.
        If chkZerados.Checked = False Then
            xfiltro += " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " <> 0 "
        End If
        If chkPositivos.Checked = False Then
            xfiltro += " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " < 0.001 "
        End If
        If chkNegativos.Checked = False Then
            xfiltro += " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " > -0.001 "
        End If

        ' Tab 0 lists purchase invoice items, so a product appears once per invoice line; the
        ' other tab lists each product once.
        If tabSug.SelectedIndex = 0 Then
            xorder = " Order by produtos.descricao"
            If cmdDataIni.Checked = True Then
                xfiltro += " and fiscalc.DataEntrada >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "'  "
            End If
            If cmdDataFim.Checked = True Then
                xfiltro += " and fiscalc.DataEntrada <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
            End If
            ' The invoice number is matched with % on both sides, so typing 123 also matches
            ' 0001234. The list is then ordered by item number, and "*1" makes it sort numerically
            ' (9 before 10) instead of as text.
            If txtNotaFiscal.Text <> "" Then
                xfiltro += " and fiscalc.NumeroNFe like @NotaFiscal"
                xorder = " Order by fiscali.item *1"
            End If

            ' Items link to their invoice header through id_referencia, which holds the header's
            ' id_Chave prefixed with 'NFC-'.
            juncoes = " LEFT JOIN fiscalc ON fiscali.id_referencia = concat('NFC-', fiscalc.id_Chave) "

            juncoes += " LEFT JOIN produtos ON fiscali.codigoproduto = produtos.codigoproduto "
            juncoes += " LEFT JOIN produtos_grupos ON produtos_grupos.Codigo = produtos.Grupo "

            ' The group selected through lblGrupoS/txtGrupo takes precedence; the internal group
            ' filter is applied only when that one is empty.
            If lblGrupoS.Text <> "" Then
                xfiltro += " and produtos.grupo = @Grupo  "
            Else
                If lblGrupo.Text <> "" Then
                    xfiltro += " and produtos.grupo = @GrupoInterno  "
                End If
            End If
            ' MargemG takes the product's own margin unless it is NULL or empty, in which case the
            ' group's margin is used; Calcula_Sugestao works from this value.
            da = New MySqlDataAdapter("Select *, if(produtos.margem IS NULL or produtos.margem = '', produtos_grupos.margem, produtos.margem) as MargemG, fiscalc.DataEntrada,  produtos.precovenda as pprecovenda, produtos.ureferencia, produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " as EstoqueP from fiscali " & juncoes & xfiltro & xorder, ADOCom)
            ' All three parameters are always added, even when the filter text does not reference
            ' them.
            da.SelectCommand.Parameters.AddWithValue("@NotaFiscal", "%" & txtNotaFiscal.Text & "%")
            da.SelectCommand.Parameters.AddWithValue("@Grupo", txtGrupo.Text)
            da.SelectCommand.Parameters.AddWithValue("@GrupoInterno", txtGrupoInterno.Text)

        Else
            If cmdDataAltIni.Checked = True Then
                xfiltro += " and produtos.Data_Alteracao_PrecoVenda >= '" & Format(cmdDataAltIni.Value, "yyyy-MM-dd") & "'  "
            End If
            If cmdDataAltFim.Checked = True Then
                xfiltro += " and produtos.Data_Alteracao_PrecoVenda <= '" & Format(cmdDataAltFim.Value, "yyyy-MM-dd") & "'  "
            End If

            ' In this mode juncoes starts empty, so the group table is the only join.
            juncoes += " LEFT JOIN produtos_grupos ON produtos_grupos.Codigo = produtos.Grupo "
            ' The first edit tab filters by part of the description, the other by the selected
            ' group.
            If tabEdicaoPreco.SelectedIndex = 0 Then
                xfiltro += " and produtos.Descricao like @Descricao  "
            Else
                If lblGrupoS.Text <> "" Then
                    xfiltro += " and produtos.grupo = @Grupo  "
                End If
            End If
            da = New MySqlDataAdapter("Select produtos.*, if(produtos.margem IS NULL or produtos.margem = '', produtos_grupos.margem, produtos.margem) as MargemG, produtos.precovenda as pprecovenda, produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " as EstoqueP from produtos " & juncoes & xfiltro & " Order by produtos.descricao", ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@Descricao", "%" & txtDescricaoEd.Text & "%")
            da.SelectCommand.Parameters.AddWithValue("@Grupo", txtGrupo.Text)
        End If

        ' The grid is cleared and hidden while rows are added one at a time, and is shown again
        ' after painting.
        da.Fill(dt)
        grdSugestao.Rows.Clear()
        grdSugestao.Visible = False

        ' s is the index of the row just added. It is decremented when that row is filtered out
        ' and incremented after each item, so it always equals the index of the next new row.
        s = 0
        For x = 0 To dt.Rows.Count - 1
            grdSugestao.Rows.Add()

            grdSugestao.Rows(s).Cells("CodigoProduto").Value = dt.Rows(x).Item("CodigoProduto").ToString
            grdSugestao.Rows(s).Cells("Descricao").Value = dt.Rows(x).Item("Descricao").ToString
            grdSugestao.Rows(s).Cells("UReferencia").Value = dt.Rows(x).Item("UReferencia").ToString
            grdSugestao.Rows(s).Cells("Margem").Value = dt.Rows(x).Item("MargemG").ToString

            'Venda
            If IsNumeric(dt.Rows(x).Item("PPrecoVenda").ToString) Then
                grdSugestao.Rows(s).Cells("Venda").Value = Format(CDbl(dt.Rows(x).Item("PPrecoVenda").ToString), "0.00")
            End If
            'Preco Promocao
            If IsNumeric(dt.Rows(x).Item("PrecoPromocao").ToString) Then
                ' A promotion needs a start date. With a valid end date it is used only if start
                ' <= today <= end. The yyyyMMdd strings compare in the same order as the dates.
                ' Without a valid end date the promotion price is used without comparing dates.
                Dim xpromo As Double = 0
                If IsDate(dt.Rows(x).Item("DataEntradaPromocao").ToString) Then
                    If IsDate(dt.Rows(x).Item("DataFimPromocao").ToString) Then
                        If Format(CDate(dt.Rows(x).Item("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(DateTime.Now, "yyyyMMdd") Then
                            If Format(CDate(dt.Rows(x).Item("DataFimPromocao").ToString), "yyyyMMdd") >= Format(DateTime.Now, "yyyyMMdd") Then
                                xpromo = CDbl(dt.Rows(x).Item("PrecoPromocao").ToString) * 1
                            End If
                        End If
                    Else
                        xpromo = CDbl(dt.Rows(x).Item("PrecoPromocao").ToString) * 1
                    End If
                End If
                ' A zero or non-positive promotion price leaves the normal price in place; an
                ' applied one is highlighted in yellow.
                If xpromo > 0 Then
                    grdSugestao.Rows(s).Cells("Venda").Value = Format((xpromo * 1), "0.00")
                    grdSugestao.Rows(s).Cells("Venda").Style.BackColor = Color.FromArgb(250, 215, 100)
                End If
            End If
            'Custo
            If tabSug.SelectedIndex = 0 Then
                If IsNumeric(dt.Rows(x).Item("CustoNotaFiscal").ToString) Then
                    grdSugestao.Rows(s).Cells("Custo").Value = Format(CDbl(dt.Rows(x).Item("CustoNotaFiscal").ToString), "0.00")
                End If
            End If
            'Sugestão
            If tabSug.SelectedIndex = 0 Then
                If IsNumeric(dt.Rows(x).Item("Sugestao").ToString) Then
                    grdSugestao.Rows(s).Cells("Sugestao").Value = Format(CDbl(dt.Rows(x).Item("Sugestao").ToString), "0.00")
                End If
            End If
            'Data Venda
            If dt.Rows(x).Item("Data_Alteracao_PrecoVenda").ToString <> "" Then
                grdSugestao.Rows(s).Cells("DataAlteracao").Value = Format(CDate(dt.Rows(x).Item("Data_Alteracao_PrecoVenda").ToString), "dd/MM/yyyy")
            End If
            'Venda anterior
            If dt.Rows(x).Item("PrecoVendaAnterior").ToString <> "" Then
                ' A stored previous price of zero is not shown.
                If CDbl(dt.Rows(x).Item("PrecoVendaAnterior").ToString) * 1 > 0 Then
                    grdSugestao.Rows(s).Cells("VendaAnterior").Value = Format(CDbl(dt.Rows(x).Item("PrecoVendaAnterior").ToString), "0.00")
                End If
            End If
            'Tabela 2
            If IsNumeric(dt.Rows(x).Item("PrecoTabela2").ToString) Then
                ' Both columns start with the stored table-2 price; only Tabela2 is read back by
                ' Grava_Sugestoes.
                grdSugestao.Rows(s).Cells("Tabela2").Value = AFuncoes.FormatMoeda(dt.Rows(x).Item("PrecoTabela2").ToString, "")
                grdSugestao.Rows(s).Cells("Tabela2At").Value = AFuncoes.FormatMoeda(dt.Rows(x).Item("PrecoTabela2").ToString, "")
            End If
            'Estoque
            grdSugestao.Rows(s).Cells("Estoque").Value = dt.Rows(x).Item("EstoqueP").ToString
            'Nota fiscal
            If tabSug.SelectedIndex = 0 Then
                grdSugestao.Rows(s).Cells("Compra").Value = dt.Rows(x).Item("Quantidade").ToString
                If IsDBNull(dt.Rows(x).Item("DataEntrada")) = False Then
                    grdSugestao.Rows(s).Cells("Entrada").Value = Format(CDate(dt.Rows(x).Item("DataEntrada").ToString), "dd/MM/yyyy")
                End If
                grdSugestao.Rows(s).Cells("NotaFiscal").Value = dt.Rows(x).Item("NumeroNFe").ToString
                grdSugestao.Rows(s).Cells("Fornecedor").Value = dt.Rows(x).Item("NomeParticipante").ToString

                'Custo Anterior
                dtC.Clear()
                ' The previous cost is the most recent 'NFCompras' stock entry dated strictly
                ' before this invoice's entry date. Without a usable date, 1999-01-01 is used, so
                ' only entries before that date can match.
                Dim xdataE, xcsql As String
                xdataE = "1999-01-01"
                If IsDate(dt.Rows(x).Item("DataEntrada").ToString) Then
                    xdataE = Format(CDate(dt.Rows(x).Item("DataEntrada").ToString), "yyyy-MM-dd")
                End If

                xcsql = "Select * from produtos_movestoquef Where DataMovimento < '" & xdataE & "' and  TipoES = 'E' and CodigoHistorico = 'NFCompras' and CodigoProduto = @CodigoProduto Order by DataMovimento Desc Limit 1"
                daC = New MySqlDataAdapter(xcsql, ADOCom)
                daC.SelectCommand.Parameters.AddWithValue("@CodigoProduto", dt.Rows(x).Item("CodigoProduto").ToString)
                daC.Fill(dtC)
                If dtC.Rows.Count > 0 Then
                    ' CustoAnt is later compared with Custo by Pinta_grdSugestao to colour cost
                    ' increases and decreases.
                    grdSugestao.Rows(s).Cells("CustoAnt").Value = Format(CDbl(dtC.Rows(0).Item("CustoFiscal").ToString), "0.00")
                End If

            End If

            'Set as current cell the cell being validated - Needed to cal the calculation of the Sugestão
            grdSugestao.CurrentCell = grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Descricao")

            ' Computes Sugestao for the current row. For example, Custo 10.00 and Margem 30 give
            ' 13.00. Against a Venda of 12.50, that row is dropped unless chkSugMaior is checked.
            Calcula_Sugestao()
            ' Rows whose suggestion or price is not numeric are always kept. When the two are
            ' equal, the row is kept only if both checkboxes are in the same state.
            If IsNumeric(grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Sugestao").FormattedValue) And IsNumeric(grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Venda").FormattedValue) Then
                If grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Sugestao").FormattedValue * 1 > grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Venda").FormattedValue * 1 Then
                    If chkSugMaior.CheckState = CheckState.Unchecked Then
                        grdSugestao.Rows.Remove(grdSugestao.Rows(s))
                        s -= 1
                    End If
                ElseIf grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Sugestao").FormattedValue * 1 < grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Venda").FormattedValue * 1 Then
                    If chkSugMenor.CheckState = CheckState.Unchecked Then
                        grdSugestao.Rows.Remove(grdSugestao.Rows(s))
                        s -= 1
                    End If
                ElseIf grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Sugestao").FormattedValue * 1 = grdSugestao.Rows(grdSugestao.Rows.Count - 1).Cells("Venda").FormattedValue * 1 Then
                    If chkSugMenor.CheckState <> chkSugMaior.CheckState Then
                        grdSugestao.Rows.Remove(grdSugestao.Rows(s))
                        s -= 1
                    End If
                End If
            End If
            s += 1
            ' DoEvents handles pending UI events. These include the checkbox and date handlers,
            ' which call this method again; such a call is deferred until this fill ends.
            emProcura = True
            ' While DoEvents runs, a checkbox or date change can call the search again. That call
            ' only sets procuraPendente and returns, so this loop keeps its own dt and s.
            Application.DoEvents()
            emProcura = False
        Next

        Pinta_grdSugestao()

        grdSugestao.Visible = True

        ' Runs a deferred search once, after this grid is complete; the flag is reset first so the
        ' rerun can defer further requests itself.
        If procuraPendente Then
            procuraPendente = False
            Procura_Produtos_Sugestao()
        End If

    End Sub
    ''' <summary>
    ''' Paints Sugestao against Venda: dark red bold when above, dark green bold when below, black
    ''' regular when equal. Rows where either value is not numeric are left untouched, including
    ''' their Custo colour.
    ''' </summary>
    Public Sub Pinta_grdSugestao()
        For Each dtRow As DataGridViewRow In grdSugestao.Rows
            'Seleciona a cor da linha conforme a marca
            If IsNumeric(grdSugestao.Rows(dtRow.Index).Cells("Sugestao").FormattedValue) And IsNumeric(grdSugestao.Rows(dtRow.Index).Cells("Venda").FormattedValue) Then
                Dim vlrs, vlrv As Double
                vlrs = grdSugestao.Rows(dtRow.Index).Cells("Sugestao").FormattedValue
                vlrv = grdSugestao.Rows(dtRow.Index).Cells("Venda").FormattedValue
                grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.ForeColor = Color.Black
                grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.Font = New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular)
                If vlrs > vlrv Then
                    grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.ForeColor = Color.Firebrick
                    grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                End If
                If vlrs < vlrv Then
                    grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.ForeColor = Color.DarkGreen
                    grdSugestao.Rows(dtRow.Index).Cells("Sugestao").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                End If

                'Colorir Custo
                grdSugestao.Rows(dtRow.Index).Cells("Custo").Style.ForeColor = Color.Black
                If IsNumeric(grdSugestao.Rows(dtRow.Index).Cells("Custo").FormattedValue) And IsNumeric(grdSugestao.Rows(dtRow.Index).Cells("CustoAnt").FormattedValue) Then
                    vlrs = grdSugestao.Rows(dtRow.Index).Cells("CustoAnt").FormattedValue
                    vlrv = grdSugestao.Rows(dtRow.Index).Cells("Custo").FormattedValue
                    If vlrs < vlrv Then
                        grdSugestao.Rows(dtRow.Index).Cells("Custo").Style.ForeColor = Color.Firebrick
                        grdSugestao.Rows(dtRow.Index).Cells("Custo").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                    End If
                    If vlrs > vlrv Then
                        grdSugestao.Rows(dtRow.Index).Cells("Custo").Style.ForeColor = Color.Green
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works only on grdSugestao.CurrentRow, which is why the fill loop moves the current cell to
    ''' each new row first. Suggestion = cost + cost × margin / 100, formatted to two decimals. It
    ''' does nothing when Custo or Margem is not numeric.
    ''' </summary>
    Private Sub Calcula_Sugestao()
        If IsNumeric(grdSugestao.Rows(grdSugestao.CurrentRow.Index).Cells("Custo").FormattedValue) = False Then
            Exit Sub
        End If
        If IsNumeric(grdSugestao.Rows(grdSugestao.CurrentRow.Index).Cells("Margem").FormattedValue) = False Then
            Exit Sub
        End If
        Dim xValor1, xValor2 As Double

        xValor1 = grdSugestao.Rows(grdSugestao.CurrentRow.Index).Cells("Custo").FormattedValue
        xValor2 = grdSugestao.Rows(grdSugestao.CurrentRow.Index).Cells("Margem").FormattedValue

        grdSugestao.Rows(grdSugestao.CurrentRow.Index).Cells("Sugestao").Value = Format(xValor1 + ((xValor1 * xValor2) / 100), "0.00")

    End Sub
    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' Saving requires access level 3 on CadastroProdutos; lacking it, nothing is written.
        If Usuario_Acesso("CadastroProdutos", 3, AFuncoes.varSNO.S, "") = False Then
            Exit Sub
        End If
        ' tab1 index 1 saves groups, index 3 saves tax fields, and any other tab saves prices from
        ' grdSugestao and then reloads it.
        If tab1.SelectedIndex = 1 Then
            Grava_Edicao()
            Exit Sub
        End If
        If tab1.SelectedIndex = 3 Then
            Grava_Tributacoes()
            Exit Sub
        End If


        Grava_Sugestoes()
        Procura_Produtos_Sugestao()

    End Sub
    ''' <summary>
    ''' Per grid row, reloads the product by code, overwrites its tax fields and writes the row
    ''' back. Codes with no product are skipped silently.
    ''' </summary>
    Private Sub Grava_Tributacoes()

        Dim xsql As String
        Dim da As New MySqlDataAdapter
        Dim dt As New DataTable
        Dim daBuilder As MySqlCommandBuilder
        Dim drCurrent As DataRow
        Dim xLinha As Integer

        For xLinha = 0 To grdProdTrib.Rows.Count - 1
            LblStatus.Text = "Gravando ... " & grdProdTrib.Rows(xLinha).Cells("tCodigoProduto").FormattedValue.ToString
            Application.DoEvents()

            xsql = "Select * from Produtos Where CodigoProduto = @CodigoProduto;"
            da = New MySqlDataAdapter(xsql, ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", grdProdTrib.Rows(xLinha).Cells("tCodigoProduto").FormattedValue.ToString)
            ' dt is reused across rows: Clear drops the previous product's row so only the current
            ' one is updated.
            dt.Clear()
            daBuilder = New MySqlCommandBuilder(da)
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                drCurrent = dt.Rows(0)
                drCurrent.Item("ncm_sh") = grdProdTrib.Rows(xLinha).Cells("tNCM").FormattedValue
                drCurrent.Item("cst_piss") = grdProdTrib.Rows(xLinha).Cells("tCSTPIS").FormattedValue
                drCurrent.Item("GrupoF") = grdProdTrib.Rows(xLinha).Cells("GrupoF").FormattedValue
                drCurrent.Item("CEST") = grdProdTrib.Rows(xLinha).Cells("CEST").FormattedValue

                'MVA
                If IsNumeric(grdProdTrib.Rows(xLinha).Cells("tMVA").FormattedValue) Then
                    ' A numeric MVA is stored with its decimal point replaced by a comma; a
                    ' non-numeric MVA is stored as NULL.
                    drCurrent.Item("MVA") = grdProdTrib.Rows(xLinha).Cells("tMVA").FormattedValue.ToString.Replace(".", ",")
                Else
                    drCurrent.Item("MVA") = DBNull.Value
                End If
                ' The command builder generates the UPDATE from the single-table SELECT; Update
                ' then sends only the rows whose values changed.
                daBuilder.GetUpdateCommand()
                da.Update(dt)

            End If
        Next
        LblStatus.Text = ""
        MsgBox("Tributações atualizadas.", vbInformation, "Aviso")

    End Sub
    ''' <summary>
    ''' Writes each grid row's group and line codes into Grupo and Grupo_Z of every product row
    ''' matching the code, showing progress in LblStatus.
    ''' </summary>
    Private Sub Grava_Edicao()

        Dim xsql As String
        Dim da As New MySqlDataAdapter
        Dim dt As New DataTable
        Dim daBuilder As MySqlCommandBuilder
        Dim drCurrent As DataRow
        Dim xLinha As Integer
        Dim xcod, csql, xgrupo, xgrupoZ As String

        For xLinha = 0 To grdProdG.Rows.Count - 1
            xcod = grdProdG.Rows(xLinha).Cells("GCodigoProduto").FormattedValue.ToString
            xgrupo = grdProdG.Rows(xLinha).Cells("GCodGrupo").FormattedValue
            xgrupoZ = grdProdG.Rows(xLinha).Cells("GCodLinha").FormattedValue

            xsql = "Select * from produtos Where CodigoProduto = @CodigoProduto;"
            da = New MySqlDataAdapter(xsql, ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", xcod)
            dt.Clear()
            daBuilder = New MySqlCommandBuilder(da)
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                For Each drCurrent In dt.Rows
                    drCurrent.Item("Grupo") = xgrupo
                    drCurrent.Item("Grupo_Z") = xgrupoZ
                Next
                daBuilder.GetUpdateCommand()
                da.Update(dt)
            End If
            LblStatus.Text = "Gravando... " & grdProdG.Rows(xLinha).Cells("GCodigoProduto").FormattedValue.ToString
            Application.DoEvents()

        Next
        LblStatus.Text = ""
        MsgBox("Grupos atualizados.", vbInformation, "Aviso")

    End Sub
    ''' <summary>
    ''' For each grid row with a product code, updates the sale price from aGravar, the margin, and
    ''' the table-2 price, then writes the product row. It reports success once at the end, without
    ''' checking the results.
    ''' </summary>
    Private Sub Grava_Sugestoes()

        Dim xsql As String
        Dim da As New MySqlDataAdapter
        Dim dt As New DataTable
        Dim daBuilder As MySqlCommandBuilder
        Dim drCurrent As DataRow
        Dim xLinha As Integer

        For xLinha = 0 To grdSugestao.Rows.Count - 1
            If grdSugestao.Rows(xLinha).Cells("CodigoProduto").FormattedValue.ToString <> "" Then

                xsql = "Select * from Produtos Where CodigoProduto = @CodigoProduto;"
                da = New MySqlDataAdapter(xsql, ADOCom)
                da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", grdSugestao.Rows(xLinha).Cells("CodigoProduto").FormattedValue.ToString)
                dt.Clear()
                daBuilder = New MySqlCommandBuilder(da)
                da.Fill(dt)

                If dt.Rows.Count > 0 Then
                    drCurrent = dt.Rows(0)
                    If IsNumeric(grdSugestao.Rows(xLinha).Cells("aGravar").FormattedValue) Then
                        'Preco Venda
                        If drCurrent.Item("PrecoVenda") * 1 <> grdSugestao.Rows(xLinha).Cells("aGravar").FormattedValue * 1 Then

                            drCurrent.Item("PrecoVendaAnterior") = drCurrent.Item("PrecoVenda")

                            drCurrent.Item("PrecoVenda") = grdSugestao.Rows(xLinha).Cells("aGravar").FormattedValue * 1
                            drCurrent.Item("Data_Alteracao_PrecoVenda") = Format(DateTime.Now, "yyyy-MM-dd")

                            ' Venda now holds the saved price and the suggestion styling is reset,
                            ' so the row reads as up to date until the grid is reloaded.
                            grdSugestao.Rows(xLinha).Cells("Venda").Value = grdSugestao.Rows(xLinha).Cells("aGravar").FormattedValue
                            grdSugestao.Rows(xLinha).Cells("Sugestao").Style.ForeColor = Color.Black
                            grdSugestao.Rows(xLinha).Cells("Sugestao").Style.Font = New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular)

                            ' Each price change also records a history row in produtos_precos,
                            ' found by a key from GeraBigKey, with the old and new prices and the
                            ' origin "Tela Edição".
                            Dim xbigKey As String = AFuncoes.GeraBigKey(vgNTerminal)
                            With vgADOComLoc.FindRow("produtos_precos", "BigKey = '" & xbigKey & "'")
                                .Item("CodigoLoja") = vgEmpresaCodigo
                                .Item("BigKey") = xbigKey
                                .Item("OrigemAlteracao") = "Tela Edição"
                                .Item("CodigoProduto") = grdSugestao.Rows(xLinha).Cells("CodigoProduto").FormattedValue.ToString
                                .Item("DataAlteracao") = DateTime.Now
                                .Item("PrecoAnterior") = drCurrent.Item("PrecoVendaAnterior")
                                .Item("PrecoVenda") = drCurrent.Item("PrecoVenda")
                            End With
                            vgADOComLoc.UpdateRow()
                        End If
                    End If

                    'Margem
                    If IsNumeric(grdSugestao.Rows(xLinha).Cells("Margem").FormattedValue) Then
                        ' A margin is written only when the product already has its own non-empty
                        ' margin and the grid value differs. Products using their group margin
                        ' keep it.
                        If drCurrent.Item("Margem").ToString <> "" Then
                            If grdSugestao.Rows(xLinha).Cells("Margem").FormattedValue * 1 <> CDbl(drCurrent.Item("Margem").ToString) * 1 Then
                                drCurrent.Item("Margem") = grdSugestao.Rows(xLinha).Cells("Margem").FormattedValue * 1
                            End If
                        End If
                    End If
                    ' The table-2 price is written whenever the grid value is numeric, even if
                    ' unchanged.
                    If IsNumeric(grdSugestao.Rows(xLinha).Cells("Tabela2").FormattedValue) Then
                        drCurrent.Item("PrecoTabela2") = grdSugestao.Rows(xLinha).Cells("Tabela2").FormattedValue * 1
                    End If
                    daBuilder.GetUpdateCommand()
                    da.Update(dt)
                End If
            End If
        Next
        MsgBox("Preços de venda atualizados.", vbInformation, "Aviso")

    End Sub
    Private Sub chkSugMaior_CheckedChanged(sender As Object, e As EventArgs) Handles chkSugMaior.CheckedChanged
        ' The Visible check keeps checkbox changes made before the form is shown from starting a
        ' search.
        If Me.Visible = True Then
            Procura_Produtos_Sugestao()
        End If
    End Sub

    Private Sub chkSugMenor_CheckedChanged(sender As Object, e As EventArgs) Handles chkSugMenor.CheckedChanged
        If Me.Visible = True Then
            Procura_Produtos_Sugestao()
        End If
    End Sub

    ''' <summary>
    ''' With read access (level 1) it switches to the product price-editing tabs. The search runs
    ''' whether or not access was granted, in whichever mode tabSug is in.
    ''' </summary>
    Private Sub cmdConsultaP_Click(sender As Object, e As EventArgs) Handles cmdConsultaP.Click
        If Usuario_Acesso("CadastroProdutos", 1, AFuncoes.varSNO.S, "") = True Then
            tabSug.SelectedIndex = 1
            tab1.SelectedIndex = 0
        End If
        Procura_Produtos_Sugestao()
    End Sub

    ''' <summary>
    ''' Unlike the checkbox handlers, the date pickers search on every change, even before the form
    ''' is visible.
    ''' </summary>
    Private Sub cmdDataAltIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataAltIni.ValueChanged
        Procura_Produtos_Sugestao()
    End Sub

    Private Sub cmdDataAltFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataAltFim.ValueChanged
        Procura_Produtos_Sugestao()
    End Sub

End Class
