' Exports the quote's product grid to an Excel workbook through Office COM interop, saves it in an
' Excel folder under the application path and opens it. It also replaces unit prices with the
' current values held in the grid and reads or stores the default validity in days for quotes. The
' two structures group client registration fields and operation fields (CFOP codes, entry/exit and
' invoice type, taxation flags) as plain values. Export depends on the record being saved first,
' and the Excel objects are released only after the workbook is saved and closed.
Imports System.Data.OleDb

Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

#Region "Structs"
    Structure tyClientes
        Dim Nome As String
        Dim NomeFantasia As String
        Dim Telefone As String
        Dim CPF As String
        Dim InscEst As String
        Dim Endereco As String
        Dim End_Numero As String
        Dim End_Complemento As String
        Dim End_Bairro As String
        Dim End_Municipio As String
        Dim Municipio_Cod As String
        Dim End_UF As String
        Dim End_CEP As String
        Dim E_mail As String
    End Structure

    Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim TipoES As String
        Dim TipoNF As String
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
    End Structure
#End Region

#Region "Exporta Excel"
    ''' <summary>
    ''' The record is saved with status "Aberto" first, and a failed save cancels the export. Grid
    ''' row i is written to sheet row i + 3 and grid column c to sheet column c + 2, so columns A
    ''' and B stay as margins. Grid column 0 is never exported because c starts at 1.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        If Grava_Registro("Aberto") = False Then Exit Sub

        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim miss As Object = System.Reflection.Missing.Value

        xlApp = New Microsoft.Office.Interop.Excel.Application
        If xlApp Is Nothing Then
            MessageBox.Show("Versão correta do excel não está instalado !")
            Exit Sub
        End If

        xlWorkBook = xlApp.Workbooks.Add(miss)
        xlWorkSheet = xlWorkBook.Worksheets(1)

        For i = 0 To grdProd.Rows.Count - 1
            LblStatus.Text = "Gerando arquivo... " & (grdProd.Rows.Count - i)
            Application.DoEvents()
            ' Width, type and visibility are recomputed for every cell from the column header.
            ' "txt" is plain text, "txtc" is centered text, "N0" is a whole number and "N2" has
            ' two decimals. Any header not listed keeps FColumn False, and its sheet column gets
            ' width 0, which hides it.
            For c = 1 To grdProd.Columns.Count - 1
                Dim wd As Int64 = 10
                Dim FColumn As Boolean = False
                Dim oType As String = "txt"
                Dim cggreen As Int32 = RGB(230, 230, 230)

                If grdProd.Columns(c).HeaderText = "Item" Then
                    FColumn = True
                    wd = 10
                    oType = "txtc"
                End If

                If grdProd.Columns(c).HeaderText = "Código" Then
                    FColumn = True
                    wd = 10
                    oType = "txtc"
                End If
                If grdProd.Columns(c).HeaderText = "Descrição" Then
                    FColumn = True
                    wd = 50
                End If
                If grdProd.Columns(c).HeaderText = "Qtd" Then
                    FColumn = True
                    wd = 9
                    oType = "N0"
                End If
                If grdProd.Columns(c).HeaderText = "Un." Then
                    oType = "txtc"
                    FColumn = True
                    wd = 5
                End If
                If grdProd.Columns(c).HeaderText = "Valor Unit." Then
                    FColumn = True
                    wd = 12
                    oType = "N2"
                End If
                If grdProd.Columns(c).HeaderText = "Total" Then
                    FColumn = True
                    wd = 9
                    oType = "N2"
                End If

                If FColumn = False Then
                    xlWorkSheet.Columns((c) + 2).ColumnWidth = 0
                Else
                    ' The header row goes in sheet row 2, which is bold, grey and 25 high, and it
                    ' is written while grid row index 1 is being processed.
                    If i = 1 Then
                        xlWorkSheet.Cells(2, (c) + 2) = grdProd.Columns(c).HeaderText
                        xlWorkSheet.Rows(2).RowHeight = 25
                        xlWorkSheet.Cells(2, (c) + 2).Font.Bold = True
                        xlWorkSheet.Cells(2, (c) + 2).Interior.Color = RGB(190, 190, 190)
                    End If
                    ' Shades odd grid rows for a striped look. For i = 3, 3/2 = 1.5 differs from
                    ' Int(1.5) = 1, so sheet row 6 is shaded; for i = 2, both sides are 1 and the
                    ' row is left unshaded.
                    If ((i) / 2) <> Int(((i) / 2)) Then xlWorkSheet.Cells((i) + 3, (c) + 2).Interior.Color = cggreen
                    xlWorkSheet.Columns((c) + 2).ColumnWidth = wd
                    If oType = "N2" Then
                        ' Only numeric text is written, so a non-numeric value leaves the cell
                        ' blank. The * 1 turns the value into a number, so the "#,###,###.00"
                        ' format applies to it.
                        If IsNumeric(grdProd.Rows(i).Cells((c)).FormattedValue.ToString) Then
                            xlWorkSheet.Cells((i) + 3, (c) + 2).NumberFormat = "#,###,###.00"
                            xlWorkSheet.Cells((i) + 3, (c) + 2) = (FormatMoeda((grdProd.Rows(i).Cells((c)).FormattedValue.ToString), "") * 1)
                        End If
                    End If
                    If oType = "N0" Then
                        If IsNumeric(grdProd.Rows(i).Cells((c)).FormattedValue.ToString) Then
                            xlWorkSheet.Cells((i) + 3, (c) + 2).NumberFormat = "#,###,###"
                            xlWorkSheet.Cells((i) + 3, (c) + 2) = (CDbl(grdProd.Rows(i).Cells((c)).FormattedValue.ToString) * 1)
                        End If
                    End If
                    If oType = "txt" Then
                        ' The "@" format stores the value as text, which keeps codes such as
                        ' leading zeros exactly as shown. Turning off NumberAsText hides Excel's
                        ' warning about numbers stored as text, and this setting applies to the
                        ' whole Excel application.
                        xlWorkSheet.Cells((i) + 3, (c) + 2).NumberFormat = "@"
                        xlWorkSheet.Cells((i) + 3, (c) + 2).Application.ErrorCheckingOptions.NumberAsText = False
                        xlWorkSheet.Cells((i) + 3, (c) + 2) = grdProd.Rows(i).Cells((c)).FormattedValue.ToString
                    End If
                    If oType = "txtc" Then
                        xlWorkSheet.Cells((i) + 3, (c) + 2).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                        xlWorkSheet.Cells((i) + 3, (c) + 2).NumberFormat = "@"
                        xlWorkSheet.Cells((i) + 3, (c) + 2).Application.ErrorCheckingOptions.NumberAsText = False
                        xlWorkSheet.Cells((i) + 3, (c) + 2) = grdProd.Rows(i).Cells((c)).FormattedValue.ToString
                    End If
                End If
            Next
        Next
        ' Cells(1) and Cells(2) are A1 and B1, so these lines narrow margin columns A and B.
        xlWorkSheet.Cells(1).ColumnWidth = 3
        xlWorkSheet.Cells(2).ColumnWidth = 3

        ' Adds a grey closing band on the first sheet row after the data, Rows.Count + 3.
        For c = 1 To grdProd.Columns.Count - 1
            xlWorkSheet.Cells(grdProd.Rows.Count + 3, (c) + 2).Interior.Color = RGB(190, 190, 190) 'cor linha
        Next
        MKDirSub(App_Path() + "/Excel")

        Dim Caminho As String = App_Path() + "/Excel/Orc-" & Somente_Numero(Date.Now) & ".xlsx"

        ' An older file with the same name is deleted first. If deletion fails, the file is
        ' assumed to be open in Excel and the export stops.
        If IO.File.Exists(Caminho) = True Then
            Try
                Kill(Caminho)
            Catch ex As Exception
                MsgBox("Existe um arquivo já gerado em aberto. Feche-o e tente novamente.", MsgBoxStyle.Critical, "Aviso de Erro")
                Exit Sub
            End Try
        End If
        Try
            ' xlOpenXMLWorkbook writes the .xlsx format. The workbook is closed and Excel quit
            ' before the COM references are released and the file is opened. Any error in this
            ' block is swallowed, and the status label is cleared either way.
            xlWorkBook.SaveAs(Caminho, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, miss, miss, miss, miss,
                        Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlExclusive, miss, miss, miss, miss, miss)
            xlWorkBook.Close(True, miss, miss)
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            Abre_Documento(Caminho)
        Catch ex As Exception
        End Try
        LblStatus.Text = ""
    End Sub
#End Region

    ''' <summary>
    ''' For each row with a description, a unit price that differs from colValorAtual is replaced by
    ''' that value, and the cell also takes that column's colors.
    ''' </summary>
    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        For i = 0 To grdProd.Rows.Count - 1
            If Not grdProd.Rows(i).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(i).Cells("ValorUnitario").FormattedValue <> grdProd.Rows(i).Cells("colValorAtual").FormattedValue Then
                    grdProd.Rows(i).Cells("ValorUnitario").Style.BackColor = grdProd.Rows(i).Cells("colValorAtual").Style.BackColor
                    grdProd.Rows(i).Cells("ValorUnitario").Style.ForeColor = grdProd.Rows(i).Cells("colValorAtual").Style.ForeColor
                    grdProd.Rows(i).Cells("ValorUnitario").Value = grdProd.Rows(i).Cells("colValorAtual").FormattedValue
                End If
            End If
        Next

        ' Runs once, after every row's price has been replaced.
        Calcula_Total(True, True)

        btnAtualizar.Visible = False
    End Sub

    ''' <summary>
    ''' Only when Usuario_Acesso allows it, this loads the stored validity under
    ''' "Orcamento.Validade" with "30" as the default and switches to tab index 2.
    ''' </summary>
    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        Dim Item_Menu As String = "Configuracoes"
        Dim Aval As Integer = 1
        If Usuario_Acesso(Item_Menu, Aval, varSNO.S, "") Then
            txtDias.Text = Config_VeltaTia("Orcamento.Validade", "30", False, False, "*", "")
            tab1.SelectedIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' Saves the typed validity under the same key that cmdConfig_Click reads. Non-numeric text is
    ''' rejected and nothing is stored.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        If IsNumeric(txtDias.Text) Then
            Config_VeltaTia("Orcamento.Validade", txtDias.Text, False, True, "*", "")
            cmdCancelar.PerformClick()
            MsgBox("Prazo padão atualziado.", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Valor inválido.", MsgBoxStyle.Critical, "Aviso")
        End If
    End Sub

End Class
