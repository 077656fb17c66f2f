Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.IO
Partial Module BancoDados


    ''' <summary>
    ''' Installs an update from a downloaded archive. It extracts varDestino from the Atualizacoes
    ''' subfolder, keeps the installed executable as a dated .old backup, and copies the new
    ''' executable into the application folder. It then starts the new executable. When varEnd is
    ''' True the running program stops right after that launch; the Baixa_ callers pass False so the
    ''' current process keeps running.
    ''' </summary>
    Public Sub Downloaded(ByVal varDestino As String, Optional varEnd As Boolean = True)

        ' varDestino is only the archive file name; it is always looked up inside
        ' App_Path\Atualizacoes.
        Dim varArqOri As String = App_Path() & "\Atualizacoes\" & varDestino

        ' Default target name: the name is lower-cased first and then ".rar" becomes ".exe", so
        ' "Tool.RAR" gives "tool.exe". The exact, case-sensitive matches below override it, and
        ' several archive variants map to one shared executable name.
        Dim varArqDest As String = varDestino.ToLower.Replace(".rar", ".exe")
        If varDestino = "PN-Cusco.rar" Then varArqDest = "PN-Cusco.exe"
        If varDestino = "VeltaTia-GestorB.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "VeltaTia-GestorS.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "VeltaTia-GestorG.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "VeltaTia-GestorP.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "VeltaTia-GestorNFe.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "VeltaTia-GestorSI.rar" Then varArqDest = "VeltaTia - Gestor.exe"
        If varDestino = "PNConectorAC.rar" Then varArqDest = "PNConector.exe"

        ' Progress is written to Cusco.TXT only when varSistemaVersao equals the value tested
        ' here; the other modes skip the log.
        If varSistemaVersao = "cusco" Then
            GravaLogTXT("Cusco.TXT", Date.Now & " - Kill : " & App_Path() & "\Atualizacoes\" & varArqDest)
        End If
        ' A leftover extracted executable is removed first, so the existence check after
        ' extraction can only succeed if this archive really produced the file.
        If File.Exists(Path_Local(App_Path() & "\Atualizacoes\" & varArqDest)) = True Then
            Kill(Path_Local(App_Path() & "\Atualizacoes\" & varArqDest))
        End If

        If varSistemaVersao = "cusco" Then
            Dim varMensagem As String = varArqOri & " -> " & App_Path() & "\Atualizacoes\"
            GravaLogTXT("Cusco.TXT", Date.Now & " - Descomp : " & varMensagem)
        End If
        RAR_Descompacta(varArqOri, App_Path() & "\Atualizacoes\")
        ' If extraction did not yield the expected executable, only the archive is deleted. The
        ' installed executable and its backups are left as they were.
        If File.Exists(Path_Local(App_Path() & "\Atualizacoes\" & varArqDest)) = False Then
            Kill(Path_Local(varArqOri))
            Exit Sub
        End If
        ' Kill with a wildcard raises an error when nothing matches, so errors are ignored here.
        ' Deleting every old .old file also means the rename below cannot collide with a backup
        ' from the same day.
        On Error Resume Next
        Kill(Path_Local(App_Path() & "\*.old"))
        On Error GoTo 0

        ' RenameFile takes only a new file name, so the backup stays in the application folder.
        ' The dots in the name become dashes and yyyyMMdd plus ".old" is appended, for example
        ' "app.exe" becomes "app-exe" + date + ".old".
        If File.Exists(Path_Local(App_Path() & "\" & varArqDest)) = True Then
            My.Computer.FileSystem.RenameFile(App_Path() & "\" & varArqDest,
                                              varArqDest.Replace(".", "-") & Format(Now, "yyyyMMdd") & ".old")
        End If


        ' The True argument overwrites any existing file. The rename above has normally moved the
        ' old one out of the way already.
        My.Computer.FileSystem.CopyFile(App_Path() & "\Atualizacoes\" & varArqDest,
                                        App_Path() & "\" & varArqDest, True)
        ' The connector executable and its .config file are also placed in the fixed system folder
        ' that Verifica_Conector starts it from. Failures there are ignored.
        If varArqDest = "PNConector.exe" Then
            On Error Resume Next
            My.Computer.FileSystem.CopyFile(App_Path() & "\Atualizacoes\" & varArqDest,
                                        "C:\VeltaTia\Sistema\" & varArqDest, True)
            My.Computer.FileSystem.CopyFile(App_Path() & "\Atualizacoes\PNConector.exe.config",
                                        "C:\VeltaTia\Sistema\PNConector.exe.config", True)
            On Error GoTo 0
        End If
        On Error Resume Next
        Kill(Path_Local(App_Path() & "\Atualizacoes\" & varArqDest))
        On Error GoTo 0

        ' The new executable is launched only if the copy succeeded. End stops the whole process
        ' at once, without the usual form closing.
        If File.Exists(Path_Local(App_Path() & "\" & varArqDest)) = True Then
            Process.Start(Path_Local(App_Path() & "\" & varArqDest))
            If varEnd = True Then End
        End If

    End Sub

    ''' <summary>
    ''' Creates the local table varTabelaAs from the definition of varTabela on the model server. It
    ''' reads SHOW CREATE TABLE over ADOComNet, renames the table in that text and runs it over
    ''' ADOCom. The splash label shows progress and is cleared on every exit path.
    ''' </summary>
    Public Sub BDCria_Tabela(ByVal varTabela As String, ByVal varTabelaAs As String)
        f_Splash.LblStatus.Text = "Aguarde, verificando tabelas ... " & varTabela
        Application.DoEvents()
        Dim rs As Object = Nothing
        Dim varString As String = ""
        Try
            ' With no model-server connection nothing is created. The notice box is suppressed in
            ' the cusco mode.
            If ConectaBancoWebPN(varServidorPNWebTabModelo, False) = True Then
                ' SHOW CREATE TABLE returns one row: the table name in column 0 and the CREATE
                ' statement in column 1.
                Dim varSQL As String = "SHOW CREATE TABLE " & varTabela
                Dim varConsulta As New MySqlDataAdapter(varSQL, ADOComNet)
                Dim Produtos As New DataSet
                varConsulta.Fill(Produtos, "TabCriar")
                If Produtos.Tables("TabCriar").Rows.Count > 0 Then
                    If Produtos.Tables("TabCriar").Rows(0)(1).ToString <> "" Then
                        ' The loop below treats this value as a sequence of character codes and
                        ' rebuilds the statement text one Chr at a time.
                        rs = Produtos.Tables("TabCriar").Rows(0)(1)
                    End If
                End If
            Else
                If varSistemaVersao <> "cusco" Then
                    MsgBox("Não foi possível conectar ao servidor da VeltaTia na internet.",
                           vbInformation + vbOKOnly, "Aviso")
                End If
                f_Splash.LblStatus.Text = ""
                Exit Sub
            End If
        Catch ex As Exception
            If varSistemaVersao <> "cusco" Then
                MsgBox("Erro ao conectar servidor da VeltaTia.",
                       vbInformation + vbOKOnly, "Aviso")
            End If
            f_Splash.LblStatus.Text = ""
            Exit Sub
        End Try
        Dim varUM As Object = Nothing
        For varUM = 0 To rs.Length - 1
            varString = varString & Chr(rs(varUM).ToString)
        Next

        ' The local connection ADOCom must be open before the DDL runs against it.
        Call ConectaBanco(15)
        ' This is a plain text replace, so every occurrence of the source name in the statement is
        ' changed, not only the table name.
        varString = varString.Replace(varTabela, varTabelaAs)
        Dim cmdAlterar As New MySqlCommand(varString, ADOCom)
        Try
            cmdAlterar.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed CREATE is only logged, so the callers carry on as if the table exists.
            Grava_Log_Net("Rede", varTabelaAs, "", ex.Message)
        End Try
        If IsNothing(ADOComNet) = False Then ADOComNet.Close()
        f_Splash.LblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Brings the local table varTabelaAs in line with the model table varTabelaO. A missing table
    ''' is created whole. Otherwise, column types that differ are changed, missing columns are added
    ''' at the model's position, and missing indexes are created. Nothing is ever dropped.
    ''' </summary>
    Public Sub BDCompara_Tabela(ByVal varTabelaO As String, ByVal varTabelaAs As String)

        f_Splash.LblStatus.Text = "Aguarde, verificando atualizações... " & varTabelaAs
        Application.DoEvents()
        Dim varSQL As String
        varSQL = "Show table status where name = @Nome "
        Dim objConsulta As New DataSet
        Dim varConsulta As New MySqlDataAdapter
        Try
            ' Without the model server the sync is skipped silently, with no message.
            If ConectaBancoWebPN(varServidorPNWebTabModelo, False) = True Then
                varConsulta = New MySqlDataAdapter(varSQL, ADOComNet)
                varConsulta.SelectCommand.Parameters.AddWithValue("@Nome", varTabelaO)
                varConsulta.Fill(objConsulta, "TabOrigem")
            Else
                f_Splash.LblStatus.Text = ""
                Exit Sub
            End If
        Catch ex As Exception
            f_Splash.LblStatus.Text = ""
            Exit Sub
        End Try

        Dim objConsultaD As New DataSet
        objConsultaD.Clear()
        Dim varConsultaD As New MySqlDataAdapter("Show table status where name = @Nome ", ADOCom)
        varConsultaD.SelectCommand.Parameters.AddWithValue("@Nome", varTabelaAs)
        varConsultaD.Fill(objConsultaD, "TabDest")
        ' A missing destination table is created from the full model definition, so no per-column
        ' comparison is needed.
        If objConsultaD.Tables("TabDest").Rows.Count = 0 Then
            BDCria_Tabela(varTabelaO, varTabelaAs)
            f_Splash.LblStatus.Text = ""
            Exit Sub
        End If
        f_Splash.LblStatus.Text = ""

        Dim varComment As String = objConsulta.Tables("TabOrigem").Rows(0)("comment").ToString

        f_Splash.LblStatus.Text = "Aguarde, atualizando... " & varTabelaAs
        Application.DoEvents()

        Dim varSque As String

        ' SHOW FIELDS lists the columns in table order with Field and Type. The ADD branch relies
        ' on this order to place new columns.
        varSQL = "SHOW Fields from " & varTabelaO
        ' Clear removes the status rows, so TabOrigem then holds only the column rows filled next.
        objConsulta.Clear()
        varConsulta = New MySqlDataAdapter(varSQL, ADOComNet)
        varConsulta.Fill(objConsulta, "TabOrigem")

        Dim varCampo As String

        objConsultaD.Clear()

        Dim intI As Integer
        'Procurando nova campos 

        For intI = 0 To objConsulta.Tables("TabOrigem").Rows.Count - 1
            If objConsulta.Tables("TabOrigem").Rows(intI)("Field").ToString = "" Then Continue For
            varCampo = objConsulta.Tables("TabOrigem").Rows(intI)("Field").ToString

            'Comparando Campos
            objConsultaD.Clear()
            ' Each model column is looked up in the destination by exact name; zero rows means the
            ' column is missing.
            varConsultaD = New MySqlDataAdapter("SHOW Fields from " & varTabelaAs & " where field = @Campo ", ADOCom)
            varConsultaD.SelectCommand.Parameters.AddWithValue("@Campo", varCampo)
            varConsultaD.Fill(objConsultaD, "TabDest")
            f_Splash.LblStatus.Text = "Aguarde, atualizando... " & varTabelaAs & " P- " & varCampo
            Application.DoEvents()
            If objConsultaD.Tables("TabDest").Rows.Count > 0 Then
                'Alterando CAMPO
                If objConsulta.Tables("TabOrigem").Rows(intI)("Type").ToString <> objConsultaD.Tables("TabDest").Rows(0)("Type").ToString Then

                    varSque = "Alter table " & varTabelaAs & " Change " & varCampo & " " & varCampo
                    varCampo = objConsulta.Tables("TabOrigem").Rows(intI)("Type").ToString
                    varSque = varSque & " " & varCampo & " "
                    Dim cmd4 As MySqlCommand
                    cmd4 = New MySqlCommand(varSque, ADOCom)
                    ' MySqlCommand timeouts are in seconds, so this allows 1800000 / 3600 = 500
                    ' hours for long table rebuilds.
                    cmd4.CommandTimeout = 1800000
                    cmd4.ExecuteNonQuery()
                End If
            Else
                f_Splash.LblStatus.Text = "Aguarde, atualizando... " & varTabelaAs & " F- " & varCampo
                Application.DoEvents()
                ' A missing column is added where the model has it. With model fields id, nome,
                ' preco and preco missing, this builds "ADD preco <type> After nome". The first
                ' model column uses First instead. Columns are processed in order, so the previous
                ' column has already been checked by then.
                varSque = "Alter table " & varTabelaAs & " ADD " & varCampo
                varCampo = objConsulta.Tables("TabOrigem").Rows(intI)("Type").ToString
                varSque = varSque & " " & varCampo & " "
                If intI = 0 Then
                    varSque = varSque & " First"
                Else
                    varCampo = objConsulta.Tables("TabOrigem").Rows(intI - 1)("Field").ToString
                    varSque = varSque & " After " & varCampo
                End If
                Dim cmd4 As MySqlCommand
                cmd4 = New MySqlCommand(varSque, ADOCom)
                cmd4.CommandTimeout = 1800000
                cmd4.ExecuteNonQuery()
            End If
        Next
        'Rotina para criar o Index 
        objConsulta.Clear()

        varConsulta = New MySqlDataAdapter("SHOW index FROM " & varTabelaO, ADOComNet)
        varConsulta.Fill(objConsulta, "TabOrigem")

        Dim varIndex As String
        Dim intX As Integer
        For intX = 0 To objConsulta.Tables("TabOrigem").Rows.Count - 1
            varIndex = LCase(objConsulta.Tables("TabOrigem").Rows(intX)("key_name").ToString)
            ' Key names are lower-cased. The primary key and the id_chave and cabin_data indexes
            ' are never copied.
            If varIndex <> "" _
                And varIndex <> "primary" _
               And varIndex <> "id_chave" _
               And varIndex <> "cabin_data" Then
                objConsultaD.Clear()

                varConsultaD = New MySqlDataAdapter("SHOW index from " & varTabelaAs &
                                                    " where key_name = @Indice ", ADOCom)
                varConsultaD.SelectCommand.Parameters.AddWithValue("@Indice", varIndex)
                varConsultaD.Fill(objConsultaD, "TabDest")
                If objConsultaD.Tables("TabDest").Rows.Count = 0 Then
                    varCampo = ""
                    ' SHOW INDEX gives one row per indexed column, so all rows with this key name
                    ' are joined. Rows nome and data give "ADD INDEX idx (nome, data)". Later rows
                    ' of the same key then find the index and are skipped. Only a plain INDEX is
                    ' created.
                    For Each varLinha As DataRow In objConsulta.Tables("TabOrigem").Rows
                        If LCase(varLinha("key_name").ToString) = varIndex Then
                            If varCampo <> "" Then varCampo = varCampo & ", "
                            varCampo = varCampo & varLinha("Column_name").ToString
                        End If
                    Next
                    varSQL = "Alter table " & varTabelaAs & " ADD INDEX " & varIndex & " (" & varCampo & ")"
                    Dim cmd4 As MySqlCommand
                    cmd4 = New MySqlCommand(varSQL, ADOCom)
                    cmd4.ExecuteNonQuery()
                End If
            End If
        Next

        f_Splash.LblStatus.Text = ""
    End Sub


    ''' <summary>
    ''' Copies every row of varTabela from the web connection into the same-named local table, in
    ''' pages of 500 ordered by Id. Rows are inserted one at a time without Id, so the local table
    ''' assigns its own. varTela chooses which form's label shows the running count. The loop ends
    ''' at the first empty page.
    ''' </summary>
    Public Sub PN_Inserts(ByVal varTabela As String, ByVal varTela As String)
        Dim varConsulta As MySqlDataAdapter
        Dim var_dt As DataTable
        Dim varCommandBuilder As MySqlCommandBuilder
        Dim PagInicial As Long = 0
        Dim varNovaLinha As DataRow
        Do While 0 = 0
            ' The offset grows by 500 each pass: LIMIT 0,500, then 500,500, and so on.
            varConsulta = New MySqlDataAdapter("Select * from " & varTabela & " Order by Id Limit " & PagInicial & ", 500",
                                               ADOComNet)
            var_dt = New DataTable
            varCommandBuilder = New MySqlCommandBuilder(varConsulta)
            var_dt.Clear()
            varConsulta.Fill(var_dt)
            If var_dt.Rows.Count = 0 Then Exit Do
            Dim varX As Integer
            For varX = 0 To var_dt.Rows.Count - 1
                If varTela = "atualizacoes" Then
                    f_Atualizacoes.LblStatus.Text = "Aguarde, baixando conteúdo necessário para o funcionamento do sistema ... " & PagInicial + varX
                Else
                    f_Splash.LblStatus.Text = "Aguarde, baixando conteúdo necessário para o funcionamento do sistema ... " & PagInicial + varX
                End If
                Application.DoEvents()

                ' This query is used to get the local table's schema for the adapter. Update then
                ' sends only the newly added row, because loaded rows stay unchanged.
                Dim varConsultaI As New MySqlDataAdapter("Select * from " & varTabela & " Where Id = 'Novo' ", ADOCom)
                Dim var_dtI As New DataTable
                Dim varCommandBuilderI As New MySqlCommandBuilder(varConsultaI)
                varConsultaI.Fill(var_dtI)
                varNovaLinha = var_dtI.NewRow
                var_dtI.Rows.Add(varNovaLinha)
                Dim varY As Integer
                For varY = 0 To var_dt.Columns.Count - 1
                    ' Every column except id is copied by name, so the local table must have each
                    ' source column.
                    If LCase(var_dt.Columns(varY).ColumnName) <> "id" Then
                        varNovaLinha(var_dt.Columns(varY).ColumnName) = var_dt.Rows(varX)(var_dt.Columns(varY).ColumnName)
                    End If
                Next
                ' GetUpdateCommand makes the builder generate its commands; Update then issues an
                ' INSERT for the added row.
                varCommandBuilderI.GetUpdateCommand()
                varConsultaI.Update(var_dtI)
            Next
            PagInicial = PagInicial + 500
        Loop

    End Sub

    ''' <summary>
    ''' Deletes any previous archive, downloads the current one from the server's executables folder
    ''' and installs it with Downloaded without ending this process. A failed delete, such as a
    ''' missing file, is only logged.
    ''' </summary>
    Public Sub Baixa_Cusco()

        Dim varArqDest As String = "PN-Cusco.rar"
        Dim varArqOri As String = App_Path() & "\Atualizacoes\" & varArqDest
        Try
            Kill(Path_Local(varArqOri))
        Catch ex As Exception
            GravaLogTXT("Cusco.TXT", Date.Now & " - Erro : " & ex.Message)
        End Try

        Web_Down("http://" & varServidorPNWeb & "/downs/executaveis/" & varArqDest, varArqOri)
        Call Downloaded(varArqDest, False)

    End Sub

    Public Sub Baixa_PNConector()
        ' The running connector is closed first so its executable can be replaced. The archive
        ' name goes through the default mapping in Downloaded.
        Call PNConector_Fechar()
        Dim varArqDest As String = "PNConector.rar"
        Dim varArqOri As String = App_Path() & "\Atualizacoes\" & varArqDest
        Try
            Kill(Path_Local(varArqOri))
        Catch ex As Exception
            GravaLogTXT("Cusco.TXT", Date.Now & " - Erro : " & ex.Message)
        End Try
        Web_Down("http://" & varServidorPNWeb & "/downs/executaveis/" & varArqDest, varArqOri)
        Call Downloaded(varArqDest, False)

    End Sub
    ''' <summary>
    ''' Starts the installed connector, waits three seconds and asks it for its version. It then
    ''' reads the last non-empty log line. When that line is from today and reports a V3. version
    ''' different from varVG_VersaoConecor, the ACBr build is downloaded.
    ''' </summary>
    Private Sub Verifica_Conector()
        If File.Exists(Path_Local("C:\VeltaTia\Sistema\PNConector.exe")) Then
            Try
                Process.Start(Path_Local("C:\VeltaTia\Sistema\PNConector.exe"))
            Catch ex As Exception
            End Try
            Call TempoMilisec(3000, False)
            Call Fiscal_NFe.PNConector_Versao()

            Dim varData As String = "Desconhecida"
            If File.Exists(Path_Local("C:\VeltaTia\Conector\Logs\Log.txt")) Then
                ' The monthly log is read after Log.txt, so when it exists its last non-empty line
                ' wins.
                For Each ln As String In File.ReadLines("C:\VeltaTia\Conector\Logs\Log.txt")
                    If Trim(ln) <> "" Then varData = ln
                Next
            End If
            If File.Exists(Path_Local("C:\VeltaTia\Conector\Logs\" & Format(Date.Now, "yyyy-MM") & ".txt")) = True Then
                For Each ln As String In File.ReadLines("C:\VeltaTia\Conector\Logs\" & Format(Date.Now, "yyyy-MM") & ".txt")
                    If Trim(ln) <> "" Then varData = ln
                Next
            End If
            ' The date is read as 10 characters starting at the second character and compared with
            ' today's short date. A line from another day, or the "Desconhecida" default, ends the
            ' check without updating.
            If Mid(varData, 2, 10) <> Date.Now.ToShortDateString Then
                Exit Sub
            End If
            If InStr(varData, "V3.") <> 0 Then
                ' The version runs from after the "V" up to the next ")", so "(V3.4.1)" gives
                ' "3.4.1".
                Dim varVersao As String = Mid(varData, InStr(varData, "V3.") + 1, 99)
                varVersao = Mid(varVersao, 1, InStr(varVersao, ")") - 1)
                If varVersao <> varVG_VersaoConecor Then
                    Baixa_PNConectorACBr()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Installs the ACBr connector build. MKDirSub is called on the archive path before the
    ''' download, and Downloaded maps PNConectorAC.rar to PNConector.exe. That replaces the same
    ''' executable and copies it to the system folder.
    ''' </summary>
    Public Sub Baixa_PNConectorACBr()
        Call PNConector_Fechar()
        Dim varArqDest As String = "PNConectorAC.rar"
        Dim varArqOri As String = App_Path() & "\Atualizacoes\" & varArqDest
        MKDirSub(varArqOri)
        Try
            Kill(Path_Local(varArqOri))
        Catch ex As Exception
            GravaLogTXT("Cusco.TXT", Date.Now & " - Erro : " & ex.Message)
        End Try
        Web_Down("http://" & varServidorPNWeb & "/downs/executaveis/" & varArqDest, varArqOri)
        Call Downloaded(varArqDest, False)

    End Sub


    ''' <summary>
    ''' Returns the next numeric code for varCampoCod. The "+ 0" sorts values numerically. varWhere
    ''' is appended as raw text after the table name, so it must begin with a space. With codes 1,
    ''' 2, 4 the default mode returns 5. Reuse mode counts up from 1 and returns the first gap, 3.
    ''' With no gap (1, 2, 3) it returns 4. An empty table gives 1.
    ''' </summary>
    Public Function Proximo_Codigo(varTabela As String, varCampoCod As String, Optional varWhere As String = "", Optional varReaproveitaVazios As Boolean = False) As String

        Dim varSQL As String = "Select " & varCampoCod & " from " & varTabela & varWhere & " Order by " & varCampoCod & " + 0"
        Dim varConsulta As New MySqlDataAdapter(varSQL, ADOCom)
        Dim Qtd_Registros As New DataSet
        varConsulta.Fill(Qtd_Registros, "TabelaFind")
        Dim varRegistros As Integer

        Dim varProximoCod As Long = 0
        Dim varNumerico As String
        Dim varRepetir As Boolean = False
        For varRegistros = 0 To Qtd_Registros.Tables("TabelaFind").Rows.Count - 1
            If IsNumeric(Qtd_Registros.Tables("TabelaFind").Rows(varRegistros)(varCampoCod).ToString) = True Then
                varNumerico = Qtd_Registros.Tables("TabelaFind").Rows(varRegistros)(varCampoCod).ToString
                ' Only values left unchanged by Somente_Numero count; any other text is skipped in
                ' both modes.
                If varNumerico = Somente_Numero(varNumerico) Then
                    If varReaproveitaVazios = False Then
                        ' Rows arrive in ascending numeric order, so the last qualifying value
                        ' wins and the result is the largest plus one.
                        varProximoCod = CDbl(varNumerico) * 1 + 1
                    Else
                        varProximoCod = varProximoCod + 1
                        If varProximoCod * 1 <> Somente_Numero(varNumerico) * 1 Then
                            varRepetir = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
        ' With no gap found the counter equals the last code, so one more is added.
        If varReaproveitaVazios = True And varRepetir = False Then varProximoCod = varProximoCod + 1
        If varProximoCod = 0 Then varProximoCod = 1
        Proximo_Codigo = varProximoCod
    End Function
    ''' <summary>
    ''' Always returns an empty string; none of the parameters are used.
    ''' </summary>
    Public Function Proximo_CodigoWeb(varTabela As String, varCampoCod As String, varAbrirConexao As Boolean, Optional varWhere As String = "", Optional varReaproveitaVazios As Boolean = False) As String

        Proximo_CodigoWeb = ""

    End Function

    ''' <summary>
    ''' Replaces a temporary Id_Chave with a permanent key built from the row's Id and the store
    ''' code. It also stamps cabup_data and returns the new key. It returns an empty string when no
    ''' row matches or the update fails.
    ''' </summary>
    Public Function BD_Id_Chave(varTabela As String, varTmpIdChave As String) As String
        BD_Id_Chave = ""
        Dim varSQL As String = "Select Id, Cabin_Loja from " & varTabela & " Where Id_Chave = @IdChave"
        Dim varConsulta As New MySqlDataAdapter(varSQL, ADOCom)
        varConsulta.SelectCommand.Parameters.AddWithValue("@IdChave", varTmpIdChave)
        Dim Qtd_Registros As New DataSet
        varConsulta.Fill(Qtd_Registros, "TabelaFind")
        Dim varRegistros As Integer
        If Qtd_Registros.Tables("TabelaFind").Rows.Count > 0 Then
            Dim varUpIdChave As String
            ' varRegistros is never assigned, so the first matched row is used. Id 57 with
            ' CodigoLoja "3" gives "00000057.3".
            varUpIdChave = " Id_Chave = '" & Format(CDbl(Qtd_Registros.Tables("TabelaFind").Rows(varRegistros)("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja) & "' "
            ' The timestamp format is yyyyMMdd-HHmmssfff, down to milliseconds.
            varUpIdChave = varUpIdChave & ", cabup_data = '" & Format(Date.Now, "yyyyMMdd-HHmmssfff") & "' "
            Dim varCMD_Update As MySqlCommand = New MySqlCommand("Update " & varTabela & " Set " & varUpIdChave & " Where Id_Chave = @IdChave", ADOCom)
            varCMD_Update.Parameters.AddWithValue("@IdChave", varTmpIdChave)
            Try
                varCMD_Update.ExecuteNonQuery()
            Catch ex As Exception
                ' A lost connection ends the whole program after the message. Other errors are
                ' shown, logged and make the function return an empty string.
                If InStr(ex.Message.ToLower, "connection must be valid and open") <> 0 Then
                    MsgBox("Houve perda de sinal na conexão com o servidor." & vbNewLine & "Verifique os equipamentos da rede : cabos, switch's, etc.", MsgBoxStyle.Critical, "Aviso de erro")
                    End
                Else
                    MsgBox("Erro com servidor : " & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Aviso de erro")
                End If
                Grava_Log_Net("Rede", "Id_Chave", "", ex.Message)
                Exit Function
            End Try

            ' The returned key is rebuilt the same way as the value written in the update above.
            BD_Id_Chave = Format(CDbl(Qtd_Registros.Tables("TabelaFind").Rows(varRegistros)("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja)
        End If
    End Function

End Module
