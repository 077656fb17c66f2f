Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Imports MessagingToolkit.QRCode.Codec
Imports Bunifu.Framework.Lib
Imports System.Management
Imports HtmlAgilityPack
Imports System.Drawing.Imaging
Imports WebKit

Partial Module BancoDados

    ''' <summary>
    ''' Runs the remote command queue for this installation. It reads the pending rows of the
    ''' _autoexec table for the current company, terminal and edition in id order, then dispatches
    ''' each row on its comando value. Results go back into the same row: Executado '3' marks a long
    ''' task as started, Executado '1' marks it done, and Aff and id_chave hold counts, error codes
    ''' or start/end times. varTela only chooses which form's status label is updated ("f_Splash" or
    ''' "f_MenuHome"); any other value shows no progress.
    ''' </summary>
    Public Sub Autoexec_VeltaTia(varTela As String)
        If varTela = "f_Splash" Then
            My.Forms.f_Splash.LblStatus.Text = "Conectando ao servidor .... a1"
        End If
        ' DoEvents lets the form repaint the new status text before the connection call blocks the
        ' UI thread.
        Application.DoEvents()
        ' If the connection fails the whole run is skipped, so no row is read or changed.
        If ConectaBancoWebPN("modelo", False) = False Then
            Exit Sub
        End If

        If varTela = "f_Splash" Then
            My.Forms.f_Splash.LblStatus.Text = "Conectando ao servidor .... a2"
        End If
        Application.DoEvents()
        Dim varSQL As String
        ' Only rows whose Executado equals varExec are fetched. That is "0" normally and "t" when
        ' the about form's mode label reads "Testes", so test commands form a separate queue. Any
        ' other status, '1' or '3', takes a row out of both queues.
        Dim varExec As String = "0"
        If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
            varExec = "t"
        End If
        ' Appended to the query so that only rows for the running edition (varSistemaVersao) are
        ' returned.
        Dim varSistema As String = " and Sistema = @sistema "
        varSQL = "Select * from _autoexec Where cnpj = @cnpj and " +
                 "(Terminal = @terminal or " +
                 "Terminal = @terminal2 ) and " +
                 "Executado = @executado " & varSistema & " Order by id;"
        ' The terminal label is converted to a number and padded to three digits, so rows stored
        ' as "7" or as "007" both match terminal 7. CDbl throws if the label text is not numeric.
        Dim varTerminal2 As String = Format(CDbl(My.Forms.f_Terminal.LblTerminal.Text) * 1, "000")
        Dim myAdapter As New MySqlDataAdapter(varSQL, ADOComNet)
        ' If(x, "") passes an empty string instead of Nothing, so the parameter always has a
        ' value.
        myAdapter.SelectCommand.Parameters.AddWithValue("@cnpj", If(varVG_Empresa.CNPJ, ""))
        myAdapter.SelectCommand.Parameters.AddWithValue("@terminal", If(My.Forms.f_Terminal.LblTerminal.Text, ""))
        myAdapter.SelectCommand.Parameters.AddWithValue("@terminal2", varTerminal2)
        myAdapter.SelectCommand.Parameters.AddWithValue("@executado", varExec)
        myAdapter.SelectCommand.Parameters.AddWithValue("@sistema", If(varSistemaVersao, ""))
        Dim myTable As New DataTable
        ' The later row updates call ExecuteNonQuery directly on ADOComNet, which needs the
        ' connection to be open. Several branches therefore call ConectaBancoWebPN again after
        ' long tasks.
        myAdapter.Fill(myTable)
        ' varQde is the last row index. With no rows it is -1 and the loop body never runs.
        Dim varQde As Integer = myTable.Rows.Count - 1
        Dim W As Integer
        Dim iNome, varSQL2, varDirWS As String
        For W = 0 To varQde
            ' iNome records the start time (HH:mm:ss). Several branches append " -> end time" and
            ' store the result in id_chave, for example "14:03:10 -> 14:05:42".
            iNome = Format(Date.Now, "HH:mm:ss")

            ' Each command is a separate If on the comando value, and the values are all
            ' different, so a row runs at most one branch. A row with an unknown comando, or one
            ' skipped by its date check, is left unchanged and is fetched again on the next run.
            If myTable.Rows(W)("comando").ToString = "autoatualiza" Then
                ' The default is the lowercased label text. It is replaced by a specific .rar name
                ' for each of the four known editions.
                varDirWS = My.Forms.f_Sobre.lblPadraoBD.Text.ToLower

                If varSistemaVersao = "bronze" Then
                    varDirWS = "VeltaTia-GestorB.rar"
                End If
                If varSistemaVersao = "silver" Then
                    varDirWS = "VeltaTia-GestorS.rar"
                End If
                If varSistemaVersao = "gold" Then
                    varDirWS = "VeltaTia-GestorG.rar"
                End If
                If varSistemaVersao = "prime" Then
                    varDirWS = "VeltaTia-GestorP.rar"
                End If
                ' Setting '3' before the update takes the row out of the Executado filter. If the
                ' update is interrupted, the row therefore stays visible as started and is not
                ' picked up again.
                varSQL2 = "update _autoexec set executado = '3', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd80 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd80.ExecuteNonQuery()

                Atualiza_Versao_EXE(varDirWS)

                ' The row is set to '1' only after Atualiza_Versao_EXE returns.
                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd79 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd79.ExecuteNonQuery()
            End If
            If myTable.Rows(W)("comando").ToString = "logconector" Then
                PNConector_Log()

                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd78 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd78.ExecuteNonQuery()
            End If
            If myTable.Rows(W)("comando").ToString = "sql" Then
                ' The SQL text in parametro is run, and the Long that Comando_SQL returns is saved
                ' in the row's Aff column.
                Dim varComando As Long = Comando_SQL(myTable.Rows(W)("parametro").ToString, False)
                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "', Aff = '" & varComando & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd77 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd77.ExecuteNonQuery()
            End If
            If myTable.Rows(W)("comando").ToString = "config" Then
                Dim varComando As String = myTable.Rows(W)("parametro").ToString
                Dim varFile As String = "C:\VeltaTia\Sistema\Veltatia.ini"
                ' Writes parametro as the Destino key of the WebServices section in the ini file
                ' at the fixed path above.
                cConfig_Ini.ConfigSet(varFile, "WebServices", "Destino", varComando)

                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd83 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd83.ExecuteNonQuery()
            End If


            ' bck writes a SQL dump into today's folder under Copias\Auto. parametro names an
            ' optional table and parametro2 an optional type, which defaults to Geral.
            If myTable.Rows(W)("comando").ToString = "bck" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo cópia de segurança local... "
                End If
                If varTela = "f_MenuHome" Then
                    My.Forms.f_MenuHome.LblStatus.Text = "Fazendo cópia de segurança local..."
                End If
                Application.DoEvents()

                Dim varVez As String = "S"
                ' parametro3 is an optional earliest run date. Both dates are formatted as
                ' yyyyMMdd, so comparing the strings gives chronological order: a later date gives
                ' a larger string and the row is held back until that day. CDate throws if
                ' parametro3 is not a date, and that exception leaves the sub.
                If myTable.Rows(W)("parametro3").ToString <> "" Then
                    varVez = myTable.Rows(W)("parametro3").ToString
                    If Format(CDate(varVez), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then varVez = "N"
                End If
                If varVez <> "N" Then
                    Dim varTipo As String = "Geral"
                    If myTable.Rows(W)("parametro2").ToString <> "" Then
                        varTipo = myTable.Rows(W)("parametro2").ToString
                    End If
                    Dim varTabela As String = ""
                    If myTable.Rows(W)("parametro").ToString <> "" Then
                        varTabela = myTable.Rows(W)("parametro").ToString
                    End If

                    ' Errors from MkDir are ignored here, such as a folder that already exists.
                    ' The folders are created one level at a time, from the root down to today's
                    ' folder.
                    On Error Resume Next
                    MkDir(Path_Local("C:\VeltaTia"))
                    MkDir(Path_Local("C:\VeltaTia\Copias"))
                    MkDir(Path_Local("C:\VeltaTia\Copias\Auto"))
                    MkDir(Path_Local("C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd")))
                    ' Normal error handling is restored, so failures in the dump propagate again.
                    On Error GoTo 0

                    ' The file name depends only on the day and the type. Running the same type
                    ' again on the same day targets the same file, for example Copia-Geral.SQL.
                    Dim varFile As String = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-" & varTipo & ".SQL"

                    ' "Geral" is removed from varTipo before the call, so the default type passes
                    ' an empty string while the file name still says Geral.
                    BCK_MySql(varFile, "veltatia", varTipo.Replace("Geral", ""), varTabela, "USUARIO_BD", "SENHA_BD", False)

                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    ' Unlike most branches, bck sets no DataExecucao. Only the start -> end time
                    ' goes into id_chave.
                    varSQL2 = "update _autoexec set executado = '1', id_chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd51 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd51.ExecuteNonQuery()
                End If
            End If

            ' bck-parcial sets the row to '3' before Bck_Parcial runs and to '1' after it,
            ' appending a time at each step. id_Chave ends up as "start -> before -> after".
            If myTable.Rows(W)("comando").ToString = "bck-parcial" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo cópia de segurança local... "
                End If
                Application.DoEvents()

                Dim varVez As String = "S"
                If myTable.Rows(W)("parametro3").ToString <> "" Then
                    varVez = myTable.Rows(W)("parametro3").ToString
                    If Format(CDate(varVez), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then varVez = "N"
                End If
                If varVez <> "N" Then
                    Dim varArquivo As String = ""
                    If myTable.Rows(W)("parametro").ToString <> "" Then
                        varArquivo = myTable.Rows(W)("parametro").ToString
                    End If
                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    varSQL2 = "update _autoexec set executado = '3', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd39 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd39.ExecuteNonQuery()

                    Bck_Parcial(varArquivo)
                    ' The connect step runs again after the partial backup so that ADOComNet is
                    ' ready for the final status update.
                    ConectaBancoWebPN("modelo", False)

                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    varSQL2 = "update _autoexec set executado = '1', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd38 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd38.ExecuteNonQuery()
                End If
            End If

            If myTable.Rows(W)("comando").ToString = "cria-lista-xmls" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, criando lista de xmls... "
                End If
                If varTela = "f_MenuHome" Then
                    My.Forms.f_MenuHome.LblStatus.Text = "Criando lista de xmls..."
                End If
                Application.DoEvents()

                Dim varDir As String = myTable.Rows(W)("parametro").ToString
                Dim varApurada As Boolean = False
                If myTable.Rows(W)("parametro2").ToString <> "" Then
                    ' CBool accepts text such as "True", "False" or a number. Any other non-empty
                    ' parametro2 throws.
                    varApurada = CBool(myTable.Rows(W)("parametro2").ToString)
                End If
                ' The list is built in three passes, with kinds 1, 2 and 3, over the same folder
                ' and flag.
                Cria_Lista_XMLs(varDir, varApurada, varTela, 1)
                Cria_Lista_XMLs(varDir, varApurada, varTela, 2)
                Cria_Lista_XMLs(varDir, varApurada, varTela, 3)

                iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                varSQL2 = "update _autoexec set executado = '1', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd35 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd35.ExecuteNonQuery()
            End If

            ' Empties xmls_enviar. It shows the same status text as the list-building command.
            If myTable.Rows(W)("comando").ToString = "limpa-lista-xmls" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, criando lista de xmls... "
                End If
                If varTela = "f_MenuHome" Then
                    My.Forms.f_MenuHome.LblStatus.Text = "Criando lista de xmls..."
                End If
                Application.DoEvents()

                Comando_SQL("Delete from xmls_enviar", False)

                iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                varSQL2 = "update _autoexec set executado = '1', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd35 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd35.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "ftp-xmls" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, enviando xml's... "
                End If
                If varTela = "f_MenuHome" Then
                    My.Forms.f_MenuHome.LblStatus.Text = "Enviando xmls..."
                End If
                Application.DoEvents()

                Dim varERRO As Integer
                ' On success the row is set to '1'. On failure only aff (set to varERRO) and the
                ' times are written, and Executado is left as it was, so the row is fetched and
                ' retried on the next run.
                If XMLs_Enviar(varTela, varERRO) Then
                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    varSQL2 = "update _autoexec set executado = '1', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd37 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd37.ExecuteNonQuery()
                Else
                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    varSQL2 = "update _autoexec set aff = '" & varERRO & "', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd28 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd28.ExecuteNonQuery()
                End If

            End If

            ' bck-gerente has no '3' step and no timestamp. The row is only set to '1' after
            ' Bck_Gerente returns.
            If myTable.Rows(W)("comando").ToString = "bck-gerente" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo cópia de segurança local... "
                End If
                Application.DoEvents()

                Dim varNomeArquivo As String = myTable.Rows(W)("parametro").ToString
                Bck_Gerente(varNomeArquivo)
                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd50 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd50.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "cusco" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo atualização sa... "
                End If
                Application.DoEvents()

                ' Same start/done pattern as autoatualiza: '3' before the download, reconnect
                ' after it, then '1'.
                varSQL2 = "update _autoexec set executado = '3' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd36 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd36.ExecuteNonQuery()

                Baixa_Cusco()
                ConectaBancoWebPN("modelo", False)

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd20 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd20.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "conector" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo atualização sa... "
                End If
                Application.DoEvents()

                varSQL2 = "update _autoexec set executado = '3', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd102 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd102.ExecuteNonQuery()

                Baixa_PNConector()
                ' After installing this connector, NFe-ImpressaoDireta is set to '0'. The
                ' conectorac branch below sets it to '1' instead, so the setting follows whichever
                ' connector was installed last.
                Comando_SQL("Update configpn set valor = '0' where Codigo = 'NFe-ImpressaoDireta'", False)
                ConectaBancoWebPN("modelo", False)

                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd100 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd100.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "conectorac" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo atualização conector(ac)... "
                End If
                Application.DoEvents()

                varSQL2 = "update _autoexec set executado = '3', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd101 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd101.ExecuteNonQuery()

                Baixa_PNConectorACBr()
                Comando_SQL("Update configpn set valor = '1' where Codigo = 'NFe-ImpressaoDireta'", False)
                ConectaBancoWebPN("modelo", False)

                varSQL2 = "update _autoexec set executado = '1', DataExecucao = '" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd102 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd102.ExecuteNonQuery()
            End If

            ' zip compresses parametro into parametro2 under the same parametro3 date check. It
            ' shows no status message.
            If myTable.Rows(W)("comando").ToString = "zip" Then

                Dim varVez As String = "S"
                If myTable.Rows(W)("parametro3").ToString <> "" Then
                    varVez = myTable.Rows(W)("parametro3").ToString
                    If Format(CDate(varVez), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then varVez = "N"
                End If
                If varVez <> "N" Then
                    Dim varOrigem As String = myTable.Rows(W)("parametro").ToString
                    Dim varDestino As String = myTable.Rows(W)("parametro2").ToString
                    Zip7_Comp(varOrigem, varDestino, False, "")

                    varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd21 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd21.ExecuteNonQuery()
                End If
            End If

            If myTable.Rows(W)("comando").ToString = "zipbck" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, compactando cópia... "
                End If
                If varTela = "f_MenuHome" Then
                    My.Forms.f_MenuHome.LblStatus.Text = "Compactando cópia..."
                End If
                Application.DoEvents()

                Dim varVez As String = "S"
                If myTable.Rows(W)("parametro3").ToString <> "" Then
                    varVez = myTable.Rows(W)("parametro3").ToString
                    If Format(CDate(varVez), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then varVez = "N"
                End If
                If varVez <> "N" Then
                    ' By default this compresses today's folder, where bck writes, into
                    ' Bck-yyyyMMdd.7z, which is the default file that up-ftp-bck and up-email-bck
                    ' send. Queued as bck, zipbck and then an upload, in id order, the three steps
                    ' form one chain within a single run.
                    Dim varOrigem As String = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd")
                    Dim varDestino As String = "C:\VeltaTia\Copias\Auto\" & "Bck-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                    If myTable.Rows(W)("parametro").ToString <> "" Then
                        varOrigem = "C:\VeltaTia\Copias\Auto\" & myTable.Rows(W)("parametro").ToString
                        ' With parametro set, the source is that subfolder of Copias\Auto, and the
                        ' archive is named from Somente_Numero of parametro plus ".7z".
                        varDestino = "C:\VeltaTia\Copias\Auto\" & Somente_Numero(myTable.Rows(W)("parametro").ToString) & ".7z"
                    End If
                    ' The third Zip7_Comp argument is True only for the "cusco" edition.
                    If varSistemaVersao = "cusco" Then
                        Zip7_Comp(varOrigem, varDestino, True, "")
                    Else
                        Zip7_Comp(varOrigem, varDestino, False, "")
                    End If

                    ' Reconnects after compression, before the final status update.
                    ConectaBancoWebPN("modelo", False)

                    varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd22 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd22.ExecuteNonQuery()
                End If
            End If

            If myTable.Rows(W)("comando").ToString = "zipmigrate" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, compactando cópia (documentos emitidos)... "
                End If
                Application.DoEvents()

                ' Compresses the fixed C:\Migrate folder into Mig-yyyyMMdd.7z, which is the
                ' default file for up-ftp-mig and up-email-mig.
                Dim varOrigem As String = "C:\Migrate"
                Dim varDestino As String = "C:\VeltaTia\Copias\Auto\" & "Mig-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                Zip7_Comp(varOrigem, varDestino, False, "")

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd41 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd41.ExecuteNonQuery()
            End If


            If myTable.Rows(W)("comando").ToString = "up-ftp-bck" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... "
                End If
                Application.DoEvents()

                Dim varVez As String = "S"
                If myTable.Rows(W)("parametro3").ToString <> "" Then
                    varVez = myTable.Rows(W)("parametro3").ToString
                    If Format(CDate(varVez), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then varVez = "N"
                End If
                If varVez <> "N" Then
                    Dim varOrigem As String = "C:\VeltaTia\Copias\Auto\" & "Bck-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                    ' The remote name adds the time of day, Bck-yyyyMMdd-HHmmss.7z, so repeated
                    ' uploads on one day get different names. With parametro set, the local and
                    ' remote names are both parametro.
                    Dim varNomeArquivo As String = "Bck-" & Format(Date.Now, "yyyyMMdd-HHmmss") & ".7z"
                    If myTable.Rows(W)("parametro").ToString <> "" Then
                        varOrigem = "C:\VeltaTia\Copias\Auto\" & myTable.Rows(W)("parametro").ToString
                        varNomeArquivo = myTable.Rows(W)("parametro").ToString
                    End If

                    ' By default the row is set to '3' before the upload. For the "cusco" edition
                    ' an attempt counter is kept in Aff instead: an empty Aff gives 1, then 2, and
                    ' while the counter is below 3 only Aff is written and the row stays pending.
                    ' On the third interrupted try the row falls back to '3'. A completed upload
                    ' still reaches the '1' update below.
                    varSQL2 = "update _autoexec set executado = '3' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    If varSistemaVersao = "cusco" Then
                        Dim vez As Integer = 1
                        If IsNumeric(myTable.Rows(W)("aff").ToString) Then
                            vez = (CDbl(myTable.Rows(W)("aff").ToString) * 1) + 1
                        End If
                        If vez < 3 Then
                            varSQL2 = "update _autoexec set Aff = '" & vez & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                        End If
                    End If
                    Dim myCmd32 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd32.ExecuteNonQuery()

                    ' The remote path is "NomeFantasia - CNPJ digits/yyyy-MM/yyyy-MM-dd/file".
                    ' Envia_Arquivo3, which also receives varTela, is used when parametro2 is
                    ' "V.3" or the edition is "cusco"; otherwise EnviarArquivoFTP is used.
                    If myTable.Rows(W)("parametro2").ToString = "V.3" Or varSistemaVersao = "cusco" Then
                        My.Forms.f_FTP.Envia_Arquivo3(varOrigem, varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(Date.Now, "yyyy-MM") & "/" & Format(Date.Now, "yyyy-MM-dd") & "/" & varNomeArquivo, varTela)

                    Else
                        My.Forms.f_FTP.EnviarArquivoFTP(varOrigem, varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(Date.Now, "yyyy-MM") & "/" & Format(Date.Now, "yyyy-MM-dd") & "/" & varNomeArquivo)

                    End If
                    ' Reconnects after the transfer so that the final update runs on an open
                    ' connection.
                    ConectaBancoWebPN("modelo", False)

                    iNome = iNome & " -> " & Format(Date.Now, "HH:mm:ss")
                    varSQL2 = "update _autoexec set executado = '1', id_Chave = '" & iNome & "' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                    Dim myCmd42 As New MySqlCommand(varSQL2, ADOComNet)
                    myCmd42.ExecuteNonQuery()
                End If
            End If

            ' up-ftp-mig has no date check and no '3' step. It uploads today's Mig archive, or the
            ' file named in parametro, to the same remote folder layout.
            If myTable.Rows(W)("comando").ToString = "up-ftp-mig" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... "
                End If
                Application.DoEvents()

                Dim varOrigem As String = "C:\VeltaTia\Copias\Auto\" & "Mig-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                Dim varNomeArquivo As String = "Mig-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                If myTable.Rows(W)("parametro").ToString <> "" Then
                    varOrigem = "C:\VeltaTia\Copias\Auto\" & myTable.Rows(W)("parametro").ToString
                    varNomeArquivo = myTable.Rows(W)("parametro").ToString
                End If
                My.Forms.f_FTP.EnviarArquivoFTP(varOrigem, varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(Date.Now, "yyyy-MM") & "/" & Format(Date.Now, "yyyy-MM-dd") & "/" & varNomeArquivo)

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd43 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd43.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "up-email-bck" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... "
                End If
                Application.DoEvents()
                Dim varOrigem As String = "C:\VeltaTia\Copias\Auto\" & "Bck-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                If myTable.Rows(W)("parametro").ToString <> "" Then
                    varOrigem = "C:\VeltaTia\Copias\Auto\" & myTable.Rows(W)("parametro").ToString
                End If
                ' Sends the archive as an attachment to a fixed recipient, with "BCK- " plus the
                ' company's trade name as the subject.
                Email_EnviarOutlook("copias@suporte.example", "BCK- " & varVG_Empresa.NomeFantasia, "", varOrigem)

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd44 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd44.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "up-email-mig" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, sincronizando cópia... "
                End If
                Application.DoEvents()

                Dim varOrigem As String = "C:\VeltaTia\Copias\Auto\" & "Mig-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                If myTable.Rows(W)("parametro").ToString <> "" Then
                    varOrigem = "C:\VeltaTia\Copias\Auto\" & myTable.Rows(W)("parametro").ToString
                End If
                ' Same as up-email-bck, but for the Mig archive and with a "Migrate- " subject.
                Email_EnviarOutlook("copias@suporte.example", "Migrate- " & varVG_Empresa.NomeFantasia, "", varOrigem)

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd45 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd45.ExecuteNonQuery()
            End If

            If myTable.Rows(W)("comando").ToString = "bck-xmls" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, fazendo cópia xmls... "
                End If
                Application.DoEvents()

                ' The source is the folder configured as NFe-PatchSave joined with parametro. An
                ' empty parametro leaves a trailing backslash on the path.
                Dim varOrigemPasta As String = CStr(Config_VeltaTia("NFe-PatchSave", "", False, False, "*", ""))
                Dim varOrigemPasta2 As String = myTable.Rows(W)("parametro").ToString
                Dim varOrigem As String = varOrigemPasta & "\" & varOrigemPasta2
                Dim varDestino As String = "C:\VeltaTia\Copias\Auto\" & "XMLs-" & Format(Date.Now, "yyyyMMdd") & ".7z"
                Zip7_Comp(varOrigem, varDestino, False, "")

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd46 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd46.ExecuteNonQuery()
            End If

            ' calculaestoque only shows a status and sets the row to '1'; this branch does nothing
            ' else.
            If myTable.Rows(W)("comando").ToString = "calculaestoque" Then
                If varTela = "f_Splash" Then
                    My.Forms.f_Splash.LblStatus.Text = "Aguarde, verificando dados ...E1 "
                End If
                Application.DoEvents()

                varSQL2 = "update _autoexec set executado = '1' Where id = '" & myTable.Rows(W)("id").ToString & "'"
                Dim myCmd35 As New MySqlCommand(varSQL2, ADOComNet)
                myCmd35.ExecuteNonQuery()
            End If
        Next
        ' Errors from closing are ignored. This line is reached only if the loop finishes without
        ' an exception.
        On Error Resume Next
        ADOComNet.Close()
    End Sub


End Module
