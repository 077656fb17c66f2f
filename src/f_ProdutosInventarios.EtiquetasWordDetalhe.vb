' Fills a Word label template with company data and per-product grid rows, printing one page each
' time every label slot on the page is filled, and loads the details of an inventory date into a
' grid. It can also export that inventory, filtered by NCM codes marked in an Excel sheet, to a
' new workbook. The Word routine depends on ordering: it clears the undo stack after the fixed
' fields are filled, and it undoes after each print so the placeholders reappear for the next
' page. The detail and export routines both read the current row of grdInventarios and both
' replace the contents of grdInventario.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    Private Sub EtiquetaWord()
        Dim AppWd As New Word.Application
        Dim DocsWd As Word.Documents
        Dim DocWd As Word.Document = Nothing
        Try

        DocsWd = AppWd.Documents
        ' The template file is named after the selected label type and is opened read-only from
        ' the docs folder under the application path.
        DocWd = DocsWd.Open(App_Path() & "\docs\" & cboEtiqueta.Text & ".docx", , True)

        AppWd.Visible = False
        AppWd.DisplayAlerts = False
        WordFindandReplace(DocWd, "[Empresa]", varVG_Empresa.NomeFantasia)
        WordFindandReplace(DocWd, "[Telefone]", varVG_Empresa.Telefone.Replace("···", " "))
        WordFindandReplace(DocWd, "[Site]", varVG_Empresa.Site)
        WordFindandReplace(DocWd, "[Email]", varVG_Empresa.E_mail)
        WordFindandReplacePicture(DocWd, "Logo", App_Path() & "\docs\Logo_48C.JPG", True)

        ' The configured value is used below as a percentage, taken off the sale price for the
        ' [PDinVenda] field.
        Dim varPercDesc As Double = Config_VeltaTia("VendaDescMaxDin", "0", False, False, "*", "")
        ' Clearing the undo stack here keeps the company fields and logo, so each later undo loop
        ' reverts only label placeholders filled since this point.
        DocWd.UndoClear()

        Dim varCodigo As String = ""
        Dim varReferencia As String = ""
        Dim varDescricao As String = ""
        Dim varBarras As String = ""
        Dim varPrecoVenda As String = ""
        Dim varDPrecoVenda As String = ""

        Dim varQtdeEtiqueta As Integer = 1
        ' The digits taken from the template name give the number of label slots per page; for
        ' example, a result of 3 means [Codigo1] to [Codigo3] are filled before each print.
        If IsNumeric(Somente_Numero(cboEtiqueta.Text)) Then
            varQtdeEtiqueta = CInt(Somente_Numero(cboEtiqueta.Text))
        End If
        If varQtdeEtiqueta = 0 Then varQtdeEtiqueta = 1
        Dim varContaEtiq As Integer = 1
        Dim varImprimir As Boolean = False
        ' Rows with an empty description are skipped. Each remaining row yields as many labels as
        ' its quantity.
        For i As Integer = 0 To grdEtiquetas.Rows.Count - 1
            If grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue <> "" Then

                Dim varRepeteQtde As Long
                If IsNumeric(grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue) Then
                    varRepeteQtde = CLng(grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue)
                Else
                    ' A non-numeric quantity becomes 0, so the inner loop runs no times and the
                    ' row produces no label.
                    varRepeteQtde = 0
                End If
                '*** VERIFICA SE É GONDOLA, SE FOR LEVA APENAS 1
                If Not InStr(LCase(cboEtiqueta.Text), "gondola") = 0 Then
                    varRepeteQtde = 1
                End If

                For varRepete As Long = 1 To varRepeteQtde
                    varImprimir = True

                    varCodigo = grdEtiquetas.Rows(i).Cells("EtqCodigoProduto").FormattedValue
                    ' The slot number in every placeholder name comes from varContaEtiq, so each
                    ' field lands on the current slot of the page.
                    WordFindandReplace(DocWd, "[Codigo" & varContaEtiq & "]", varCodigo)

                    '*** CODIGO DE BARRAS
                    If IsNumeric(Somente_Numero(varCodigo)) Then
                        Dim b As New BarcodeLib.Barcode

                        ' Only the digits of the product code are encoded as Interleaved 2 of 5 at
                        ' 400x50. The image is written to a fixed file that the "CB" picture
                        ' replacement then reads. The short wait and DoEvents run before that file
                        ' is read.
                        b.Encode(BarcodeLib.TYPE.Interleaved2of5, Somente_Numero(varCodigo), 400, 50)
                        b.SaveImage(App_Path() & "\CBarras.jpg", BarcodeLib.SaveTypes.JPG)
                        TempoMilisec(100, True)
                        Application.DoEvents()

                        WordFindandReplacePicture(DocWd, "CB", App_Path() & "\CBarras.jpg", False)
                    End If

                    varDescricao = LeftPN(grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue, 20)
                    WordFindandReplace(DocWd, "[Descricao" & varContaEtiq & "]", varDescricao)

                    varReferencia = LeftPN(grdEtiquetas.Rows(i).Cells("Referencia").FormattedValue, 25)
                    WordFindandReplace(DocWd, "[Referencia" & varContaEtiq & "]", varReferencia)

                    ' The first character of the barcode cell is dropped, and the rest is cut at
                    ' the first "|". For example, "X7891234567890|abc" gives "7891234567890",
                    ' which LeftPN then limits to 13.
                    varBarras = Mid(grdEtiquetas.Rows(i).Cells("EtqCodigoBarras").FormattedValue, 2, 100)
                    If Not InStr(varBarras, "|") = 0 Then
                        varBarras = Mid(varBarras, 1, InStr(varBarras, "|") - 1)
                    End If
                    varBarras = LeftPN(varBarras, 13)
                    WordFindandReplace(DocWd, "[Barras" & varContaEtiq & "]", varBarras)

                    varPrecoVenda = grdEtiquetas.Rows(i).Cells("EtqPrecoVenda").FormattedValue
                    WordFindandReplace(DocWd, "[PrecoVenda" & varContaEtiq & "]", varPrecoVenda)

                    varDPrecoVenda = varPrecoVenda.Replace("R$ ", "")
                    ' Worked example: "R$ 10,00" with the configured value 10 gives 10 - 10*10/100
                    ' = 9. The "0.00" format uses the current culture's decimal separator. CDbl
                    ' throws if the cell is not a number once "R$ " is removed.
                    varDPrecoVenda = "R$ " & Format(CDbl(varDPrecoVenda) - CDbl(varDPrecoVenda) * varPercDesc / 100 * 1, "0.00")
                    WordFindandReplace(DocWd, "[PDinVenda" & varContaEtiq & "]", varDPrecoVenda)

                    ' When the last slot is filled, the page is printed and every undo step back
                    ' to UndoClear is reverted, restoring the placeholders. The counter is set to
                    ' 0 so the increment below starts the next page at slot 1.
                    If varContaEtiq = varQtdeEtiqueta Then
                        varContaEtiq = 0
                        AppWd.PrintOut()
                        TempoMilisec(500, True)
                        Application.DoEvents()
                        Do While DocWd.Undo()
                        Loop

                        Application.DoEvents()
                        ' Clearing the flag stops the final print from repeating a page that was
                        ' just printed.
                        varImprimir = False
                    End If
                    ' Trace with 3 slots and a row of quantity 5: printing happens after labels 3
                    ' and 6 would be due, so labels 4 and 5 fill slots 1 and 2 and are printed by
                    ' the final PrintOut.
                    varContaEtiq = varContaEtiq + 1
                Next

            End If
        Next
        '**** VERIFICA SE TEM ALGUM ETIQUETA PRA IMPRIMIR
        If varImprimir = True Then
            AppWd.PrintOut()
        End If
        DocWd.Undo(50)

        Finally
        ' The documents are closed without saving, so the template on disk keeps its placeholders
        ' even if an exception left it partly filled.
        AppWd.Documents.Close(Word.WdSaveOptions.wdDoNotSaveChanges)

        AppWd.Quit()
        releaseObject(DocWd)
        releaseObject(AppWd)
        End Try
    End Sub

    Private Sub cmdEtiquetas_Click(sender As Object, e As EventArgs) Handles cmdEtiquetas.Click
        tab1.SelectedIndex = 5
    End Sub

    Private Sub cmdConsProdEtq_Click(sender As Object, e As EventArgs) Handles cmdConsProdEtq.Click
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        f_Produtos_Find.varTela = "etiquetas"
        f_Produtos_Find.Select()
    End Sub

    Private Sub cmdDetalhar_Click(sender As Object, e As EventArgs) Handles cmdDetalhar.Click
        ' Nothing happens unless a row is selected and its DataInventario cell parses as a date.
        If grdInventarios.CurrentRow Is Nothing OrElse Not IsDate(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue) Then
            Exit Sub
        End If
        LblDataInventario.Text = grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue
        LblProcessando.Visible = True
        Application.DoEvents()
        tab1.SelectedIndex = 2
        Dim dsCri As New DataTable
        Dim daCPR As MySqlDataAdapter

        Dim varCriterioA, varCriterio As String
        ' Situacao is passed as a parameter, while the date is put into the text in yyyy-MM-dd
        ' form.
        varCriterio = " Where produtos_inventario.Id <> '' and produtos_inventario.fechado = @Situacao  "
        varCriterioA = Format(CDate(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue), "yyyy-MM-dd")
        varCriterio = varCriterio & " and DataInventario = '" & varCriterioA & "' "

        ' Unless the negatives box is checked, only rows with a counted stock above zero are
        ' listed.
        If Not chkInvNEgativos.CheckState = CheckState.Checked Then varCriterio = varCriterio & " and produtos_inventario.EstoqueContado > 0  "
        varCriterio = varCriterio & " Order by produtos.descricao "
        daCPR = New MySqlDataAdapter("Select produtos_inventario.*, produtos.descricao, (produtos_inventario.estoquecontado * produtos_inventario.custo_nf) as custototal  from produtos_inventario left join produtos on produtos.codigoproduto = produtos_inventario.codigoproduto " & varCriterio, ADOCom)
        daCPR.SelectCommand.Parameters.AddWithValue("@Situacao", CStr(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("Situacao").FormattedValue))
        daCPR.Fill(dsCri)

        grdInventario.AutoGenerateColumns = False
        grdInventario.DataSource = dsCri
        grdInventario.Refresh()

        If chkEstIni.Checked Then
            ' Existing movements whose reference starts with "EI" for this store are deleted
            ' first, so running the detail again re-creates the initial stock entries without
            ' duplicating them.
            Comando_SQL("Delete from produtos_movestoquef Where Id_Referencia like 'EI%' and CodigoLoja = '" & MySqlHelper.EscapeString(CStr(varVG_Empresa.CodigoLoja) & "") & "' ", False)
        End If


        LblTotInvCusto.Text = "0"
        For i As Integer = 0 To grdInventario.Rows.Count - 1
            If IsNumeric(grdInventario.Rows(i).Cells("invTotal").FormattedValue.ToString) Then
                ' The running total lives in the label text. Because the right operand is a
                ' Double, += converts the text and adds numerically. The total is formatted as
                ' currency only after the loop.
                LblTotInvCusto.Text += CDbl(grdInventario.Rows(i).Cells("invTotal").FormattedValue.ToString) * 1
            End If
            '**** CASO ESTOQUE INICIAL TENHA SIDO DEFINIDO ****
            If chkEstIni.Checked Then
                Dim varCodProduto As String = grdInventario.Rows(i).Cells("invCodigoProduto").FormattedValue.ToString
                Dim varQuantidade As Double = CDbl(grdInventario.Rows(i).Cells("invQuantidade").FormattedValue.ToString) * 1
                ' One movement is written per listed row. The quantity's comma is replaced by a
                ' dot so the text always uses a period as the decimal separator.
                Produtos_MovEstoque("EI-", Format(CDate(varCriterioA), "yyyyMMdd"), varVG_Empresa.CodigoLoja, varCodProduto, varQuantidade.ToString.Replace(",", "."), "C", "Inventario", "Estoque inicial", 0)
            End If


            LblProcessando.Text = "Processando ..." & i

            Application.DoEvents()
        Next
        LblTotInvCusto.Text = FormatCurrency(LblTotInvCusto.Text)
        LblProcessando.Visible = False
    End Sub

    Private Sub ExportaNovaEra()

        Dim app_xls As New Excel.Application
        app_xls.Visible = False
        Dim wb_xls As Excel.Workbook = Nothing
        Dim ws_plan1 As Excel.Worksheet = Nothing
        Dim ws_estoqueC As Excel.Worksheet = Nothing
        Try

        wb_xls = app_xls.Workbooks.Open("C:\NCMs.xlsx")
        ws_plan1 = wb_xls.Worksheets("Plan1")

        ws_estoqueC = wb_xls.Worksheets("EstoqueC")

        Dim varNCM As String
        '***********  NCMS  ********************************************
        Dim varCriterio As String = " and (1=0 or "
        ' Rows 3 to 270 of Plan1 are scanned, and each row with "S" in column 6 adds its column 2
        ' NCM to an OR list.
        For linhaNcm As Integer = 3 To 270
            If ws_plan1.Cells(linhaNcm, 6).value = "S" Then
                varNCM = ws_plan1.Cells(linhaNcm, 2).value
                varCriterio = varCriterio & " produtos.ncm_sh = '" & MySqlHelper.EscapeString(varNCM & "") & "' or "
            End If
        Next
        ' The "1=0 or" seed keeps the clause valid. Dropping the last three characters removes the
        ' trailing "or ", and if no row is marked the filter becomes "(1=0 )", which matches no
        ' product.
        varCriterio = LeftPN(varCriterio, varCriterio.Length - 3) & " ) "

        Dim dsCri As New DataTable
        Dim daCPR As MySqlDataAdapter

        Dim varCriterioW, varCriterioA As String
        varCriterioW = " Where produtos_inventario.Id <> '' and produtos_inventario.fechado = @Situacao  "
        varCriterioA = Format(CDate(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue), "yyyy-MM-dd")
        ' Unlike the detail view, zero and negative counted stock is always excluded here, and the
        ' NCM filter is appended.
        varCriterioW = varCriterioW & " and DataInventario = '" & varCriterioA & "'  and produtos_inventario.EstoqueContado > 0 " & varCriterio
        varCriterioW = varCriterioW & " Order by produtos.descricao "

        daCPR = New MySqlDataAdapter("Select produtos_inventario.*, produtos.ncm_sh, produtos.descricao, (produtos_inventario.estoquecontado * produtos_inventario.custo_nf) as custototal  from produtos_inventario left join produtos on produtos.codigoproduto = produtos_inventario.codigoproduto " & varCriterioW, ADOCom)
        daCPR.SelectCommand.Parameters.AddWithValue("@Situacao", CStr(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("Situacao").FormattedValue))
        daCPR.Fill(dsCri)

        grdInventario.AutoGenerateColumns = False
        grdInventario.DataSource = dsCri
        grdInventario.Refresh()

        ' Output starts at sheet row 5. Only grid rows with a numeric total are written, to
        ' columns 2, 3, 4, 5 and 7, and their totals are summed.
        Dim i As Integer = 5
        Dim varTotal As Double
        For linha As Integer = 0 To grdInventario.Rows.Count - 1
            If IsNumeric(grdInventario.Rows(linha).Cells("invTotal").FormattedValue.ToString) Then
                ws_estoqueC.Cells(i, 2).value = grdInventario.Rows(linha).Cells("invCodigoProduto").FormattedValue.ToString
                ws_estoqueC.Cells(i, 3).value = grdInventario.Rows(linha).Cells("invDescricao").FormattedValue.ToString
                ws_estoqueC.Cells(i, 4).value = grdInventario.Rows(linha).Cells("invNCM").FormattedValue.ToString
                ws_estoqueC.Cells(i, 5).value = CDbl(grdInventario.Rows(linha).Cells("invQuantidade").FormattedValue.ToString) * 1
                ws_estoqueC.Cells(i, 7).value = CDbl(grdInventario.Rows(linha).Cells("invTotal").FormattedValue.ToString) * 1
                varTotal += CDbl(grdInventario.Rows(linha).Cells("invTotal").FormattedValue.ToString) * 1
                i = i + 1
            End If
        Next
        ' The grand total goes in column 7, two rows below the last written row.
        ws_estoqueC.Cells(i + 2, 7).value = varTotal

        wb_xls.SaveAs("c:\NCM-2.XLSX")
        Finally
        ' The workbook was already saved under the new name, so it is closed without saving the
        ' source file.
        If wb_xls IsNot Nothing Then wb_xls.Close(False)
        app_xls.Quit()

        releaseObject(app_xls)
        releaseObject(wb_xls)
        releaseObject(ws_plan1)
        releaseObject(ws_estoqueC)
        End Try

        ' This is reached only when no exception escaped the Try block.
        MsgBox(MsgBoxResult.Ok)

    End Sub

End Class
