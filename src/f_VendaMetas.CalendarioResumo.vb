' Fills the monthly sales screen from the MySQL tables vendaC and vendai, and writes a per-product
' daily summary into vendaresumo. Procura_VdCalendario drives the screen: it writes each day's
' sales under its day number in grdCalendar and on Chart1, then calls Procura_EstCalendario to
' subtract returns, then fills weekly totals and loads the group, payment and seller grids. After
' that it shifts the gap between payment and seller totals into one payment row. Every query is
' limited to sale types '001'/'051' (or '003' for returns), drops Situacao '2' and SituacaoNF
' '99', and keeps rows of this store or with no store. GeraResumo deletes a day's summary rows,
' inserts them again, then applies returns.
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports BarcodeLib

Imports ZenteVio.AFuncoesPdf
Imports ZenteVio.AFuncoesWEB
Imports ZenteVio.AFuncoesEmail

Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label totals are kept as text and rebuilt with VB's loose conversions, so LblTotal passes
    ''' from this method to Procura_EstCalendario and back while still holding a plain number.
    ''' </summary>
    Sub Procura_VdCalendario()
        Chart1.Series("CR").Points.Clear()
        Chart1.Series("CR").ToolTip = "Valor : R$ #VALY{#,##0.00}"
        LblProcessando.Visible = True
        ' Lets the "processing" label paint before the blocking queries run on the UI thread.
        Application.DoEvents()

        Dim Meses_dt As New DataTable
        Dim Meses_adp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim CompDat As String = Format(cmdMesAno.Value, "yyyyMM")

        ' Shared by both queries below; the month comes from cmdMesAno, and @CodigoLoja is added
        ' to each adapter separately because each builds its own command.
        Dim Venda_Filtro As String = " ( VendaC.CodigoTipoVenda = '001'  or VendaC.CodigoTipoVenda = '051' )" _
                                     & " and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") & "'" _
                                     & " and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "'" _
                                     & " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null)" _
                                     & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        Dim varTexto As String = ""
        Dim Venda_Filtro_Adicional As String = ""

        ' Total de vendas PDV
        varTexto = "Select vendaC.Data from vendaC" _
                      & " Where " & Venda_Filtro & " "
        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(varTexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Meses_adp.Fill(Meses_dt)

        ' The number of matching vendaC rows becomes the sale count used later as the divisor of
        ' the average ticket.
        LblQtdVendas.Text = Meses_dt.Rows.Count

        ' Total vendas por dia PDV
        Meses_dt.Rows.Clear()
        ' One row per DataOperacao with the summed TotalVenda, in date order.
        varTexto = "Select vendaC.DataOperacao, sum(vendac.TotalVenda) as Valor from vendac"
        varTexto &= Venda_Filtro_Adicional
        varTexto &= " Where " & Venda_Filtro
        varTexto &= " Group by vendaC.DataOperacao"
        varTexto &= " Order by vendaC.DataOperacao"
        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(varTexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Meses_adp.Fill(Meses_dt)

        LblTotal.Text = "0"
        ' grdCalendar holds day numbers in even rows 0,2,…,10 and the day's value in the odd row
        ' just below, in columns 0–6. For example, if day 14 sits in row 4, column 3, its total
        ' goes to row 5, column 3.
        For Meses = 0 To Meses_dt.Rows.Count - 1
            For Linha = 0 To 10 Step 2
                ' Stops the scan when the calendar has fewer week rows than the loop allows.
                If grdCalendar.Rows.Count - 1 < Linha Then
                    Exit For
                End If
                Dim varVendaDia As Double = 0
                For Coluna = 0 To 6
                    If IsNumeric(grdCalendar.Rows(Linha).Cells(Coluna).Value) Then
                        If grdCalendar.Rows(Linha).Cells(Coluna).Value = (CDate(Meses_dt.Rows(Meses)("DataOperacao")).Day) Then
                            grdCalendar.Rows(Linha + 1).Cells(Coluna).Value = Format(Meses_dt.Rows(Meses)("Valor"), "#,##0.00")
                            grdCalendar.Rows(Linha + 1).Cells(Coluna).Style.ForeColor = Color.SteelBlue
                            ' Format rounds the value to two decimals and "* 1" turns it back into
                            ' a number, so the += is numeric addition on the label's text rather
                            ' than string concatenation.
                            LblTotal.Text += Format(Meses_dt.Rows(Meses)("Valor"), "#,##0.00") * 1
                            varVendaDia += Format(Meses_dt.Rows(Meses)("Valor"), "#,##0.00") * 1
                            Dim vpt As New DataVisualization.Charting.DataPoint
                            vpt.XValue = CDate(Meses_dt.Rows(Meses)("DataOperacao")).Day
                            vpt.YValues = {Meses_dt.Rows(Meses)("Valor")}
                            ' X is the day of the month and Y the unrounded day total.
                            ' Procura_EstCalendario later reaches this point through the same day
                            ' number.
                            Chart1.Series("CR").Points.Add(vpt)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next
        Next
        ' Must run after the cells and LblTotal have their sales, because it subtracts returns
        ' from those same cells and from LblTotal.
        Procura_EstCalendario()

        For Linha = 0 To grdCalendar.Rows.Count - 1
            ' For value rows 1,3,5,7,9, column 7 gets the sum of that week's numeric cells, after
            ' returns have been taken off.
            If Linha = 1 Or Linha = 3 Or Linha = 5 Or Linha = 7 Or Linha = 9 Then
                Dim varVendaDia As Double = 0
                For Coluna = 0 To 6
                    If IsNumeric(grdCalendar.Rows(Linha).Cells(Coluna).Value) Then
                        varVendaDia += Format(grdCalendar.Rows(Linha).Cells(Coluna).Value * 1, "#,##0.00")
                    End If
                Next
                grdCalendar.Rows(Linha).Cells(7).Value = Format(varVendaDia, "#,##0.00")
                grdCalendar.Rows(Linha).Cells(7).Style.ForeColor = Color.Gray
            End If
        Next

        ' The three loaders must finish first, since the totals below read grd2 and grd3.
        Procura_VdGrupos()
        Procura_VdPgtos()
        Procura_VdVend()


        ' Confere pagamento
        LblTotPgto.Text = "0"
        ' Same numeric-text accumulation as LblTotal, then shown as currency.
        For x = 0 To grd2.Rows.Count - 1
            LblTotPgto.Text += grd2.Rows(x).Cells("ValorPgto").Value
        Next
        LblTotPgto.Text = FormatCurrency(LblTotPgto.Text)
        LblTotVend.Text = "0"
        For x = 0 To grd3.Rows.Count - 1
            LblTotVend.Text += grd3.Rows(x).Cells("VdValor").Value
        Next
        LblTotVend.Text = FormatCurrency(LblTotVend.Text)

        ' The currency strings are compared. When they differ, the gap goes into one payment row:
        ' sellers 1.000,00 and payments 990,00 add 10,00 to that row's ValorPgto.
        If LblTotPgto.Text <> LblTotVend.Text Then
            ' Walks from the last row up and adjusts only the first "Outros" or "Dinheiro" row
            ' found. If neither exists, the grid stays unchanged.
            For x = grd2.Rows.Count - 1 To 0 Step -1
                If grd2.Rows(x).Cells("Pagamento").FormattedValue = "Outros" _
                Or grd2.Rows(x).Cells("Pagamento").FormattedValue = "Dinheiro" Then
                    If LblTotVend.Text * 1 > LblTotPgto.Text * 1 Then
                        grd2.Rows(x).Cells("ValorPgto").Value += (LblTotVend.Text - LblTotPgto.Text)
                    Else
                        grd2.Rows(x).Cells("ValorPgto").Value -= (LblTotPgto.Text - LblTotVend.Text)
                    End If
                    LblTotPgto.Text = LblTotPgto.Text
                    Exit For
                End If
            Next
            ' The label then shows the sellers' total with a trailing period, whether or not a row
            ' was adjusted.
            LblTotPgto.Text = LblTotVend.Text & "."
        End If

        ' Applies to the rest of the method: a failing line, such as Rows(0) on an empty grid, is
        ' skipped and the next line runs.
        On Error Resume Next
        ' Puts each total label 10 pixels below the last row, working out the grid height as row
        ' count times the first row's height.
        LblTotGrupo.Top = grd1.Top + (grd1.Rows.Count * grd1.Rows(0).Height) + 10
        LblTotPgto.Top = grd2.Top + (grd2.Rows.Count * grd2.Rows(0).Height) + 10
        LblTotVend.Top = grd3.Top + (grd3.Rows.Count * grd3.Rows(0).Height) + 10

        ' The average ticket divides this currency text, net of returns, by the count of sale
        ' headers. For example, 1.000,00 over 40 sales gives 25,00.
        LblTotal.Text = FormatCurrency(LblTotal.Text)
        ' Calculando ticket médio
        LblTicketMedio.Text = FormatCurrency(LblTotal.Text / LblQtdVendas.Text)

        LblProcessando.Visible = False
    End Sub
    ''' <summary>
    ''' Takes the month's returns (type '003'), summed by day from item subtotals, off the calendar
    ''' cells, LblTotal and the chart.
    ''' </summary>
    Sub Procura_EstCalendario()
        Dim Meses_dt As New DataTable
        Dim Meses_adp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim CompDat As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varDevoluc As String = " VendaC.CodigoTipoVenda = '003'" _
                                     & " and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") & "'" _
                                     & " and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "'" _
                                     & " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null)" _
                                     & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        Dim varTexto As String = ""

        ' Items link to their header through id_referencia = 'VDC-' + id_Chave. The WHERE on
        ' vendaC columns drops items with no matching header.
        Dim varJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varTexto = "Select vendaC.DataOperacao, sum(vendai.subtotal) as Valor from vendai"
        varTexto = varTexto & varJoin & " Where " & varDevoluc & " Group by vendaC.DataOperacao Order by vendaC.DataOperacao"
        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(varTexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Meses_adp.Fill(Meses_dt)
        For Meses = 0 To Meses_dt.Rows.Count - 1
            For Linha = 0 To 10 Step 2
                If grdCalendar.Rows.Count - 1 < Linha Then
                    Exit For
                End If
                For Coluna = 0 To 6
                    If IsNumeric(grdCalendar.Rows(Linha).Cells(Coluna).Value) Then
                        If grdCalendar.Rows(Linha).Cells(Coluna).Value = (CDate(Meses_dt.Rows(Meses)("DataOperacao")).Day) Then
                            ' The new cell value is the sales already in the cell minus that day's
                            ' returns, rounded to two decimals.
                            grdCalendar.Rows(Linha + 1).Cells(Coluna).Value = Format(grdCalendar.Rows(Linha + 1).Cells(Coluna).Value - Meses_dt.Rows(Meses)("Valor"), "#,##0.00")
                            grdCalendar.Rows(Linha + 1).Cells(Coluna).Style.ForeColor = Color.SteelBlue
                            LblTotal.Text -= Format(Meses_dt.Rows(Meses)("Valor"), "#,##0.00") * 1
                            ' Updates the chart point for this day to the net cell value through
                            ' ChartSetPointValor, passing the series name and day.
                            ChartSetPointValor(Chart1, "CR", CDate(Meses_dt.Rows(Meses)("DataOperacao")).Day, grdCalendar.Rows(Linha + 1).Cells(Coluna).Value)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills grd1 with the month's sales by product group, keeps at most ten rows, then adds
    ''' returns, the chart and the total label.
    ''' </summary>
    Sub Procura_VdGrupos(Optional varDia As String = "")
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim Meses_dt As New DataTable
        Dim Meses_adp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim CompDat As String = Format(cmdMesAno.Value, "yyyyMM") & varDia

        Dim inner_Filtro As String = " ( VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051')" _
                                     & " and year(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "yyyy") & "'" _
                                     & " and month(VendaC.DataOperacao) = '" & Format(cmdMesAno.Value, "MM") & "'" _
                                     & " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null)" _
                                     & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        Dim varTexto As String = ""
        Dim Venda_Filtro As String = ""

        ' Groups by the first three characters of the group code, matching products whose grupo
        ' starts with that code.
        Venda_Filtro = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, " _
                       & "produtos_grupos.Codigo, produtos_grupos.descricao as grupo "
        Dim varFilGrp As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        varFilGrp = varFilGrp & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        Dim varJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varTexto = "Select sum(vendai.subtotal) as Valor, " & Venda_Filtro & " from vendai"
        varTexto &= varJoin & varFilGrp
        varTexto &= " Where " & inner_Filtro
        varTexto &= " Group by CodigoGG"
        varTexto &= " Order by sum(vendai.subtotal) desc"
        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(varTexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        ' grd1 shows only its own named columns (Valor, CodigoGrupo, Grupo); the query's columns
        ' fill them by property name.
        grd1.AutoGenerateColumns = False

        Meses_adp.Fill(Meses_dt)
        grd1.DataSource = Meses_dt
        ' Results are ordered by value descending, so rows from index 9 on are folded into row 9
        ' as "Outros". With 14 groups, rows 9–13 are summed and rows 10–13 are removed.
        If grd1.Rows.Count > 10 Then
            Dim varTotGrupo As Double = 0
            For w = 9 To grd1.Rows.Count - 1
                ' Reads the displayed text and turns it back into a number with "* 1".
                varTotGrupo += grd1.Rows(w).Cells("Valor").FormattedValue.ToString * 1
            Next
            ' VB reads the For end bound once, so this removes exactly Count-10 rows from the end,
            ' even though Count drops each pass.
            For i = 10 To grd1.Rows.Count - 1
                grd1.Rows.Remove(grd1.Rows(grd1.Rows.Count - 1))
            Next
            grd1.Rows(9).Cells("Valor").Value = varTotGrupo
            grd1.Rows(9).Cells("CodigoGrupo").Value = "Outros"
            grd1.Rows(9).Cells("Grupo").Value = "Outros"
        End If
        ' Returns must come off before the chart and the total are built from grd1.
        Procura_EstGrupos(varDia)
        Monta_Grafico_Grupos()

        LblTotGrupo.Text = "0"
        For x = 0 To grd1.Rows.Count - 1
            LblTotGrupo.Text += grd1.Rows(x).Cells("Valor").Value
        Next
        LblTotGrupo.Text = FormatCurrency(LblTotGrupo.Text)

        grd1.Refresh()

        ' Hiding and showing the grid, with DoEvents in between, makes it redraw with the changed
        ' values.
        grd1.Visible = False
        Application.DoEvents()
        grd1.Visible = True

        LblProcessando.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the processing label, then rebuilds the summary for the given day.
    ''' </summary>
    Sub ConfereResumo(ByVal varData As DateTime)
        LblProcessando.Visible = True
        Application.DoEvents()
        GeraResumo(varData)
    End Sub
    ''' <summary>
    ''' Rebuilds this store's vendaresumo rows for one day. It deletes them and inserts one row per
    ''' product sold. Days before today also get a '000000' row with zero values. Then each product's
    ''' returns are subtracted, either from its row or as a new negative row.
    ''' </summary>
    Sub GeraResumo(ByVal varData As DateTime)
        LblProcessando.ForeColor = Color.White
        LblProcessando.Text = "Gerando informações ... " & Format(varData, "dd/MM/yyyy")
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim Meses_dt As New DataTable
        Dim Meses_adp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim CompDat As String = Format(varData, "yyyyMMdd")

        'A princípio para gerar o resumo apenas de produtos os agrupamentos de classi ficação serão em razão dos
        'itens consolidados. A princípio para as classificações(SITE E DEST) serão também nota fiscal
        Dim vFiltro As String = " (VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051')" _
                                & " and VendaC.DataOperacao = '" & Format(varData, "yyyy-MM-dd") & "' " _
                                & " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null)" _
                                & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        Dim Venda_Join As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "

        Dim varJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        ' One row per product sold that day, with summed quantity and subtotal and the product's
        ' group from produtos.
        Dim varSQL As String = "Select vendai.CodigoProduto, sum(vendai.Quantidade) as TQuantidade, sum(vendai.subtotal) as TValor, produtos.grupo from vendai "

        Dim vtexto As String = varSQL & varJoin
        vtexto &= Venda_Join
        vtexto &= " Where " & vFiltro
        vtexto &= " Group by vendai.codigoproduto"
        vtexto &= " Order by sum(vendai.subtotal) desc"

        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(vtexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Meses_adp.Fill(Meses_dt)

        ' Deleting first lets the summary be generated again for the same day without duplicating
        ' rows. Only this store's rows are deleted, as only they are written again below.
        Dim cmdResumo As New MySql.Data.MySqlClient.MySqlCommand("Delete from vendaresumo where datavenda = '" & Format(varData, "yyyy-MM-dd") & "' and CodigoLoja = @CodigoLoja ", ADOCom)
        cmdResumo.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmdResumo.ExecuteNonQuery()

        ' The literal 'xxxxxx' matches no DataVenda, so the fill gives an empty table with
        ' vendaresumo's columns. The command builder can then make an INSERT for the rows added
        ' below.
        Dim vVrTexto As String = "Select * from vendaresumo Where DataVenda = 'xxxxxx';"
        Dim VrVrAdp As New MySql.Data.MySqlClient.MySqlDataAdapter(vVrTexto, ADOCom)
        Dim VrData As New DataTable
        Dim VrCBuilder As New MySql.Data.MySqlClient.MySqlCommandBuilder(VrVrAdp)
        VrVrAdp.Fill(VrData)
        Dim novaLinha As DataRow

        ' Rows are added to the table before their fields are set; they still count as Added, so
        ' the single Update below inserts them all.
        For j As Integer = 0 To Meses_dt.Rows.Count - 1
            novaLinha = VrData.NewRow()
            VrData.Rows.Add(novaLinha)

            novaLinha("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            novaLinha("cabup_data") = Format(DateTime.Now, "yyyyMMddHHmmss")
            novaLinha("CodigoLoja") = varVG_Empresa.CodigoLoja

            novaLinha("DataVenda") = varData
            novaLinha("CodigoProduto") = Meses_dt.Rows(j)("CodigoProduto").ToString
            novaLinha("CodigoGrupo") = Meses_dt.Rows(j)("Grupo").ToString
            novaLinha("Quantidade") = Meses_dt.Rows(j)("TQuantidade").ToString
            ' Average price is value over quantity when quantity is positive. For example, 4 units
            ' for 50,00 give 12,50. Otherwise the total value is stored as the price.
            If Meses_dt.Rows(j)("TQuantidade").ToString * 1 > 0 Then
                novaLinha("PrecoMedioVenda") = Meses_dt.Rows(j)("TValor").ToString / Meses_dt.Rows(j)("TQuantidade").ToString
            Else
                novaLinha("PrecoMedioVenda") = Meses_dt.Rows(j)("TValor").ToString
            End If
            novaLinha("ValorTotal") = Meses_dt.Rows(j)("TValor").ToString

        Next

        ' yyyyMMdd strings sort in date order, so this text comparison means "before today".
        If Format(varData, "yyyyMMdd") < Format(DateTime.Now, "yyyyMMdd") Then
            ' Dias anteriores inclui registro com quantidade 0 como subtração 
            novaLinha = VrData.NewRow()
            VrData.Rows.Add(novaLinha)

            novaLinha("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            novaLinha("cabup_data") = Format(DateTime.Now, "yyyyMMddHHmmss")
            novaLinha("CodigoLoja") = varVG_Empresa.CodigoLoja

            novaLinha("DataVenda") = varData
            novaLinha("CodigoProduto") = "000000"
            novaLinha("CodigoGrupo") = "000000"
            novaLinha("Quantidade") = "0"
            novaLinha("PrecoMedioVenda") = "0"
            novaLinha("ValorTotal") = "0"

        End If

        VrCBuilder.GetUpdateCommand()
        ' Sends every added row in one Update. The delete above has already removed this store's
        ' rows for the day, so none are duplicated.
        VrVrAdp.Update(VrData)

        Meses_dt.Rows.Clear()

        ' Aqui vamos processar a informação para ver se tem as devoluções, inserir as devoluções como negativas.

        vFiltro = " VendaC.CodigoTipoVenda = '003'" _
                  & " and VendaC.DataOperacao = '" & Format(varData, "yyyy-MM-dd") & "' " _
                  & " and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null)" _
                  & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        ' Same per-product query, now for returns (type '003') on the same day.
        varSQL = "Select vendai.CodigoProduto, sum(vendai.Quantidade) as TQuantidade, sum(vendai.subtotal) as TValor, produtos.grupo from vendai "

        vtexto = varSQL & varJoin
        vtexto &= Venda_Join
        vtexto &= " Where " & vFiltro
        vtexto &= " Group by vendai.codigoproduto"
        vtexto &= " Order by sum(vendai.subtotal) desc"

        Meses_adp = New MySql.Data.MySqlClient.MySqlDataAdapter(vtexto, ADOCom)
        Meses_adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Meses_adp.Fill(Meses_dt)

        For j As Integer = 0 To Meses_dt.Rows.Count - 1

            ' A new table and builder for each product, so each Update touches only this product's
            ' row.
            VrData.Rows.Clear()
            VrData = Nothing
            VrData = New DataTable
            VrCBuilder = Nothing
            novaLinha = Nothing

            ' Looks for the row just inserted for this product, day and store, if any.
            vVrTexto = "Select * from vendaresumo Where DataVenda = '" & Format(varData, "yyyy-MM-dd") & "' and CodigoProduto = @CodigoProduto and CodigoLoja = @CodigoLoja ;"
            VrVrAdp = New MySql.Data.MySqlClient.MySqlDataAdapter(vVrTexto, ADOCom)
            VrVrAdp.SelectCommand.Parameters.AddWithValue("@CodigoProduto", Meses_dt.Rows(j)("CodigoProduto").ToString)
            VrVrAdp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            VrVrAdp.Fill(VrData)

            VrCBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(VrVrAdp)

            Dim char39 As String = ""
            ' A product that was also sold gets its row reduced. Sold 5 for 100,00 and returned 2
            ' for 40,00 leaves 3 for 60,00, so the average is 20.00. A net quantity of zero sets
            ' the average to "0".
            If VrData.Rows.Count > 0 Then
                novaLinha = VrData.Rows(0)
                ' The row's ID is kept so the fallback in the Catch block can update it by key.
                char39 = CStr(novaLinha("ID").ToString())
                novaLinha("Quantidade") -= Meses_dt.Rows(j)("TQuantidade").ToString()
                novaLinha("ValorTotal") -= Meses_dt.Rows(j)("TValor").ToString()
                If novaLinha("Quantidade") <> 0 Then
                    novaLinha("PrecoMedioVenda") = Format(((novaLinha("ValorTotal") / novaLinha("Quantidade")) * 1), "0.00")
                Else
                    novaLinha("PrecoMedioVenda") = "0"
                End If
            Else
                ' A product returned but not sold that day gets a new negative row. Returned 2 for
                ' 40,00 gives quantity -2, value -40,00 and average -20.
                novaLinha = VrData.NewRow()
                VrData.Rows.Add(novaLinha)
                novaLinha("Quantidade") = Meses_dt.Rows(j)("TQuantidade").ToString() * -1
                novaLinha("PrecoMedioVenda") = Meses_dt.Rows(j)("TValor").ToString() / Meses_dt.Rows(j)("TQuantidade").ToString() * -1
                novaLinha("ValorTotal") = Meses_dt.Rows(j)("TValor").ToString() * -1
            End If
            novaLinha("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            novaLinha("cabup_data") = Format(DateTime.Now, "yyyyMMddHHmmssfff")
            ' A time-of-day string with milliseconds, followed by the result of
            ' AFuncoes.Randomize(1, 999999).
            novaLinha("comp_rede") = Format(DateTime.Now, "HHmmssfff") & CStr(AFuncoes.Randomize(1, 999999))
            novaLinha("CodigoLoja") = varVG_Empresa.CodigoLoja

            novaLinha("CodigoGrupo") = Meses_dt.Rows(j)("Grupo").ToString
            novaLinha("DataVenda") = varData
            novaLinha("CodigoProduto") = Meses_dt.Rows(j)("CodigoProduto").ToString

            Dim ccommand As MySql.Data.MySqlClient.MySqlCommand

            ' Retorna o Comando SQL para o DataAdapter.
            ccommand = VrCBuilder.GetUpdateCommand()

            Try
                ' If the adapter update fails for an existing row, plain SQL subtracts the
                ' quantity and value by ID instead, leaving PrecoMedioVenda as it was. A failed
                ' new row is silently dropped.
                VrVrAdp.Update(VrData)
            Catch ex As Exception
                If char39 <> "" Then
                    ' Decimal commas become dots so the numbers are valid SQL literals.
                    vVrTexto = "update vendaresumo set Quantidade = quantidade - " & Meses_dt.Rows(j)("TQuantidade").ToString().Replace(",", ".") & ", ValorTotal = ValorTotal - " & Meses_dt.Rows(j)("TValor").ToString().Replace(",", ".") & "  where Id = '" & char39 & "' ;"
                    Comando_SQL(vVrTexto, False)
                End If
            End Try

        Next

        LblProcessando.Text = ""
        LblProcessando.Visible = False

    End Sub

End Class
