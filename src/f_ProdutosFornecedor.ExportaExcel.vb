' Exports the rows of the grdProd grid to a new Excel workbook through COM interop, then opens the
' saved file. The click handler walks every grid row and, for each column after the first, picks a
' width, a number or text format and a stripe colour from the column's header text or name.
' Columns that match none of those rules are hidden by giving them zero width. Headers go on sheet
' row 2 and grid row x lands on sheet row x + 3, shifted two columns right. The workbook is saved
' under the application folder with a name built from the digits of txtCPF, replacing an earlier
' export, before Excel is closed and its COM objects released.
Imports System.Net.Mail
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.IO
Imports ZenteVio.AFuncoes
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click

        Dim xlApp = New Excel.Application
        Dim xlWorkSheet As Excel.Worksheet
        Dim xlWorkBook As Excel.Workbook

        If xlApp Is Nothing Then
            MessageBox.Show("Excel is not properly installed!!")
            Exit Sub
        End If

        ' Reflection.Missing.Value is passed wherever an optional COM argument should keep Excel's
        ' default.
        Dim misValue As Object = Reflection.Missing.Value
        xlWorkBook = xlApp.Workbooks.Add(misValue)
        xlWorkSheet = xlWorkBook.Worksheets(1)

        Dim x As Integer
        Dim y As Integer
        Dim coWide As Long, lFlaga As Boolean, texto As String, fcor As Integer

        'Cabecalho da planilha
        For x = 0 To grdProd.Rows.Count - 1
            ' Shows how many rows remain, for example 50 for the first row of a 50-row grid;
            ' DoEvents lets the label repaint during the long loop.
            LblStatus.Text = "Gerando arquivo... " & grdProd.Rows.Count - x
            Application.DoEvents()
            ' Starts at 1, so grid column 0 is never exported; grid column y becomes sheet column
            ' y + 2, with column 1 landing in C.
            For y = 1 To grdProd.Columns.Count - 1

                ' Resets the defaults for every cell. The checks below are independent, so when
                ' several match, the last one wins; a column named vdMes_ with header Vendas ends
                ' up with the green stripe from the Vendas block.
                coWide = 10 : lFlaga = False : texto = "txt" : fcor = RGB(230, 230, 230)
                If grdProd.Columns.Item(y).HeaderText = "Cód. Prod." Then
                    lFlaga = True
                    coWide = 10
                    texto = "txtc"
                End If
                If grdProd.Columns.Item(y).HeaderText = "Cód. Barras" Then
                    lFlaga = True
                    coWide = 20
                End If
                If grdProd.Columns.Item(y).HeaderText = "Cód. N.F." Then
                    lFlaga = True
                    coWide = 10
                End If
                If grdProd.Columns.Item(y).HeaderText = "Descrição" Then
                    lFlaga = True
                    coWide = 50
                End If
                If grdProd.Columns.Item(y).HeaderText = "Custo" Then
                    lFlaga = True
                    coWide = 12
                    texto = "N2"
                End If
                If grdProd.Columns.Item(y).HeaderText = "Estoque" Or grdProd.Columns.Item(y).HeaderText = "Est. Total" Then
                    lFlaga = True
                    coWide = 9
                    texto = "N0"
                End If
                If grdProd.Columns(y).Name Like "Est_*" Then
                    lFlaga = True
                    coWide = 9
                    texto = "N0"
                End If
                If grdProd.Columns(y).Name Like "vdMes_*" Then
                    lFlaga = True
                    coWide = 9
                    texto = "N0"
                End If
                If grdProd.Columns.Item(y).HeaderText = "Un." Then
                    texto = "txtc"
                    lFlaga = True
                    coWide = 5
                End If
                If grdProd.Columns.Item(y).HeaderText = "P.Venda" Then
                    lFlaga = True
                    coWide = 12
                    texto = "N2"
                End If
                If grdProd.Columns.Item(y).HeaderText = "Vendas" Then
                    lFlaga = True
                    coWide = 9
                    texto = "N0"
                    fcor = RGB(235, 241, 222)
                End If
                If grdProd.Columns.Item(y).HeaderText = "PMV" Then
                    lFlaga = True
                    coWide = 12
                    texto = "N2"
                    fcor = RGB(235, 241, 222)
                End If
                If grdProd.Columns.Item(y).HeaderText = "TotalVendaRS" Then
                    lFlaga = True
                    coWide = 12
                    texto = "N2"
                    fcor = RGB(235, 241, 222)
                End If
                If grdProd.Columns.Item(y).HeaderText = "Últ. Compra" Then
                    texto = "txtc"
                    lFlaga = True
                    coWide = 15
                    fcor = RGB(253, 233, 217)
                End If
                If grdProd.Columns.Item(y).HeaderText = "Nota Fiscal" Then
                    texto = "txtc"
                    lFlaga = True
                    coWide = 10
                    fcor = RGB(253, 233, 217)
                End If
                If grdProd.Columns.Item(y).HeaderText = "Qtd." Then
                    lFlaga = True
                    coWide = 8
                    texto = "N0"
                    fcor = RGB(253, 233, 217)
                End If
                ' A column matching no rule is collapsed to width 0, which hides it, and none of
                ' its cells are written.
                If lFlaga = False Then
                    xlWorkSheet.Columns(y + 2, misValue).ColumnWidth = 0
                Else
                    'Arruma no cabecalho
                    If x = 0 Then
                        ' Headers are written only while x is 0, so an empty grid produces a sheet
                        ' with no header row.
                        xlWorkSheet.Cells(2, y + 2) = grdProd.Columns.Item(y).HeaderText
                        xlWorkSheet.Rows(2, misValue).RowHeight = 25
                        xlWorkSheet.Cells(2, y + 2).Font.Bold = True
                        xlWorkSheet.Cells(2, y + 2).Interior.Color = RGB(190, 190, 190)
                    End If
                    ' Shades only odd grid rows: x = 1 gives 0.5 versus 0, so sheet row 4 gets the
                    ' colour, while row 3 stays plain.
                    If Not (x / 2 = Int(x / 2)) Then
                        xlWorkSheet.Cells(x + 3, y + 2).Interior.Color = fcor
                    End If
                    xlWorkSheet.Columns(y + 2, misValue).ColumnWidth = coWide
                    If texto = "N2" Then
                        If IsNumeric(grdProd.Rows(x).Cells(y).FormattedValue.ToString) Then
                            xlWorkSheet.Cells((x + 3), y + 2).NumberFormat = "#,###,###.00"
                            ' A non-numeric value leaves the cell empty apart from its shading;
                            ' multiplying by 1 makes the stored value a number rather than text,
                            ' so the number format applies.
                            xlWorkSheet.Cells((x + 3), y + 2) = FormatMoeda(grdProd.Rows(x).Cells(y).FormattedValue.ToString, "") * 1
                        End If
                    End If
                    If texto = "N0" Then
                        If IsNumeric(grdProd.Rows(x).Cells(y).FormattedValue.ToString) Then
                            xlWorkSheet.Cells((x + 3), y + 2).NumberFormat = "#,###,###"
                            xlWorkSheet.Cells((x + 3), y + 2) = CDbl(grdProd.Rows(x).Cells(y).FormattedValue.ToString) * 1
                        End If
                    End If
                    If texto = "txt" Then
                        xlWorkSheet.Cells((x + 3), y + 2).NumberFormat = "@"
                        ' Text format keeps codes such as barcodes from losing leading zeros.
                        ' Turning off NumberAsText stops Excel from flagging them as numbers
                        ' stored as text, and it applies to the whole Excel instance.
                        xlWorkSheet.Cells((x + 3), y + 2).Application.ErrorCheckingOptions.NumberAsText = False
                        xlWorkSheet.Cells((x + 3), y + 2) = grdProd.Rows(x).Cells(y).FormattedValue.ToString
                    End If
                    If texto = "txtc" Then
                        ' -4108 is Excel's centre alignment constant.
                        xlWorkSheet.Cells((x + 3), y + 2).HorizontalAlignment = -4108
                        xlWorkSheet.Cells((x + 3), y + 2).NumberFormat = "@"
                        xlWorkSheet.Cells((x + 3), y + 2).Application.ErrorCheckingOptions.NumberAsText = False
                        xlWorkSheet.Cells((x + 3), y + 2) = grdProd.Rows(x).Cells(y).FormattedValue.ToString
                    End If
                End If
            Next
        Next

        ' Cells(1) and Cells(2) are A1 and B1, so this narrows columns A and B into a left margin
        ' before the data in column C.
        xlWorkSheet.Cells(1).ColumnWidth = 3
        xlWorkSheet.Cells(2).ColumnWidth = 3

        'Linha de total
        For t = 1 To grdProd.Columns.Count - 1
            ' Shades the row just below the last data row (grid row count + 3) across the exported
            ' column range; no values are written there.
            xlWorkSheet.Cells(grdProd.Rows.Count + 3, t + 2).Interior.Color = RGB(190, 190, 190)
        Next

        ' The file name depends only on the digits in txtCPF, so exports for the same value
        ' overwrite each other.
        MKDirSub(AFuncoes.App_Path() & "/Excel")
        If System.IO.File.Exists(AFuncoes.App_Path() & "/Excel/Prod-Forn" & AFuncoes.Somente_Numero(txtCPF.Text) & ".xlsx") Then
            ' Deleting fails when the previous export is still open, so the user is told to close
            ' it and the export stops before saving.
            Try
                Kill(AFuncoes.App_Path() & "/Excel/Prod-Forn" & AFuncoes.Somente_Numero(txtCPF.Text) & ".xlsx")
            Catch ex As Exception
                MsgBox("Existe um arquivo já gerado em aberto. Feche-o e tente novamente.", vbCritical, "Aviso de Erro")
                Exit Sub
            End Try
        End If

        Try
            ' Saves in the .xlsx Open XML format with exclusive access; any failure from here to
            ' the open is swallowed without a message.
            xlWorkBook.SaveAs(AFuncoes.App_Path() & "/Excel/Prod-Forn" & AFuncoes.Somente_Numero(txtCPF.Text) & ".xlsx", Excel.XlFileFormat.xlOpenXMLWorkbook, misValue, misValue, misValue, misValue, Excel.XlSaveAsAccessMode.xlExclusive, misValue, misValue, misValue, misValue, misValue)

            xlWorkBook.Close(True, misValue, misValue)
            xlApp.Quit()

            ' Releasing the COM references after Quit lets the Excel process end instead of
            ' staying in memory.
            releaseObject(xlApp)
            releaseObject(xlWorkBook)

            Abre_Documento(AFuncoes.App_Path() & "/Excel/Prod-Forn" & AFuncoes.Somente_Numero(txtCPF.Text) & ".xlsx")
        Catch ex As Exception
        End Try

        ' Cleared even when saving failed, so the row countdown never stays on screen.
        LblStatus.Text = ""
    End Sub

    Private Sub grdProd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellContentClick

    End Sub
End Class
