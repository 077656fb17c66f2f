' Three button handlers import data from fixed files under C:\Intel. The first reads a supplier
' spreadsheet into the fabricantes table. The second reads an HTML product report into the
' produtos table. The third marks near-duplicate rows in a spreadsheet and saves a coloured copy.
' Both database imports follow one pattern: fill a DataTable with a parameterized select on the
' key, add a row only when none came back, and let a MySqlCommandBuilder turn adapter.Update into
' an INSERT over ADOCom. LblStatus shows progress, and each file or Excel instance is closed in a
' Finally block.
Imports MySql.Data.MySqlClient
Imports Bunifu
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes
Imports System.IO
Imports System.Security.Cryptography

Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    ' *************************************************************************
    '   Importa Fornecedores
    ' *************************************************************************
    Private Sub PN_BotaoFlat32_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat32.Click

        ' Open runs before the Try, so the Finally only runs once a workbook exists; it discards
        ' changes and quits the hidden Excel instance even when the loop throws.
        Dim Excel As New Microsoft.Office.Interop.Excel.Application
        Dim PastaTrabalho As Microsoft.Office.Interop.Excel.Workbook
        Dim Planilha As Microsoft.Office.Interop.Excel.Worksheet
        Excel.Visible = False
        PastaTrabalho = Excel.Workbooks.Open("C:\Intel\FORNECEDORES.xls")
        Try
        Planilha = PastaTrabalho.Worksheets(1)

        Dim iCodigo As String


        Dim NomeFantasia As String
        Dim comando As MySqlCommand
        Dim Tabela As DataTable
        Dim adapter As MySqlDataAdapter
        Dim cb As MySqlCommandBuilder
        Dim RegTabela As DataRow

        ' The row range is fixed at 2 through 295 rather than read from the sheet, and row 1 is
        ' never read.
        For linha = 2 To 295
            LblStatus.Text = "Processando ... " & linha
            ' DoEvents lets the status label repaint while this loop runs on the UI thread.
            Application.DoEvents()
            Try
                ' An empty cell yields Nothing, so the late-bound ToString throws; that is treated
                ' as the end of the data, with a message, a beep and an exit from the loop.
                iCodigo = Trim(Planilha.Cells(linha, 1).value.ToString)
            Catch ex As Exception
                MsgBox(ex.Message)
                Beep()
                Exit For
            End Try

            ' Resetting here means a row with no column 2 value gets an empty description instead
            ' of the previous row's name.
            NomeFantasia = ""
            Try
                NomeFantasia = Trim(Planilha.Cells(linha, 2).value.ToString)
            Catch ex As Exception

            End Try

            ' Numeric codes are normalised to at least three digits: "7" becomes 7 and then "007",
            ' while "1234" stays "1234". Non-numeric rows jump to pulafora, the end of the loop
            ' body.
            If IsNumeric(iCodigo) Then
                iCodigo = Format(iCodigo * 1, "000")
            Else
                GoTo pulafora
            End If

            Tabela = New DataTable
            adapter = New MySqlDataAdapter("Select * from fabricantes where Codigo = @Codigo", ADOCom)
            adapter.SelectCommand.Parameters.AddWithValue("@Codigo", iCodigo)
            ' The builder must be attached to the adapter before Update so it can derive the
            ' INSERT from the select.
            cb = New MySqlCommandBuilder(adapter)
            adapter.Fill(Tabela)

            ' A code that already exists is left untouched, so running the import twice inserts
            ' nothing new.
            If Tabela.Rows.Count > 0 Then
            Else
                RegTabela = Tabela.NewRow
                Tabela.Rows.Add(RegTabela)
                RegTabela("Codigo") = iCodigo
                RegTabela("Descricao") = NomeFantasia

                comando = cb.GetUpdateCommand


                adapter.Update(Tabela)
            End If

pulafora:
        Next

        Finally
        PastaTrabalho.Close(Microsoft.Office.Interop.Excel.XlSaveAction.xlDoNotSaveChanges)
        Excel.Quit()
        End Try

        ' This line is reached only when no exception leaves the loop.
        LblStatus.Text = "OK"

    End Sub

    ' *************************************************************************
    '   Importa produtos do html no local c:\intel\G_RELATORIO.html
    ' *************************************************************************
    Private Sub PN_BotaoFlat33_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat33.Click

        Dim ReadLinha As StreamReader

        ' The reader is opened before the Try, and the Finally closes it even if a database call
        ' throws.
        ReadLinha = My.Computer.FileSystem.OpenTextFileReader("c:\Intel\G_RELATORIO.html")
        Try

        Dim linha As String

        Dim CodigoProduto As String
        Dim CodigoBarras As String
        Dim Descricao As String
        Dim Unidade As String
        Dim CEST As String
        Dim Origem As String
        Dim ICMS_ST As String
        Dim Venda As String
        Dim Promo As String
        Dim Custo As String
        Dim Margem As String
        Dim Classificacao As String
        Dim NCM2 As String

        ' At end of file ReadLine returns Nothing. VB's = and InStr treat that as an empty string,
        ' so the tests below do not throw and Loop Until ends the loop.
        Do


            linha = ReadLinha.ReadLine

            ' Only a line that is exactly "<tr>", with no surrounding spaces, can start a product
            ' row.
            If linha = "<tr>" Then

                linha = ReadLinha.ReadLine

                ' The row is imported only when its first cell has class c1; any other row is
                ' skipped.
                If InStr(linha, "<td class=" & Chr(34) & "c1" & Chr(34)) <> 0 Then


                    ' Every cell is extracted the same way. Mid from character 32 drops the first
                    ' 31 characters of the line, and Replace strips the closing tag, so a
                    ' 31-character prefix followed by "123</td>" gives "123". Each cell must sit
                    ' on its own line, in a fixed order.
                    CodigoProduto = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    CodigoBarras = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Descricao = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Unidade = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Classificacao = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Origem = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Margem = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Venda = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Promo = Mid(linha, 32, 9999).Replace("</td>", "")


                    ' These twelve reads skip unused cells, and the twelfth line read is the cost
                    ' cell. Every position below is a fixed count, so any change in the report
                    ' layout shifts all later fields.
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine

                    Custo = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    ' Margem and Venda are overwritten here, so the values read earlier are
                    ' discarded and these later cells are the ones stored.
                    Margem = Mid(linha, 32, 9999).Replace("</td>", "")

                    linha = ReadLinha.ReadLine

                    Venda = Mid(linha, 32, 9999).Replace("</td>", "")

                    ' Five reads; the fifth is the ICMS_ST cell.
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine

                    ICMS_ST = Mid(linha, 32, 9999).Replace("</td>", "")

                    ' Thirty-three reads; the last one is the NCM cell.
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine

                    NCM2 = Mid(linha, 32, 9999).Replace("</td>", "")

                    ' Fifteen reads; the last one is the CEST cell.
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine
                    linha = ReadLinha.ReadLine


                    CEST = Mid(linha, 32, 9999).Replace("</td>", "")
                    ' This extra read consumes the line after CEST, and it is the value Loop Until
                    ' tests.
                    linha = ReadLinha.ReadLine

                    Dim Tabela As New DataTable
                    Dim adapter As New MySqlDataAdapter("Select * from produtos where CodigoProduto = @CodigoProduto", ADOCom)
                    adapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", CodigoProduto)
                    Dim cb As New MySqlCommandBuilder(adapter)

                    adapter.Fill(Tabela)

                    Dim RegTabela As DataRow

                    ' An existing product's row is taken but not changed, so Update sends nothing
                    ' for it; only new codes are written.
                    If Tabela.Rows.Count > 0 Then
                        RegTabela = Tabela.Rows(0)
                    Else
                        RegTabela = Tabela.NewRow
                        Tabela.Rows.Add(RegTabela)
                        RegTabela("CodigoProduto") = CodigoProduto
                        RegTabela("CodigoBarras") = CodigoBarras
                        RegTabela("Descricao") = Descricao
                        RegTabela("Unidade") = Unidade
                        ' Only NCM passes through PNFormataNCM; the other fields are stored as the
                        ' extracted text. TributacaoIndividual "1" and TipoItem "00" are fixed for
                        ' every new product.
                        RegTabela("NCM_SH") = PNFormataNCM(NCM2)
                        RegTabela("CEST") = CEST
                        RegTabela("TributacaoIndividual") = "1"
                        RegTabela("Margem") = Margem
                        RegTabela("ICMS_ST") = ICMS_ST
                        RegTabela("TipoItem") = "00"
                        RegTabela("PrecoVenda") = Venda
                        RegTabela("UCusto_NotaFiscalGeral") = Custo

                    End If
                    Dim comando As MySqlCommand = cb.GetUpdateCommand

                    adapter.Update(Tabela)
                End If
            End If
        Loop Until linha Is Nothing
        Finally
        ReadLinha.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Compares each row with up to 25 rows below it, colours and annotates rows that repeat it,
    ''' and saves the result as a new workbook.
    ''' </summary>
    Private Sub PN_BotaoFlat34_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat34.Click

        Dim CorLinhaBrancoAmbar As Integer
        Dim CorLinhaFonteBrancoAmbar As Integer
        Dim CorColPrecoAtaque As Integer

        Dim CorTextoNegativo As Integer

        ' RGB packs red + green*256 + blue*65536, the same encoding Excel's Color properties use.
        ' CorTextoNegativo later identifies rows that are already marked as repeats.
        CorLinhaFonteBrancoAmbar = RGB(245, 210, 150)
        CorLinhaBrancoAmbar = RGB(170, 110, 50)

        CorColPrecoAtaque = RGB(250, 175, 175)
        CorTextoNegativo = RGB(155, 0, 0)

        Dim Excel As New Microsoft.Office.Interop.Excel.Application
        Dim PastaTrabalho As Microsoft.Office.Interop.Excel.Workbook
        Dim Planilha As Microsoft.Office.Interop.Excel.Worksheet
        Excel.Visible = False
        PastaTrabalho = Excel.Workbooks.Open("C:\Intel\Adval.xlsx")
        Try
        Planilha = PastaTrabalho.Worksheets(1)

        Dim Xproduto As String
        Dim YFabricante As String
        Dim YFabricanteb As String
        Dim ativob As String
        Dim Fabricante As String
        Dim Fabricanteb As String
        Dim PrecoAtacadoC As String
        Dim PrecoAtacadoCb As String
        Dim PrecoAtacadob As String
        Dim RefFabricante As String
        Dim RefFabricanteb As String
        Dim ContaInicio As Integer
        Dim ContaFinal As Integer

        ' Rows up to 9061 act as the reference row, but only rows up to 8360 are taken as
        ' candidates in the inner loop.
        For linha = 2 To 9061

            LblStatus.Text = "Processando ... " & linha
            Application.DoEvents()

            ' Cell values land in String variables, so numbers are converted to text, and the
            ' comparisons below are textual.
            ativob = Planilha.Cells(linha, 1).value

            Fabricante = Planilha.Cells(linha, 12).value
            Fabricanteb = Planilha.Cells(linha, 13).value
            PrecoAtacadoC = Planilha.Cells(linha, 14).value
            RefFabricante = Planilha.Cells(linha, 16).value

            ' For example, linha 100 compares against rows 101 to 125.
            ContaInicio = linha + 1
            ContaFinal = linha + 25
            For percorrei = ContaInicio To ContaFinal

                If percorrei < 1 Then
                    GoTo lupula
                End If
                If percorrei > 8360 Then
                    Exit For
                End If
                Xproduto = Planilha.Cells(percorrei, 1).value
                YFabricante = Planilha.Cells(percorrei, 12).value
                YFabricanteb = Planilha.Cells(percorrei, 13).value
                PrecoAtacadoCb = Planilha.Cells(percorrei, 14).value
                RefFabricanteb = Planilha.Cells(percorrei, 16).value
                PrecoAtacadob = Planilha.Cells(percorrei, 21).value

                ' A repeat must match columns 1, 12, 14 and 16; column 13 is not part of this
                ' test.
                If ativob = Xproduto And Fabricante = YFabricante And PrecoAtacadoC = PrecoAtacadoCb And RefFabricante = RefFabricanteb And linha <> percorrei Then

                    ' A dark red font in column 14 means the current row was already marked as a
                    ' repeat of an earlier row, so its own scan stops instead of marking the chain
                    ' again.
                    If Planilha.Cells(linha, 14).Font.Color = CorTextoNegativo Then
                        Exit For
                    End If

                    ' Columns 14 to 16 of the repeat are copied into columns 24 to 26, and *1
                    ' turns the text into numbers.
                    Planilha.Cells(percorrei, 24).value = PrecoAtacadoCb * 1
                    PrecoAtacadoCb = Planilha.Cells(percorrei, 15).value
                    Planilha.Cells(percorrei, 25).value = PrecoAtacadoCb * 1
                    PrecoAtacadoCb = Planilha.Cells(percorrei, 16).value
                    Planilha.Cells(percorrei, 26).value = PrecoAtacadoCb * 1
                    ' 1 Regra Geral
                    For percorrer = 12 To 13
                        ' The reference row gets an amber fill in columns 12 to 16. The repeat
                        ' gets dark red text there, plus a pink fill in columns 14 to 16.
                        Planilha.Cells(linha, percorrer).Interior.Color = CorLinhaFonteBrancoAmbar
                        Planilha.Cells(percorrei, percorrer).Font.Color = CorTextoNegativo
                    Next

                    ' Precocusto
                    For percorrer = 14 To 16
                        Planilha.Cells(linha, percorrer).Interior.Color = CorLinhaFonteBrancoAmbar
                        Planilha.Cells(percorrei, percorrer).Font.Color = CorTextoNegativo
                        Planilha.Cells(percorrei, percorrer).Interior.Color = CorColPrecoAtaque
                    Next
                    ' Column 21 of the repeat, with apostrophes removed, is handed to GravaLogTXT
                    ' together with the chaves.txt path.
                    GravaLogTXT("c:\intel\chaves.txt", PrecoAtacadob.Replace("'", ""))
                Else

                    ' A row with the same manufacturer and a numerically equal column 13 that is
                    ' not a repeat ends the scan for this reference row.
                    If Fabricante = YFabricante Then
                        If (YFabricanteb * 1) = (Fabricanteb * 1) Then
                            Exit For
                        End If
                    End If
                End If

lupula:
            Next

        Next
        Finally
        ' SaveAs writes to a new name in xlsx format, and the later Close(True) saves to that new
        ' path. This runs even after an exception, and Adval.xlsx itself is not written here.
        PastaTrabalho.SaveAs("C:\Intel\Advalcolor.xlsx",
             FileFormat:=Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook)
        PastaTrabalho.Close(True)

        Excel.Quit()
        End Try

    End Sub


End Class
