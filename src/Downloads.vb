Imports System.Net
Imports System.IO

Module Downloads

    ''' <summary>
    ''' Each Web_Down call replaces this client. Because it is declared WithEvents, the Handles
    ''' clauses of dpc and DownloadedErro move over to each new client automatically.
    ''' </summary>
    Dim WithEvents httpClient As WebClient
    ''' <summary>
    ''' File name of the current download with its folders stripped. Web_Down sets it to empty when
    ''' a download fails, and the loops in PN_ConfereArquivosDown stop when they see that.
    ''' </summary>
    Dim varArquivo As String
    ''' <summary>
    ''' Set by Downloaded, which runs whenever DownloadFileCompleted fires, including after an error
    ''' or a cancel. It only means success when varDownFalhou stays False.
    ''' </summary>
    Dim varDownCompleto As Boolean = False
    ''' <summary>
    ''' Set by every progress event and cleared by the 10-second check in Web_Down, so it tells
    ''' whether any data arrived during the last window.
    ''' </summary>
    Dim varBaixando As Boolean = False
    Dim varDownFalhou As Boolean = False
    Public varStatusDown As String

    Public Sub PN_ConfereArquivosDown()

        ' In any mode other than "interno", the web server, model table, MySQL host and login
        ' globals are set here before any download URL is built.
        If BancoDados.varSistemaPadraoBD <> "interno" Then
            BancoDados.varServidorPNWebTabModelo = "modelo"
            BancoDados.varServidorPNWeb = BancoDados.ServidorPN("www.softhouse.example")
            ' The model-table name is "modelo" while ServidorPN runs and "gdmodelo" once it
            ' returns.
            BancoDados.varServidorPNWebTabModelo = "gdmodelo"
            BancoDados.varServidorPNMySql = "203.0.113.10"
            BancoDados.varServidorPNMySql = BancoDados.ServidorPN("mysql.softhouse.example")
            BancoDados.varServidorPNWebLogin = "<USER>"
            BancoDados.varServidorPNWebSenha = "<PASSWORD>"
        End If

        ' MkDir fails on folders that already exist, so errors are ignored only for these lines.
        On Error Resume Next

        MkDir(Path_Local("C:\VeltaTia\Downs"))
        MkDir(Path_Local(AFuncoes.App_Path + "\skin"))
        MkDir(Path_Local("C:\VeltaTia\P.Auxiliares"))
        MkDir(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF"))
        MkDir(Path_Local("C:\VeltaTia\P.Auxiliares\Setup_PNet"))

        On Error GoTo 0

        ' Each file is fetched only when it is missing. The Boolean result of Web_Down is not
        ' checked here.
        If System.IO.File.Exists(Path_Local(AFuncoes.App_Path + "\BarcodeLib.dll")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/simplicia/BarcodeLib.dll", AFuncoes.App_Path + "\BarcodeLib.dll")
        End If
        If System.IO.File.Exists(Path_Local(AFuncoes.App_Path + "\FontAwesome.Sharp.dll")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/simplicia/FontAwesome.Sharp.dll", AFuncoes.App_Path + "\FontAwesome.Sharp.dll")
        End If
        If System.IO.File.Exists(Path_Local(AFuncoes.App_Path + "\unrar.dll")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/simplicia/unrar.dll", AFuncoes.App_Path + "\unrar.dll")
        End If
        If System.IO.File.Exists(Path_Local(AFuncoes.App_Path + "\MySql.Data.dll")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/simplicia/MySql.Data.dll", AFuncoes.App_Path + "\MySql.Data.dll")
        End If
        If System.IO.File.Exists(Path_Local(AFuncoes.App_Path + "\skin\001.bmp")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/simplicia/001.bmp", AFuncoes.App_Path + "\skin\001.bmp")
        End If

        If System.IO.File.Exists(Path_Local("C:\VeltaTia\P.Auxiliares\mysqldump.exe")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/Simplicia/P.Auxiliares/mysqldump.rar", "C:\VeltaTia\Downs\mysqldump.rar")
            ' Web_Down returns only after it has finished or given up. On failure it clears
            ' varArquivo, so the empty-name test exits without extracting, and on success the
            ' archive is extracted into P.Auxiliares.
            While True
                If LCase(varArquivo) = "mysqldump.rar" Then
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta("C:\VeltaTia\Downs\mysqldump.rar", "C:\VeltaTia\P.Auxiliares")
                        Exit While
                    End If
                Else
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta(AFuncoes.App_Path + "\downs\mysqldump.rar", "C:\VeltaTia\P.Auxiliares")
                        Exit While
                    Else
                        If varArquivo = "" Then
                            Exit While
                        End If
                    End If
                End If
            End While
        End If

        If System.IO.File.Exists(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\SumatraPDF.exe")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/executaveis/SumatraPDF.RAR", "C:\VeltaTia\Downs\SumatraPDF.RAR")
            While True
                ' This comparison is case-sensitive, unlike the LCase tests in the mysqldump and
                ' 7Zip blocks.
                If varArquivo = "SumatraPDF.RAR" Then
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta("C:\VeltaTia\Downs\SumatraPDF.RAR", "C:\VeltaTia\P.Auxiliares")
                        Exit While
                    End If
                Else
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta(AFuncoes.App_Path + "\downs\SumatraPDF.RAR", "C:\VeltaTia\P.Auxiliares")
                        Exit While
                    Else
                        If varArquivo = "" Then
                            Exit While
                        End If
                    End If
                End If
            End While
        End If

        If System.IO.File.Exists(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\PDFView.exe")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/Simplicia/P.Auxiliares/PDFView.RAR", "C:\VeltaTia\Downs\PDFView.RAR")
            While True
                If varArquivo = "PDFView.RAR" Then
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta("C:\VeltaTia\Downs\PDFView.RAR", "C:\VeltaTia\P.Auxiliares\SumatraPDF")
                        Exit While
                    End If
                Else
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta(AFuncoes.App_Path + "\downs\PDFView.RAR", "C:\VeltaTia\P.Auxiliares\SumatraPDF")
                        Exit While
                    Else
                        If varArquivo = "" Then
                            Exit While
                        End If
                    End If
                End If
            End While
        End If

        ' 7Zip.rar is extracted into its own 7Zip subfolder, which is where the existence check
        ' above looks for 7z.exe.
        If System.IO.File.Exists(Path_Local("C:\VeltaTia\P.Auxiliares\7Zip\7z.exe")) = False Then
            Web_Down("http://" + BancoDados.varServidorPNWeb + "/downs/Simplicia/P.Auxiliares/7Zip.rar", "C:\VeltaTia\Downs\7Zip.rar")
            While True
                If LCase(varArquivo) = "7zip.rar" Then
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta("C:\VeltaTia\Downs\7Zip.rar", "C:\VeltaTia\P.Auxiliares\7Zip")
                        Exit While
                    End If
                Else
                    If varDownCompleto = True Then
                        zipwinrar.RAR_Descompacta(AFuncoes.App_Path + "\downs\7Zip.rar", "C:\VeltaTia\P.Auxiliares\7Zip")
                        Exit While
                    Else
                        If varArquivo = "" Then
                            Exit While
                        End If
                    End If
                End If
            End While
        End If

        ' The timer is enabled only after every check and download has returned, since each
        ' Web_Down call blocks this routine until it is done.
        f_Principal.Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Starts an asynchronous download and then blocks in a DoEvents loop until it completes or
    ''' stalls. It returns True only when the file exists and is not empty.
    ''' </summary>
    Public Function Web_Down(ByVal varArquivoDown As String, ByVal varArquivoDestino As String) As Boolean

        Web_Down = False

        varArquivo = varArquivoDestino

        ' Strips folders one at a time. For "C:\VeltaTia\Downs\mysqldump.rar" it passes through
        ' "VeltaTia\Downs\mysqldump.rar" and "Downs\mysqldump.rar" and ends at "mysqldump.rar".
        ' Mid keeps at most 100 characters each pass.
        While InStr(varArquivo, "\") <> 0
            varArquivo = Mid(varArquivo, InStr(varArquivo, "\") + 1, 100)
        End While

        httpClient = New WebClient()
        ' Downloaded takes no parameters and is still accepted as the handler through VB relaxed
        ' delegate conversion.
        AddHandler httpClient.DownloadFileCompleted, AddressOf Downloaded

        varDownCompleto = False
        varDownFalhou = False

        ' The prefix length is the destination length minus the file-name length (31 − 13 = 18 in
        ' the example above), which selects the folder part "C:\VeltaTia\Downs\".
        AFuncoes.MKDirSub(AFuncoes.LeftPN(varArquivoDestino, varArquivoDestino.Length - varArquivo.Length))

        httpClient.DownloadFileAsync(New Uri(varArquivoDown), varArquivoDestino)

        Dim varInicio As Date

        varInicio = Now

        ' DoEvents lets progress and completion events run on the UI thread while this loop waits.
        While True

            If varBaixando = False Then
                varStatusDown = "Sem conexão ... " + (DateDiff(DateInterval.Second, varInicio, Now)).ToString
                Application.DoEvents()
            End If

            Application.DoEvents()
            If varDownCompleto = True Then Exit While

            ' Every 10 seconds, if a progress event arrived, the flag is cleared and a new window
            ' starts. A full window with no progress ends the wait with varDownCompleto still
            ' False.
            If DateDiff(DateInterval.Second, varInicio, Now) > 10 Then
                If varBaixando = True Then
                    varBaixando = False
                    varInicio = Now
                Else
                    Exit While
                End If
            End If
        End While

        ' DownloadFileCompleted also fires on error or cancel, so the failure flag overrides the
        ' completion set by Downloaded.
        If varDownFalhou = True Then varDownCompleto = False

        If varDownCompleto = False Then
            varArquivo = ""
            httpClient.CancelAsync()
            ' Up to five attempts are made to delete the partial file, pausing through
            ' AFuncoes.Tempo(3) after each failure. GoTo 1 moves on to the next attempt, Exit For
            ' stops after a successful delete, and after five failures the file is left as it is.
            For i = 1 To 5
                Try
                    Kill(Path_Local(varArquivoDestino))
                Catch ex As Exception
                    AFuncoes.Tempo(3)
                    GoTo 1
                End Try
                Exit For
1:
            Next
        ElseIf Not File.Exists(Path_Local(varArquivoDestino)) Then
            ' O destino não foi criado: não baixou.
            varDownCompleto = False
            varArquivo = ""
        Else
            Dim varFile As New FileInfo(Path_Local(varArquivoDestino))
            Dim varSize As Long = varFile.Length
            ' A zero-byte file counts as a failed download and is removed the same way.
            If varSize = 0 Then
                varDownCompleto = False
                varArquivo = ""
                For i = 1 To 5
                    Try
                        Kill(Path_Local(varArquivoDestino))
                    Catch ex As Exception
                        AFuncoes.Tempo(3)
                        GoTo 2
                    End Try
                    Exit For
2:
                Next
            End If
        End If

        Web_Down = varDownCompleto

    End Function

    ''' <summary>
    ''' Shows the percentage on f_MenuHome when the version is "cusco" and that menu is visible, and
    ''' on f_Splash otherwise. It also keeps Web_Down's stall timer from expiring.
    ''' </summary>
    Private Sub dpc(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles httpClient.DownloadProgressChanged

        If BancoDados.varSistemaVersao = "cusco" Then
            If f_MenuHome.Visible = True Then
                f_MenuHome.LblStatus.Text = "Baixando arquivo " + varArquivo + " ... " + e.ProgressPercentage.ToString + "%"
            Else
                f_Splash.LblStatus.Text = "Baixando arquivo " + varArquivo + " ... " + e.ProgressPercentage.ToString + "%"
            End If
        Else
            f_Splash.LblStatus.Text = "Baixando arquivo " + varArquivo + " ... " + e.ProgressPercentage.ToString + "%"
        End If

        varBaixando = True
        varStatusDown = "Baixando arquivo " + varArquivo + " ... " + e.ProgressPercentage.ToString + "%"

        Application.DoEvents()
    End Sub

    Private Sub DownloadedErro(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles httpClient.DownloadFileCompleted
        ' This is what separates a real success from a completion event caused by an error or a
        ' cancel.
        If e.Error IsNot Nothing OrElse e.Cancelled Then varDownFalhou = True
    End Sub

    Private Sub Downloaded()
        varDownCompleto = True
        ' f_Status is closed on completion only when the version is not "cusco".
        If BancoDados.varSistemaVersao <> "cusco" Then
            Application.DoEvents()
            f_Status.Close()
        End If
    End Sub

    ''' <summary>
    ''' Uploads one fixed local file to one fixed FTP address through UploadFile.
    ''' </summary>
    Public Sub FTP_Upload()

        UploadFile("c:\DSC05192.JPG",
                   "ftp://203.0.113.20/DSC05192.JPG",
                   "<FTP_USER>",
                   "<FTP_PASSWORD>")

    End Sub


    ''' <summary>
    ''' Streams the file to the FTP URI in binary mode. Any exception is shown in a message box
    ''' instead of being raised to the caller.
    ''' </summary>
    Sub UploadFile(_FileName As String, _UploadPath As String, _FTPUser As String, _FTPPass As String)
        Dim _FileInfo As New System.IO.FileInfo(_FileName)

        Dim _FtpWebRequest As System.Net.FtpWebRequest = CType(System.Net.FtpWebRequest.Create(New System.Uri(_UploadPath)), System.Net.FtpWebRequest)

        _FtpWebRequest.Credentials = New System.Net.NetworkCredential(_FTPUser, _FTPPass)
        _FtpWebRequest.KeepAlive = False
        ' The timeout is in milliseconds, so 20000 is 20 seconds.
        _FtpWebRequest.Timeout = 20000
        _FtpWebRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        _FtpWebRequest.UseBinary = True
        ' The declared length comes from the file size taken before the upload, and the data is
        ' then copied in 2048-byte chunks.
        _FtpWebRequest.ContentLength = _FileInfo.Length

        Dim buffLength As Integer = 2048
        Dim buff(buffLength - 1) As Byte

        Dim _FileStream As System.IO.FileStream = _FileInfo.OpenRead()
        Dim _Stream As System.IO.Stream = Nothing
        Try
            _Stream = _FtpWebRequest.GetRequestStream()
            Dim contentLen As Integer = _FileStream.Read(buff, 0, buffLength)

            ' Read returns 0 only at end of file. A partial last chunk, for example 1000 bytes, is
            ' written with exactly that count.
            Do While contentLen <> 0
                _Stream.Write(buff, 0, contentLen)
                contentLen = _FileStream.Read(buff, 0, buffLength)

            Loop

            _Stream.Close()
            _Stream.Dispose()
            _FileStream.Close()
            _FileStream.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block disposes the streams even when an exception skips the closes
            ' above.
            If _Stream IsNot Nothing Then _Stream.Dispose()
            _FileStream.Dispose()
        End Try
    End Sub

End Module
