' Reads a spreadsheet list of fiscal documents row by row through Excel interop and matches each
' usable row against the VendaC sales table. A matched sale is marked as authorized in place. When
' no sale matches, the saved XML is absent or the NFC-e key is malformed, the code instead queries
' the document and imports the returned XML. ValidaMigrate_65 drives the loop, and each row moves
' through the labels Prox_Reg3 (query and import), Prox_Reg2 (after a sale update) and Prox_Reg
' (next row). Form labels act as shared state: LblDataFinalSistema caps which dates pass, and
' LblEcacQtd and LblEcacTotal accumulate count and value. CopiaVeltaTia files each downloaded XML
' into a month, company, month and type folder tree when varVeltaTiaLocal is set.
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    Public Sub ValidaMigrate_65()

        Dim varData As DateTime

        Limpa_Migrate(True, True)
        Dim varSaidas_Path As String = LblCaminhoNFe.Text

        ' In "cusco" mode the system's final date becomes today, so the date filters below admit
        ' every row up to now, and output goes to a Cusco subfolder.
        If varSistemaVersao = "cusco" Then

            Me.LblDataFinalSistema.Text = Format(Now, "dd/MM/yyyy")

            varSaidas_Path += "\Cusco"

            ' MkDir raises an error when the folder already exists, so the empty Catch lets an
            ' existing folder pass.
            Try
                MkDir(varSaidas_Path)
            Catch ex As Exception

            End Try

        End If

        Dim excelapp As New Excel.Application
        excelapp.Visible = False

        ' The workbook must sit in the application folder. Row 1 is a header, so data starts at
        ' row 2, with columns 1 CNPJ, 3 status, 4 model, 5 number, 6 series, 7 code, 8 date and 10
        ' value.
        Dim xcelbook As Excel.Workbook = excelapp.Workbooks.Open(App_Path() & "\Lista_de_Documentos.xls")
        Dim xcelsheet As Excel.Worksheet = xcelbook.Worksheets(1)

        Dim varCont As Integer
        Dim varModelo As String
        Dim varNota As String
        Dim varImportacao_vlrTotalNota, varImportacao_vICMS, varValorContabil As String
        Dim varValorNFe As String
        Dim varNFeItem As String
        Dim varSerieLivro, varNota_Livro As String
        Dim varEmpresaCidade_Code As String
        Dim varDataFind As DateTime
        Dim varWS1 As String
        Dim varCodigoRetorno, varxmlretornoModelo, varxmlretornoconsultaProt As String

        LblDataFinalEcac.Text = "01/" & Format(cmdMesAno.Value, "MM/yyyy")

        varCont = 2
        varEmpresaCidade_Code = "0000"
        LblEcacQtd.Text = "0"
        LblEcacTotal.Text = "0"

        Dim varDatasAjustadas As String
        Dim varPularVendasPara As Integer
        varPularVendasPara = 0
        Dim varProcessar As Boolean
        Dim varArquivoNome, varControle, varComando As String

        ' Ends on an empty or unreadable first column, after row 99999, or in cusco mode when the
        ' date returned for VendaAtividadeTerminal is less than 300 seconds before now.
        Do While True

            If varSistemaVersao = "cusco" Then

                Dim varDataAtual As String = Format(Now, "yyyy/MM/dd HH:mm:ss")

                Dim varDataAgenda As DateTime = Config_VeltaTia("VendaAtividadeTerminal", varDataAtual, True, False, "*", "")

                If DateDiff(DateInterval.Second, varDataAgenda, CDate(varDataAtual)) < 300 Then
                    Exit Do
                End If

            End If

            Try

                ' An empty cell makes .value.ToString throw, and the Catch turns that into the end
                ' of the list.
                Dim x As String = xcelsheet.Cells(varCont, 1).value.ToString
                If x = "" Then
                    Exit Do
                End If

                ' Only digits are compared, so a formatted CNPJ still matches. Any mismatch aborts
                ' the whole run, closing and releasing Excel first.
                If AFuncoes.Somente_Numero(xcelsheet.Cells(varCont, 1).value.ToString) <> AFuncoes.Somente_Numero(varVG_Empresa.CNPJ) Then
                    MsgBox("Este XLS não é deste CNPJ", 16, "Aviso")
                    xcelbook.Close(False)
                    excelapp.Quit()
                    releaseObject(excelapp)
                    releaseObject(xcelbook)
                    releaseObject(xcelsheet)
                    Exit Sub
                End If

            Catch ex As Exception
                Exit Do
            End Try

            ' Becomes True only after the matching sale has been updated.
            varProcessar = False

            varData = xcelsheet.Cells(varCont, 8).value.ToString
            varModelo = xcelsheet.Cells(varCont, 4).value.ToString

            ' Cancelled and rejected rows are skipped before they are counted or totalled.
            If xcelsheet.Cells(varCont, 3).value.ToString = "Cancelado" Then
                GoTo Prox_Reg

            ElseIf xcelsheet.Cells(varCont, 3).value.ToString = "Rejeitado" Then
                GoTo Prox_Reg
            End If

            varNFeItem = xcelsheet.Cells(varCont, 6).value.ToString

            ' Multiplying by 1 turns the text into a number, so leading zeros are dropped before
            ' padding: "00123" becomes "000123".
            varNota = Format(xcelsheet.Cells(varCont, 5).value.ToString * 1, "000000")

            varValorNFe = xcelsheet.Cells(varCont, 10).value.ToString

            varEmpresaCidade_Code = AFuncoes.Somente_Numero(xcelsheet.Cells(varCont, 7).value.ToString)

            varControle = ""

            ' In cusco mode these three pending statuses are skipped silently. Otherwise the row
            ' is still processed, but a message box shows its status first.
            If varSistemaVersao = "cusco" Then
                If xcelsheet.Cells(varCont, 3).value.ToString = "Em conflito" Then
                    GoTo Prox_Reg
                ElseIf xcelsheet.Cells(varCont, 3).value.ToString = "Contingência offline" Then
                    GoTo Prox_Reg
                ElseIf xcelsheet.Cells(varCont, 3).value.ToString = "Necessita interação" Then
                    GoTo Prox_Reg
                End If

            Else
                If xcelsheet.Cells(varCont, 3).value.ToString = "Em conflito" Then
                    varControle = "Em conflito"

                ElseIf xcelsheet.Cells(varCont, 3).value.ToString = "Contingência offline" Then
                    varControle = "Contingência offline"

                ElseIf xcelsheet.Cells(varCont, 3).value.ToString = "Necessita interação" Then
                    varControle = "Necessita interação"
                End If

                If varControle <> "" Then
                    MsgBox("NFC-e : " & varNota & vbCrLf & xcelsheet.Cells(varCont, 3).value.ToString, 16, "Aviso")
                End If

            End If

            If CDate(LblDataFinalEcac.Text) < varData Then
                LblDataFinalEcac.Text = Format(varData, "dd/MM/yyyy")
            End If

            ' Comparing "yyyyMMdd" strings orders dates chronologically. Later rows are skipped
            ' and counted in varPularVendasPara.
            If chkIncluirVendas.Checked = False Then
                If Format(varData, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") Then
                    varPularVendasPara += 1
                    GoTo Prox_Reg
                End If
            End If

            ' Label text is turned back into a number with "* 1". The total is stored with
            ' thousands separators, so the next parse relies on the current culture reading that
            ' format.
            LblEcacQtd.Text = LblEcacQtd.Text * 1 + 1
            LblEcacTotal.Text = Format((LblEcacTotal.Text * 1 + varValorNFe * 1), "#,##0.00")

            ' varDatasAjustadas holds "|yyyyMMdd|" tokens for days already handled, so the padding update
            ' runs once per day. For example, "2825" becomes "002825", matching the six-digit
            ' varNota.
            If InStr(varDatasAjustadas, Format(varData, "|yyyyMMdd|")) = 0 Then
                Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6) where LENGTH(n_Cupomfiscal) < 6 and (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and  DAY(Data) = " & Format(varData, "dd") & " AND  MONTH(Data) = " & Format(varData, "MM") & " AND YEAR(Data) = " & Format(varData, "yyyy") & " ", False)

                varDatasAjustadas += Format(varData, "|yyyyMMdd|")

            End If

            Dim Ador As Data.DataTable
            Dim Adap As MySqlDataAdapter
            Dim MyCommand_Itens As MySqlCommandBuilder

            ' Looks up the sale and stops when its total equals the spreadsheet value. Otherwise
            ' it logs the difference, deletes that VendaC row and searches again. Mismatched
            ' duplicates are removed one at a time until one matches or none remain, which sends
            ' the row to Prox_Reg3.
            Do While True

                LblEcac.Text = "Processando ... " & varCont & " " & varData & " " & varNota

                Application.DoEvents()

                If varNota * 1 = 2825 Then
                    Beep()
                End If

                If varModelo = "65" Then
                    ' Model 65 matches coupon number and series. Other models match N_NFe only.
                    ' mid(Data, 1, 7) restricts both to the "yyyy-MM" month chosen in cmdMesAno.
                    varComando = "Select * from VendaC Where N_CupomFiscal = '" & varNota & "' and NumeroSerie = @NumeroSerie and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "

                Else
                    varComando = "Select * from VendaC Where N_NFe = '" & varNota & "' and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "

                End If

                Adap = New MySqlDataAdapter(varComando, ADOCom)

                If varModelo = "65" Then
                    Adap.SelectCommand.Parameters.AddWithValue("@NumeroSerie", varNFeItem)
                End If

                Ador = New DataTable
                MyCommand_Itens = New MySqlCommandBuilder(Adap)
                Adap.Fill(Ador)

                If Ador.Rows.Count <= 0 Then
                    GoTo Prox_Reg3
                End If

                Dim varDestinoArquivoPath As String

                varDestinoArquivoPath = varSaidas_Path & "\" & Format(cmdMesAno.Value, "yyyy-MM")

                If varModelo = "65" Then
                    varDestinoArquivoPath &= "\NFCe\NFCe-" & varNota & "-" & varNFeItem & ".xml"

                    ' Without the saved XML, the sale is not marked here and goes to the query
                    ' path instead.
                    If System.IO.File.Exists(varDestinoArquivoPath) = False Then
                        GoTo Prox_Reg3
                    End If

                    ' An access key that does not reduce to 44 digits also sends the row to the
                    ' query path.
                    If AFuncoes.Somente_Numero(Ador.Rows(0).Item("N_ChaveNFCe").ToString).ToString.Length <> 44 Then
                        GoTo Prox_Reg3
                    End If

                    varNota_Livro = Ador.Rows(0).Item("N_CupomFiscal").ToString
                    varSerieLivro = Ador.Rows(0).Item("NumeroSerie").ToString

                Else
                    varDestinoArquivoPath &= "\NFe\NFe-" & varNota & "-" & varNFeItem & ".xml"

                    If System.IO.File.Exists(varDestinoArquivoPath) = False Then
                        GoTo Prox_Reg3
                    End If

                    varNota_Livro = Ador.Rows(0).Item("N_NFe").ToString
                    varSerieLivro = "1"

                End If

                varValorContabil = Ador.Rows(0).Item("TotalVenda").ToString * 1

                varImportacao_vlrTotalNota = Ador.Rows(0).Item("TotalVenda").ToString * 1

                If IsNumeric(Ador.Rows(0).Item("ValorICMS").ToString) Then
                    varImportacao_vICMS = Ador.Rows(0).Item("ValorICMS").ToString * 1
                Else
                    varImportacao_vICMS = 0
                End If

                If varValorNFe * 1 = varValorContabil * 1 Then
                    Exit Do
                End If

                GravaLogTXT("c:\NFCe-BD-Ecac.TXT", varNota_Livro & "." & varSerieLivro & " Dif. valor : " & varValorContabil & " " & varValorNFe)

                ' varValorContabil is reused here to hold the id_Chave of the row to delete.
                varValorContabil = Ador.Rows(0).Item("id_Chave").ToString

                Comando_SQL("Delete from vendac where id_Chave = '" & varValorContabil & "'", False)


            Loop

            LblEcac.Text = "Validando ... " & varCont & " " & varData & " " & varNota

            Application.DoEvents()

            varProcessar = True

            ' Ador is the table from the last inner pass, whose first row matched on value.
            Dim Registro As DataRow = Ador.Rows(0)

            ' The sale is set to situation "1" and "00" only when the XML adjustment option is
            ' unchecked.
            If chkAjustaXML.Checked = False Then
                Registro.Item("Situacao") = "1"
                Registro.Item("SituacaoNF") = "00"

            End If


            If varModelo = "65" Then

                ' An NFC-e key is replaced only when it holds the 'Contigencia' placeholder, while
                ' an NF-e key is always overwritten with "NFe-" plus the column 7 digits.
                If Registro.Item("N_ChaveNFCe") = "Contigencia" Then

                    Registro.Item("N_ChaveNFCe") = "NFCe-" & varEmpresaCidade_Code
                End If

            Else
                Registro.Item("N_ChaveNFe") = "NFe-" & varEmpresaCidade_Code

            End If


            MyCommand_Itens.GetUpdateCommand()
            Adap.Update(Ador)

            If chkAjustaXML.Checked = True Then

            End If

            ' A row updated from the database skips the download section.
            GoTo Prox_Reg2
Prox_Reg3:
            grdEventos.Rows.Add("Baixando XML : " & varNota & "." & varNFeItem)

            ' Once more than nine events exist, scrolling keeps the latest rows visible.
            If grdEventos.Rows.Count > 9 Then
                grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8

            End If

            LblEcac.Text = "Baixando XML... " & varCont & "  " & varData & " - " & varNota & "." & varNFeItem

            Application.DoEvents()

            LblStatus.Text = "Atualizando NFC-e ... " & varNota

            Application.DoEvents()

            Limpa_Migrate(True, False)

            If varSistemaVersao = "cusco" Then
                Grava_Log_Net("cusco", "Baixando-XML", "", varNota & "." & varNFeItem)
            End If


            ' Model 99 rows stop here without any query.
            If varModelo = "99" Then
                GoTo Prox_Reg

            ElseIf varModelo = "65" Then
                Gera_Consulta_NFCeNum(varNota & "." & varNFeItem, "", "", "")

            Else
                Gera_Consulta_NFeNum(varNota, "", "", "")

            End If

            ' This name is passed on to Verifica_Retorno, XML_DadosNF and the copy routines.
            varWS1 = "Consulta-" & Format(varNota * 1, "000000") & ".xml"

            ' varCodigoRetorno is read after this call to log the result and decide on import. The
            ' error branch logs the same code as an error.
            If Verifica_Retorno(varNota, 30, varWS1, "nuvem", varCodigoRetorno, varxmlretornoModelo, False, varxmlretornoconsultaProt, "") = True Then

                Grava_Log_M("Ecac", "Consulta", varNota & "." & varNFeItem, "Retorno : " & varCodigoRetorno)

                GravaLogTXT("c:\NFCe-Consultas.TXT", varNota & "." & varNFeItem & " Retorno : " & varCodigoRetorno)
                ' For note 2825 with series 1 this gives "NFCe-002825-1.xml". The series is added
                ' after the formatted number.
                varArquivoNome = "NFCe-" & Format(varNota * 1, "000000") & "-" & varNFeItem & ".xml"

                Dim varTipoDoc As String

                XML_DadosNF(varWS1, varDataFind, "", "", "", "", "", "", "", "", "", "", "")

                If varModelo = "65" Then
                    varTipoDoc = "NFCe"
                    Guarda_Copia_XML(varDataFind, "NFCe", varWS1, varArquivoNome, "")
                Else
                    varTipoDoc = "NFe"
                    varArquivoNome = "NFe-" & Format(varNota * 1, "000000") & "-" & varNFeItem & ".xml"
                    Guarda_Copia_XML(varDataFind, "NFe", varWS1, varArquivoNome, "")
                End If

                If varVeltaTiaLocal Then
                    CopiaVeltaTia(varTipoDoc, varDataFind, varWS1, varArquivoNome)
                End If

                If chkIncluirVendas.Checked = False Then
                    If Format(varDataFind, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") Then
                        varCodigoRetorno = "NI-100"
                    End If
                End If

                ' Only return code "100" leads to import through f_NotasFiscais.Verifica_XML_BD.
                If varCodigoRetorno = "100" Then
                    grdEventos.Rows.Add("Importando XML : " & varNota & "." & varNFeItem)

                    If grdEventos.Rows.Count > 9 Then
                        grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                    End If

                    My.Forms.f_NotasFiscais.Verifica_XML_BD(varWS1, chkIncluirVendas.Checked, False)

                    grdEventos.Rows.Add("XML Importado : " & varNota & "." & varNFeItem)

                    If grdEventos.Rows.Count > 9 Then
                        grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                    End If
                End If
            Else
                Grava_Log_M("Ecac", "Consulta", varNota & "." & varNFeItem, "Retorno : " & varCodigoRetorno)
                GravaLogTXT("c:\NFCe-Consultas.TXT", varNota & "." & varNFeItem & " Retorno ERRO : " & varCodigoRetorno)
            End If

Prox_Reg2:

            If varProcessar = False Then

            End If


Prox_Reg:

            varCont += 1

            ' Stops the outer loop even if the sheet never yields an empty first column.
            If varCont > 99999 Then
                Exit Do
            End If
        Loop

        LblStatus.Text = "OK, arquivo e-cac processado."

        ' Closing without saving leaves the list unchanged. Releasing the COM objects lets the
        ' Excel process end.
        xcelbook.Close(False)
        excelapp.Quit()

        releaseObject(excelapp)
        releaseObject(xcelbook)
        releaseObject(xcelsheet)

    End Sub

    ''' <summary>
    ''' Builds the folder chain month, company, month and type under a network share one level at a
    ''' time. Each MkDir is wrapped because an existing folder raises an error. The source file is
    ''' then copied in under the given name.
    ''' </summary>
    Private Sub CopiaVeltaTia(ByVal varTipoDoc As String, varDataEmissao As DateTime, ByVal varOrigem As String, ByVal varDestino As String)

        Dim varAux As String
        Dim varArquivoPath As String

        varArquivoPath = "\\192.168.1.21\#PNet\SPEDs GERAL\"

        Try
            MkDir(varArquivoPath & "\" & Format(varDataEmissao, "yyyy-MM"))
        Catch ex As Exception

        End Try

        ' The company folder joins ASCII_Puro of the trade name with the digits of the CNPJ.
        varAux = ASCII_Puro(varVG_Empresa.NomeFantasia) & "-" & Somente_Numero(varVG_Empresa.CNPJ)

        Try
            MkDir(varArquivoPath & "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varAux)
        Catch ex As Exception

        End Try


        Try
            MkDir(varArquivoPath & "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varAux & "\" & Format(varDataEmissao, "yyyy-MM"))
        Catch ex As Exception

        End Try

        Try
            MkDir(varArquivoPath & "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varAux & "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varTipoDoc)
        Catch ex As Exception

        End Try

        ' With month written as yyyy-MM, the final folder reads month\company\month\type, with the
        ' month repeated at two levels.
        varArquivoPath &= "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varAux & "\" & Format(varDataEmissao, "yyyy-MM") & "\" & varTipoDoc

        FileCopy(varOrigem, varArquivoPath & "\" & varDestino)

    End Sub


End Class
