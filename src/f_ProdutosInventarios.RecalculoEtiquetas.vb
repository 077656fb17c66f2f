' Recalculates each product's stock for the current store from its latest closed inventory count
' plus later stock movements, and also fills a label grid from product codes or barcodes while
' keeping a label total. The recalculation reads through the ADOCom connection and writes through
' Comando_SQL, scoped by varVG_Empresa.CodigoLoja. In the grid, grdEtiquetas_CellEndEdit routes
' each edited column to Procura_Produto_GrdEtq, which fills the row, and then to CalculaEtiquetas,
' which recounts labels. The lookup must run before the count so the count sees the filled
' description.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each product, the baseline is the last closed inventory; movements after it are applied
    ''' twice: first as grouped totals to set the stored quantity and average cost, then one by one
    ''' to write running balances.
    ''' </summary>
    Private Sub RecalculaEstoqueIgnorandoFechamentos()

        ' Faz o Recalculo do estoque, Ignorando os balanços
        Dim DataMes As Date = Date.Now.AddMonths(-1)
        ' Starts one month back and steps forward a day at a time until the month changes, then
        ' steps back one day, landing on the last day of the previous month (for example, from 15
        ' March it reaches 1 March and ends on the last day of February).
        Dim VDataIni As String = Format(DataMes, "MM")
        Do Until VDataIni <> Format(DataMes, "MM")
            DataMes = DataMes.AddDays(+1)
        Loop
        DataMes = DataMes.AddDays(-1)



        ' Existem produtos do estoque na variavel SQL

        Dim SQL As String = "Select * from produtos Order by CodigoProduto Desc"
        ' Every product is processed, in descending code order.
        Dim RS As MySqlDataAdapter = New MySqlDataAdapter(SQL, ADOCom)
        Dim TabelaProdutos As New DataTable
        RS.Fill(TabelaProdutos)


        Dim aq As New MySqlDataAdapter
        Dim tq As New DataTable
        Dim aq4 As New MySqlDataAdapter
        Dim tq4 As New DataTable

        Dim VDataILimite As String
        Dim VQtdeAtual As Double
        Dim VQtdeLimite As Double

        For Contador As Integer = 0 To TabelaProdutos.Rows.Count - 1
            ' Updating the label and calling DoEvents keeps the form repainting during a long
            ' loop.
            LblStatus.Text = "Pesquisando dados ... " & TabelaProdutos.Rows(Contador).Item("CodigoProduto")
            Application.DoEvents()
            If TabelaProdutos.Rows(Contador).Item("CodigoProduto").ToString = "002678" Then
                Beep()
            End If


            ' Pega a data do ultimo movimento 
            VDataILimite = "1500-01-01"
            ' Per-product reset. If no closed inventory exists, the limit stays at 1500-01-01, the
            ' baseline is 0, and every movement counts.
            VQtdeAtual = 0
            Dim VCustoAtual As Double = 0
            ' Takes only the most recent inventory with Fechado = 'C'. Id breaks ties between
            ' counts on the same date.
            SQL = "Select * from produtos_inventario Where Fechado = 'C' and CodigoLoja = @CodigoLoja and CodigoProduto = @CodigoProduto Order by DataInventario Desc, Id Desc Limit 1;"
            aq4 = New MySqlDataAdapter(SQL, ADOCom)
            aq4.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            aq4.SelectCommand.Parameters.AddWithValue("@CodigoProduto", TabelaProdutos.Rows(Contador).Item("CodigoProduto"))
            tq4 = New DataTable
            aq4.Fill(tq4)
            If tq4.Rows.Count > 0 Then
                ' The date is passed as a yyyy-MM-dd string so it compares correctly with
                ' DataMovimento in SQL.
                VDataILimite = Format(CDate(tq4.Rows(0).Item("DataInventario").ToString), "yyyy-MM-dd")
                ' The baseline total cost is counted stock times the last invoice unit cost,
                ' replaced by the inventory's Calc_CustoMedio when that is positive. A non-numeric
                ' count gives quantity 0 and cost 0, but the date limit still applies.
                If IsNumeric(tq4.Rows(0).Item("EstoqueContado").ToString) = True Then
                    VQtdeAtual = CDbl(tq4.Rows(0).Item("EstoqueContado").ToString)
                    If IsNumeric(TabelaProdutos.Rows(Contador).Item("UCusto_NotaFiscalGeral").ToString) = True Then
                        VCustoAtual = CDbl(TabelaProdutos.Rows(Contador).Item("UCusto_NotaFiscalGeral").ToString) * VQtdeAtual
                    End If
                    If IsNumeric(tq4.Rows(0).Item("Calc_CustoMedio").ToString) = True Then
                        If CDbl(tq4.Rows(0).Item("Calc_CustoMedio").ToString) * 1 > 0 Then
                            VCustoAtual = CDbl(tq4.Rows(0).Item("Calc_CustoMedio").ToString) * VQtdeAtual
                        End If
                    End If
                Else
                    VQtdeAtual = 0
                End If
            End If

            ' Guarda a Quantidade atual do estoque
            VQtdeLimite = VQtdeAtual

            ' Uses strictly greater than, so movements dated on the inventory day itself are
            ' treated as already included in the count.
            SQL = "Select TipoES, sum(Quantidade) as Quantidade, sum(Quantidade * CustoFiscal) as TotCusto from produtos_movestoquef Where CodigoLoja = @CodigoLoja and CodigoProduto = @CodigoProduto and DataMovimento > @DataLimite Group by TipoES "
            aq = New MySqlDataAdapter(SQL, ADOCom)
            aq.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            aq.SelectCommand.Parameters.AddWithValue("@CodigoProduto", TabelaProdutos.Rows(Contador).Item("CodigoProduto"))
            aq.SelectCommand.Parameters.AddWithValue("@DataLimite", VDataILimite)
            tq = New DataTable
            aq.Fill(tq)
            ' An entry raises quantity and turns the cost into a weighted average: a baseline of
            ' 10 units costing 50 in total plus entries of 10 units costing 70 gives (50 + 70) /
            ' 20 = 6.000. That value is written as MCusto_NotaFiscalGeral.
            For Contador2 = 0 To tq.Rows.Count - 1
                If tq.Rows(Contador2).Item("TipoES").ToString = "E" Then
                    VQtdeAtual = VQtdeAtual + (CDbl(tq.Rows(Contador2).Item("Quantidade").ToString) * 1)
                    ' Muda o custo caso tenha alguma entrada
                    VCustoAtual = Format((VCustoAtual + CDbl(tq.Rows(Contador2).Item("TotCusto").ToString)) / VQtdeAtual, "0.000")
                    ' Muda o custo
                    Comando_SQL("Update produtos set MCusto_NotaFiscalGeral = '" & Format(VCustoAtual, "0.00").Replace(",", ".") & "' Where CodigoProduto = '" & TabelaProdutos.Rows(Contador).Item("CodigoProduto") & "'", False)
                End If
                ' Exits subtract quantity. Other TipoES values do not affect this aggregate total.
                If tq.Rows(Contador2).Item("TipoES").ToString = "S" Then
                    VQtdeAtual = VQtdeAtual - (CDbl(tq.Rows(Contador2).Item("Quantidade").ToString) * 1)
                End If
            Next

            ' The column name is built from the store code, giving one stock column per store.
            ' Replacing the comma with a dot keeps a locale decimal comma from breaking the SQL
            ' number.
            Comando_SQL("Update produtos set EstQuantidade_" & varVG_Empresa.CodigoLoja & " = '" & Format(VQtdeAtual, "0.000").Replace(",", ".") & "' Where CodigoProduto = '" & TabelaProdutos.Rows(Contador).Item("CodigoProduto") & "'", False)

            ' Recalcula a quantidade daqui para frente desconsiderando balanços anteriores
            VQtdeAtual = VQtdeLimite
            ' Ordering by date and then Id makes the running balance follow the real sequence of
            ' movements.
            SQL = "Select * from produtos_movestoquef Where CodigoLoja = @CodigoLoja and CodigoProduto = @CodigoProduto and DataMovimento > @DataLimite order by datamovimento, id"
            tq.Clear()
            aq = New MySqlDataAdapter(SQL, ADOCom)
            aq.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            aq.SelectCommand.Parameters.AddWithValue("@CodigoProduto", TabelaProdutos.Rows(Contador).Item("CodigoProduto"))
            aq.SelectCommand.Parameters.AddWithValue("@DataLimite", VDataILimite)
            tq = New DataTable
            aq.Fill(tq)
            For Cont = 0 To tq.Rows.Count - 1
                If tq.Rows(Cont).Item("DataMovimentoIND").ToString = "20160630" Then
                End If
                If tq.Rows(Cont).Item("TipoES").ToString = "E" Then
                    VQtdeAtual = VQtdeAtual + (CDbl(tq.Rows(Cont).Item("Quantidade").ToString) * 1)
                End If
                If tq.Rows(Cont).Item("TipoES").ToString = "S" Then
                    VQtdeAtual = VQtdeAtual - (CDbl(tq.Rows(Cont).Item("Quantidade").ToString) * 1)
                End If
                ' Every movement row stores the balance after it is applied, rounded to two
                ' decimals.
                Comando_SQL("Update produtos_movestoquef set Calc_SaldoEstoque = '" & Format(VQtdeAtual, "0.00").Replace(",", ".") & "' Where Id = '" & tq.Rows(Cont).Item("Id").ToString & "'", False)

                ' Rows of type 'A' leave the balance unchanged, and their Quantidade is
                ' overwritten with the running balance at that point.
                If tq.Rows(Cont).Item("TipoES").ToString = "A" Then
                    Comando_SQL("Update produtos_movestoquef set Quantidade = '" & Format(VQtdeAtual, "0.00").Replace(",", ".") & "' Where Id = '" & tq.Rows(Cont).Item("Id").ToString & "'", False)
                End If

            Next

        Next


        ' Set only after every product has been processed.
        LblStatus.Text = "OK."
    End Sub


    ''' <summary>
    ''' Only the barcode and quantity survive the clearing, so stale description, price or promotion
    ''' values never stay on a row whose code changed.
    ''' </summary>
    Public Sub Procura_Produto_GrdEtq()
        ' Pega o código do produto digitado na tabela
        Dim VBuscaCodigoProduto As String = grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqCodigoProduto").FormattedValue.ToString
        Dim VCodigoBarras As String = grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqCodigoBarras").FormattedValue.ToString
        Dim VQuantidade As String = grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqQuantidade").FormattedValue.ToString

        For Contador As Integer = 0 To grdEtiquetas.Columns.Count - 1
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells(Contador).Value = ""
        Next
        grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqCodigoBarras").Value = VCodigoBarras
        grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqQuantidade").Value = VQuantidade

        ' Numeric codes are padded to six digits to match stored codes, so "42" becomes "000042".
        ' Non-numeric text is searched as typed.
        If IsNumeric(VBuscaCodigoProduto) = True Then
            VBuscaCodigoProduto = Format(CDbl(VBuscaCodigoProduto) * 1, "000000")
        End If

        ' All later writes use whichever row is current after this step.
        If grdEtiquetas.CurrentRow.Index = grdEtiquetas.Rows.Count - 1 Then
            grdEtiquetas.Rows.Add()
            grdEtiquetas.CurrentCell = grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index - 1).Cells(1)
        End If
        grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqCodigoProduto").Value = VBuscaCodigoProduto


        Dim SQL As String = "Select * from produtos Where CodigoProduto = @CodigoProduto;"
        Dim RS As MySqlDataAdapter = New MySqlDataAdapter(SQL, ADOCom)
        RS.SelectCommand.Parameters.AddWithValue("@CodigoProduto", VBuscaCodigoProduto)
        Dim TabelaProdutos As New DataTable
        RS.Fill(TabelaProdutos)
        If TabelaProdutos.Rows.Count > 0 Then

            ' The quantity defaults to 1 only when the row has no description and no quantity yet,
            ' so a typed or prefixed quantity is kept.
            If grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqDescricao").FormattedValue.ToString = "" Then
                If grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqQuantidade").FormattedValue.ToString = "" Then
                    grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqQuantidade").Value = "1"
                End If
            End If

            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqDescricao").Value = TabelaProdutos.Rows(0).Item("Descricao").ToString
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqCodigoBarras").Value = TabelaProdutos.Rows(0).Item("CodigoBarras").ToString
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("Referencia").Value = TabelaProdutos.Rows(0).Item("UReferencia").ToString
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqUnidade").Value = TabelaProdutos.Rows(0).Item("Unidade").ToString
            ' The price is shown in currency format, or as "0,00" when the stored value is not
            ' numeric.
            If IsNumeric(TabelaProdutos.Rows(0).Item("PrecoVenda").ToString) = True Then
                grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqPrecoVenda").Value = FormatCurrency(TabelaProdutos.Rows(0).Item("PrecoVenda").ToString)
            Else
                grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqPrecoVenda").Value = "0,00"
            End If
            ' "*NP*" stays unless there is a numeric promotional price and a valid start date. An
            ' end date that is valid and earlier than today also keeps "*NP*"; yyyyMMdd strings
            ' compare in date order. With no valid end date, the promotion is shown.
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqPromocao").Value = "*NP*"
            If IsNumeric(TabelaProdutos.Rows(0).Item("PrecoPromocao").ToString) = True Then
                If IsDate(TabelaProdutos.Rows(0).Item("DataEntradaPromocao").ToString) = True Then
                    If IsDate(TabelaProdutos.Rows(0).Item("DataFimPromocao").ToString) = True Then
                        If Format(CDate(TabelaProdutos.Rows(0).Item("DataFimPromocao").ToString), "yyyyMMdd") < Format(Date.Now, "yyyyMMdd") Then
                        Else
                            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqPromocao").Value = CDbl(TabelaProdutos.Rows(0).Item("PrecoPromocao").ToString) * 1
                        End If
                    Else
                        grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqPromocao").Value = CDbl(TabelaProdutos.Rows(0).Item("PrecoPromocao").ToString) * 1
                    End If
                End If
            End If
            grdEtiquetas.Rows(grdEtiquetas.CurrentRow.Index).Cells.Item("EtqObservacao").Value = TabelaProdutos.Rows(0).Item("Observacao").ToString

        End If
    End Sub

    ''' <summary>
    ''' Handles the end of a grid edit. Only the barcode, product code and quantity columns trigger
    ''' work.
    ''' </summary>
    Private Sub grdEtiquetas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEtiquetas.CellEndEdit
        Dim columnIndex As Integer = e.ColumnIndex
        Dim vColuna As String = sender.Columns(columnIndex).Name

        If vColuna = "EtqCodigoBarras" Then
            ' Verifica se é precedido de qtd: "3*789" dá a quantidade 3 e procura o código 789.
            If InStr(sender.Rows(sender.CurrentRow.Index).Cells(2).FormattedValue.ToString, "*") <> 0 Then
                ' Cells(2) is taken to be the barcode column by position. A non-numeric prefix
                ' such as "x*789" falls back to quantity 1. An empty code after the "*" stops
                ' before any lookup.
                Dim VQtd As String = sender.Rows(sender.CurrentRow.Index).Cells(2).FormattedValue.ToString
                Dim VCodigo As String = Mid(VQtd, InStr(VQtd, "*") + 1)
                VQtd = LeftPN(VQtd, InStr(VQtd, "*") - 1)
                If IsNumeric(VQtd) = False Then
                    VQtd = "1"
                End If
                sender.Rows(sender.CurrentRow.Index).Cells.Item("EtqQuantidade").Value = VQtd
                sender.Rows(sender.CurrentRow.Index).Cells.Item("EtqCodigoBarras").Value = VCodigo
                If VCodigo = "" Then Exit Sub
            End If
            ' The barcode is converted to a product code first, because Procura_Produto_GrdEtq
            ' reads EtqCodigoProduto to find the product.
            sender.Rows(sender.CurrentRow.Index).Cells.Item("EtqCodigoProduto").Value = Procura_CodigoBarras(sender.Rows(sender.CurrentRow.Index).Cells(2).FormattedValue.ToString)
            Procura_Produto_GrdEtq()
            CalculaEtiquetas()
        End If
        If vColuna = "EtqCodigoProduto" Then
            Procura_Produto_GrdEtq()
            CalculaEtiquetas()
        End If
        If vColuna = "EtqQuantidade" Then
            CalculaEtiquetas()
        End If
    End Sub

    ''' <summary>
    ''' Sums quantities only on rows with a description and a numeric quantity, so blank or unfound
    ''' rows are skipped; quantities 2 and 3 show 5. The label text is added to numerically through
    ''' late binding.
    ''' </summary>
    Private Sub CalculaEtiquetas()
        LblQtdEtiquetas.Text = 0
        For Contador As Integer = 0 To grdEtiquetas.Rows.Count - 1
            If grdEtiquetas.Rows(Contador).Cells.Item("EtqDescricao").FormattedValue <> "" Then
                If IsNumeric(grdEtiquetas.Rows(Contador).Cells.Item("EtqQuantidade").FormattedValue) = True Then
                    LblQtdEtiquetas.Text = LblQtdEtiquetas.Text + (grdEtiquetas.Rows(Contador).Cells.Item("EtqQuantidade").FormattedValue * 1)
                End If
            End If
        Next
    End Sub

End Class
