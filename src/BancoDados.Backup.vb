' Moves data between the local MySQL connection ADOCom, the ADOComNet server, the external
' mysqldump and mysql programs, and FTP uploads. Envia_Docs_Emitidos copies per-day fiscal
' document totals from vendac into fiscalc on ADOComNet. Comando_SQL, Comando_SQLNet and
' MySql_Procedure run single statements. BCK_MySql, Restore_MySql and CreateBD_MySql build command
' lines through Argumento_Cmd, start the tools and poll until they exit; Bck_Gerente and
' Bck_Parcial call BCK_MySql one table at a time. Cria_Lista_XMLs queues XML files in xmls_enviar
' with Situacao 0, and XMLs_Enviar later drains that queue, so the list has to be built before
' anything is sent.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Module BancoDados


    ''' <summary>
    ''' Upserts into fiscalc on ADOComNet the count and highest number of NFCe documents, then of
    ''' NFe documents, for each of the five latest sale dates in local vendac.
    ''' </summary>
    Public Sub Envia_Docs_Emitidos()

        ' Returns at once when varVeltaTiaLocal is True, so nothing is read or sent.
        If varVeltaTiaLocal = True Then Exit Sub

        Dim varDataUltEnvio As String
        Dim varSQL As String
        varDataUltEnvio = Config_VeltaTia("EnvioDocsVeltaTia", Format(Date.Now, "yyyyMMdd"), False, False, varVG_Empresa.CodigoLoja, "")
        ' Stops when the stored EnvioDocsVeltaTia value already equals today's yyyyMMdd. The same
        ' key is passed again with True as fourth argument only after both loops finish without an
        ' exception.
        If varDataUltEnvio = Format(Date.Now, "yyyyMMdd") Then Exit Sub

        Dim varADP As New MySqlDataAdapter
        Dim varDT As New DataTable
        Dim varCMB As MySqlCommandBuilder
        Dim varDR1 As DataRow

        ' Groups sales that carry a coupon number by date and keeps the five newest dates. Each
        ' row holds the highest number and the sale count for its date; with sales on 8 dates,
        ' only the 5 latest come back.
        varSQL = "select max(n_cupomFiscal) as Numero , count(id) as Qtd, data from vendac where n_cupomFiscal <> ''  group by data order by data desc limit 5"
        varADP = New MySqlDataAdapter(varSQL, ADOCom)
        varDT.Clear()
        varADP.Fill(varDT)

        '=======================================================================================
        'Padrão
        Dim varADPNet As New MySqlDataAdapter
        Dim varDTNet As New DataTable
        'Envia NFCe
        For i = 0 To varDT.Rows.Count - 1
            ' The date is formatted as yyyy-MM-dd inside the SQL text, while the CNPJ goes in as a
            ' parameter.
            varSQL = "Select * from fiscalc Where TipoDoc = 'NFCe' and  CNPJ = @CNPJ and DataEmissao = '" & Format(CDate(varDT.Rows(i)("Data").ToString), "yyyy-MM-dd") & "';"
            varADPNet = New MySqlDataAdapter(varSQL, ADOComNet)
            varADPNet.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
            ' varDTNet is reused on every pass, and clearing it keeps Update from seeing rows of
            ' earlier dates.
            varDTNet.Clear()
            ' The builder derives the INSERT and UPDATE for fiscalc from this SELECT, so Select *
            ' must return the table's key columns.
            varCMB = New MySqlCommandBuilder(varADPNet)
            varADPNet.Fill(varDTNet)
            ' The first matching row is overwritten; otherwise a new row is added, which becomes
            ' an INSERT when Update runs.
            If varDTNet.Rows.Count > 0 Then
                varDR1 = varDTNet.Rows(0)
            Else
                varDR1 = varDTNet.NewRow
                varDTNet.Rows.Add(varDR1)
            End If
            varDR1("CNPJ") = varVG_Empresa.CNPJ
            varDR1("TipoDoc") = "NFCe"
            varDR1("DataEmissao") = varDT.Rows(i)("Data").ToString
            varDR1("Quantidade") = varDT.Rows(i)("Qtd").ToString
            varDR1("UltimoNumero") = varDT.Rows(i)("Numero").ToString
            varCMB.GetUpdateCommand()
            ' Writes only this date's row, one round trip per date.
            varADPNet.Update(varDTNet)
        Next

        varADP = New MySqlDataAdapter
        varDT = New DataTable
        ' Same five-date grouping as above, for rows carrying an NFe number instead of a coupon
        ' number.
        varSQL = "select max(n_NFe) as Numero , count(id) as Qtd, data from vendac where n_NFe <> ''  group by data order by data desc limit 5"
        varADP = New MySqlDataAdapter(varSQL, ADOCom)
        varDT.Clear()
        varADP.Fill(varDT)
        'Envia NFE
        For j = 0 To varDT.Rows.Count - 1
            ' Mirrors the NFCe loop with TipoDoc NFe, so the NFCe and NFe totals for one date sit
            ' in separate fiscalc rows.
            varSQL = "Select * from fiscalc Where TipoDoc = 'NFe' and CNPJ = @CNPJ and DataEmissao = '" & Format(CDate(varDT.Rows(j)("Data").ToString), "yyyy-MM-dd") & "';"
            varADPNet = New MySqlDataAdapter(varSQL, ADOComNet)
            varADPNet.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
            varDTNet.Clear()
            varCMB = New MySqlCommandBuilder(varADPNet)
            varADPNet.Fill(varDTNet)
            If varDTNet.Rows.Count > 0 Then
                varDR1 = varDTNet.Rows(0)
            Else
                varDR1 = varDTNet.NewRow
                varDTNet.Rows.Add(varDR1)
            End If
            varDR1("CNPJ") = varVG_Empresa.CNPJ
            varDR1("TipoDoc") = "NFe"
            varDR1("DataEmissao") = varDT.Rows(j)("Data").ToString
            varDR1("Quantidade") = varDT.Rows(j)("Qtd").ToString
            varDR1("UltimoNumero") = varDT.Rows(j)("Numero").ToString
            varCMB.GetUpdateCommand()
            varADPNet.Update(varDTNet)
        Next
        'Marca envio concluido
        Config_VeltaTia("EnvioDocsVeltaTia", Format(Date.Now, "yyyyMMdd"), False, True, varVG_Empresa.CodigoLoja, "")

    End Sub

    ''' <summary>
    ''' Runs a non-query on ADOCom. When varAsync is True it runs it instead on a new connection
    ''' without waiting, and returns the affected-row count.
    ''' </summary>
    Public Function Comando_SQL(varComandoSql As String, Optional varAsync As Boolean = False) As Long

        ' varRet stays 0 when all three attempts fail, and also in the async branch, which never
        ' assigns it.
        Dim varRet As Long
        Dim varI As Integer = 0
        ' Up to three attempts: success leaves through Exit Do, and an exception jumps to Proximo
        ' and counts one try.
        Do
            Try
                If varAsync = False Then
                    Dim cmd As MySqlCommand = New MySqlCommand(varComandoSql, ADOCom)
                    varRet = cmd.ExecuteNonQuery()
                Else

                    ' The async branch opens its own connection from the Gestor settings in
                    ' Veltatia.ini, separate from ADOCom.
                    Dim varIPServidor As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "IPServidor", "localhost")
                    Dim varBDCliente As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")

                    Dim varDadosConexao As String = String.Format("server={0};user id={1}; password={2}; database=" & varBDCliente & "; pooling=false; Connect Timeout=15; ", varIPServidor, "app_user", "YOUR_DB_PASSWORD")
                    Dim cn As MySqlConnection = New MySqlConnection(varDadosConexao)
                    cn.Open()
                    Dim cmd As MySqlCommand = New MySqlCommand(varComandoSql, cn)
                    ' Returns before the command completes; the continuation closes the private
                    ' connection whatever the task's outcome.
                    cmd.ExecuteNonQueryAsync().ContinueWith(Sub(t) cn.Close())

                End If
            Catch ex As Exception
                ' Reconnects ADOCom only when its state is Closed; any other error is simply
                ' retried.
                If ADOCom.State = ConnectionState.Closed Then ConectaBanco(300)
                GoTo Proximo
            End Try
            Exit Do
Proximo:
            varI += 1
        Loop While varI < 3

        Return varRet

    End Function

    Public Function MySql_Procedure(varProcedure As String)

        Dim varCmd As MySqlCommand = New MySqlCommand()
        ' CreateCommand replaces the command built on the line above and binds it to ADOCom.
        varCmd = ADOCom.CreateCommand()
        varCmd.CommandType = CommandType.StoredProcedure
        varCmd.CommandText = varProcedure

        Dim varA As Integer
        ' Runs the named procedure with no parameters and returns the affected-row count.
        varA = varCmd.ExecuteNonQuery()

        Return varA


    End Function


    Public Function Comando_SQLNet(varComandoSql As String) As Long

        Dim varRet As Long
        Dim varI As Integer = 0
        Do
            Try

                ' Same three-attempt loop as Comando_SQL, but on ADOComNet and with no reconnect,
                ' so a dropped connection fails all three tries and 0 is returned.
                Dim cmd As MySqlCommand = New MySqlCommand(varComandoSql, ADOComNet)
                varRet = cmd.ExecuteNonQuery()

            Catch ex As Exception
                GoTo Proximo
            End Try
            Exit Do
Proximo:
            varI += 1
        Loop While varI < 3


        Return varRet

    End Function

    ''' <summary>
    ''' Dumps tables of the BDCliente database to varArquivoDestino with mysqldump, then polls until
    ''' the process exits.
    ''' </summary>
    Public Sub BCK_MySql(varArquivoDestino As String, varBancoDados As String, Optional varTabela As String = "", Optional varWhere As String = "", Optional varUsuario As String = "app_user", Optional varSenha As String = "YOUR_DB_PASSWORD", Optional varDoEvents As Boolean = False)

        'Veltatia
        Dim varIPServidor As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "IPServidor", "localhost")
        ' The caller's varBancoDados is replaced by the BDCliente setting, so every dump reads
        ' that database whatever name is passed in.
        varBancoDados = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia") 'Força uso do BD do Cliente, pois está com o download automático 'ilha do TPV

        ' Every value goes through Argumento_Cmd so that spaces and quotes survive argument
        ' parsing. -x and -e are mysqldump's lock-all-tables and extended-insert switches, and the
        ' database name comes before the table names.
        Dim varArgs As String = "-h " & Argumento_Cmd(varIPServidor) & " -u " & Argumento_Cmd(varUsuario) & " " & Argumento_Cmd("-p" & varSenha) & " -x -e " & Argumento_Cmd(varBancoDados)
        ' Table names are separated by spaces: "clientes produtos" adds two arguments, and an
        ' empty string adds none, which dumps the whole database.
        For Each varNomeTab As String In varTabela.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            varArgs &= " " & Argumento_Cmd(varNomeTab)
        Next
        ' --where is added only when non-empty, and it applies to every listed table.
        If varWhere <> "" Then varArgs &= " " & Argumento_Cmd("--where=" & varWhere)
        ' mysqldump writes the result file itself, so no output is redirected here.
        varArgs &= " " & Argumento_Cmd("--result-file=" & Path_Local(varArquivoDestino))
        'Gera Arquivo de BackUP
        Dim varInfo As New ProcessStartInfo()
        varInfo.FileName = Path_Local("C:\VeltaTia\P.Auxiliares\mysqldump.exe")
        varInfo.Arguments = varArgs
        ' The logged line replaces the quoted password argument with -p****. The match works
        ' because the same Argumento_Cmd call built that argument.
        If varSistemaVersao = "cusco" Then Grava_Log_Net("", "bck_mysql", "", varInfo.FileName & " " & varInfo.Arguments.ToString.Replace(Argumento_Cmd("-p" & varSenha), "-p****"))
        varInfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim varPr As Process = Process.Start(varInfo)
        While True
            Try
                ' ExitTime throws while the process is still running, so the Catch branch is the
                ' waiting path. The loop ends only when ExitTime becomes readable, or when a process
                ' with a window stops responding, in which case the sub returns without waiting for
                ' the exit (Windows takes a process without a window as responding; Mono's
                ' Responding is False for every process). There is no timeout.
                If varPr.ExitTime < Date.Now Then
                    Exit While
                End If
            Catch ex As Exception
                Try
                    If varPr.MainWindowHandle <> IntPtr.Zero AndAlso varPr.Responding = False Then
                        Exit Sub
                    End If
                Catch ex1 As Exception
                    'Ignora
                End Try

            End Try
            If varDoEvents = False Then Application.DoEvents() 'faz loop aguardadqndo finalizar

        End While

    End Sub

    ''' <summary>
    ''' Feeds varArquivoSql into mysql on varIP and varBancoDados, then polls until the process
    ''' exits.
    ''' </summary>
    Public Sub Restore_MySql(varArquivoSql As String, varIP As String, varBancoDados As String, Optional varUsuario As String = "app_user", Optional varSenha As String = "YOUR_DB_PASSWORD", Optional varDoEvents As Boolean = False)

        ' The arguments end with the database name; the SQL reaches mysql on standard input
        ' through Inicia_MySql_Entrada.
        Dim varArgs As String = "-h " & Argumento_Cmd(varIP) & " -u " & Argumento_Cmd(varUsuario) & " " & Argumento_Cmd("-p" & varSenha) & " " & Argumento_Cmd(varBancoDados)
        Dim varPr As Process = Inicia_MySql_Entrada(varArgs, varArquivoSql)
        While True
            Try
                ' Polls as BCK_MySql does, but checks Responding without looking for a window; the
                ' feeding task may still be writing when the polling starts.
                If varPr.ExitTime < Date.Now Then
                    Exit While
                End If
            Catch ex As Exception
                Try
                    If varPr.Responding = False Then
                        Exit Sub
                    End If
                Catch ex1 As Exception
                    'Ignora
                End Try

            End Try
            If varDoEvents = False Then Application.DoEvents() 'faz loop aguardadqndo finalizar

        End While

    End Sub

    ''' <summary>
    ''' Drops and recreates varBancoDados on varIP through a generated script run by mysql.
    ''' </summary>
    Public Sub CreateBD_MySql(varIP As String, varBancoDados As String, Optional varUsuario As String = "app_user", Optional varSenha As String = "YOUR_DB_PASSWORD", Optional varDoEvents As Boolean = False)

        ' Fixed tmp.sql in the application folder, overwritten on each call.
        Dim varArquivoDestino As String = App_Path() & "\tmp.sql"
        Dim varSQL As String

        Dim varSW As System.IO.StreamWriter
        varSW = File.CreateText(varArquivoDestino)
        ' If the database does not exist the drop fails, and -f below lets mysql go on to the
        ' create.
        varSQL = "drop database " & varBancoDados & ";"
        varSW.Write(varSQL & vbNewLine)
        varSQL = "create database " & varBancoDados
        varSW.Write(varSQL & vbNewLine)
        varSW.Flush()
        varSW.Close()

        ' Connects to the mysql system database, because the target may not exist; -f continues
        ' past errors.
        Dim varArgs As String = "-h " & Argumento_Cmd(varIP) & " -u " & Argumento_Cmd(varUsuario) & " " & Argumento_Cmd("-p" & varSenha) & " -f mysql"
        Dim varPr As Process = Inicia_MySql_Entrada(varArgs, varArquivoDestino)
        While True
            Try
                If varPr.ExitTime < Date.Now Then
                    Exit While
                End If
            Catch ex As Exception
                Try
                    If varPr.Responding = False Then
                        Exit Sub
                    End If
                Catch ex1 As Exception
                    'Ignora
                End Try

            End Try
            If varDoEvents = False Then Application.DoEvents() 'faz loop aguardadqndo finalizar
        End While

    End Sub


    ''' <summary>
    ''' Quotes one command-line value so that it is read back as a single argument under Windows
    ''' argument rules.
    ''' </summary>
    Private Function Argumento_Cmd(varValor As String) As String
        ' Values with no space, tab or double quote pass through unchanged; anything else,
        ' including an empty value, is quoted.
        If varValor <> "" AndAlso varValor.IndexOfAny(New Char() {" "c, ControlChars.Tab, """"c}) < 0 Then Return varValor
        Dim varSB As New System.Text.StringBuilder()
        varSB.Append(""""c)
        ' varBarras counts pending backslashes, which are doubled only when they come before a
        ' quote or the closing quote.
        Dim varBarras As Integer = 0
        For Each varC As Char In varValor
            If varC = "\"c Then
                varBarras += 1
            ElseIf varC = """"c Then
                ' Pending backslashes are doubled and one more escapes the quote: a"b becomes
                ' "a\"b".
                varSB.Append("\"c, varBarras * 2 + 1)
                varSB.Append(varC)
                varBarras = 0
            Else
                varSB.Append("\"c, varBarras)
                varSB.Append(varC)
                varBarras = 0
            End If
        Next
        ' Trailing backslashes are doubled so they do not escape the closing quote: C:\My Dir\
        ' becomes "C:\My Dir\\", and empty input becomes a pair of quotes.
        varSB.Append("\"c, varBarras * 2)
        varSB.Append(""""c)
        Return varSB.ToString
    End Function

    ''' <summary>
    ''' Starts mysql with the given arguments, streams varArquivoEntrada into its standard input,
    ''' and returns the process.
    ''' </summary>
    Private Function Inicia_MySql_Entrada(varArgumentos As String, varArquivoEntrada As String) As Process
        Dim varInfo As New ProcessStartInfo(Path_Local("C:\VeltaTia\P.Auxiliares\mysql.exe"), varArgumentos)
        ' Redirecting standard input requires UseShellExecute to be False.
        varInfo.UseShellExecute = False
        varInfo.RedirectStandardInput = True
        varInfo.CreateNoWindow = True
        varInfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim varPr As Process = Process.Start(varInfo)
        Dim varEntrada As Stream = varPr.StandardInput.BaseStream
        ' The copy runs on a pool thread so that the caller can start polling. Closing the stream
        ' in Finally gives mysql end-of-input, and a missing or unreadable file just sends it
        ' empty input.
        System.Threading.Tasks.Task.Run(Sub()
                                            Try
                                                Using varFS As FileStream = File.OpenRead(varArquivoEntrada)
                                                    varFS.CopyTo(varEntrada)
                                                End Using
                                            Catch ex As Exception
                                                'Ignora
                                            Finally
                                                Try
                                                    varEntrada.Close()
                                                Catch ex1 As Exception
                                                    'Ignora
                                                End Try
                                            End Try
                                        End Sub)
        ' Returns while the copy may still be running; callers wait on the process itself.
        Return varPr
    End Function

    ''' <summary>
    ''' Writes dated dumps of master tables and of the monthly sales and purchase tables.
    ''' </summary>
    Public Sub Bck_Gerente(varAnoMes As String)

        'SOMENTE ARQUIVOS QUE NÂO ENVIAR PARA O VELTATIA, POIS JÁ ESTÃO LÁ

        On Error Resume Next
        ' On Error Resume Next lets MkDir fail on folders that already exist; creating each level
        ' in order builds the dated folder.
        MkDir(Path_Local("C:\VeltaTia"))
        MkDir(Path_Local("C:\VeltaTia\Copias"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd")))
        On Error GoTo 0

        Dim varArquivo As String
        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-Clientes.SQL"
        ' BCK_MySql overrides the "veltatia" argument with the BDCliente setting.
        BCK_MySql(varArquivo, "veltatia", "clientes", "", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-Fornecedores.SQL"
        BCK_MySql(varArquivo, "veltatia", "fornecedores", "", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-Produtos.SQL"
        BCK_MySql(varArquivo, "veltatia", "produtos", "", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-Derivados.SQL"
        BCK_MySql(varArquivo, "veltatia", "produtos_derivados", "", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-EntradasC-" & varAnoMes & ".SQL"
        ' Monthly tables are dumped twice, once for varAnoMes and once for the current yyyyMM,
        ' matching anywhere in cabup_data. When the two strings are equal, the second dump
        ' rewrites the same file.
        BCK_MySql(varArquivo, "veltatia", "nfe_nfe_totais", "cabup_data like '%" & varAnoMes & "%'", "app_user", "YOUR_DB_PASSWORD")
        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-EntradasC-" & Format(Date.Now, "yyyyMM") & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "nfe_nfe_totais", "cabup_data like '%" & Format(Date.Now, "yyyyMM") & "%'", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-EntradasI-" & varAnoMes & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "nfe_produtos", "cabup_data like '%" & varAnoMes & "%'", "app_user", "YOUR_DB_PASSWORD")
        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-EntradasI-" & Format(Date.Now, "yyyyMM") & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "nfe_produtos", "cabup_data like '%" & Format(Date.Now, "yyyyMM") & "%'", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-VendaC-" & varAnoMes & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "vendac", "cabup_data like '%" & varAnoMes & "%'", "app_user", "YOUR_DB_PASSWORD")
        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-VendaC-" & Format(Date.Now, "yyyyMM") & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "vendac", "cabup_data like '%" & Format(Date.Now, "yyyyMM") & "%'", "app_user", "YOUR_DB_PASSWORD")

        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-VendaI-" & varAnoMes & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "vendai", "cabup_data like '%" & varAnoMes & "%'", "app_user", "YOUR_DB_PASSWORD")
        varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-VendaI-" & Format(Date.Now, "yyyyMM") & ".SQL"
        BCK_MySql(varArquivo, "veltatia", "vendai", "cabup_data like '%" & Format(Date.Now, "yyyyMM") & "%'", "app_user", "YOUR_DB_PASSWORD")


    End Sub

    ''' <summary>
    ''' Queues the XML files of one month and document type into xmls_enviar.
    ''' </summary>
    Public Sub Cria_Lista_XMLs(varAnoMes As String, varApagaAnterior As Boolean, varTela As String, varTipoDoc As Integer)

        ' With varApagaAnterior the whole queue is emptied, including rows already sent or failed.
        If varApagaAnterior = True Then Comando_SQL("Delete from xmls_enviar")
        ' A value without a dash is rebuilt with a dash between its LeftPN and RigthPN parts
        ' before it is used as a folder segment and in the Pasta column.
        If InStr(varAnoMes, "-") = 0 Then varAnoMes = LeftPN(varAnoMes, 4) & "-" & RigthPN(varAnoMes, 2)

        Dim varDotNet As DirectoryInfo
        Dim varCurrentFiles() As FileInfo
        Dim varArquivoXML As String
        Dim varPastaDoc As String

        ' Runs only once, for varTipoDoc: 1 is NFCe, 2 is NFe, 3 is Compras, and any other value
        ' leaves varPastaDoc unassigned.
        For i = varTipoDoc To varTipoDoc
            If i = 1 Then varPastaDoc = "NFCe"
            If i = 2 Then varPastaDoc = "NFe"
            If i = 3 Then varPastaDoc = "Compras"

            varArquivoXML = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
            varArquivoXML = varArquivoXML & "\" & varAnoMes & "\" & varPastaDoc
            varDotNet = New DirectoryInfo(Path_Local(varArquivoXML))

            Try
                ' A missing folder throws here, and the type is skipped without an error.
                varCurrentFiles = varDotNet.GetFiles("*.xml")
            Catch ex As Exception
                Continue For
            End Try


            Dim varADP As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim varDT As New DataTable
            Dim varCMB As MySql.Data.MySqlClient.MySqlCommandBuilder
            Dim varDR As DataRow
            Dim varSQL As String

            For Each varFil In varCurrentFiles

                If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Aguarde, gravando lista de arquivos ... " & varFil.Name
                If varTela = "f_MenuHome" Then f_MenuHome.LblStatus.Text = "Aguarde, gravando lista de arquivos ... " & varFil.Name
                If varSistemaVersao = "cusco" Then f_MenuHome.LblStatus.Text = "Aguarde, gravando lista de arquivos ... " & varFil.Name
                Application.DoEvents()

                ' CodigoNome is the only lookup key, so files with the same name from different
                ' months map to one row.
                Dim varUniqueName As String = ASCII_Puro(varFil.Name).Replace("\", "").Replace("/", "")

                varDT.Clear()
                varSQL = "Select * from xmls_enviar Where CodigoNome = @CodigoNome "
                varADP = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, ADOCom)
                varADP.SelectCommand.Parameters.AddWithValue("@CodigoNome", varUniqueName)
                varADP.Fill(varDT)
                varCMB = New MySql.Data.MySqlClient.MySqlCommandBuilder(varADP)
                ' Existing rows are left untouched, so a rerun neither duplicates entries nor
                ' resets their Situacao.
                If varDT.Rows.Count > 0 Then
                Else
                    varDR = varDT.NewRow
                    varDT.Rows.Add(varDR)

                    varDR("DataLista") = Date.Now
                    varDR("Pasta") = varAnoMes & "\" & varPastaDoc
                    varDR("CodigoNome") = varUniqueName
                    varDR("NomeArquivo") = varFil.FullName
                    ' Situacao 0 marks the file as pending for XMLs_Enviar.
                    varDR("Situacao") = "0"

                    varCMB.GetUpdateCommand()
                    varADP.Update(varDT)

                End If
            Next

        Next

    End Sub

    ''' <summary>
    ''' Uploads pending queued XMLs by FTP, ten per call, and records each result in Situacao.
    ''' </summary>
    Public Function XMLs_Enviar(varTela As String, ByRef varTotal As Integer) As Boolean

        Dim varSQL As String
        varSQL = "Select * from xmls_enviar where situacao = '0' order by id"
        Dim varADP As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varDT As New DataTable
        Dim varCMB As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim varDR As DataRow
        Dim varTot As Integer

        varADP = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, ADOCom)
        varADP.Fill(varDT)
        varCMB = New MySql.Data.MySqlClient.MySqlCommandBuilder(varADP)
        ' True with no pending rows means there is nothing left to send.
        If varDT.Rows.Count = 0 Then Return True

        Dim varDiasBackUp As New DateTime
        varDiasBackUp = Date.Now

        varTot = 0
        ' varTotal receives the last index, which is one less than the pending count.
        varTotal = varDT.Rows.Count - 1
        For i = 0 To varDT.Rows.Count - 1
            varDR = varDT.Rows(i)

            If varSistemaVersao = "cusco" Then
                ' From the second file on, the screen name passed to Envia_Arquivo3 becomes XML2.
                If i > 0 Then varTela = "XML2"
                f_MenuHome.LblStatus.Text = "FTP : " & i & " - " & DateDiff(DateInterval.Second, varDiasBackUp, Date.Now) & " seg.  - .." & RigthPN(varDR("NomeArquivo").ToString, 25)
                Application.DoEvents()
            End If

            ' Restarted for every file, so the status line shows the seconds spent on the previous
            ' one.
            varDiasBackUp = Date.Now
            Dim varNomeArquivo As String = varDR("NomeArquivo").ToString
            ' Mid starts one character before Pasta so that the separator in front of it is kept:
            ' D:\XML\Mes\NFe\a.xml with Pasta Mes\NFe gives /Fiscal/XMLs/Mes/NFe/a.xml.
            Dim varArquivoFTP As String = "/Fiscal/XMLs" & Mid(varNomeArquivo, InStr(varNomeArquivo, varDR("Pasta").ToString) - 1, 999).Replace("\", "/")
            ' The remote path is prefixed with the trade name, a dash and the digits of the CNPJ.
            If f_FTP.Envia_Arquivo3(varNomeArquivo, varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & varArquivoFTP, varTela) = True Then
                varDR("Situacao") = "1"
            Else
                ' Failures get 9, so the pending query does not pick them up again.
                varDR("Situacao") = "9"
            End If
            varCMB.GetUpdateCommand()
            ' Saved after each file, so progress persists when the batch limit ends the loop.
            varADP.Update(varDT)
            varTot += 1
            ' False tells the caller that more may remain and it must call again; with exactly ten
            ' pending, the next call returns True at once.
            If varTot >= 10 Then Return False
        Next

        Return True

    End Function

    ''' <summary>
    ''' Dumps every table, one file each, then passes each file to Junta_Arquivos and deletes it.
    ''' </summary>
    Public Sub Bck_Parcial(varAnoMes As String)

        On Error Resume Next
        MkDir(Path_Local("C:\VeltaTia"))
        MkDir(Path_Local("C:\VeltaTia\Copias"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd")))
        On Error GoTo 0

        Dim varArquivo As String

        Dim varList As New DataTable
        ' Show Tables returns one table name per row, in column 0, for ADOCom's current database.
        Dim varADP As New MySql.Data.MySqlClient.MySqlDataAdapter("Show Tables", ADOCom)
        varADP.Fill(varList)

        Dim varNomeTabela As String
        ' Holds the BDCliente database name and is passed as the database argument; BCK_MySql
        ' replaces it with the same setting anyway.
        Dim varIP As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")

        For i = 0 To varList.Rows.Count - 1

            varNomeTabela = varList.Rows(i)(0).ToString
            ' Tables starting with fo_ and the three tables named below are left out.
            If LeftPN(varNomeTabela, 3) = "fo_" Then Continue For
            If varNomeTabela = "loghs" Then Continue For
            If varNomeTabela = "produtos_movestoquef" Then Continue For
            If varNomeTabela = "vendapgtos" Then Continue For

            Dim varWhere As String = ""
            ' With varAnoMes, only the six listed tables are narrowed to cabup_data starting with
            ' it, and the rest are dumped whole. Without it, every table keeps its newest 99999
            ' rows by id.
            If varAnoMes <> "" Then
                If varNomeTabela = "fiscalc" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
                If varNomeTabela = "fiscali" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
                If varNomeTabela = "vendac" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
                If varNomeTabela = "vendai" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
                If varNomeTabela = "pagamentos" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
                If varNomeTabela = "produtos_inventario" Then
                    varWhere = " and cabup_data like '" & varAnoMes & "%' "
                End If
            Else
                'Limita até 99999

                varWhere = " order by id desc limit 99999 "

            End If

            ' Shows how many tables remain, counting down.
            f_Splash.LblStatus.Text = "Aguarde, fazendo cópia de segurança ... " & varList.Rows.Count - i
            Application.DoEvents()

            varArquivo = "C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd") & "\Copia-" & varNomeTabela & ".SQL"
            ' The text is appended to mysqldump's WHERE clause as id <> '' followed by the suffix,
            ' so the suffix has to start with "and" or "order by".
            BCK_MySql(varArquivo, varIP, varNomeTabela, " id <> '' " & varWhere)
            ' Junta_Arquivos receives the per-table dump and the Copia-Parcial.SQL name in the
            ' same folder; the per-table file is deleted right after.
            Junta_Arquivos(varArquivo, varArquivo.Replace(varNomeTabela, "Parcial"))
            Kill(Path_Local(varArquivo))

        Next

        ' Final status, shown once every table has been processed.
        f_Splash.LblStatus.Text = "Aguarde, fazendo cópia de segurança ... ok"
        Application.DoEvents()

    End Sub

End Module
