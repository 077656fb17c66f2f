Imports System.Net
Imports System.IO
Public Class f_FTP

    ''' <summary>
    ''' Starts True and is cleared on the first activation, so Efect_Form runs only once per form
    ''' instance even though Activated fires every time the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_FTP_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If

    End Sub
    Private Sub f_FTP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 0)
    End Sub

    ''' <summary>
    ''' Downloads ArquivoFtp from the server into the local path varArquivo in 2048-byte chunks.
    ''' Each chunk's byte count is added to LblStatus as a running total. Errors are not caught here
    ''' and reach the caller.
    ''' </summary>
    Public Sub Baixar_Arquivo(ArquivoFtp As String, ByVal varArquivo As String, Optional ByVal varTela As String = "")
        Dim request As FtpWebRequest
        Dim response As FtpWebResponse
        Dim responseStream As Stream
        Dim reader As FileStream
        Dim strFTPURL As String
        Dim u As String
        Dim s As String

        strFTPURL = "ftp://" & varServidorPNFTP & "/" & ArquivoFtp

        request = FtpWebRequest.Create(strFTPURL)

        u = varServidorFTPLoginU
        s = varServidorFTPLoginS
        request.Credentials = New Net.NetworkCredential(u, s)
        request.UseBinary = True
        request.Method = WebRequestMethods.Ftp.DownloadFile

        ' Get the FTP Server's Response Stream
        response = request.GetResponse()
        ' GetResponse sits above the Try, so a refused login or a missing remote file throws
        ' before any local file is created.
        Try
            responseStream = response.GetResponseStream()
            ' FileMode.Create truncates an existing local file of the same name, so a repeated
            ' download overwrites rather than appends.
            reader = New FileStream(varArquivo, FileMode.Create)

            Dim fileSize As Long = response.ContentLength

            Dim Length As Integer = 2048
            Dim buffer As Byte() = New Byte(Length - 1) {}
            ' Create a buffer of the content length
            Dim Readcount As Integer = responseStream.Read(buffer, 0, Length)
            'Read the response into the buffer, and set the readcount to the Length
            While Readcount > 0
                reader.Write(buffer, 0, Readcount)
                ' The label doubles as the byte counter. Val parses its current text, so "4096"
                ' plus a 2048-byte chunk becomes 6144. Nothing here resets it, so the total
                ' continues from whatever the label held before the call.
                LblStatus.Text = Val(LblStatus.Text) + Readcount
                Readcount = responseStream.Read(buffer, 0, Length)
                'Write from the buffer into the File, and further read from the readcount stream.
                ' Lets the label repaint while the download runs on the UI thread.
                Application.DoEvents()
            End While
        Finally
            If responseStream IsNot Nothing Then responseStream.Close()
            response.Close()
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sends the raw DELE command for ArquivoFtp. A server refusal surfaces as a WebException from
    ''' GetResponse and propagates to the caller. Closing the response releases the control
    ''' connection.
    ''' </summary>
    Public Sub Excluir_Arquivo(ArquivoFtp As String, varTela As String)
        Dim request As FtpWebRequest
        Dim response As FtpWebResponse
        Dim strFTPURL As String
        Dim u As String
        Dim s As String

        strFTPURL = "ftp://" & varServidorPNFTP & "/" & ArquivoFtp

        request = FtpWebRequest.Create(strFTPURL)

        u = varServidorFTPLoginU
        s = varServidorFTPLoginS
        request.Credentials = New Net.NetworkCredential(u, s)
        request.Method = "DELE"
        response = request.GetResponse()
        response.Close()

    End Sub
    ''' <summary>
    ''' Uploads the local file varArquivo to ArquivoFtp while reporting progress on the form named
    ''' by varTela. It returns False when the upload throws, or in the "cusco" version when the
    ''' local file is absent, and True once the stream has been written and closed. Grava_Log_Net
    ''' entries are written only in the "cusco" version and only when varTela is not "XML2".
    ''' </summary>
    Public Function Envia_Arquivo3(ByVal varArquivo As String, ByVal ArquivoFtp As String, varTela As String) As Boolean

        If varSistemaVersao = "cusco" And varTela <> "XML2" Then
            Grava_Log_Net("FTP", "upload-início", "", "")
        End If

        If varSistemaVersao = "cusco" Then
            ' The local file is resolved through Path_Local, and this existence check applies only
            ' in the "cusco" version.
            If File.Exists(Path_Local(varArquivo)) = False Then
                Return False
            End If
        End If

        Dim varNomeArquivoDestino As String

        varNomeArquivoDestino = "ftp://" & varServidorPNFTP & "/" & ArquivoFtp

        Dim destinationFileWebRequest As System.Net.FtpWebRequest = DirectCast(System.Net.FtpWebRequest.Create(varNomeArquivoDestino), System.Net.FtpWebRequest)

        destinationFileWebRequest.Credentials = New System.Net.NetworkCredential(varServidorFTPLoginU, varServidorFTPLoginS)

        If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-dest", "", varNomeArquivoDestino)

        destinationFileWebRequest.KeepAlive = True
        destinationFileWebRequest.UseBinary = True
        destinationFileWebRequest.Timeout = -1


        Dim varPasta As String = ""

        Do While InStr(ArquivoFtp, "/") <> 0

            varPasta &= AFuncoes.LeftPN(ArquivoFtp, InStr(ArquivoFtp, "/") - 1)

            ArquivoFtp = Mid(ArquivoFtp, InStr(ArquivoFtp, "/") + 1, 500)

            If varPasta <> "" Then
                If varTela <> "XML2" Then FtpFolderCreate("ftp://" & varServidorPNFTP & "/" & varPasta)
                varPasta &= "/"
            End If
        Loop
        If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-subp", "", varPasta)

        Dim infoArquivo As IO.FileInfo = New System.IO.FileInfo(Path_Local(varArquivo))

        If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-arq", "", varArquivo)
        Dim reqFTP As Net.FtpWebRequest
        ' Create an Ftp Request
        reqFTP = DirectCast(Net.FtpWebRequest.Create(New Uri(
            "ftp://" & varServidorPNFTP & "/" & varPasta & ArquivoFtp)), System.Net.FtpWebRequest)
        ' The target URI is the rebuilt folder prefix plus the remaining file name, which is the
        ' same path that was passed in.
        reqFTP.Credentials = New Net.NetworkCredential(varServidorFTPLoginU, varServidorFTPLoginS)
        ' Set KeepAlive to false
        reqFTP.KeepAlive = False
        ' Specify the command to be executed.
        reqFTP.Method = Net.WebRequestMethods.Ftp.UploadFile
        ' Specify the data transfer type    .
        reqFTP.UseBinary = True
        ' Notify the server about the size of 
        ' the uploaded file
        reqFTP.ContentLength = infoArquivo.Length
        ' The buffer size is set to 2Kb
        Dim buffLength As Integer = 2048
        Dim buff() As Byte
        Dim contentLen As Int32
        Dim fs As FileStream
        ' Stream to which the file to be upload is written
        Dim strm As Stream


        ' Counts bytes sent by adding buffLength per chunk, for the "remaining" figure in the
        ' status text. For a 5000-byte file, after the first chunk the figure shows
        ' Int((5000-2048)/1000) = 2.
        Dim varBytesEnviados As Long = 0
        ' Opens a file to read
        fs = infoArquivo.OpenRead()
        ' Reads the file, and writes the
        ' contents of the file into the 
        ' Request Stream
        buff = New Byte(buffLength - 1) {}
        If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-enviando", "", infoArquivo.Length)
        Try

            strm = reqFTP.GetRequestStream()
            ' Reads the next chunk before the loop test, so a zero-byte file writes nothing and
            ' goes straight to closing.
            contentLen = fs.Read(buff, 0, buffLength)

            While (contentLen <> 0)

                strm.Write(buff, 0, contentLen)

                contentLen = fs.Read(buff, 0, buffLength)

                varBytesEnviados = varBytesEnviados + buffLength

                ' Which label is updated depends on varTela. Independently, the "cusco" and
                ' "KontroXML" versions also update their own main status labels with the last 17
                ' characters of the file path.
                If varTela = "f_Splash" Then
                    f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... " & Int((fs.Length - varBytesEnviados) / 1000)
                End If
                If varTela = "f_MenuHome" Then
                    f_MenuHome.LblStatus.Text = "Sincronizando cópia... " & Int((fs.Length - varBytesEnviados) / 1000)
                End If
                If varTela = "RelVeltaTia" Then
                    f_MenuVeltaTia.cmdEnviarBD.Text = "Aguarde," & vbCrLf & "enviando..." & vbCrLf & Int((fs.Length - varBytesEnviados) / 1000)
                End If
                If varSistemaVersao = "cusco" Then
                    f_MenuHome.LblStatus.Text = "Enviando... " & RigthPN(varArquivo, 17) & " " & Int((fs.Length - varBytesEnviados))
                End If
                If varSistemaVersao = "KontroXML" Then
                    f_Principal.lblStatus.Text = "Enviando... " & RigthPN(varArquivo, 17) & " " & Int((fs.Length - varBytesEnviados))
                End If
                Application.DoEvents()
            End While

            If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-encerrando", "", "")

            If varTela = "f_Splash" Then
                f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... encerrando"
            End If
            If varTela = "f_MenuHome" Then
                f_MenuHome.LblStatus.Text = "Sincronizando cópia... encerrando"
            End If
            If varSistemaVersao = "cusco" Then
                f_MenuHome.LblStatus.Text = "Enviando... " & RigthPN(varArquivo, 17) & " fechando.."
            End If
            If varSistemaVersao = "KontroXML" Then
                f_Principal.lblStatus.Text = "Fechando..."
            End If
            Application.DoEvents()
            ' Closing the request stream ends the data transfer. The local file is closed after
            ' it.
            strm.Close()
            fs.Close()
            If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-OK", "", "")

        Catch ex As Exception
            ' On any failure, both streams are closed. The inner Try swallows errors from closing
            ' the FTP stream, which can itself throw after a broken transfer. The "cusco" version
            ' shows the message, calls TempoMilisec and logs it. "KontroXML" stays silent, and any
            ' other version shows a MessageBox. Every branch returns False.
            fs.Close()
            Try
                If strm IsNot Nothing Then strm.Close()
            Catch
            End Try
            If varSistemaVersao = "cusco" Then
                f_MenuHome.LblStatus.Text = "Erro Upload ... " & ex.Message
                Application.DoEvents()
                TempoMilisec(2000, True)
                Grava_Log_Net("FTP", "upload-erro", "", ex.Message.ToString)
                Return False
            Else
                If varSistemaVersao = "KontroXML" Then
                Else
                    MessageBox.Show(ex.Message, "Upload Error")
                End If
                Return False
            End If
        End Try

        If varSistemaVersao = "cusco" And varTela <> "XML2" Then Grava_Log_Net("FTP", "upload-fim", "", "")

        If varTela = "f_Splash" Then
            f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... ok"
        End If
        If varTela = "f_MenuHome" Then
            f_MenuHome.LblStatus.Text = "Sincronizando cópia... OK"
        End If
        If varSistemaVersao = "cusco" Then
            f_MenuHome.LblStatus.Text = "Sincronizando cópia... OK"
        End If
        If varSistemaVersao = "KontroXML" Then
            f_Principal.lblStatus.Text = "OK"
        End If
        Application.DoEvents()
        Return True
    End Function


    ''' <summary>
    ''' Uploads varArquivo to ArquivoFtp without progress and without catching errors. The whole
    ''' local file is read into one byte array and written in a single call. The array size goes
    ''' through CInt, so a file beyond the Integer range throws OverflowException. An empty file
    ''' yields a zero-length array.
    ''' </summary>
    Public Sub EnviarArquivoFTP(ByVal varArquivo As String, ByVal ArquivoFtp As String)
        ''' VARARQUIVO é o caminho com o arquivo
        ''' ARQUIVOFTP é o caminho/arquivo a ser gravado no ftp
        Dim varNomeArquivoDestino As String

        varNomeArquivoDestino = "ftp://" & varServidorPNFTP & "/" & ArquivoFtp

        Dim destinationFileWebRequest As System.Net.FtpWebRequest = DirectCast(System.Net.FtpWebRequest.Create(varNomeArquivoDestino), System.Net.FtpWebRequest)

        If varSistemaVersao = "cusco" Then Grava_Log_Net("", "EnviarArquivoFTP", "", varNomeArquivoDestino)


        destinationFileWebRequest.Credentials = New System.Net.NetworkCredential(varServidorFTPLoginU, varServidorFTPLoginS)

        destinationFileWebRequest.KeepAlive = True
        destinationFileWebRequest.UseBinary = True
        destinationFileWebRequest.Timeout = -1

        Dim varPasta As String = ""
        ' Same folder walk as in Envia_Arquivo3, except that folders are always created here.
        Do While InStr(ArquivoFtp, "/") <> 0
            varPasta &= LeftPN(ArquivoFtp, InStr(ArquivoFtp, "/") - 1)

            ArquivoFtp = Mid(ArquivoFtp, InStr(ArquivoFtp, "/") + 1, 500)

            If varPasta <> "" Then
                FtpFolderCreate("ftp://" & varServidorPNFTP & "/" & varPasta)
                varPasta &= "/"
            End If
        Loop

        destinationFileWebRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile

        Dim filestream As System.IO.FileStream = System.IO.File.OpenRead(varArquivo)
        Dim file(CInt(filestream.Length - 1)) As Byte
        Try
            filestream.Read(file, 0, file.Length)
        Finally
            filestream.Close()
        End Try

        Dim stream As System.IO.Stream = destinationFileWebRequest.GetRequestStream()
        Try
            stream.Write(file, 0, file.Length)
        Finally
            stream.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Returns a List(Of String) of the names the server gives for ListDirectory on varCaminho. The
    ''' numbered status texts 1 to 7 on f_MenuHome mark each stage, so a hang can be located from
    ''' the label.
    ''' </summary>
    Public Function FTP_ListaArquivos(varCaminho As String)

        Dim varFTP As String = "ftp://" & varServidorPNFTP & "/"
        varFTP &= varCaminho

        Dim request As Net.FtpWebRequest = Net.WebRequest.Create(varFTP)
        request.Credentials = New Net.NetworkCredential("FTP_USER", "FTP_PASSWORD")

        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 1"
        Application.DoEvents()

        request.Method = Net.WebRequestMethods.Ftp.ListDirectory

        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 2"
        Application.DoEvents()

        Dim response As Net.FtpWebResponse = request.GetResponse
        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 3"
        Application.DoEvents()

        Dim responseStream As IO.StreamReader = New IO.StreamReader(response.GetResponseStream)
        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 4"
        Application.DoEvents()

        Dim names As New List(Of String)
        Dim newLine As String = responseStream.ReadLine
        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 5"
        Application.DoEvents()
        Dim varContador As Integer

        ' Reading stops at the end of the stream (ReadLine returns Nothing) or at the first blank
        ' line. It also stops on a read error or after 1,000,000 entries. Names read before the
        ' stop are still returned.
        Do Until String.IsNullOrEmpty(newLine)
            f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... " & varContador & " " & newLine
            Application.DoEvents()
            Try
                names.Add(newLine)
            Catch ex As Exception
                Exit Do
            End Try
            f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP. " & varContador & " " & newLine
            Application.DoEvents()

            Try
                newLine = responseStream.ReadLine
            Catch ex As Exception
                Exit Do
            End Try

            varContador += 1
            If varContador > 999999 Then
                Exit Do
            End If
        Loop

        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 6"
        Application.DoEvents()

        responseStream.Close()

        f_MenuHome.LblStatus.Text = "Conferindo arquivos no FTP... 7"
        Application.DoEvents()

        Return names
    End Function
    ''' <summary>
    ''' Issues MakeDirectory for the full URL folder_name. It returns False only when the server
    ''' answers ActionNotTakenFileUnavailable, which is how an existing folder is reported. Every
    ''' other WebException is swallowed and True is returned. The upload callers ignore the result,
    ''' so a folder failure shows up later as a failed upload.
    ''' </summary>
    Private Function FtpFolderCreate(ByVal folder_name As String) As Boolean
        Dim username As String = varServidorFTPLoginU
        Dim password As String = varServidorFTPLoginS

        Dim request As Net.FtpWebRequest = Net.FtpWebRequest.
          Create(folder_name)
        request.Credentials = New Net.NetworkCredential(username, password)
        request.Method = Net.WebRequestMethods.Ftp.MakeDirectory

        Try
            Using response As Net.FtpWebResponse = CType(request.GetResponse(), Net.FtpWebResponse)
            End Using
        Catch ex As Net.WebException
            Dim ftpResponse As Net.FtpWebResponse = ex.Response

            If (ftpResponse IsNot Nothing AndAlso ftpResponse.StatusCode = Net.FtpStatusCode.ActionNotTakenFileUnavailable) Then
                Return False 'directory already exists 
            End If
        End Try


        Return True

    End Function

    ''' <summary>
    ''' Uploads the fixed local file C:\imagem00.bmp to the server root under the same name.
    ''' </summary>
    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        EnviarArquivoFTP("C:\imagem00.bmp", "imagem00.bmp")
    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click

    End Sub
End Class
