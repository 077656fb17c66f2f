' Empties the folders that a fiscal-document connector uses to exchange files, and waits for the
' connector's answer to a document that was submitted to it. Verifica_Retorno passes the work to
' Verifica_RetornPN when the connector is "PN". For other connectors it polls in two phases: first
' until a file in Entrada\Proc matches the submitted name or an error file ends the wait, then
' until Saida holds a result XML whose DocNumero equals the requested number. Both routines read
' the module-level path varVGPastaMigrate, and Limpa_Migrate overwrites it, so running the cleanup
' first decides which folders the polling watches. Progress goes to a label on the form chosen by
' varTela, and Application.DoEvents keeps that form responsive while the loops block.
Imports System.Xml
Imports System.IO
Imports BarcodeLib
Imports System.Data.OleDb
Imports System.Threading
Imports ZenteVio.Conexao
Imports System.Math

Partial Module Fiscal_NFe

#Region "Funções Genericas NFe"

    ''' <summary>
    ''' Deletes the XML files left in the connector folders, and also the TXT files when varTXTs is
    ''' True. Each delete sits in an empty Try, so a locked or vanished file is skipped and the rest
    ''' are still processed. The varPastaSaidas argument is overwritten below, so the caller's value
    ''' does not decide whether Saida is cleaned.
    ''' </summary>
    Sub Limpa_Migrate(Optional ByVal varPastaSaidas As Boolean = False, Optional ByVal varTXTs As Boolean = False)

        ' This check and the two MKDirSub calls use varVGPastaMigrate as it was before the
        ' reassignment below, so the subfolders are created under the previous path.
        If IO.Directory.Exists(Path_Local(varVGPastaMigrate)) Then
            AFuncoes.MKDirSub(varVGPastaMigrate & "Entrada\erros\")
            AFuncoes.MKDirSub(varVGPastaMigrate & "Entrada\proc\")
        End If

        Dim varArquivo As String
        Dim varDiretorio As DirectoryInfo
        Dim varListaArquivosXML() As FileInfo
        Dim varListaArquivosTXT() As FileInfo
        Dim varNFe As FileInfo

        ' The selector is the literal "PN", so this case is always taken: the folder path is fixed
        ' to the connector folder and varPastaSaidas becomes True, which means Saida is always
        ' cleaned.
        Select Case "PN"
            Case "PN"
                varVGPastaMigrate = "C:\VeltaTia\Conector\"
                varPastaSaidas = True
        End Select

        ' "PN" never equals "5", so the plural "erros" folder is the one inspected.
        Select Case "PN"
            Case "5"
                AFuncoes.MKDirSub(varVGPastaMigrate & "Entrada\erro\")
                varDiretorio = New System.IO.DirectoryInfo(Path_Local(varVGPastaMigrate & "Entrada\erro\"))
            Case Else
                varDiretorio = New System.IO.DirectoryInfo(Path_Local(varVGPastaMigrate & "Entrada\erros\"))
        End Select

        ' Returning here also skips the cleanup of Entrada and Saida, so a missing erros folder
        ' leaves every folder untouched.
        If Not IO.Directory.Exists(varDiretorio.FullName) Then Return

        varListaArquivosXML = varDiretorio.GetFiles("*.xml")
        For Each varNFe In varListaArquivosXML
            varArquivo = varNFe.FullName
            Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
            varArquivo = varArquivo.Replace(varVGPastaMigrate & "Entrada\erros\", "")
        Next

        ' TXT files in erros are removed only on request.
        If varTXTs Then
            varListaArquivosTXT = varDiretorio.GetFiles("*.txt")
            For Each varNFe In varListaArquivosTXT
                Try
                    Kill(varNFe.FullName)
                Catch ex As Exception
                End Try
            Next
        End If

        'limpa a pasta Entrada
        varDiretorio = New System.IO.DirectoryInfo(Path_Local(varVGPastaMigrate & "Entrada"))
        ' GetFiles with only a pattern searches the top level, so the erros and Proc subfolders
        ' are not touched by this loop.
        varListaArquivosXML = varDiretorio.GetFiles("*.xml")
        For Each varNFe In varListaArquivosXML
            varArquivo = varNFe.FullName
            Try
                Kill(varArquivo)
            Catch ex As Exception
            End Try
        Next

        If varTXTs Then
            varListaArquivosTXT = varDiretorio.GetFiles("*.txt")
            For Each varNFe In varListaArquivosTXT
                Try
                    Kill(varNFe.FullName)
                Catch ex As Exception
                End Try
            Next
        End If

        'limpa a pasta Entrada\Proc
        Select Case "PN"
            ' The Proc branch runs only when the selector differs from "PN". It renames each
            ' processed XML instead of deleting it.
            Case Is <> "PN"
                varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Entrada\Proc")
                varListaArquivosXML = varDiretorio.GetFiles("*.xml")
                For Each varNFe In varListaArquivosXML
                    varArquivo = varNFe.FullName
                    Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
                    varArquivo = varArquivo.Replace(varVGPastaMigrate & "Entrada\Proc\", "")

                    Try
                        ' Example: "NF123.xml" loses its last four characters through LeftPN and
                        ' becomes "NF123-" plus the timestamp plus ".TXT". The timestamp is
                        ' yyMMdd, then HHmmss, then the unpadded milliseconds, and the new
                        ' extension keeps the file out of later "*.xml" scans.
                        My.Computer.FileSystem.RenameFile(varVGPastaMigrate & "Entrada\Proc\" & varArquivo, LeftPN(varArquivo, varArquivo.Length - 4) & "-" & varNomeNovo & ".TXT")
                    Catch ex As Exception
                    End Try

                Next
                If varTXTs Then
                    varListaArquivosTXT = varDiretorio.GetFiles("*.txt")
                    For Each varNFe In varListaArquivosTXT
                        Try
                            Kill(varNFe.FullName)
                        Catch ex As Exception
                        End Try
                    Next
                End If
        End Select

        ' Both XML results and .log files are cleared from Saida, so a later poll cannot pick up a
        ' stale result.
        If varPastaSaidas Then
            'limpa a pasta Saida
            varDiretorio = New System.IO.DirectoryInfo(Path_Local(varVGPastaMigrate & "Saida"))
            varListaArquivosXML = varDiretorio.GetFiles("*.xml")
            For Each varNFe In varListaArquivosXML
                varArquivo = varNFe.FullName
                Try
                    Kill(varArquivo)
                Catch ex As Exception
                End Try
            Next
            varListaArquivosXML = varDiretorio.GetFiles("*.log")
            For Each varNFe In varListaArquivosXML
                varArquivo = varNFe.FullName
                Try
                    Kill(varArquivo)
                Catch ex As Exception
                End Try
            Next
        End If

        ' At this point varDiretorio is Saida when varPastaSaidas is True, which the forced case
        ' above guarantees. Otherwise it is still Entrada.
        If varTXTs Then
            varListaArquivosTXT = varDiretorio.GetFiles("*.txt")
            For Each varNFe In varListaArquivosTXT
                Try
                    Kill(varNFe.FullName)
                Catch ex As Exception
                End Try
            Next
        End If

    End Sub
    ''' <summary>
    ''' Returns True when a result for varNumeroDoc is found, or at once for the "porData" request.
    ''' Returns False on timeout or when an error file ends the wait. The ByRef arguments carry the
    ''' outputs back to the caller: the return code and description, the path of the file that
    ''' decided the outcome, the XML path taken from CaminhoXML, and, for NFSe, the new document
    ''' number.
    ''' </summary>
    Function Verifica_Retorno(ByRef varNumeroDoc As String,
                          ByVal varTimeOut As Integer,
                          ByRef varPathXML As String,
                          Optional ByRef varTela As String = "",
                          Optional ByRef varNFeCodigoRetorno As String = "",
                          Optional ByRef varArquivoRetorno As String = "",
                          Optional ByRef varMsgErro As Boolean = True,
                          Optional ByRef varNFeDescricaoRetorno As String = "",
                          Optional ByRef varChaveDFe As String = "") As Boolean

        ' The connector is fixed to "PN", so the call is delegated here. The polling below runs
        ' only for other connector values.
        Dim varConector As String = "PN"
        Select Case varConector
            Case "PN"
                Return Verifica_RetornPN(varNumeroDoc, varTimeOut, varPathXML, varTela, varNFeCodigoRetorno, varArquivoRetorno, varMsgErro, varNFeDescricaoRetorno, varChaveDFe)
            Case Else
                Dim varInicio As DateTime = DateTime.Now
                Dim varMensagem, varArquivo As String
                Dim varXML As New XmlDocument
                varNFeCodigoRetorno = ""
                Dim varNo As XmlNode
                Dim varDiretorio As DirectoryInfo
                Dim varListaArquivos() As FileInfo
                Dim varNFe As FileInfo

                Do
                    ' The message shows the elapsed whole seconds. String.Replace is
                    ' case-sensitive, so only an upper-case ".XML" is removed from the name.
                    varMensagem = "Aguarde, enviando " & varPathXML.Replace(".XML", "") & " ...  " & CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now))
                    ' varTela selects which form's label receives the message. "venda" and
                    ' "venda3" share a label, and any other value updates no label at all.
                    If varTela = "nuvem" Then My.Forms.f_NotasFiscais.LblStatus.Text = varMensagem
                    If varTela = "venda" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                    If varTela = "venda3" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                    If varTela = "nfselote" Then My.Forms.f_NFSeLote.LblProcessando.Text = varMensagem
                    Application.DoEvents()

                    ' With connector "5" the first phase is skipped after a half-second pause, and
                    ' the code goes straight to waiting for the result.
                    If varConector = "5" Then
                        varMensagem = "Conector 5"
                        If varTela = "nuvem" Then My.Forms.f_NotasFiscais.LblStatus.Text = varMensagem
                        If varTela = "venda" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                        If varTela = "venda3" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                        If varTela = "nfselote" Then My.Forms.f_NFSeLote.LblProcessando.Text = varMensagem
                        AFuncoes.TempoMilisec(500, True)
                        Exit Do
                    End If

                    ' Example: with varTimeOut = 30, the wait gives up at the first check once 31
                    ' whole seconds have passed.
                    If CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now)) > varTimeOut Then
                        Try
                            ' On timeout the submitted file is removed from Entrada, so it is not
                            ' left waiting there after the caller gives up.
                            Kill(varVGPastaMigrate & "Entrada\" & varPathXML)
                        Catch ex As Exception
                        End Try
                        Return False
                    End If

                    varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Entrada\erros\")
                    varListaArquivos = varDiretorio.GetFiles("*.xml")
                    For Each varNFe In varListaArquivos
                        varArquivo = varNFe.FullName
                        Dim varLeitor As StreamReader
                        ' Opening the file is tried up to six times, one second apart, because the
                        ' connector may still be writing it.
                        For varTentativa As Integer = 0 To 5
                            Try
                                varLeitor = New StreamReader(varArquivo)
                                Exit For
                            Catch ex As Exception
                                AFuncoes.TempoMilisec(1000, False)
                                Application.DoEvents()
                            End Try
                        Next
                        Dim varLinha As String = varLeitor.ReadLine()
                        Dim varConteudo As String = ""
                        ' Visual Basic compares Nothing with a string as an empty string. Reading
                        ' therefore stops at the first blank line as well as at end of file, and
                        ' only the text before it is collected.
                        Do While varLinha <> Nothing
                            varConteudo = varConteudo & varLinha & vbCrLf
                            varLinha = varLeitor.ReadLine()
                        Loop
                        varLeitor.Close()
                        Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
                        varArquivo = varArquivo.Replace(varVGPastaMigrate & "Entrada\erros\", "")
                        For varTentativa As Integer = 0 To 5
                            Try
                                Exit For
                            Catch ex As Exception
                                AFuncoes.TempoMilisec(1000, True)
                                Application.DoEvents()
                            End Try
                        Next
                        ' An error file that carries one of these locked-file messages is ignored,
                        ' and polling continues.
                        Dim varErroEN As String = "because it is being used by another process."
                        Dim varErroPT As String = "porque ele está sendo usado por outro processo."
                        If InStr(varConteudo, varErroPT) = 0 And InStr(varConteudo, varErroEN) = 0 Then
                            ' The raw connection error is replaced with a short explanation that
                            ' the tax authority server could not be reached.
                            If InStr(varConteudo, "Erro de conexão!") <> 0 Then varConteudo = "Erro de conexão !" & vbCrLf & "Problemas com a comunicação com o servidor da fazenda."
                            varNFeDescricaoRetorno = varConteudo
                            If varMsgErro Then MsgBox(varConteudo, MsgBoxStyle.Critical, "Aviso de erro")
                            Try
                                ' The submitted file is deleted for any error file that is not a
                                ' lock message, even one that belongs to another document.
                                Kill(varVGPastaMigrate & "Entrada\" & varPathXML)
                            Catch ex As Exception
                            End Try
                            ' Only an error file with the same name as the submitted file ends the
                            ' wait with False. Errors for other files only beep, and the loop goes
                            ' on.
                            If varPathXML = varNFe.Name Then
                                varArquivoRetorno = varNFe.FullName
                                ' The "no document found" text is mapped to return code 117, with
                                ' a fixed Portuguese description.
                                If InStr(varConteudo, "Nenhum documento localizado na base de dados") <> 0 Then
                                    varNFeCodigoRetorno = "117"
                                    varNFeDescricaoRetorno = "Documento não localizado na base de dados da Sefaz."
                                End If
                                Return False
                            End If
                            Beep()
                        End If
                    Next

                    ' Each processed file is deleted as it is checked, whether or not it matches
                    ' the submitted name.
                    varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Entrada\Proc")
                    varListaArquivos = varDiretorio.GetFiles("*.xml")
                    For Each varNFe In varListaArquivos
                        Try
                            Kill(varNFe.FullName)
                        Catch ex As Exception
                        End Try
                        ' The matching rule depends on how many dots the submitted name has.
                        ' Example: "Consulta.123.XML" splits into three parts, so two dots, and it
                        ' matches any processed file whose name yields a value from Somente_Numero
                        ' found inside it. "NF123.XML" has one dot and needs an exact name match.
                        If varPathXML.Split("."c).Length - 1 > 1 Then
                            If InStr(varPathXML, CStr(AFuncoes.Somente_Numero(varNFe.Name))) <> 0 Then Exit Do
                        Else
                            If varPathXML = varNFe.Name Then Exit Do
                        End If
                    Next
                Loop

                ' varPathXML is cleared so it can receive CaminhoXML from the result. From here on
                ' the status message shows no file name.
                varPathXML = ""
                Do
                    varMensagem = "Aguardando retorno " & varPathXML.Replace(".XML", "") & " " & varNumeroDoc & " ...  " & CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now))
                    If varTela = "nuvem" Then My.Forms.f_NotasFiscais.LblStatus.Text = varMensagem
                    If varTela = "venda" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                    If varTela = "venda3" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
                    If varTela = "nfselote" Then My.Forms.f_NFSeLote.LblProcessando.Text = varMensagem
                    Application.DoEvents()

                    If CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now)) > varTimeOut Then
                        Return False
                    End If

                    ' Connector "5" reports errors as .log files in the singular "erro" folder.
                    ' Each log is deleted after it is read.
                    If varConector = "5" Then
                        varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Entrada\erro\")
                        varListaArquivos = varDiretorio.GetFiles("*.log")
                        For Each varNFe In varListaArquivos
                            varArquivo = varNFe.FullName
                            varArquivoRetorno = varNFe.FullName
                            Dim varLeitor As StreamReader
                            For varTentativa As Integer = 0 To 5
                                Try
                                    varLeitor = New StreamReader(varArquivo)
                                    Exit For
                                Catch ex As Exception
                                    AFuncoes.TempoMilisec(1000, False)
                                    Application.DoEvents()
                                End Try
                            Next
                            Dim varLinha As String = varLeitor.ReadLine()
                            Dim varConteudo As String = ""
                            Do While varLinha <> Nothing
                                varConteudo = varConteudo & varLinha & vbCrLf
                                varLinha = varLeitor.ReadLine()
                            Loop
                            varLeitor.Close()
                            Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
                            Try
                                Kill(varArquivo)
                            Catch ex As Exception
                            End Try
                            Dim varErroEN As String = "because it is being used by another process."
                            Dim varErroPT As String = "porque ele está sendo usado por outro processo."
                            ' An error ends the wait only when varMsgErro is True. When it is
                            ' False, the logs are deleted silently and polling continues.
                            If varMsgErro And InStr(varConteudo, varErroPT) = 0 And InStr(varConteudo, varErroEN) = 0 Then
                                MsgBox(varConteudo, MsgBoxStyle.Critical, "Aviso de erro")
                                If InStr(varConteudo, "Nenhum documento localizado na base de dados") <> 0 Then
                                    varNFeCodigoRetorno = "117"
                                    varNFeDescricaoRetorno = "Documento não localizado na base de dados da Sefaz."
                                End If
                                Return False
                            End If
                        Next
                    Else
                        varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Entrada\erros\")
                        varListaArquivos = varDiretorio.GetFiles("*.xml")
                        For Each varNFe In varListaArquivos
                            varArquivo = varNFe.FullName
                            varArquivoRetorno = varNFe.FullName
                            Dim varLeitor As StreamReader
                            For varTentativa As Integer = 0 To 5
                                Try
                                    varLeitor = New StreamReader(varArquivo)
                                    Exit For
                                Catch ex As Exception
                                    AFuncoes.TempoMilisec(1000, False)
                                    Application.DoEvents()
                                End Try
                            Next
                            Dim varLinha As String = varLeitor.ReadLine()
                            Dim varConteudo As String = ""
                            Do While varLinha <> Nothing
                                varConteudo = varConteudo & varLinha & vbCrLf
                                varLinha = varLeitor.ReadLine()
                            Loop
                            varLeitor.Close()
                            Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
                            varArquivo = varArquivo.Replace(varVGPastaMigrate & "Entrada\erros\", "")
                            ' The error file is renamed to .TXT with a timestamp, so the next pass
                            ' of the "*.xml" scan does not read it again.
                            My.Computer.FileSystem.RenameFile(varVGPastaMigrate & "Entrada\erros\" & varArquivo, AFuncoes.LeftPN(varArquivo, varArquivo.Length - 4) & "-" & varNomeNovo & ".TXT")
                            Dim varErroEN As String = "because it is being used by another process."
                            Dim varErroPT As String = "porque ele está sendo usado por outro processo."
                            ' When varMsgErro is False, the code falls through to the query-file
                            ' check below instead of returning.
                            If varMsgErro And InStr(varConteudo, varErroPT) = 0 And InStr(varConteudo, varErroEN) = 0 Then
                                MsgBox(varConteudo, MsgBoxStyle.Critical, "Aviso de erro")
                                If InStr(varConteudo, "Nenhum documento localizado na base de dados") <> 0 Then
                                    varNFeCodigoRetorno = "117"
                                    varNFeDescricaoRetorno = "Documento não localizado na base de dados da Sefaz."
                                End If
                                Return False
                            End If
                            ' An error for the query file "Consulta-<number>.xml" ends the wait
                            ' with code "Erro-117" and the raw text. If the text says no document
                            ' was found, the code becomes "117" with the fixed description.
                            If varNFe.Name = "Consulta-" & varNumeroDoc & ".xml" Then
                                varArquivoRetorno = varNFe.FullName
                                varNFeCodigoRetorno = "Erro-117"
                                varNFeDescricaoRetorno = varConteudo
                                If InStr(varConteudo, "Nenhum documento localizado na base de dados") <> 0 Then
                                    varNFeCodigoRetorno = "117"
                                    varNFeDescricaoRetorno = "Documento não localizado na base de dados da Sefaz."
                                End If
                                Return False
                            End If
                        Next
                    End If

                    ' For "porData" the wait ends with True as soon as one pass finds no error,
                    ' and Saida is never read.
                    If varNumeroDoc = "porData" Then
                        Return True
                    End If

                    ' MKDirSub ensures Saida exists, so the directory listing below works even
                    ' before the connector has written any output.
                    AFuncoes.MKDirSub(varVGPastaMigrate & "Saida\")
                    varDiretorio = New System.IO.DirectoryInfo(varVGPastaMigrate & "Saida\")
                    varListaArquivos = varDiretorio.GetFiles("*.xml")
                    For Each varNFe In varListaArquivos
                        varArquivo = varNFe.FullName
                        Dim varDocNumero As String
                        ' Loading is tried up to six times, half a second apart, while the
                        ' connector may still be writing the file.
                        For varTentativa As Integer = 0 To 5
                            Try
                                varXML.Load(varArquivo)
                                Exit For
                            Catch ex As Exception
                                Application.DoEvents()
                                Thread.Sleep(500)
                            End Try
                        Next
                        varNo = varXML.SelectSingleNode("/Documento")
                        varDocNumero = varNo("DocNumero").InnerText
                        ' Document numbers are compared as numbers, so "000123" matches "123".
                        ' Result files for any other number are deleted from Saida.
                        If CDbl(varNumeroDoc) * 1 <> CDbl(varDocNumero) * 1 Then
                            Try
                                Kill(varArquivo)
                            Catch ex As Exception
                            End Try
                        Else
                            varArquivoRetorno = varNFe.FullName
                            varNo = varXML.SelectSingleNode("/Documento/Situacao")
                            ' Two result layouts are handled. Without a Situacao element, the code
                            ' and description come from the DocSit fields of Documento.
                            If IsNothing(varNo) Then
                                varNo = varXML.SelectSingleNode("/Documento")
                                varNFeCodigoRetorno = varNo("DocSitCodigo").InnerText
                                varNFeDescricaoRetorno = varNo("DocSitDescricao").InnerText
                                Try
                                    ' When CaminhoXML is absent, the indexer returns Nothing and
                                    ' reading InnerText throws. The exception is caught and a line
                                    ' is written to Retorno.TXT in the application folder instead.
                                    varPathXML = varNo("CaminhoXML").InnerText
                                Catch ex As Exception
                                    AFuncoes.GravaLogTXT(AFuncoes.App_Path() & "\Retorno.TXT", CStr(DateTime.Now) & " -> Sem arquivo XML : cod.Ret : " & varNFeCodigoRetorno & "  Doc. : " & varNumeroDoc & "  " & varArquivo & " " & varTela)
                                End Try
                                ' For the NFSe model the ByRef varNumeroDoc is replaced with
                                ' NFSeNumero, so the caller receives the service invoice number.
                                If varNo("DocModelo").InnerText.ToString().ToLower() = "nfse" Then
                                    varNo = varXML.SelectSingleNode("/Documento/NFSe")
                                    varNumeroDoc = varNo("NFSeNumero").InnerText
                                End If
                            Else
                                ' In the Situacao layout, a missing CaminhoXML is ignored without
                                ' logging, and varPathXML stays empty.
                                varNFeCodigoRetorno = varNo("SitCodigo").InnerText
                                varNFeDescricaoRetorno = varNo("SitDescricao").InnerText
                                varNo = varXML.SelectSingleNode("/Documento")
                                Try
                                    varPathXML = varNo("CaminhoXML").InnerText
                                Catch ex As Exception
                                End Try
                            End If
                            ' The first file whose number matches decides the result. Other files
                            ' still in the listing are left in place.
                            Return True
                        End If
                    Next
                Loop
        End Select

    End Function

#End Region

End Module
