' Imports pipe-delimited text records into MySQL tables and reconciles a spreadsheet of NCM codes.
' Each Importa_ method receives one record line and looks up a matching row by its key through a
' MySqlDataAdapter on the shared ADOCom connection. It then overwrites fields on that row, or on a
' new one, and writes it back through a MySqlCommandBuilder. Fields are read left to right by
' finding the next pipe and cutting the line after it, so each field step depends on the steps
' before it having consumed their fields. Exporta_ExcelNovaEra works separately through Excel
' interop: it updates and highlights rows of one sheet from a second sheet and saves a timestamped
' copy.
Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each NCM in column B of rows 3 to 270 of Plan1, searches column B of rows 6 to 224 of
    ''' sheet 2015. The matched row's column C code sets Plan1 column D, and columns D and E
    ''' together decide the highlighting. A Plan1 row with no match is left unchanged, and rows
    ''' outside the fixed ranges are never read.
    ''' </summary>
    Private Sub Exporta_ExcelNovaEra()
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = False

        Dim xlWorkBookEntrada As Microsoft.Office.Interop.Excel.Workbook
        xlWorkBookEntrada = xlApp.Workbooks.Open("C:\NCMs.xlsx")
        Dim xlWorksheetEntrada As Microsoft.Office.Interop.Excel.Worksheet
        xlWorksheetEntrada = xlWorkBookEntrada.Worksheets("Plan1")


        Dim xlWorksheetEntradaNova As Microsoft.Office.Interop.Excel.Worksheet
        xlWorksheetEntradaNova = xlWorkBookEntrada.Worksheets("2015")

        Dim varNCM As String

        For linha As Integer = 3 To 270
            varNCM = xlWorksheetEntrada.Cells(linha, 2).value

            For linhaNova As Integer = 6 To 224
                If xlWorksheetEntradaNova.Cells(linhaNova, 2).value = varNCM Then
                    ' c-10 and c-60 both map to 60, c-41 and c-51 both map to 41, and c-00 maps to
                    ' 18; any other code leaves column D as it was.
                    If xlWorksheetEntradaNova.Cells(linhaNova, 3).value = "c-10" Then xlWorksheetEntrada.Cells(linha, 4).value = "60"
                    If xlWorksheetEntradaNova.Cells(linhaNova, 3).value = "c-60" Then xlWorksheetEntrada.Cells(linha, 4).value = "60"
                    If xlWorksheetEntradaNova.Cells(linhaNova, 3).value = "c-41" Then xlWorksheetEntrada.Cells(linha, 4).value = "41"
                    If xlWorksheetEntradaNova.Cells(linhaNova, 3).value = "c-51" Then xlWorksheetEntrada.Cells(linha, 4).value = "41"
                    If xlWorksheetEntradaNova.Cells(linhaNova, 3).value = "c-00" Then
                        xlWorksheetEntrada.Cells(linha, 4).value = "18"
                        ' A c-00 code on a row whose column E already holds 60 turns that row red
                        ' and bold.
                        If xlWorksheetEntrada.Cells(linha, 5).value = "60" Then
                            xlWorksheetEntrada.Rows(linha).Font.Color = Color.Red
                            xlWorksheetEntrada.Rows(linha).Font.bold = True
                        End If
                    End If

                    ' This runs after column D may have been written above, so it sees the new
                    ' value. For example, code c-10 sets D to 60, and if E is 18 the row turns
                    ' blue and bold and F gets S.
                    If xlWorksheetEntrada.Cells(linha, 5).value = "18" Then
                        If xlWorksheetEntrada.Cells(linha, 4).value = "60" Then
                            xlWorksheetEntrada.Rows(linha).Font.Color = Color.FromArgb(0, 0, 255)
                            xlWorksheetEntrada.Rows(linha).Font.bold = True
                            xlWorksheetEntrada.Cells(linha, 6).value = "S"
                        End If
                    End If

                    ' Only the first matching row of sheet 2015 is used; any later row with the
                    ' same NCM is ignored.
                    Exit For
                    End If
            Next
            LblPesquisa.Text = "Limpando ... " & linha
            ' Processes pending window messages so the label shows the current row while the loop
            ' runs.
            Application.DoEvents()

        Next

        ' The result goes to a new file named c:\NCM- followed by AFuncoes.Somente_Numero of the
        ' current date and time. Because Close(True) comes after SaveAs, it saves to that new file
        ' and leaves the input workbook as it was on disk.
        xlWorkBookEntrada.SaveAs("c:\NCM-" & AFuncoes.Somente_Numero(Now) & ".XLSX")
        xlWorkBookEntrada.Close(True)
        xlApp.Quit()
        releaseObject(xlApp)
        releaseObject(xlWorkBookEntrada)
        releaseObject(xlWorksheetEntrada)
        releaseObject(xlWorksheetEntradaNova)

        LblPesquisa.Text = ""
        LblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Upserts a Clientes row from one pipe-delimited record. The client code is read first and
    ''' used as the lookup key. Country, state registration, SUFRAMA and state fields are consumed
    ''' without being stored, so the fields after them stay aligned.
    ''' </summary>
    Private Sub Importa_0150(varLinha As String)
        Dim varPosicao As Integer
        Dim varDado As String


        varPosicao = 6
        ' Skips the first six characters; for example, a line starting |0150| continues at
        ' character 7 with the client code.
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CODIGO DO CLIENTE
        varPosicao = InStr(varLinha, "|")
        ' InStr gives the 1-based position of the pipe, so varPosicao - 1 is the field's length,
        ' and Mid from varPosicao + 1 drops the field and its pipe (the remainder is capped at 999
        ' characters). The code gets 00 in front, e.g. 1234 becomes 001234, and this prefixed
        ' value is the lookup key.
        varDado = "00" & LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        Dim dtADO As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtsADO As New DataTable
        Dim varSQL As String
        varSQL = "Select * from Clientes Where Codigo = @Codigo;"
        dtADO = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, ADOCom)
        dtADO.SelectCommand.Parameters.AddWithValue("@Codigo", varDado)
        dtsADO.Clear()
        Dim dtbADO As New MySql.Data.MySqlClient.MySqlCommandBuilder(dtADO)
        ' Fill loads the rows matching the code, and the builder supplies the INSERT or UPDATE
        ' command that Update uses at the end.
        dtADO.Fill(dtsADO)

        Dim dtRow As DataRow

        ' An existing row is edited in place; otherwise a new row is added, so Update issues an
        ' UPDATE or an INSERT. If several rows match, only the first is changed.
        If dtsADO.Rows.Count > 0 Then
            dtRow = dtsADO.Rows(0)
        Else
            dtRow = dtsADO.NewRow
            dtsADO.Rows.Add(dtRow)
        End If


        dtRow("Codigo") = varDado

        'NOME 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Nome") = varDado

        'CODIGO PAIS
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)


        'CNPJ 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        ' A non-empty field here sets Tipo_FJ to J, and this field's value is what goes to the CPF
        ' column. When it is empty, the type is F and the next field is read instead. Both
        ' branches consume one more field, which keeps the municipality code aligned.
        If varDado <> "" Then
            'CNPJ
            dtRow("Tipo_FJ") = "J"

            'INSRIÇÃO ESTADUAL
            varPosicao = InStr(varLinha, "|")
            varLinha = Mid(varLinha, varPosicao + 1, 999)
        Else
            dtRow("Tipo_FJ") = "F"

            'CPF
            varPosicao = InStr(varLinha, "|")
            varDado = LeftPN(varLinha, varPosicao - 1)
            varLinha = Mid(varLinha, varPosicao + 1, 999)
        End If

        dtRow("CPF") = varDado

        'INSRIÇÃO SUFRAMA    
        varPosicao = InStr(varLinha, "|")
        ' Read only to advance the line; the value is replaced before anything uses it.
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CODIGO MUNICIPIO 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("CodMunicipio") = varDado

        'UF DO MUNICIPIO 
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)


        'ENDEREÇO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Endereco") = varDado

        'NUMERO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Numero") = varDado

        'COMPLEMENTO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Complemento") = varDado

        'BAIRRO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Bairro") = varDado

        dtbADO.GetUpdateCommand()
        ' Writes the one added or modified row back through ADOCom.
        dtADO.Update(dtsADO)

    End Sub

    ''' <summary>
    ''' Upserts a Produtos row keyed by a fixed-width product code, then reads description, unit and
    ''' NCM from the pipe-delimited rest. The barcode, old code and TIPI fields are skipped by
    ''' position.
    ''' </summary>
    Private Sub Importa_0200(varLinha As String)
        Dim varPosicao As Integer
        Dim varDado As String

        'CODIGO DO PRODUTO
        varPosicao = 6
        ' The code is the six characters after the sixth, and the line resumes at character 14,
        ' past the code and its pipe. For |0200|000123|DESC|..., the code is 000123 and parsing
        ' continues at DESC.
        varDado = Mid(varLinha, varPosicao + 1, 6)
        varLinha = Mid(varLinha, 14, 999)

        Dim dtADO As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtsADO As New DataTable
        Dim varSQL As String
        varSQL = "Select * from Produtos Where CodigoProduto = @CodigoProduto;"
        dtADO = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, ADOCom)
        dtADO.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varDado)
        dtsADO.Clear()
        Dim dtbADO As New MySql.Data.MySqlClient.MySqlCommandBuilder(dtADO)
        dtADO.Fill(dtsADO)

        Dim dtRow As DataRow

        ' Same pattern as the client import: the first match is edited, or a new row is added for
        ' an INSERT.
        If dtsADO.Rows.Count > 0 Then
            dtRow = dtsADO.Rows(0)
        Else
            dtRow = dtsADO.NewRow
            dtsADO.Rows.Add(dtRow)
        End If


        dtRow("CodigoProduto") = varDado

        'NOME DO PRODUTO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Descricao") = varDado


        'CODIGO DE BARRAS
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CODIGO ANTIGO
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'UNIDADE DE MEDIDA
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("Unidade") = varDado

        'TIPI
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'NCM_SH 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        dtRow("NCM_SH") = varDado

        dtbADO.GetUpdateCommand()
        dtADO.Update(dtsADO)
    End Sub

    ''' <summary>
    ''' Upserts a FiscalC row keyed by participant code and NFe number. It writes fixed defaults and
    ''' the parsed dates and amounts, then returns BD_Id_Chave for the freshly generated Id_Chave.
    ''' </summary>
    Private Function Importa_C100(varLinha As String) As Object
        Dim varPosicao As Integer
        Dim varDado As String

        'TIPO
        varPosicao = 10
        ' Skips ten characters; for example, a line beginning |C100|0|1| has exactly ten
        ' characters before the participant code.
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CODIGO PARTICIPANTE
        varPosicao = InStr(varLinha, "|")
        ' The participant field is prefixed with six zeros and passed to RigthPN with 6. The
        ' result is both the lookup key and the stored CodigoParticipante.
        Dim varCodigoC100 As String = RigthPN("000000" & LeftPN(varLinha, varPosicao - 1), 6)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CHAVE DE ACESSO
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'SERIE ORIGINAL
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'SERIE REMESSA
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'CODIGO PRESC.AREA FISCAL 
        varPosicao = InStr(varLinha, "|")
        ' varLinha is not advanced here, so the SERIE_NFe step below reads this same field again
        ' and only then moves past it.
        Dim varNFe As String = LeftPN(varLinha, varPosicao - 1)


        Dim dtADO As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtsADO As New DataTable
        Dim varSQL As String
        varSQL = "Select * from FiscalC Where CodigoParticipante = @CodigoParticipante and NumeroNFe = @NumeroNFe;"
        dtADO = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, ADOCom)
        dtADO.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", varCodigoC100)
        dtADO.SelectCommand.Parameters.AddWithValue("@NumeroNFe", varNFe)
        dtsADO.Clear()
        Dim dtbADO As New MySql.Data.MySqlClient.MySqlCommandBuilder(dtADO)
        dtADO.Fill(dtsADO)

        Dim dtRow As DataRow

        ' When several rows share the participant and number, only the first is updated.
        If dtsADO.Rows.Count > 0 Then
            dtRow = dtsADO.Rows(0)
        Else
            dtRow = dtsADO.NewRow
            dtsADO.Rows.Add(dtRow)
        End If

        ' Static keeps a single Random across calls instead of creating a new generator on each
        ' call, so the random part does not restart on every import.
        Static r As New Random
        ' The key is six date digits, six time digits, the millisecond (padded to 3 digits)
        ' and a random 0 to 998 (also padded to 3 digits). A row that already exists
        ' also gets a new key on every import.
        Dim varIdChave As String = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Now.Millisecond, "000") & Format(r.Next(0, 999), "000")

        dtRow("Id_Chave") = varIdChave
        ' These fixed values are written on every import and replace whatever an existing row
        ' held.
        dtRow("CodigoLoja") = "000001"
        dtRow("Emitente") = "1"
        dtRow("TipoES") = "E"
        dtRow("TipoOperacao") = "Compra"
        dtRow("ParticipaDRE") = "0"
        dtRow("SituacaoNF") = "0"
        dtRow("TipoPgto") = "1"

        dtRow("CodigoParticipante") = varCodigoC100
        dtRow("NumeroNFe") = varNFe

        'SERIE_NFe
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        ' SerieNFe is always stored as 1; the field read just above is only consumed.
        dtRow("SerieNFe") = "1"

        'COD CHAVE NFE_
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        dtRow("ChaveNFe") = varDado

        'DATA DE EMISSÃO 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        ' The value is split into a two-character part, characters 3–4 and characters 5–8, joined
        ' by slashes; for example, 05032015 becomes 05/03/2015.
        dtRow("DataEmissao") = LeftPN(varDado, 2) & "/" & Mid(varDado, 3, 2) & "/" & Mid(varDado, 5, 4)

        'DATA DE ENTRADA 
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        dtRow("DataEntrada") = LeftPN(varDado, 2) & "/" & Mid(varDado, 3, 2) & "/" & Mid(varDado, 5, 4)

        'VALOR TOTAL DA NF_
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        dtRow("TotalNotaFiscal") = varDado

        'CHAVE DE ACESSO
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'MODELO
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'SITUACAO
        varPosicao = InStr(varLinha, "|")
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'VALOR PRODUTOS
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        dtRow("ValorProdutos") = varDado

        'VALOR FRETE
        varPosicao = InStr(varLinha, "|")
        ' Freight, insurance, other and discount values are consumed to keep later fields aligned
        ' but are not stored.
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'VALOR SEGURO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'VALOR OUTRAS
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'VALOR DESCONTO
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)

        'VALOR BASE ICMS
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        ' A blank or non-numeric ICMS base becomes 0 before it is stored; the ICMS value below
        ' gets the same treatment.
        If Not IsNumeric(varDado) Then varDado = "0"
        dtRow("BaseCalculoICMS") = varDado


        'VALOR ICMS
        varPosicao = InStr(varLinha, "|")
        varDado = LeftPN(varLinha, varPosicao - 1)
        varLinha = Mid(varLinha, varPosicao + 1, 999)
        If Not IsNumeric(varDado) Then varDado = "0"
        dtRow("ValorICMS") = varDado

        dtbADO.GetUpdateCommand()
        dtADO.Update(dtsADO)

        ' Passes the key generated in this call, after Update has written the row, to BD_Id_Chave.
        Return BD_Id_Chave("FiscalC", varIdChave)
    End Function

End Class
