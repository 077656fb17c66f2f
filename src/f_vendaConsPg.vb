' Builds monthly payment reports from the pagamentos table: a summary tab with three pie-chart
' sources (payment forms, card brands, card types) and a detail tab with a grid of daily totals
' per category. Each search fills DataTables through the shared subDA adapter, folds the rows into
' a grid keyed by a normalized description, then turns the grid into HTML table rows held in the
' varDados fields. GeraGraficos merges those fields into HTML templates under App_Path and writes
' the chart pages, which the WebBrowser controls then load. The fields must therefore be filled
' before it runs, and the pages navigated only after. The two date pickers mirror each other, and
' the tab headers are hidden so that the side buttons drive navigation.
Imports System.IO
Imports MySql.Data.MySqlClient
Public Class f_vendaConsPg
    'Barra de titulo 
    Dim varMouseX As Single
    Dim varMouseY As Single

    Dim varShow As Boolean = True

    ''' <summary>
    ''' Each search creates a new table here instead of clearing the old one, so the previous
    ''' query's rows are discarded.
    ''' </summary>
    Dim dtFormaP As DataTable
    Dim dtCartaoB As DataTable
    Dim dtCartaoP As DataTable
    ''' <summary>
    ''' Shared adapter, reassigned for each query; only the latest instance is kept.
    ''' </summary>
    Dim subDA As MySqlDataAdapter

    ''' <summary>
    ''' Two-digit month and four-digit year text, used to build the YYYYMMDD bounds of every query.
    ''' </summary>
    Dim mes As String
    Dim ano As String

    ''' <summary>
    ''' HTML table rows (a th label and a td value) for each chart, substituted into the templates
    ''' by GeraGraficos; they keep the last search's values until they are rebuilt.
    ''' </summary>
    Dim varDadosP As String
    Dim varDadosCB As String
    Dim varDadosCP As String
    Dim varDadosDetalhes As String

    ''' <summary>
    ''' Drags the borderless form. With no button down it only records the cursor position; once a
    ''' button is held it shifts the form by the distance moved from that point. For example, an
    ''' anchor at X=10 and a cursor at X=25 moves the form 15 pixels right.
    ''' </summary>
    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove

        If e.Button = Windows.Forms.MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub
    Private Sub f_vendaConsPg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpResumos.ShowUpDown = True
        dtpDetalhes.ShowUpDown = True

        Stylegrids()

        ' Starts the detail mode on the first option so that the detailed search has a query to
        ' run.
        cbxDetalhes.SelectedItem = cbxDetalhes.Items.Item(0)

        ' A 1x1 item size effectively hides the tab headers; pages are switched only by the
        ' buttons at the end of this class.
        Me.Tab1.ItemSize = New System.Drawing.Size(1, 1)
    End Sub
    ''' <summary>
    ''' Rebuilds grdVendas for the month in dtpDetalhes: two leading columns (description and
    ''' total), then one column per day named "01".."NN". Day d therefore sits at column index d+1,
    ''' and Find_Col can locate it by the two-digit day taken from DataIND.
    ''' </summary>
    Private Sub Colunas_Grade()
        grdVendas.Rows.Clear()
        grdVendas.Columns.Clear()

        grdVendas.Columns.Add("DescricaoPagamento", "Pagamento")
        grdVendas.Columns.Add("Total", "Total")

        ' Os nomes são os mesmos das buscas abaixo (no Mono a busca por nome difere maiúsculas).
        grdVendas.Columns("DescricaoPagamento").Frozen = True
        grdVendas.Columns("Total").Frozen = True

        ' The day count comes from the calendar, e.g. 29 for February of a leap year, so the grid
        ' never gets columns for days that don't exist.
        Dim qtdDiasMes As Integer = Date.DaysInMonth(dtpDetalhes.Value.Year, dtpDetalhes.Value.Month)

        Dim dia As String = "0"
        Dim nmDia As String = "0"

        For i As Integer = 1 To qtdDiasMes
            ' Assigning the Integer to a String gives e.g. "7", which is padded to "07" to match
            ' the two-digit day that the detailed query extracts from DataIND.
            dia = i
            If dia.Length < 2 Then
                dia = "0" & i
            End If

            nmDia = i
            If nmDia.Length < 2 Then
                nmDia = "0" & i
            End If

            ' WeekdayName follows the current culture, so the "domingo" and "sábado" tests below
            ' only match under a Portuguese culture; the date text is built day-month-year for
            ' CDate to parse.
            Dim currentDowI As String = WeekdayName(Weekday(CDate(i & "-" & dtpDetalhes.Value.Month & "-" & dtpDetalhes.Value.Year)))

            If currentDowI = "domingo" Then
                grdVendas.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdVendas.Columns.Add(dia, currentDowI)
                grdVendas.Columns(dia).DefaultCellStyle.Format = "N2"
                ' Index i+1 is this day's column because two fixed columns precede day 1. The
                ' Sunday header becomes "Dom", which the totals pass later uses to color the
                ' column.
                grdVendas.Columns(i + 1).HeaderText = "Dom"
                grdVendas.Columns(i + 1).Width = 50
            ElseIf currentDowI = "sábado" Then
                ' Saturdays get a plain numeric header like weekdays; their coloring is decided
                ' later by reparsing that header as a date.
                grdVendas.Columns.Add(dia, nmDia)
            Else
                grdVendas.Columns.Add(dia, nmDia)
            End If

        Next

    End Sub
    ''' <summary>
    ''' Paints the three summary grids to blend into the form: no headers, the form background in
    ''' every state and white text, so a selection shows no visible change.
    ''' </summary>
    Private Sub Stylegrids()

        'GridPagamentos
        grdPagamento.ColumnHeadersVisible = False
        grdPagamento.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdPagamento.BackgroundColor = Me.BackColor
        grdPagamento.DefaultCellStyle.BackColor = Me.BackColor
        grdPagamento.DefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdPagamento.DefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdPagamento.DefaultCellStyle.SelectionBackColor = Me.BackColor
        grdPagamento.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdPagamento.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdPagamento.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdPagamento.AlternatingRowsDefaultCellStyle.SelectionBackColor = Me.BackColor


        'gridcartaoBandeiras
        grdCartaoBandeiras.ColumnHeadersVisible = False
        grdCartaoBandeiras.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdCartaoBandeiras.BackgroundColor = Me.BackColor
        grdCartaoBandeiras.DefaultCellStyle.BackColor = Me.BackColor
        grdCartaoBandeiras.DefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoBandeiras.DefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoBandeiras.DefaultCellStyle.SelectionBackColor = Me.BackColor
        grdCartaoBandeiras.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdCartaoBandeiras.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoBandeiras.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoBandeiras.AlternatingRowsDefaultCellStyle.SelectionBackColor = Me.BackColor


        'gridcartaoPagamentos
        grdCartaoPagamentos.ColumnHeadersVisible = False
        grdCartaoPagamentos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdCartaoPagamentos.BackgroundColor = Me.BackColor
        grdCartaoPagamentos.DefaultCellStyle.BackColor = Me.BackColor
        grdCartaoPagamentos.DefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoPagamentos.DefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoPagamentos.DefaultCellStyle.SelectionBackColor = Me.BackColor
        grdCartaoPagamentos.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdCartaoPagamentos.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoPagamentos.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(255, 255, 255)
        grdCartaoPagamentos.AlternatingRowsDefaultCellStyle.SelectionBackColor = Me.BackColor

    End Sub
    ''' <summary>
    ''' Empties the summary grids before a new search so that their totals don't accumulate onto the
    ''' previous month's rows.
    ''' </summary>
    Private Sub Limpagrids()
        If grdPagamento.Rows.Count > 0 Then grdPagamento.Rows.Clear()
        If grdCartaoBandeiras.Rows.Count > 0 Then grdCartaoBandeiras.Rows.Clear()
        If grdCartaoPagamentos.Rows.Count > 0 Then grdCartaoPagamentos.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Each template is read whole, its "#dados#" placeholder is replaced with the matching
    ''' varDados string, and the result is written to an output page that is overwritten on every
    ''' call. The reader is opened before the writer, so a missing template raises an exception
    ''' before that output is touched.
    ''' </summary>
    Private Sub GeraGraficos()
        'Atribui variaveis   
        Dim BDadosP As String = AFuncoes.App_Path & "\Relatorios\Vendas\PgtoSDadosP.html"
        Dim BDados As String = AFuncoes.App_Path & "\Relatorios\Vendas\PgtoSDados.html"
        Dim BDadosD As String = AFuncoes.App_Path & "\Relatorios\Vendas\PgtoSDadosD.html"

        Dim PizzaP As String = AFuncoes.App_Path & "\Relatorios\Vendas\PizzaPagamentos.html"
        Dim PizzaCB As String = AFuncoes.App_Path & "\Relatorios\Vendas\PizzaCartaoB.html"
        Dim PizzaCP As String = AFuncoes.App_Path & "\Relatorios\Vendas\PizzaCartaoP.html"
        Dim BDadosDetalhes As String = AFuncoes.App_Path & "\Relatorios\Vendas\Detalhes.html"

        ''Começo de relatório
        Dim objReader As New StreamReader(BDadosP)
        Dim objWriter As New StreamWriter(PizzaP)
        Dim arquivoD As String = objReader.ReadToEnd()

        ' When the detailed search runs before any summary search, varDadosP is still Nothing;
        ' String.Replace with Nothing removes the placeholder, leaving the template without rows.
        arquivoD = arquivoD.Replace("#dados#", varDadosP)
        objReader.Close()
        objWriter.Write(arquivoD)
        objWriter.Close()
        ''Bandeiras
        objReader = New StreamReader(BDados)
        objWriter = New StreamWriter(PizzaCB)
        arquivoD = objReader.ReadToEnd()
        arquivoD = arquivoD.Replace("#dados#", varDadosCB)
        objReader.Close()
        objWriter.Write(arquivoD)
        objWriter.Close()
        ' 3 Cartoes 
        objReader = New StreamReader(BDados)
        objWriter = New StreamWriter(PizzaCP)
        arquivoD = objReader.ReadToEnd()
        arquivoD = arquivoD.Replace("#dados#", varDadosCP)
        objReader.Close()
        objWriter.Write(arquivoD)
        objWriter.Close()

        ''End relatorio

        ''Começo detalhes
        objReader = New StreamReader(BDadosD)
        objWriter = New StreamWriter(BDadosDetalhes)
        arquivoD = objReader.ReadToEnd()

        arquivoD = arquivoD.Replace("#dados#", varDadosDetalhes)
        objReader.Close()
        objWriter.Write(arquivoD)
        objWriter.Close()

    End Sub

    ''' <summary>
    ''' Summary search for the month chosen in dtpResumos. Three queries fill three grids, each grid
    ''' is totaled, and the grids are serialized into varDadosP, varDadosCB and varDadosCP before
    ''' the pie pages are generated and shown.
    ''' </summary>
    Private Sub btnPesquisa_Click(sender As Object, e As EventArgs) Handles btnPesquisa.Click
        Dim Qry As String = ""
        Dim desc As String = ""
        Dim valorLinha As String = ""


        Dim varTotalAberturaP As Double = 0
        Dim varTotalAberturaCP As Double = 0
        Dim varTotalAberturaCB As Double = 0

        dtFormaP = New DataTable
        dtCartaoB = New DataTable
        dtCartaoP = New DataTable

        mes = dtpResumos.Value.Month.ToString()
        ano = dtpResumos.Value.Year.ToString()
        ' Pads e.g. 3 to "03" so that the bounds read like "20240301" to "20240331".
        If mes.Length < 2 Then mes = "0" & mes
        Limpagrids()
        'Preenche GridPagamentos

        Qry = "select mid(p.DescricaoPagamento, 1,6) as 'Descricao', SUM(p.Valor) as 'Total', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' group by mid(p.DescricaoPagamento,1,5), p.OrigemPagamento"
        subDA = New MySqlDataAdapter(Qry, BancoDados.ADOCom)
        subDA.Fill(dtFormaP)

        For I = 0 To dtFormaP.Rows.Count - 1


            ' Rows whose origin is opening, receivables, returns, cash in, cash out or payables
            ' are not counted as sales, so they are skipped.
            If dtFormaP.Rows(I)("OrigemPagamento").ToString = "Abertura" Then
                Continue For
            ElseIf dtFormaP.Rows(I)("OrigemPagamento").ToString = "C.Receber" Then
                Continue For
            ElseIf dtFormaP.Rows(I)("OrigemPagamento").ToString = "Devolução" Then
                Continue For
            ElseIf dtFormaP.Rows(I)("OrigemPagamento").ToString = "Entrada" Then
                Continue For
            ElseIf dtFormaP.Rows(I)("OrigemPagamento").ToString = "Retirada" Then
                Continue For
            ElseIf dtFormaP.Rows(I)("OrigemPagamento").ToString = "C.Pagar" Then
                Continue For
            End If

            ' The six-character prefixes are mapped back to readable labels. "Troco" is merged
            ' into Dinheiro, "Contra" rows are dropped entirely, and any other prefix, such as
            ' "Cartão", is kept as it is.
            desc = dtFormaP.Rows(I)("Descricao").ToString

            If desc = "Dinhei" Then
                desc = "Dinheiro"
            End If
            If desc = "a Praz" Then
                desc = "A prazo"
            End If
            If desc = "Troco" Then
                desc = "Dinheiro"
            End If
            If desc = "Vale C" Then
                desc = "Vale Crédito"
            End If
            If desc = "Convên" Then
                desc = "Convênio"
            End If
            If desc = "Contra" Then
                Continue For
            End If

            valorLinha = dtFormaP.Rows(I)("Total").ToString

            With grdPagamento
                ' The index returned by Find_Row is used as this description's row. A blank total
                ' is seeded with 0 so that the += below adds to a number, and several query rows
                ' with the same label (e.g. Dinheiro and Troco) accumulate into one grid row.
                Dim linha = Find_Row(grdPagamento, "DP", desc, True)
                If grdPagamento.Rows(linha).Cells("ValorTotal").FormattedValue = "" Then
                    grdPagamento.Rows(linha).Cells("ValorTotal").Value = 0
                End If
                grdPagamento.Rows(linha).Cells("ValorTotal").Value += CDbl(valorLinha) * 1
            End With

        Next

        ' Sums the grid column rather than the DataTable, so the skipped and merged rows are
        ' reflected in the label exactly as the grid shows them.
        For i = 0 To grdPagamento.Rows.Count - 1
            If grdPagamento.Rows.Count > 0 Then
                varTotalAberturaP += grdPagamento.Rows(i).Cells("ValorTotal").Value
            End If
        Next

        lblTotalP.Text = "R$ " & FormatMoeda(varTotalAberturaP, "")

        ' Card rows only, grouped by full description, so each distinct card description
        ' contributes its own row.
        Qry = "select p.DescricaoPagamento as 'Descricao', SUM(p.Valor) as 'Total', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' and mid(p.DescricaoPagamento, 1,6) = 'Cartão' group by p.DescricaoPagamento, p.OrigemPagamento"
        subDA = New MySqlDataAdapter(Qry, BancoDados.ADOCom)
        subDA.Fill(dtCartaoB)

        For I = 0 To dtCartaoB.Rows.Count - 1


            If dtCartaoB.Rows(I)("OrigemPagamento").ToString = "Abertura" Then
                Continue For
            ElseIf dtCartaoB.Rows(I)("OrigemPagamento").ToString = "C.Receber" Then
                Continue For
            ElseIf dtCartaoB.Rows(I)("OrigemPagamento").ToString = "Devolução" Then
                Continue For
            ElseIf dtCartaoB.Rows(I)("OrigemPagamento").ToString = "Entrada" Then
                Continue For
            ElseIf dtCartaoB.Rows(I)("OrigemPagamento").ToString = "Retirada" Then
                Continue For
            ElseIf dtCartaoB.Rows(I)("OrigemPagamento").ToString = "C.Pagar" Then
                Continue For
            End If

            desc = dtCartaoB.Rows(I)("Descricao").ToString

            ' Stripping the card-type words leaves "Cartão" plus the brand. "Cartão" alone is 6
            ' characters, so a leftover such as "Cartão " falls under the 8-character limit and
            ' the row goes to Outros.
            desc = desc.Replace("Crédito", "")
            desc = desc.Replace("Débito", "")
            desc = desc.Replace("Parcelado", "")
            desc = desc.Replace("Voucher", "")

            If desc.Length < 8 Then
                desc = "Outros"
            End If

            valorLinha = dtCartaoB.Rows(I)("Total").ToString

            With grdCartaoBandeiras
                Dim linha = Find_Row(grdCartaoBandeiras, "Descricao", desc, True)
                If grdCartaoBandeiras.Rows(linha).Cells("varTotal").FormattedValue = "" Then
                    grdCartaoBandeiras.Rows(linha).Cells("varTotal").Value = 0
                End If
                grdCartaoBandeiras.Rows(linha).Cells("varTotal").Value += CDbl(valorLinha) * 1
            End With

        Next

        For i = 0 To grdCartaoBandeiras.Rows.Count - 1
            If grdCartaoBandeiras.Rows.Count > 0 Then
                varTotalAberturaCB += grdCartaoBandeiras.Rows(i).Cells("varTotal").Value
            End If
        Next
        lblTotalCB.Text = "R$ " & FormatMoeda(varTotalAberturaCB, "")

        ' Characters 8-10 are the first three letters of the word after "Cartão ", e.g. "Cré",
        ' which the loop below maps to the full type name.
        Qry = "select mid(p.DescricaoPagamento, 8,3) as 'Descricao', SUM(p.Valor) as 'Total', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' and mid(p.DescricaoPagamento, 1,6) = 'Cartão' group by p.DescricaoPagamento, p.OrigemPagamento"
        subDA = New MySqlDataAdapter(Qry, BancoDados.ADOCom)
        subDA.Fill(dtCartaoP)


        ' The loop bound comes from dtCartaoB but the rows read are from dtCartaoP. The two counts
        ' match only because both card queries share the same filter and grouping, so keep those
        ' clauses identical. Of the origin filters above, only C.Pagar is applied here.
        For I = 0 To dtCartaoB.Rows.Count - 1

            If dtCartaoP.Rows(I)("OrigemPagamento").ToString = "C.Pagar" Then Continue For
            desc = dtCartaoP.Rows(I)("Descricao").ToString

            If desc = "Cré" Then
                desc = "Crédito"
            End If
            If desc = "Déb" Then
                desc = "Débito"
            End If
            If desc = "Par" Then
                desc = "Parcelado"
            End If
            If desc = "Vou" Then
                desc = "Voucher"
            End If
            ' Anything that is not one of the four known types, including unrecognised
            ' three-letter codes, is grouped as Outros.
            If desc <> "Crédito" And desc <> "Débito" And desc <> "Parcelado" And desc <> "Voucher" Then
                desc = "Outros"
            End If

            valorLinha = dtCartaoP.Rows(I)("Total").ToString

            With grdCartaoPagamentos
                Dim linha = Find_Row(grdCartaoPagamentos, "DescricaoP", desc, True)
                If grdCartaoPagamentos.Rows(linha).Cells("CartoesTotal").FormattedValue = "" Then
                    grdCartaoPagamentos.Rows(linha).Cells("CartoesTotal").Value = 0
                End If
                grdCartaoPagamentos.Rows(linha).Cells("CartoesTotal").Value += CDbl(valorLinha) * 1
            End With

        Next

        For i = 0 To grdCartaoPagamentos.Rows.Count - 1
            If grdCartaoPagamentos.Rows.Count > 0 Then
                varTotalAberturaCP += grdCartaoPagamentos.Rows(i).Cells("CartoesTotal").Value
            End If
        Next

        ' Executa configurações de Grafico 
        Dim desgP As String = ""
        Dim totP As String = ""

        varDadosP = ""

        ' Pagamentos
        For Z = 0 To grdPagamento.Rows.Count - 1
            desgP = grdPagamento.Rows(Z).Cells("DP").Value
            desgP = ASCII_HTML(desgP)
            totP = grdPagamento.Rows(Z).Cells("ValorTotal").Value
            totP = totP.Replace(",", ".")
            varDadosP = varDadosP & "<tr><th>" & desgP & "</th><td>" & totP & "</td></tr>"
        Next

        ' Bandeiras Cartao
        varDadosCB = ""

        For Z = 0 To grdCartaoBandeiras.Rows.Count - 1
            desgP = grdCartaoBandeiras.Rows(Z).Cells("Descricao").Value
            desgP = ASCII_HTML(desgP)
            totP = grdCartaoBandeiras.Rows(Z).Cells("varTotal").Value
            totP = totP.Replace(",", ".")
            varDadosCB = varDadosCB & "<tr><th>" & desgP & "</th><td>" & totP & "</td></tr>"
        Next

        ' Pagamento Cartao
        varDadosCP = ""

        For Z = 0 To grdCartaoPagamentos.Rows.Count - 1
            desgP = grdCartaoPagamentos.Rows(Z).Cells("DescricaoP").Value
            desgP = ASCII_HTML(desgP)
            totP = grdCartaoPagamentos.Rows(Z).Cells("CartoesTotal").Value
            totP = totP.Replace(",", ".")

            varDadosCP = varDadosCP & "<tr><th>" & desgP & "</th><td>" & totP & "</td></tr>"
        Next

        ' Must run after all three strings are rebuilt; the browsers are navigated only afterward
        ' so that they load the freshly written pages.
        GeraGraficos()

        wbPagamentos.Navigate(New Uri(AFuncoes.App_Path & "\Relatorios\Vendas\PizzaPagamentos.html"))
        wbPagamentos.Visible = True
        wbCartaoB.Navigate(New Uri(AFuncoes.App_Path & "\Relatorios\Vendas\PizzaCartaoB.html"))
        wbCartaoB.Visible = True
        wbCartaoP.Navigate(New Uri(AFuncoes.App_Path & "\Relatorios\Vendas\PizzaCartaoP.html"))
        wbCartaoP.Visible = True


    End Sub


    ''' <summary>
    ''' Detailed search: one query, chosen by cbxDetalhes, returns sums per description, origin and
    ''' day. Each row is added into the grdVendas cell for its label and day. A totals row, per-row
    ''' totals and weekend colors are then added before the grid is turned into chart rows.
    ''' </summary>
    Private Sub btnPesquisaDetalhada_Click(sender As Object, e As EventArgs) Handles btnPesquisaDetalhada.Click
        Dim Qry As String = ""
        Dim desc As String = ""
        Dim infoD As String = ""
        Dim varTotal As Double = 0
        'Zerar Dados e Colunas

        dtFormaP = New DataTable
        ' dtpResumos is read here although the grid columns use dtpDetalhes; the ValueChanged
        ' handlers keep both pickers equal, so the query and the columns refer to the same month.
        mes = dtpResumos.Value.Month.ToString()
        ano = dtpResumos.Value.Year.ToString()
        If mes.Length < 2 Then mes = "0" & mes
        Colunas_Grade()

        ' Items 0, 1 and 2 select payment forms, card brands and card types, mirroring the three
        ' summary queries with the day added to the grouping.
        If cbxDetalhes.SelectedItem = cbxDetalhes.Items(0) Then
            Qry = "select mid(p.DescricaoPagamento, 1,6) as 'Descricao', SUM(p.Valor) as 'Total', mid(p.DataIND,7,2) as 'Data', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' group by mid(p.DescricaoPagamento,1,5), p.OrigemPagamento, p.DataIND"

        ElseIf cbxDetalhes.SelectedItem = cbxDetalhes.Items(1) Then
            Qry = "select p.DescricaoPagamento as 'Descricao', SUM(p.Valor) as 'Total', mid(p.DataIND, 7,2) as 'Data', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' and mid(p.DescricaoPagamento, 1,6) = 'Cartão' group by p.DescricaoPagamento, p.OrigemPagamento, p.DataIND"

        ElseIf cbxDetalhes.SelectedItem = cbxDetalhes.Items(2) Then

            Qry = "select mid(p.DescricaoPagamento, 8,3) as 'Descricao', SUM(p.Valor) as 'Total', mid(p.DataIND,7,2) as 'Data', p.OrigemPagamento from pagamentos p where p.DataIND between '" & ano & mes & "01" & "' and '" & ano & mes & "31" & "' and mid(p.DescricaoPagamento, 1,6) = 'Cartão' group by p.DescricaoPagamento, p.OrigemPagamento,p.DataIND"
        End If

        subDA = New MySqlDataAdapter(Qry, BancoDados.ADOCom)
        subDA.Fill(dtFormaP)

        For i = 0 To dtFormaP.Rows.Count - 1

            If dtFormaP.Rows(i)("OrigemPagamento").ToString = "Abertura" Then
                Continue For
            ElseIf dtFormaP.Rows(i)("OrigemPagamento").ToString = "C.Receber" Then
                Continue For
            ElseIf dtFormaP.Rows(i)("OrigemPagamento").ToString = "Devolução" Then
                Continue For
            ElseIf dtFormaP.Rows(i)("OrigemPagamento").ToString = "Entrada" Then
                Continue For
            ElseIf dtFormaP.Rows(i)("OrigemPagamento").ToString = "Retirada" Then
                Continue For
            ElseIf dtFormaP.Rows(i)("OrigemPagamento").ToString = "C.Pagar" Then
                Continue For
            End If

            desc = dtFormaP.Rows(i)("Descricao").ToString

            If cbxDetalhes.SelectedItem = cbxDetalhes.Items(0) Then

                If desc = "Dinhei" Then
                    desc = "Dinheiro"
                End If
                If desc = "a Praz" Then
                    desc = "A prazo"
                End If
                If desc = "Troco" Then
                    desc = "Dinheiro"
                End If
                If desc = "Vale C" Then
                    desc = "Vale Crédito"
                End If
                If desc = "Convên" Then
                    desc = "Convênio"
                End If
                If desc = "Contra" Then
                    Continue For
                End If

                ' Unlike the summary, labels outside the known list collapse into Outros here, so
                ' the detail grid has a bounded set of rows.
                If desc <> "Dinheiro" And desc <> "A prazo" And desc <> "Dinheiro" And desc <> "Vale Crédito" And desc <> "Cartão" And desc <> "Cheque" And desc <> "Convênio" Then
                    desc = "Outros"
                End If


            ElseIf cbxDetalhes.SelectedItem = cbxDetalhes.Items(1) Then

                ' Here "Cartão" is removed as well, so only the brand text remains and the
                ' threshold is 3 characters instead of the summary's 8.
                desc = desc.Replace("Cartão", "")
                desc = desc.Replace("Crédito", "")
                desc = desc.Replace("Débito", "")
                desc = desc.Replace("Parcelado", "")
                desc = desc.Replace("Voucher", "")

                If desc.Length < 3 Then
                    desc = "Outros"
                End If

            ElseIf cbxDetalhes.SelectedItem = cbxDetalhes.Items(2) Then

                If desc = "Cré" Then
                    desc = "Crédito"
                End If
                If desc = "Déb" Then
                    desc = "Débito"
                End If
                If desc = "Vou" Then
                    desc = "Voucher"
                End If

                If desc = "Troco" Then
                    desc = "Dinheiro"
                End If
                If desc = "Par" Then
                    desc = "Parcelado"
                End If
                If desc <> "Crédito" And desc <> "Débito" And desc <> "Parcelado" And desc <> "Voucher" Then
                    desc = "Outros"
                End If

            End If

            ' Day text such as "05" is matched to the day column created by Colunas_Grade.
            infoD = dtFormaP.Rows(i)("Data").ToString

            Dim rowIndex = Find_Row(grdVendas, "DescricaoPagamento", desc, True)
            Dim colunaIndex = Find_Col(grdVendas, infoD, infoD, True)
            ' A non-numeric sum is stored as "0" so that the addition below can't fail on it.
            If Not IsNumeric(dtFormaP.Rows(i)("Total").ToString) Then
                dtFormaP.Rows(i)("Total") = "0"
            End If
            ' An empty cell multiplied by 1 gives 0 in VB, so the first amount for a label and day
            ' starts from zero. The running sum is stored as FormatMoeda text, which later passes
            ' read back as numbers.
            grdVendas.Rows(rowIndex).Cells.Item(colunaIndex).Value = FormatMoeda((grdVendas.Rows(rowIndex).Cells.Item(colunaIndex).Value * 1) + dtFormaP.Rows(i)("Total"), "")

        Next


        ' The totals row is added last so it stays the final row; the HTML builder excludes it and
        ' the empty-day filter reads it.
        grdVendas.Rows.Add("Totais")

        ' For each day column, adds every row's cell into the totals row; the new totals row is
        ' still empty and adds nothing. Sunday columns are colored by their "Dom" header, and
        ' Saturdays by reparsing the numeric header as a date.
        For i = 2 To grdVendas.Columns.Count - 1
            For Each RW As DataGridViewRow In grdVendas.Rows
                varTotal = varTotal + RW.Cells(i).Value
                Dim currentDowI As String
                If grdVendas.Columns(i).HeaderText <> "Dom" Then
                    currentDowI = WeekdayName(Weekday(CDate(grdVendas.Columns(i).HeaderText & "-" & dtpDetalhes.Value.Month & "-" & dtpDetalhes.Value.Year)))
                End If
                If grdVendas.Columns(i).HeaderText = "Dom" Then
                    RW.Cells(i).Style.BackColor = Color.FromArgb(245, 122, 130)
                ElseIf currentDowI = "sábado" Then
                    RW.Cells(i).Style.BackColor = Color.FromArgb(249, 205, 174)
                End If
            Next

            grdVendas.Rows(grdVendas.Rows.Count - 1).Cells(i).Value = FormatMoeda(CDbl(varTotal), "")
            varTotal = 0
        Next

        ' Column 1 of each row, the totals row included, accumulates every numeric day cell (e.g.
        ' 10,00 and 5,50 give 15,50) and is then reformatted as currency.
        For i = 0 To grdVendas.Rows.Count - 1
            For ii = 2 To grdVendas.Columns.Count - 1
                If IsNumeric(grdVendas.Rows(i).Cells(ii).FormattedValue) Then
                    grdVendas.Rows(i).Cells(1).Value += grdVendas.Rows(i).Cells(ii).FormattedValue * 1
                End If
            Next
            grdVendas.Rows(i).Cells(1).Value = FormatMoeda(grdVendas.Rows(i).Cells(1).FormattedValue, "")
        Next

        ' Empty and zero cells are shown as "-"; the HTML cleanup later turns "-" back into 0 for
        ' the chart.
        For i = 0 To grdVendas.Rows.Count - 1
            For ii = 0 To grdVendas.Columns.Count - 1
                If Convert.ToString(grdVendas.Rows(i).Cells(ii).Value) = "" Or Convert.ToString(grdVendas.Rows(i).Cells(ii).Value) = "0" Or Convert.ToString(grdVendas.Rows(i).Cells(ii).Value) = "0,00" Then
                    grdVendas.Rows(i).Cells(ii).Value = "-"
                End If
            Next
        Next

        '   String dados P-html
        Dim varColunas As Integer = Date.DaysInMonth(dtpDetalhes.Value.Year, dtpDetalhes.Value.Month)

        ' Add 2 for the description and total columns in front of the days. A 30-day month gives
        ' 32 used entries, and the one slot more holds the closing tbody tag.
        varColunas = varColunas + 2
        ' One entry per grid column, plus a last slot for the closing tag. The table is
        ' transposed, so each day column becomes one HTML row.
        Dim cabeçaT(varColunas) As String
        ' Cabecalhos
        varDadosDetalhes = ""
        ' Rows run only to Count-2, so the totals row is not charted. Entry 0 collects the header
        ' row with one th per grid row label, and entries 2 and up each collect one day row with a
        ' td per label; entry 1, the row totals, is never filled.
        For Q = 0 To grdVendas.Rows.Count - 2
            For z = 0 To varColunas - 1
                If Q = 0 And z = 0 Then
                    cabeçaT(z) = "<thead> <tr> <th></th> <th>" & grdVendas.Rows(Q).Cells(z).Value.ToString & "</th>"
                End If
                If Q <> 0 And z = 0 Then
                    cabeçaT(z) += "<th>" & grdVendas.Rows(Q).Cells(z).Value & "</th>"
                End If
                ' The header and every day row are closed only once the last data row has been
                ' appended.
                If Q = grdVendas.Rows.Count - 2 And z = 0 Then
                    cabeçaT(z) += "</tr> </thead> <tbody>"
                End If
                If Q = 0 And z = 2 Then
                    cabeçaT(z) = "<tr> <th>( " & grdVendas.Columns(z).HeaderText & " )</th>"
                End If
                If Q = 0 And z > 2 Then
                    cabeçaT(z) += "<tr><th>( " & grdVendas.Columns(z).HeaderText & " )</th>"
                End If
                If z > 1 Then
                    cabeçaT(z) += "<td>" & grdVendas.Rows(Q).Cells(z).Value & "</td>"
                End If
                If Q = grdVendas.Rows.Count - 2 And z > 1 Then
                    cabeçaT(z) += "</tr>"
                End If
                If Q = grdVendas.Rows.Count - 2 And z = varColunas - 1 Then
                    cabeçaT(varColunas) = "</tbody>"
                End If

            Next
        Next


        ' A day whose total cell is "-" or not positive has its HTML row dropped, so a day without
        ' sales disappears from the chart instead of showing zeros.
        Dim ultimoReg As Integer = grdVendas.Rows.Count - 1
        Dim colT As Integer = varColunas - 1
        For z = 2 To colT
            If Not IsNumeric(grdVendas.Rows(ultimoReg).Cells(z).Value) OrElse grdVendas.Rows(ultimoReg).Cells(z).Value <= 0 Then
                cabeçaT(z) = ""
            End If
        Next
        ' Concatenates in column order: the header first, then the days in ascending order, then
        ' the closing tbody.
        For Z = 0 To varColunas
            varDadosDetalhes += cabeçaT(Z)
        Next

        ' The grid height grows with its row count, using a larger per-row factor when there are
        ' few rows; the browser and the spacer panel are then placed below it.
        If grdVendas.Rows.Count - 1 < 3 Then
            grdVendas.Height = 40 + 30 * grdVendas.Rows.Count - 1
        Else
            grdVendas.Height = 40 + 25 * grdVendas.Rows.Count - 1
        End If
        ' Converts displayed values into chart numbers: "-" becomes 0, thousands dots are removed
        ' and the decimal comma becomes a dot, e.g. "1.234,50" becomes "1234.50". These replaces
        ' also hit the labels, so one hyphenated description is restored afterward.
        varDadosDetalhes = varDadosDetalhes.Replace("-", "0")
        varDadosDetalhes = varDadosDetalhes.Replace(".", "")
        varDadosDetalhes = varDadosDetalhes.Replace(",", ".")
        varDadosDetalhes = varDadosDetalhes.Replace("Quero0Quero", "Quero-Quero")

        varDadosDetalhes = ASCII_HTML(varDadosDetalhes)
        ' Regenerates all the pages, so the summary pages are rewritten with whatever the last
        ' summary search left in their fields.
        GeraGraficos()
        wbDetalhes.Navigate(New Uri(AFuncoes.App_Path & "\Relatorios\Vendas\Detalhes.html"))
        ' Positioned from the grid height computed above, so this must follow that step.
        wbDetalhes.Top = grdVendas.Height + 110
        panelespaco.Top = wbDetalhes.Top + wbDetalhes.Height + 20

        wbDetalhes.Visible = True

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each picker copies the other. The reverse assignment finds the value unchanged and raises no
    ''' further ValueChanged, so the pair settles after one round.
    ''' </summary>
    Private Sub dtpResumos_ValueChanged(sender As Object, e As EventArgs) Handles dtpResumos.ValueChanged
        dtpDetalhes.Value = dtpResumos.Value
    End Sub

    Private Sub dtpDetalhes_ValueChanged(sender As Object, e As EventArgs) Handles dtpDetalhes.ValueChanged
        dtpResumos.Value = dtpDetalhes.Value
    End Sub

    ''' <summary>
    ''' The detail buttons set the mode before switching tab and triggering the search, because the
    ''' search reads cbxDetalhes when it runs.
    ''' </summary>
    Private Sub btnDetalhesP_Click(sender As Object, e As EventArgs) Handles btnDetalhesP.Click
        cbxDetalhes.SelectedItem = cbxDetalhes.Items(0)
        Tab1.SelectedTab = TabPage2
        btnPesquisaDetalhada.PerformClick()
    End Sub

    Private Sub btnDetalhesCB_Click(sender As Object, e As EventArgs) Handles btnDetalhesCB.Click
        cbxDetalhes.SelectedItem = cbxDetalhes.Items(1)
        Tab1.SelectedTab = TabPage2
        btnPesquisaDetalhada.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the summary tab and reruns the summary search for the current month.
    ''' </summary>
    Private Sub btnResumos_Click(sender As Object, e As EventArgs) Handles btnResumos.Click
        Tab1.SelectedTab = TabPage1
        btnPesquisa.PerformClick()
    End Sub

    Private Sub btnDetalhesCP_Click(sender As Object, e As EventArgs) Handles btnDetalhesCP.Click
        cbxDetalhes.SelectedItem = cbxDetalhes.Items(2)
        Tab1.SelectedTab = TabPage2
        btnPesquisaDetalhada.PerformClick()
    End Sub
End Class
