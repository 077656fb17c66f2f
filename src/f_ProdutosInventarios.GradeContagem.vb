' Drives an inventory count grid, where each row is filled from a product code or a scanned
' barcode and, on save, written back as a counted stock record. Editing the barcode column turns
' it into a product code through Procura_CodigoBarras. Procura_Produto then pads the code, rejects
' duplicates and fills description, unit, group, stock, costs, prices and promotion from the
' produtos table. The lookups and the save share the grid's current row and
' varVG_Empresa.CodigoLoja, which picks the per-store EstQuantidade column. Saving inserts one
' produtos_inventario row per described grid row, overwrites the store's stock with the counted
' quantity and records a stock movement. When the cost cell changed, it also updates and logs the
' product cost, and afterwards the grid is cleared and Procura_Produtos is called.
Imports MySql.Data.MySqlClient

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the current grid row from the product table. Passing a row index first moves the
    ''' current cell to that row, while the default -1 uses the row already current. Code, barcode,
    ''' quantity and description are read before the row is wiped, because every cell is cleared and
    ''' only barcode and quantity are put back.
    ''' </summary>
    Public Sub Procura_Produto(Optional ByVal varRowP As Long = -1)

        If varRowP <> -1 Then
            grdProdCont.CurrentCell = grdProdCont.Rows(varRowP).Cells(1)
        End If
        Dim varCodigoProduto As String = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varCodBarras As String = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varQuantidade As String = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString
        Dim varDescricao As String = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString

        ' If the code turns out empty, the row is left fully blank, since the exit below comes
        ' before barcode and quantity are restored.
        For I = 0 To grdProdCont.Columns.Count - 1
            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells(I).Value = ""
        Next

        ' Numeric codes are padded to six digits, so "42" becomes "000042" and typed codes compare
        ' equal to stored ones. Non-numeric codes stay as typed.
        If IsNumeric(varCodigoProduto) Then
            varCodigoProduto = Format(varCodigoProduto * 1, "000000")
        End If

        If varCodigoProduto = "" Then
            Exit Sub
        End If

        grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodBarras").Value = varCodBarras
        grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade

        ' The current row's code cell was cleared above, so it cannot match itself. A match on any
        ' other row stops the lookup and leaves this row with only barcode and quantity.
        For II = 0 To grdProdCont.Rows.Count - 1
            If grdProdCont.Rows(II).Cells("CodigoProduto").FormattedValue = varCodigoProduto Then
                MsgBox("Este produto já está lançado acima." & vbCrLf & "Conclua a contagem gravando a relação atual.", MsgBoxStyle.Critical, "Aviso")
                Exit Sub
            End If
        Next


        ' When the edited row is the last one, a row is appended and the current cell is moved to
        ' column 1 of the row one index above, before the code is written into the current row.
        If grdProdCont.CurrentRow.Index = grdProdCont.Rows.Count - 1 Then
            grdProdCont.Rows.Add()
            grdProdCont.CurrentCell = grdProdCont.Rows(grdProdCont.CurrentRow.Index - 1).Cells(1)
        End If

        grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodigoProduto").Value = varCodigoProduto

        ' The group name comes from the produtos_grupos row whose codigo equals the first three
        ' characters of the product's grupo. The left join keeps products with no matching group,
        ' and DGrupo is then empty.
        Dim varSql As String = "Select produtos.*, produtos_grupos.descricao as DGrupo from produtos left join produtos_grupos on mid(produtos.grupo,1,3) = produtos_grupos.codigo Where CodigoProduto = @CodigoProduto;"

        Dim CmdxSql As New MySqlDataAdapter(varSql, ADOCom)
        CmdxSql.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
        Dim DTxSql As New DataTable
        CmdxSql.Fill(DTxSql)

        ' With no product found, the row keeps code, barcode and quantity but no description, so
        ' the save skips it.
        If DTxSql.Rows.Count = 0 Then
        Else

            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodBarras").Value = DTxSql.Rows(0).Item("CodigoBarras").ToString

            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Descricao").Value = DTxSql.Rows(0).Item("Descricao").ToString
            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Unidade").Value = DTxSql.Rows(0).Item("Unidade").ToString

            ' The stock column is chosen by store, as EstQuantidade_<store code>. The stored stock
            ' replaces the quantity in the row, and a non-numeric value shows "0". A quantity given
            ' on a row with no product yet ("3*" or a weighted barcode before the scan, or typed
            ' before the code) is the count and stays.
            If varQuantidade <> "" And varDescricao = "" Then
            ElseIf IsNumeric(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").Value = CDbl(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) * 1
            Else
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").Value = "0"
            End If

            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("ICodGrupo").Value = DTxSql.Rows(0).Item("Grupo").ToString

            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("IDescGrupo").Value = DTxSql.Rows(0).Item("DGrupo").ToString

            ' Totals use the stored stock from the query, not the row's quantity, so stock 4 and
            ' cost 2.5 give Total 10. When the stock column is null, Total stays empty from the
            ' clearing above.
            If DTxSql.Rows(0).Item("UCusto_NotaFiscalGeral").ToString <> "" Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Custo").Value = Format(CDbl(DTxSql.Rows(0).Item("UCusto_NotaFiscalGeral").ToString) * 1, "0.00")

                If IsDBNull(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja)) = False Then
                    grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Total").Value = CDbl((CDbl(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) * CDbl(DTxSql.Rows(0).Item("UCusto_NotaFiscalGeral").ToString)).ToString) * 1
                End If
            Else
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Custo").Value = CDbl(0)
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Total").Value = CDbl(0)
            End If

            ' Average cost follows the same rules as the last cost, with its total also formatted
            ' to two decimals.
            If DTxSql.Rows(0).Item("MCusto_NotaFiscalGeral").ToString <> "" Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CustoMedio").Value = Format(CDbl(DTxSql.Rows(0).Item("MCusto_NotaFiscalGeral").ToString) * 1, "0.00")

                If IsDBNull(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja)) = False Then
                    grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("TotalCustoMedio").Value = Format(CDbl((CDbl(DTxSql.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) * CDbl(DTxSql.Rows(0).Item("MCusto_NotaFiscalGeral").ToString)).ToString) * 1, "0.00")
                End If
            Else
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CustoMedio").Value = CDbl(0)
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("TotalCustoMedio").Value = CDbl(0)
            End If

            ' The cost as shown right after lookup is kept in CustoOriginal. Saving compares it
            ' with Custo to decide whether the product cost is updated and logged.
            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CustoOriginal").Value = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Custo").FormattedValue

            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Venda").Value = FormatMoeda(DTxSql.Rows(0).Item("PrecoVenda").ToString, "")

            If DTxSql.Rows(0).Item("PrecoPromocao").ToString <> "" Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PPromocao").Value = CDbl(DTxSql.Rows(0).Item("PrecoPromocao").ToString) * 1
            End If

            If DTxSql.Rows(0).Item("DataEntradaPromocao").ToString <> "" Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PDataIni").Value = Format(CDate(DTxSql.Rows(0).Item("DataEntradaPromocao").ToString), "dd/MM/yyyy")
            End If

            If DTxSql.Rows(0).Item("DataFimPromocao").ToString <> "" Then
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PDataFim").Value = Format(CDate(DTxSql.Rows(0).Item("DataFimPromocao").ToString), "dd/MM/yyyy")
            End If

            ' Promotion cells are greyed only when the price is numeric, both dates parse and the
            ' end date is before today. The dates are compared as yyyyMMdd strings, whose text
            ' order matches date order.
            If IsNumeric(DTxSql.Rows(0).Item("PrecoPromocao").ToString) Then
                If IsDate(DTxSql.Rows(0).Item("DataEntradaPromocao").ToString) Then
                    If IsDate(DTxSql.Rows(0).Item("DataFimPromocao").ToString) Then
                        If Format(CDate(DTxSql.Rows(0).Item("DataFimPromocao").ToString), "yyyyMMdd") < Format(Date.Now, "yyyyMMdd") Then
                            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PPromocao").Style.ForeColor = Color.DimGray
                            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PDataIni").Style.ForeColor = Color.DimGray
                            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("PDataFim").Style.ForeColor = Color.DimGray
                        End If
                    End If
                End If
            End If


        End If


    End Sub

    ''' <summary>
    ''' Only the Custo column reacts when editing starts, calling ConfereEntradaProduto before the
    ''' new value is typed.
    ''' </summary>
    Private Sub grdProdCont_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdProdCont.CellBeginEdit
        Dim varCol As Integer = sender.CurrentCell.ColumnIndex
        Dim varColNome As String = sender.Columns(varCol).Name

        If varColNome = "Custo" Then
            ConfereEntradaProduto()
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the edited column. Barcode and product code both end in Procura_Produto for
    ''' the current row, while Custo is turned into a currency string.
    ''' </summary>
    Private Sub grdProdCont_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdProdCont.CellEndEdit
        Dim varCol As Integer = e.ColumnIndex
        Dim varColNome As String = grdProdCont.Columns(varCol).Name

        If varColNome = "CodBarras" Then
            ' Typing a quantity followed by "*" sets the row's quantity. For example, "3*" gives 3,
            ' and "3*789" gives 3 and looks up the code 789. A non-numeric quantity gives 1.
            If InStr(grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells(2).FormattedValue.ToString, "*") Then
                ' Column index 2 is read here while CodBarras is written by name, so this path
                ' relies on CodBarras being the third column.
                Dim varNQtd As String = grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells(2).FormattedValue.ToString
                Dim varNCodigo As String = Mid(varNQtd, InStr(varNQtd, "*") + 1)
                varNQtd = LeftPN(varNQtd, InStr(varNQtd, "*") - 1)

                If Not IsNumeric(varNQtd) Then
                    varNQtd = "1"
                End If
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").Value = varNQtd
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodBarras").Value = varNCodigo
                ' With nothing after the asterisk, only the quantity is kept and no lookup runs
                ' until a code is entered.
                If varNCodigo = "" Then Exit Sub
            End If
            ' Procura_CodigoBarras may also write the quantity for a weighted barcode. On a row
            ' with no description yet, Procura_Produto then keeps that quantity.
            grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells(2).FormattedValue.ToString)
            Procura_Produto(grdProdCont.CurrentRow.Index)
        End If

        If varColNome = "CodigoProduto" Then
            Procura_Produto(grdProdCont.CurrentRow.Index)
        End If

        If varColNome = "Custo" Then
            ' A non-numeric cost becomes 0. The value is then rewritten by FormatCurrency with -1
            ' digits, which takes the decimal count from the regional settings.
            If IsNumeric(sender.Rows(sender.CurrentRow.Index).Cells(varColNome).FormattedValue.ToString) = False Then
                sender.Rows(sender.CurrentRow.Index).Cells(varColNome).Value = 0
            End If
            sender.Rows(sender.CurrentRow.Index).Cells(varColNome).Value = FormatCurrency(sender.Rows(sender.CurrentRow.Index).Cells(varColNome).FormattedValue, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

    End Sub

    ''' <summary>
    ''' Resolves a barcode to a product code, returning an empty string for blank input or no match.
    ''' As a side effect, a weighted barcode sets the current row's quantity.
    ''' </summary>
    Public Function Procura_CodigoBarras(varCodigoBarras) As String

        Dim varCodigoProduto As String = ""

        If Trim(varCodigoBarras) = "" Then
            Return varCodigoProduto
        End If


        Dim varQtd As Double = 1

        ' A 13-character code starting with "2" is treated as carrying a value: characters 8 to 12
        ' become varQtd and only the first seven characters are looked up. For example, digits
        ' 00450 give 450.
        If LeftPN(varCodigoBarras, 1) = "2" And Len(varCodigoBarras) = 13 Then
            varQtd = Mid(varCodigoBarras, 8, 5)
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        Dim varSql As String = "Select codigoproduto, precovenda from produtos where CodigoBarras like @CodigoBarras;"

        Dim xSql As New MySqlDataAdapter(varSql, ADOCom)
        ' The pattern matches the code only where it is bounded by "|" inside CodigoBarras, so a
        ' code that is part of a longer one does not match. When several products match, the first
        ' row returned is used.
        xSql.SelectCommand.Parameters.AddWithValue("@CodigoBarras", "%|" & varCodigoBarras & "|%")
        Dim xTab As New DataTable
        xSql.Fill(xTab)

        If xTab.Rows.Count = 0 Then
        Else
            varCodigoProduto = xTab.Rows(0).Item("codigoproduto").ToString

            ' The embedded value is divided by the sale price to get the quantity, so 450 with
            ' precovenda 15 gives 30. An embedded value of exactly 1 looks like the default and
            ' leaves the quantity alone.
            If varQtd <> 1 Then
                Dim varNQtd As Double = varQtd / CDbl(xTab.Rows(0).Item("precovenda").ToString)
                grdProdCont.Rows(grdProdCont.CurrentRow.Index).Cells("Quantidade").Value = varNQtd
            End If
        End If

        Return varCodigoProduto

    End Function

    ''' <summary>
    ''' Saves each grid row that has a description, one at a time, with button and grid disabled
    ''' until the loop ends. Each row is written by its own statements, so rows before one that
    ''' fails are already stored.
    ''' </summary>
    Private Sub cmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGravar.Click
        cmdGravar.Enabled = False
        grdProdCont.Enabled = False

        Dim VG_RANDOM As New Random
        For I As Integer = 0 To grdProdCont.Rows.Count - 1
            If grdProdCont.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then
                ' The status shows how many rows come after this one, and DoEvents lets the label
                ' repaint during the loop.
                LblStatus.Text = "Gravando... " & CStr(grdProdCont.Rows.Count - 1 - I)
                Application.DoEvents()

                Dim varSql As String
                Dim CmdxSql As MySqlDataAdapter
                Dim DtaxSql As DataTable
                Dim xBuilder As MySqlCommandBuilder

                ' Selecting by a key not expected to exist loads the table's columns into an empty
                ' DataTable, so the command builder can produce the INSERT. Update then sends only
                ' the newly added row.
                varSql = "Select * from produtos_inventario Where Id_Chave = 'NovoNovoNovo';"
                CmdxSql = New MySqlDataAdapter(varSql, ADOCom)
                DtaxSql = New DataTable
                xBuilder = New MySqlCommandBuilder(CmdxSql)
                CmdxSql.Fill(DtaxSql)


                Dim DtaXLin As DataRow = DtaxSql.NewRow
                DtaxSql.Rows.Add(DtaXLin)

                ' The key is 18 digits long. The Random is created once before the loop and the
                ' milliseconds are included, so rows saved within the same second get different
                ' keys unless the random parts repeat.
                Dim varID As String
                ' The key is yyMMdd + HHmmss + milliseconds + a random 0 to 998, both padded to three digits.
                varID = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(DateTime.Now.Millisecond, "000") & Format(VG_RANDOM.Next(0, 999), "000")

                DtaXLin.Item("Id_Chave") = varID
                DtaXLin.Item("Cabin_Loja") = varVG_Empresa.CodigoLoja
                DtaXLin.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

                DtaXLin.Item("CodigoLoja") = varVG_Empresa.CodigoLoja
                ' The date is stored twice: dd-MM-yyyy, and yyyyMMdd in DataInventarioIND, whose
                ' text order matches date order.
                DtaXLin.Item("DataInventario") = Format(DateTime.Now, "dd-MM-yyyy")
                DtaXLin.Item("DataInventarioIND") = Format(DateTime.Now, "yyyyMMdd")
                DtaXLin.Item("Fechado") = "C"

                DtaXLin.Item("CodigoProduto") = grdProdCont.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                DtaXLin.Item("CodigoBarras") = grdProdCont.Rows(I).Cells("CodBarras").FormattedValue.ToString
                DtaXLin.Item("Unidade") = grdProdCont.Rows(I).Cells("Unidade").FormattedValue.ToString

                ' A non-numeric cost, such as an empty cell, is saved as 0.
                If IsNumeric(grdProdCont.Rows(I).Cells("Custo").FormattedValue.ToString) Then
                    DtaXLin.Item("Custo_NF") = CDbl(grdProdCont.Rows(I).Cells("Custo").FormattedValue.ToString)
                Else
                    DtaXLin.Item("Custo_NF") = "0"
                End If

                DtaXLin.Item("EstoqueContado") = grdProdCont.Rows(I).Cells("Quantidade").FormattedValue.ToString

                Dim CmdInsert As MySqlCommand = xBuilder.GetUpdateCommand
                CmdxSql.Update(DtaxSql)

                ' The value BD_Id_Chave returns for the new key becomes the movement reference
                ' "INV-" plus that value.
                Dim varNInv As String = BD_Id_Chave("produtos_inventario", varID)

                ' The counted quantity replaces the stored stock in this store's column. It is
                ' formatted to three decimals with any comma turned into a dot, so 2,5 is sent as
                ' "2.500" whatever the regional decimal separator.
                Dim xSql As MySqlCommand = New MySqlCommand("Update produtos set EstQuantidade_" & varVG_Empresa.CodigoLoja & " = @EstoqueContado Where CodigoProduto = @CodigoProduto", ADOCom)
                xSql.Parameters.AddWithValue("@EstoqueContado", Replace(Format(DtaXLin.Item("EstoqueContado") * 1, "0.000"), ",", "."))
                xSql.Parameters.AddWithValue("@CodigoProduto", CStr(DtaXLin.Item("CodigoProduto")))
                xSql.ExecuteNonQuery()

                ' The movement passes "C" and "Inventario", the day as yyyyMMdd, the counted
                ' quantity, the observation text and the saved cost.
                Produtos_MovEstoque("INV-" & varNInv, Format(DateTime.Now, "yyyyMMdd"), varVG_Empresa.CodigoLoja, DtaXLin.Item("CodigoProduto"), DtaXLin.Item("EstoqueContado"), "C", "Inventario", "Inventário - C : " & txtObservacao.Text, DtaXLin.Item("Custo_NF"))

                'Grava Log - se muda o preco de custo
                If grdProdCont.Rows(I).Cells("CustoOriginal").FormattedValue <> grdProdCont.Rows(I).Cells("Custo").FormattedValue Then
                    ' The new cost is sent with two decimals and a dot separator, and the log text
                    ' holds the old and new cost as shown in the grid.
                    Dim varCusto As String = Format(grdProdCont.Rows(I).Cells("Custo").FormattedValue * 1, "0.00").Replace(",", ".")
                    Dim xSqlCusto As MySqlCommand = New MySqlCommand("Update produtos set UCusto_NotaFiscalGeral = @Custo Where CodigoProduto = @CodigoProduto", ADOCom)
                    xSqlCusto.Parameters.AddWithValue("@Custo", varCusto)
                    xSqlCusto.Parameters.AddWithValue("@CodigoProduto", CStr(DtaXLin.Item("CodigoProduto")))
                    xSqlCusto.ExecuteNonQuery()
                    Dim varDMP As String = "Alteração do preço de custo do produto. De : " & grdProdCont.Rows(I).Cells("CustoOriginal").FormattedValue
                    varDMP += " para : " & grdProdCont.Rows(I).Cells("Custo").FormattedValue
                    Grava_Log_M("Produtos", "AlteracaoCusto", DtaXLin.Item("CodigoProduto"), varDMP)
                End If

            End If
        Next

        ' After the loop the grid is emptied and re-enabled, and Procura_Produtos is called before
        ' the status is cleared.
        grdProdCont.Rows.Clear()
        cmdGravar.Enabled = True
        grdProdCont.Enabled = True
        Procura_Produtos()
        LblStatus.Text = ""

    End Sub


    ''' <summary>
    ''' Opens the group search form, sets its varTela to "produtos_invent" and brings it to the
    ''' front.
    ''' </summary>
    Private Sub cmdGrupoFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrupoFind.Click
        f_GrupoProdutos_Find.Show()
        f_GrupoProdutos_Find.varTela = "produtos_invent"
        f_GrupoProdutos_Find.Select()
    End Sub


End Class
