' Builds printed stock reports from the rows of the grdProdCont grid and the company data in
' varVG_Empresa. Three routines first look for an HTML report template under Relatorios\Produtos
' and pass it to Veltatia_PDF_Form. Imprime_Tabela and Imprime_Inventario fall back to Excel when
' that template is missing, and Imprime_ContagemEstoque shows a message instead. Each Excel path
' opens a template workbook from docs read-only, fills the company header, writes one worksheet
' row per grid row, exports a PDF to a fixed path, then closes without saving and releases the COM
' objects through releaseObject. In every Excel loop the grid's last row is never written, and
' LblStatus counts down while DoEvents lets the form repaint.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grouped price-list report with cost, sale and promotion columns. Each group is keyed by the
    ''' first three characters LeftPN returns for ICodGrupo plus the group description, and it
    ''' starts a new header block whenever that key changes between consecutive grid rows.
    ''' </summary>
    Private Sub Imprime_Promocao()
        'ENVIANDO PARA O ARQUIVO
        Dim ExcelApp = New Excel.Application
        ExcelApp.Visible = False
        ' The third argument opens the template read-only, and Close(False) in Finally discards
        ' the edits, so the template file stays unchanged between runs.
        Dim ExcelWorkBook = ExcelApp.Workbooks.Open(AFuncoes.App_Path & "\docs\Estoque_Promocao.xlsx", , True)
        Dim ExcelWorkSheet As Excel.Worksheet
        ExcelWorkSheet = CType(ExcelWorkBook.Worksheets("sheet1"), Excel.Worksheet)
        ' The Try starts only after the workbook and sheet are obtained, so the Finally cleanup
        ' covers the fill and the export but not the opening steps.
        Try
        'VARIÁVEIS GERAIS
        ExcelWorkSheet.Cells(2, 4) = varVG_Empresa.NomeFantasia
        ExcelWorkSheet.Cells(3, 4) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
        ExcelWorkSheet.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone

        '------CABEÇALHO DOS GRUPOS----
        ExcelWorkSheet.Rows("9:12").Copy()

        'VARIÁVEL PARA CONTROLE DE GRUPOS
        'VARIÁVEL PARA DIVISÃO
        Dim GrupoAtual As String = "---"
        'np = Numero da primeira Linha  de baixa
        Dim NP As Integer = 15
        'ControleGrupo = variável que não permitirá que no primeiro loop adicione a linha.
        Dim ControleGrupo As Boolean = True
        ' The loop runs up to RowCount - 2, so with RowCount 5 it handles grid rows 0 to 3 and
        ' never writes row 4.
        For y As Integer = 0 To grdProdCont.RowCount - 2
            'PARA DIVIDIR OS ITENS POR GRUPO-----------------------------------------
            If GrupoAtual <> AFuncoes.LeftPN(grdProdCont.Rows(y).Cells("ICodGrupo").FormattedValue.ToString, 3) &
                " - " & grdProdCont.Rows(y).Cells("IDescGrupo").FormattedValue.ToString Then

                'Verifica se a variável já tem o grupo
                If GrupoAtual <> "---" Then
                    'Acrescenta trés linhas de espaço para acomodar os itens
                    NP = NP + 3
                End If

                'Atualizamos a variável com o nome do Grupo Atual,
                'Com isso a cada mudança de Grupo do grid
                'adicionamos um novo cabeçalho
                GrupoAtual = AFuncoes.LeftPN(grdProdCont.Rows(y).Cells("ICodGrupo").FormattedValue.ToString, 3) &
                    " - " & grdProdCont.Rows(y).Cells("IDescGrupo").FormattedValue.ToString

                ' Layout trace with NP starting at 15: the first group pastes rows 9-12 at row 15,
                ' puts its label in row 15 and moves NP to 18. Its first item goes on row 18 with
                ' no insert, and the next item inserts and fills row 19. A new group then adds 3
                ' to NP (22), pastes the block there and puts its first item on row 25.
                ExcelWorkSheet.Rows("9:12").Copy()
                ' Paste writes to the current selection, so selecting cell A of row NP is what
                ' places the copied header block. The copy is repeated before each paste so the
                ' clipboard holds rows 9-12 at that moment.
                ExcelWorkSheet.Range("A" & NP).Select()
                ExcelWorkSheet.Paste()

                ' A leading apostrophe makes Excel store the cell as text, so codes such as 001
                ' keep their leading zeros and are not turned into numbers.
                ExcelWorkSheet.Cells(NP, 2) = "'" & GrupoAtual
                NP = NP + 3
                'Atualiza a variável para que não insira linha no próximo processamento
                ControleGrupo = True
            End If
            'FIM  DIVISÃO POR GRUPOS---------------------------------------------------

            If ControleGrupo = False Then
                ' Inserting the row shifts everything below it down, so later template rows are
                ' pushed down rather than overwritten. This happens only for the second and later
                ' items of a group, because the first item uses the last row of the pasted block.
                NP = NP + 1
                ExcelWorkSheet.Rows(NP).Insert()
            End If

            ExcelWorkSheet.Cells(NP, 2) = "'" & grdProdCont.Rows(y).Cells("CodigoProduto").FormattedValue.ToString
            ExcelWorkSheet.Cells(NP, 4) = "'                  " & grdProdCont.Rows(y).Cells("CodBarras").FormattedValue.ToString
            ExcelWorkSheet.Cells(NP, 5) = grdProdCont.Rows(y).Cells("Descricao").FormattedValue.ToString
            ExcelWorkSheet.Cells(NP, 6) = grdProdCont.Rows(y).Cells("Unidade").FormattedValue.ToString

            ExcelWorkSheet.Cells(NP, 7) = "'" & grdProdCont.Rows(y).Cells("Quantidade").FormattedValue.ToString

            'CUSTO E VENDA EM TABELA
            ExcelWorkSheet.Cells(NP, 8) = "'" & Format(CDbl(grdProdCont.Rows(y).Cells("Custo").FormattedValue.ToString) * 1, "0.00")
            ExcelWorkSheet.Cells(NP, 9) = "'" & Format(CDbl(grdProdCont.Rows(y).Cells("Venda").FormattedValue.ToString) * 1, "0.00")
            ' The promotion price is written only when it is numeric, so a blank or non-numeric
            ' PPromocao leaves column 10 empty for that item.
            If IsNumeric(grdProdCont.Rows(y).Cells("PPromocao").FormattedValue.ToString) = True Then
                ExcelWorkSheet.Cells(NP, 10) = "'" & Format(CDbl(grdProdCont.Rows(y).Cells("PPromocao").FormattedValue.ToString) * 1, "0.00")
            End If

            ControleGrupo = False
            ' Counts the rows still to go. With RowCount 5, the label reads 4 at y = 0 and 1 at y
            ' = 3.
            LblStatus.Text = "Gerando relatório... " & grdProdCont.RowCount - 1 - y

            ' DoEvents lets the label repaint during a long fill, and it also lets other pending
            ' form events run before the loop continues.
            System.Windows.Forms.Application.DoEvents()
        Next y
        'RECOLHE AS LINHAS DE BAIXO PARA RELATÓRIO FICAR MAIS LIMPO
        ExcelWorkSheet.Rows(9).RowHeight = 0
        ExcelWorkSheet.Rows(10).RowHeight = 0
        ExcelWorkSheet.Rows(11).RowHeight = 0
        ExcelWorkSheet.Rows(12).RowHeight = 0

        LblStatus.Text = ""

        ' The arguments are PDF type, target path, standard quality, no document properties, print
        ' areas ignored, pages 1 to 99, and open the file after publishing. Imprime_Tabela uses
        ' the same path, so each run replaces the earlier file.
        ExcelWorkSheet.ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, "c:\EstoqueTabela.PDF",
                                           Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
        Finally
        'ENCERRANDO O PROCESSO EXCEL PARA LIBERAR MEMÓRIA
        ExcelWorkBook.Close(False)
        ExcelApp.Quit()
        releaseObject(ExcelApp)
        releaseObject(ExcelWorkBook)
        releaseObject(ExcelWorkSheet)
        End Try
    End Sub

    ''' <summary>
    ''' Works only from the HTML template. If the file named by varModelo is absent, it shows a
    ''' notice and produces no report.
    ''' </summary>
    Private Sub Imprime_ContagemEstoque(Optional ByVal varModelo As String = "PDF2-ContagemEstoque.html")
        Dim sPath As String = App_Path() & "\Relatorios\Produtos\" & varModelo
        If System.IO.File.Exists(sPath) = True Then
            Dim p As New Veltatia_PDF_Form
            ' GeraPDF receives this form and the template path, and PDF_Open receives the same
            ' path.
            p.GeraPDF(Me, sPath)
            p.PDF_Open(sPath)
        Else
            MsgBox("Relatório não disponível.", MsgBoxStyle.Information, "Aviso")
        End If
    End Sub

    ''' <summary>
    ''' Takes the HTML route when PDF2-Tabela.html exists. Otherwise it builds the grouped Excel
    ''' layout described for Imprime_Promocao, with a single sale-price column.
    ''' </summary>
    Private Sub Imprime_Tabela()
        Dim sPath As String = App_Path() & "\Relatorios\Produtos\PDF2-Tabela.html"
        If System.IO.File.Exists(sPath) = True Then
            Dim p As New Veltatia_PDF_Form
            p.GeraPDF(Me, sPath)
            p.PDF_Open(sPath)
        Else
            'ENVIANDO PARA O ARQUIVO
            Dim ExcelApp = New Excel.Application
            ExcelApp.Visible = False
            Dim ExcelWorkBook = ExcelApp.Workbooks.Open(
                App_Path() & "\docs\Estoque_Tabela.xlsx", , True)
            Dim ExcelWorkSheet As Excel.Worksheet
            ExcelWorkSheet = CType(ExcelWorkBook.Worksheets("sheet1"), Excel.Worksheet)
            Try
            'VARIÁVEIS GERAIS
            ExcelWorkSheet.Cells(2, 4) = varVG_Empresa.NomeFantasia
            ExcelWorkSheet.Cells(3, 4) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
            ExcelWorkSheet.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone

            '------CABEÇALHO DOS GRUPOS----
            ExcelWorkSheet.Rows("9:12").Copy()
            'VARIÁVEL PARA CONTROLE DE GRUPOS
            'VARIÁVEL PARA DIVISÃO
            Dim GrupoAtual As String = "---"
            'np = Numero da primeira Linha  de baixa
            Dim NP As Integer = 15
            'ControleGrupo = variável que não permitirá que no primeiro loop adicione a linha.
            Dim ControleGrupo As Boolean = True
            For y As Integer = 0 To grdProdCont.RowCount - 2
                'PARA DIVIDIR OS ITENS POR GRUPO-----------------------------------------
                If GrupoAtual <> grdProdCont.Rows(y).Cells("IDescGrupo").FormattedValue.ToString Then

                    'Verifica se a variável já tem o grupo
                    If GrupoAtual <> "---" Then
                        'Acrescenta trés linhas de espaço para acomodar os itens
                        NP = NP + 3
                    End If

                    GrupoAtual = grdProdCont.Rows(y).Cells("IDescGrupo").FormattedValue.ToString

                    ExcelWorkSheet.Rows("9:12").Copy()
                    ExcelWorkSheet.Range("A" & NP).Select()
                    ExcelWorkSheet.Paste()

                    ' Unlike the promotion report, the group label has no leading apostrophe, so
                    ' Excel may parse it as a number or date.
                    ExcelWorkSheet.Cells(NP, 2) = GrupoAtual
                    NP = NP + 3
                    'Atualiza a variável para que não insira linha no próximo processamento
                    ControleGrupo = True
                End If
                'FIM  DIVISÃO POR GRUPOS---------------------------------------------------

                If ControleGrupo = False Then
                    NP = NP + 1
                    ExcelWorkSheet.Rows(NP).Insert()
                End If

                ExcelWorkSheet.Cells(NP, 2) = "'" & grdProdCont.Rows(y).Cells("CodigoProduto").FormattedValue.ToString
                ExcelWorkSheet.Cells(NP, 4) = "'                  " & grdProdCont.Rows(y).Cells("CodBarras").FormattedValue.ToString
                ExcelWorkSheet.Cells(NP, 5) = grdProdCont.Rows(y).Cells("Descricao").FormattedValue.ToString
                ExcelWorkSheet.Cells(NP, 6) = grdProdCont.Rows(y).Cells("Unidade").FormattedValue.ToString
                ' The sale price goes in column 7, formatted to two decimals. A non-numeric Venda
                ' makes CDbl throw, and Finally still closes Excel.
                ExcelWorkSheet.Cells(NP, 7) = "'" & Format(CDbl(
                        grdProdCont.Rows(y).Cells("Venda").FormattedValue.ToString) * 1, "0.00")

                ControleGrupo = False
                LblStatus.Text = "Gerando relatório... " & grdProdCont.RowCount - 1 - y
                System.Windows.Forms.Application.DoEvents()
            Next y
            'RECOLHE AS LINHAS DE BAIXO PARA RELATÓRIO FICAR MAIS LIMPO
            ExcelWorkSheet.Rows(9).RowHeight = 0
            ExcelWorkSheet.Rows(10).RowHeight = 0
            ExcelWorkSheet.Rows(11).RowHeight = 0
            ExcelWorkSheet.Rows(12).RowHeight = 0
            LblStatus.Text = ""
            ExcelWorkSheet.ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, "c:\EstoqueTabela.PDF",
                                           Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
            Finally
            'ENCERRANDO O PROCESSO EXCEL PARA LIBERAR MEMÓRIA
            ExcelWorkBook.Close(False)
            ExcelApp.Quit()
            releaseObject(ExcelApp)
            releaseObject(ExcelWorkBook)
            releaseObject(ExcelWorkSheet)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Flat, ungrouped list built on the Estoque_Contagem template. It relabels the column 8 header
    ''' as "P. Venda" and puts the lblTotVenda text in the total cell at row 12, column 8.
    ''' </summary>
    Private Sub Imprime_EstoqueVenda()
        'ENVIANDO PARA O ARQUIVO
        Dim ExcelApp = New Excel.Application
        ExcelApp.Visible = False
        Dim ExcelWorkBook = ExcelApp.Workbooks.Open(App_Path() & "\docs\Estoque_Contagem.xlsx", , True)
        Dim ExcelWorkSheet As Excel.Worksheet
        ExcelWorkSheet = CType(ExcelWorkBook.Worksheets("sheet1"), Excel.Worksheet)
        Try

        'VARIÁVEIS GERAIS
        ExcelWorkSheet.Cells(2, 4) = varVG_Empresa.NomeFantasia
        ExcelWorkSheet.Cells(3, 4) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
        ExcelWorkSheet.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone
        ExcelWorkSheet.Cells(9, 8) = "P. Venda"
        ExcelWorkSheet.Cells(12, 8) = lblTotVenda.Text

        ' Sheet row 9 + y holds grid row y - 1, so items start at row 10. From the second item on,
        ' a row is inserted first, which pushes the total cell down. With three items, writes land
        ' on rows 10, 11 and 12, and the total ends on row 14.
        For y As Integer = 1 To grdProdCont.RowCount - 1
            If y > 1 Then
                ExcelWorkSheet.Rows(9 + y).Insert()
            End If
            ExcelWorkSheet.Cells(9 + y, 2) = "'" & grdProdCont.Rows(y - 1).Cells("CodigoProduto").FormattedValue.ToString
            ExcelWorkSheet.Cells(9 + y, 4) = "'                  " & grdProdCont.Rows(y - 1).Cells("CodBarras").FormattedValue.ToString
            ExcelWorkSheet.Cells(9 + y, 5) = grdProdCont.Rows(y - 1).Cells("Descricao").FormattedValue.ToString
            ' Commas in the quantity text are replaced by dots before the value is written to the
            ' cell.
            ExcelWorkSheet.Cells(9 + y, 6) = grdProdCont.Rows(y - 1).Cells("Quantidade").FormattedValue.ToString.Replace(",", ".")
            ExcelWorkSheet.Cells(9 + y, 7) = grdProdCont.Rows(y - 1).Cells("Unidade").FormattedValue.ToString

            'CUSTO E VENDA EM TABELA
            ExcelWorkSheet.Cells(9 + y, 8) = "'" & Format(CDbl(
                    grdProdCont.Rows(y - 1).Cells("Venda").FormattedValue.ToString) * 1, "0.00")

            ' The line total is price times quantity, with thousand separators. A price of 12.50
            ' and a quantity of 3 give 37.5, written as 37.50. Both cells go through CDbl, so
            ' non-numeric text throws.
            Dim TotalVenda = Format(CDbl(grdProdCont.Rows(y - 1).Cells("Venda").FormattedValue) *
                            CDbl(grdProdCont.Rows(y - 1).Cells("Quantidade").FormattedValue), "#,##0.00")
            ExcelWorkSheet.Cells(9 + y, 9) = "'" & TotalVenda
            LblStatus.Text = "Gerando relatório... " & grdProdCont.RowCount - 1 - y
            System.Windows.Forms.Application.DoEvents()
        Next y

        LblStatus.Text = ""
        ' Export options match those of the other reports, using a file name of its own.
        ExcelWorkSheet.ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, "c:\EstoqueContagem.PDF",
                                           Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
        Finally
        'ENCERRANDO O PROCESSO EXCEL PARA LIBERAR MEMÓRIA
        ExcelWorkBook.Close(False)
        ExcelApp.Quit()
        releaseObject(ExcelApp)
        releaseObject(ExcelWorkBook)
        releaseObject(ExcelWorkSheet)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the HTML route when PDF2-EstoqueCusto.html exists. Otherwise it fills the same count
    ''' template as Imprime_EstoqueVenda, with cost and line total from the grid and the total from
    ''' LblTotalCont.
    ''' </summary>
    Private Sub Imprime_Inventario()
        Dim sPath As String = App_Path() & "\Relatorios\Produtos\PDF2-EstoqueCusto.html"
        If System.IO.File.Exists(sPath) = True Then
            Dim p As New Veltatia_PDF_Form
            p.GeraPDF(Me, sPath)
            p.PDF_Open(sPath)
        Else
            'ENVIANDO PARA O ARQUIVO
            Dim ExcelApp = New Excel.Application
            ExcelApp.Visible = False
            Dim ExcelWorkBook = ExcelApp.Workbooks.Open(
                App_Path() & "\docs\Estoque_Contagem.xlsx", , True)
            Dim ExcelWorkSheet As Excel.Worksheet
            ExcelWorkSheet = CType(ExcelWorkBook.Worksheets("sheet1"), Excel.Worksheet)
            'VARIÁVEIS GERAIS
            ExcelWorkSheet.Cells(2, 4) = varVG_Empresa.NomeFantasia
            ExcelWorkSheet.Cells(3, 4) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
            ExcelWorkSheet.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone
            ' The column 8 header is left as the template has it. Only the total cell at row 12 is
            ' set, and the row inserts in the loop shift it down just as in Imprime_EstoqueVenda.
            ExcelWorkSheet.Cells(12, 8) = LblTotalCont.Text
            For y As Integer = 1 To grdProdCont.RowCount - 1
                If y > 1 Then
                    ExcelWorkSheet.Rows(9 + y).Insert()
                End If
                ExcelWorkSheet.Cells(9 + y, 2) = "'" & grdProdCont.Rows(y - 1).Cells("CodigoProduto").FormattedValue.ToString
                ExcelWorkSheet.Cells(9 + y, 4) = "'                  " & grdProdCont.Rows(y - 1).Cells("CodBarras").FormattedValue.ToString
                ExcelWorkSheet.Cells(9 + y, 5) = grdProdCont.Rows(y - 1).Cells("Descricao").FormattedValue.ToString
                ExcelWorkSheet.Cells(9 + y, 6) = grdProdCont.Rows(y - 1).Cells("Quantidade").FormattedValue.ToString.Replace(",", ".")
                ExcelWorkSheet.Cells(9 + y, 7) = grdProdCont.Rows(y - 1).Cells("Unidade").FormattedValue.ToString
                ' Custo and Total are copied as their displayed grid text, with no apostrophe or
                ' reformatting, so Excel decides how to store them.
                ExcelWorkSheet.Cells(9 + y, 8) = grdProdCont.Rows(y - 1).Cells("Custo").FormattedValue.ToString
                ExcelWorkSheet.Cells(9 + y, 9) = grdProdCont.Rows(y - 1).Cells("Total").FormattedValue.ToString

                LblStatus.Text = "Gerando relatório... " & grdProdCont.RowCount - 1 - y
                System.Windows.Forms.Application.DoEvents()
            Next y
            LblStatus.Text = ""
            ' This export goes to the PNXML folder on drive C instead of the drive root used by
            ' the other reports.
            ExcelWorkSheet.ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, "c:\PNXML\EstoqueContagem.PDF",
                                           Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
            'ENCERRANDO O PROCESSO EXCEL PARA LIBERAR MEMÓRIA
            ExcelWorkBook.Close(False)
            ExcelApp.Quit()
            releaseObject(ExcelApp)
            releaseObject(ExcelWorkBook)
            releaseObject(ExcelWorkSheet)
        End If
    End Sub

End Class
