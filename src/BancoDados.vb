Imports MySql.Data.MySqlClient
Imports scg = System.Collections.Generic
Imports System.IO
Imports Microsoft.Win32
Imports System.Net

Partial Module BancoDados

    Public Sub BDVerifica_Tabelas(ByVal varTela As String)
        ' CorrecoesVersao runs before any connection is attempted, for every system value except
        ' "KontroXML", and its failures are not caught by the Try below.
        If varSistemaVersao <> "KontroXML" Then CorrecoesVersao(varTela)

        Try
            '1- Atualiza esquema das tabelas
            If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Conectando VeltaTia... "
            Application.DoEvents()

            ' Every query against the remote catalog below runs through ADOComNet. If this
            ' connection cannot be made, the routine shows the "(1)" notice and returns without
            ' checking tables or files.
            If ConectaBancoWebPN(varServidorPNWebTabModelo, False) = True Then
                If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Verificando atualizações... "
                Application.DoEvents()
                '2 - Verifica existencia de versao do sistema
tabVersoes:
                ' Only the first matching "exe" row is read. If no row exists for this system, the
                ' executable update is skipped and table checking continues.
                Dim SelectTab As String = "Select * from _tabelas Where nome = 'exe' and Sistema = @Sistema"
                Dim TabelaExe As MySqlDataAdapter = New MySqlDataAdapter(SelectTab, ADOComNet)
                TabelaExe.SelectCommand.Parameters.AddWithValue("@Sistema", varSistemaVersao)
                Dim TabDsExe As DataSet = New DataSet
                TabelaExe.Fill(TabDsExe, "TabelaExe")
                If TabDsExe.Tables("TabelaExe").Rows.Count > 0 Then
                    'Se a versao do sistema esta diferente do site, faz download do executavel para atualizacao
                    If TabDsExe.Tables("TabelaExe").Rows(0).Item("Versao") <> f_Sobre.LblVersaoBuild.Text Then
                        Try
                            ' Removes a leftover setup file from an earlier run. The error raised
                            ' when the file is absent is swallowed on purpose.
                            Kill(Path_Local("C:\VeltaTia\P.Auxiliares\Setup_PNet\SetupG.exe"))
                        Catch ex As Exception

                        End Try
                        ' For this system the update is a full replace-and-restart.
                        ' Atualiza_KontroXML ends the process, so the Exit Sub only matters if
                        ' that call returns.
                        If varSistemaVersao = "KontroXML" Then
                            Atualiza_KontroXML()
                            Exit Sub
                        End If
                        ' Unlike the branch above, this path returns here and the table and file
                        ' checks still run afterwards.
                        Atualiza_Versao_EXE(TabDsExe.Tables("TabelaExe").Rows(0).Item("Observacao"))
                    End If
                End If

                '2 - Verifica existencia de versao do ConectorAC
                SelectTab = "Select * from _tabelas Where nome = 'exe' and Sistema = 'conectorac'"
                ' This query has no system parameter, so the same conector row is read whatever
                ' varSistemaVersao holds. The result goes into the same DataSet under a second
                ' table name.
                TabelaExe = New MySqlDataAdapter(SelectTab, ADOComNet)
                TabelaExe.Fill(TabDsExe, "ConectorAC")
                If TabDsExe.Tables("ConectorAC").Rows.Count > 0 Then
                    'Se a versao do Conector esta diferente do site, faz download do executavel para atualizacao
                    varVG_VersaoConecor = TabDsExe.Tables("ConectorAC").Rows(0).Item("Versao").ToString
                    Verifica_Conector()
                End If

                ''Verifica versao das tabelas referente ao Patrocinador
                Dim varNIncTab As String = f_Sobre.lblPadraoBD.Text
                ' Bronze and silver editions share the gold table list, so all three check the
                ' same schema rows in _tabelas.
                If varNIncTab = "bronze" Then varNIncTab = "gold"
                If varNIncTab = "silver" Then varNIncTab = "gold"
                ' Rows named exe, docs or arq describe downloads rather than database tables, so
                ' they are left out of the schema loop.
                Dim SelectTab01 As String = "Select * from _tabelas Where nome <> 'exe' and nome <> 'docs' and nome <> 'arq' and Sistema = @Sistema"
                Dim Tabela01 As MySqlDataAdapter = New MySqlDataAdapter(SelectTab01, ADOComNet)
                Tabela01.SelectCommand.Parameters.AddWithValue("@Sistema", varNIncTab)
                Dim TabDs01 As DataSet = New DataSet
                Tabela01.Fill(TabDs01, "Tabela01")

                ' The local connection ADOCom is needed for SHOW TABLE STATUS, CREATE and ALTER
                ' below. It is opened only if it is currently closed.
                If ADOCom.State = ConnectionState.Closed Then
                    Call ConectaBanco(15) '#### Conexao 15 - Em Config BD
                End If

                Dim TabDest As DataSet = New DataSet 'Tabela de Varredura verificador
                Dim varNomeTab, varNomeTabAs, varObs As String
                ' Each catalog row is one local table. Nome drives creation, comparison and
                ' seeding, while NomeAs, or Nome when NomeAs is blank, is the actual local table
                ' name that is looked up and stamped.
                For qtd_Reg As Integer = 0 To TabDs01.Tables("Tabela01").Rows.Count - 1
                    varNomeTab = TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("Nome").ToString
                    varNomeTabAs = TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("NomeAs").ToString
                    If varNomeTabAs = "" Then varNomeTabAs = varNomeTab
                    ' The scratch DataSet is reused for every table. Clearing it keeps the row
                    ' count below limited to the current table.
                    TabDest.Clear()
                    Dim Tabela02 As MySqlDataAdapter = New MySqlDataAdapter("Show table status where name = @Nome ", ADOCom)
                    Tabela02.SelectCommand.Parameters.AddWithValue("@Nome", varNomeTabAs)
                    Tabela02.Fill(TabDest, "TabDest")
                    varObs = TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("Observacao").ToString

                    ' No status row means the table does not exist locally. It is created,
                    ' optionally seeded, then stamped with the catalog version.
                    If TabDest.Tables("TabDest").Rows.Count = 0 Then
                        BDCria_Tabela(varNomeTab, varNomeTabAs)
                        ' Both "CIns," and "ICreat," seed a newly created table. Only "CIns," also
                        ' reseeds during later updates.
                        If InStr(varObs, "CIns,") <> 0 Then PN_Inserts(varNomeTab, "splash")
                        If InStr(varObs, "ICreat,") <> 0 Then PN_Inserts(varNomeTab, "splash")
                        ' The table COMMENT stores the installed schema version, which the
                        ' comparison branch reads on the next start. The table name is
                        ' concatenated because identifiers cannot be bound as parameters.
                        SelectTab01 = "Alter table " & varNomeTabAs & " COMMENT = @Versao"
                        Dim ComandoMySQL3 As MySqlCommand = New MySqlCommand(SelectTab01, ADOCom)
                        ComandoMySQL3.Parameters.AddWithValue("@Versao", TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("Versao").ToString)
                        ComandoMySQL3.ExecuteNonQuery()
                    Else
                        ' An existing table with no version comment is left untouched: no
                        ' comparison is made and no stamp is written. Only a status message is
                        ' shown, followed by the TempoMilisec call.
                        If TabDest.Tables("TabDest").Rows(0).Item("comment").ToString = "" Then
                            If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Não atualizou tabela ... " & varNomeTabAs
                            TempoMilisec(1500, True)
                        Else
                            Dim varComment As String = TabDest.Tables("TabDest").Rows(0).Item("comment").ToString
                            ' Only the text before the first semicolon counts as the version. For
                            ' example, a comment of "7;extra" compares as "7".
                            If InStr(varComment, ";") <> 0 Then varComment = Mid(varComment, 1, InStr(varComment, ";") - 1)

                            ' Any mismatch, older or newer, triggers BDCompara_Tabela followed by
                            ' the data actions flagged in Observacao.
                            If varComment <> TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("Versao").ToString Then
                                If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Atualizando tabela ... " & varNomeTabAs
                                Application.DoEvents()

                                BDCompara_Tabela(varNomeTab, varNomeTabAs)

                                ' The trailing comma makes matching exact per flag. "CDel," does
                                ' not match inside "CDel-PN,", because there a hyphen follows
                                ' "CDel".
                                If InStr(varObs, "CDel,") <> 0 Then
                                    Dim ComandoMySQL As MySqlCommand = New MySqlCommand("Truncate " & varNomeTab, Bancodados.ADOCom)
                                    ComandoMySQL.ExecuteNonQuery()
                                End If

                                ' Removes only rows whose Status_Rede is 'FPN' and keeps the rest.
                                ' It runs before the "CIns," inserts so that freshly seeded rows
                                ' are not deleted.
                                If InStr(varObs, "CDel-PN,") <> 0 Then
                                    Dim ComandoMySQL As MySqlCommand = New MySqlCommand("Delete from  " & varNomeTab & " Where Status_Rede = 'FPN' ", Bancodados.ADOCom)
                                    ComandoMySQL.ExecuteNonQuery()
                                End If

                                If InStr(varObs, "CIns,") <> 0 Then PN_Inserts(varNomeTab, "splash")

                                ' The stamp is written last. If the comparison or a data step
                                ' throws, the catch exits with the old comment still in place, so
                                ' the same table is processed again on the next run.
                                SelectTab01 = "Alter table " & varNomeTabAs & " COMMENT = @Versao"
                                Dim ComandoMySQL3 As MySqlCommand = New MySqlCommand(SelectTab01, ADOCom)
                                ComandoMySQL3.Parameters.AddWithValue("@Versao", TabDs01.Tables("Tabela01").Rows(qtd_Reg).Item("Versao").ToString)
                                ComandoMySQL3.ExecuteNonQuery()
                            End If
                        End If
                    End If
                Next
            Else
                If varSistemaVersao <> "cusco" Then MsgBox("Não foi possível verificar atualizações. (1)", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception stops the whole check, including Confere_Arquivos. The message is
            ' suppressed when the system value is "cusco".
            If varSistemaVersao <> "cusco" Then MsgBox("Não foi possível verificar atualizações. (2)" & ex.Message, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

        ' Reached only after every table has been processed without error. The file check opens
        ' its own remote connection.
        Confere_Arquivos(varTela)
        Try
            ' The status form may not be open; a failure to close it is ignored.
            f_Status.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Atualiza_KontroXML()
        ' The archive is copied from a network share, overwriting any previous copy in the
        ' application folder.
        My.Computer.FileSystem.CopyFile("\\203.0.113.10\FTP-Programas\#Temp\PN-SistemaInterno.rar", String.Concat(App_Path(), "\PN-SistemaInterno.rar"), True)

        ' Errors are ignored here so that having no *.old files does not stop the update.
        On Error Resume Next

        ' Old backups are deleted before the current executable is renamed. This keeps a same-day
        ' rerun from colliding with an existing dated backup and prevents the new backup from
        ' being deleted.
        Kill(Path_Local(App_Path() & "\*.old"))

        On Error GoTo 0
        ' RenameFile takes only a new file name, so the backup stays in the application folder,
        ' named PN-SistemaInterno followed by the yyyyMMdd date and ".old". Renaming frees the
        ' original name for the extracted executable.
        If File.Exists(Path_Local(String.Concat(App_Path(), "\PN-SistemaInterno.exe"))) Then My.Computer.FileSystem.RenameFile(String.Concat(App_Path(), "\PN-SistemaInterno.exe"), String.Concat("PN-SistemaInterno".Replace(".", "-"), Format(Now, "yyyyMMdd"), ".old"))

        ' Extraction writes the new executable into the application folder under the name freed by
        ' the rename.
        RAR_Descompacta(String.Concat(App_Path(), "\PN-SistemaInterno.rar"), App_Path)
        ' The new executable is started and the bare End that follows terminates this process
        ' immediately, without normal form shutdown.
        Process.Start(Path_Local(String.Concat(App_Path(), "\PN-SistemaInterno.exe")))
        End

    End Sub

    Private Sub Atualiza_Versao_EXE(ByVal varArquivoDown As String)
        ' Downloads go into an Atualizacoes subfolder of the application path, under the file name
        ' taken from the catalog's Observacao field.
        Dim varArqDown As String = App_Path() & "\Atualizacoes\" & varArquivoDown
        Try
            ' MkDir fails when the folder already exists. That error is only logged, so later runs
            ' still proceed.
            MkDir(Path_Local(App_Path() & "\Atualizacoes"))
        Catch ex As Exception
            GravaLogTXT("Cusco.TXT", CStr(Date.Now) + " - Erro : " + ex.Message)
        End Try
        Try
            ' Deletes a copy from a previous attempt before downloading. Failure, such as the file
            ' being missing, is only logged.
            Kill(Path_Local(varArqDown))
        Catch ex As Exception
            GravaLogTXT("Cusco.TXT", CStr(Date.Now) + " - Erro : " + ex.Message)
        End Try

        ' For this system value, the source URL and destination path are written to the text log
        ' before downloading.
        If varSistemaVersao = "cusco" Then
            Dim varDownTemp As String = "http://" & varServidorPNWeb & "/downs/executaveis/" & varArquivoDown
            varDownTemp = varDownTemp & " -> " & varArqDown
            GravaLogTXT("Cusco.TXT", CStr(Date.Now) + " - Atualizando versão : " & varDownTemp)
        End If
        ' After a successful download, control passes to Downloaded with the file name. On failure
        ' the user is told, and a network log entry is attempted.
        If Web_Down("http://" & varServidorPNWeb & "/downs/executaveis/" & varArquivoDown, varArqDown) Then
            Downloaded(varArquivoDown, True)
        Else
            MsgBox("Não foi possível atualizar o sistema.", MsgBoxStyle.Information, "Aviso")
            ' The remote log call sits in its own Try so that a logging failure cannot stop the
            ' rest of the startup check.
            Try
                Grava_Log_Net("Atualizacao", "ErroDown", "", "Não atualizou o sistema.")
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Sub Confere_Arquivos(ByVal varTela As String)
        Try
            If ConectaBancoWebPN(varServidorPNWebTabModelo, False) = True Then
                'Verifica Arquivos atualizados
                If varTela = "f_Splash" Then f_Splash.LblStatus.Text = "Verificando arquivos ... "
                Application.DoEvents()

                ' Picks 'ini' entries for this system plus shared 'geral' entries. The "cusco"
                ' value reads only its own entries.
                Dim varSQLD2 As String = "Select * from _arquivos Where (Sistema = @Sistema or Sistema = 'geral') and TipoArq = 'ini' Order by Id Desc "
                If varSistemaVersao = "cusco" Then varSQLD2 = "Select * from _arquivos Where (Sistema = @Sistema) and TipoArq = 'ini' Order by Id Desc "

                ' The query is wrapped so that each nome keeps only its highest Id row. For
                ' example, rows with Id 4 and Id 9 for the same nome reduce to Id 9. The single
                ' @Sistema value fills both copies of the inner query.
                varSQLD2 = "select t.* from (" & varSQLD2 & ") as t inner join (select t3.nome, max(t3.Id) as MaxId from (" & varSQLD2 & ") as t3 group by t3.nome) as m on m.MaxId = t.Id"
                Dim TabelaVerif As MySqlDataAdapter = New MySqlDataAdapter(varSQLD2, ADOComNet)
                TabelaVerif.SelectCommand.Parameters.AddWithValue("@Sistema", varSistemaVersao)
                Dim TabDsVerif As DataTable = New DataTable
                TabelaVerif.Fill(TabDsVerif)

                Dim varNomeArq, varNomeArqAs, varNomeLocDown, varVersao As String
                For rowref = 0 To TabDsVerif.Rows.Count - 1
                    varNomeArq = TabDsVerif.Rows(rowref).Item("Nome").ToString
                    varNomeArqAs = TabDsVerif.Rows(rowref).Item("NomeAs").ToString
                    varVersao = TabDsVerif.Rows(rowref).Item("Versao").ToString
                    varNomeLocDown = TabDsVerif.Rows(rowref).Item("LocalDown").ToString
                    ' Guarantees a leading backslash so the name can be appended directly to
                    ' App_Path. For example, "cfg\a.ini" becomes "\cfg\a.ini".
                    If LeftPN(varNomeArqAs, 1) <> "\" Then varNomeArqAs = "\" & varNomeArqAs
                    Dim varArqDestino As String = App_Path() & varNomeArqAs
                    ' For archive sources, varNomeArqAs becomes the local name with its extension
                    ' replaced by RAR, so "\cfg\a.ini" becomes "\cfg\a.RAR". For other sources it
                    ' is cleared, meaning the download goes straight to the destination.
                    If RigthPN(LCase(varNomeLocDown), 3) = "rar" Then
                        varNomeArqAs = LeftPN(varNomeArqAs, InStrRev(varNomeArqAs, ".")) & "RAR"
                    Else
                        varNomeArqAs = ""
                    End If
                    Try
                        Kill(Path_Local(App_Path() & varNomeArqAs))
                    Catch ex As Exception

                    End Try
                    ' The installed version of each file is read from the Arquivos section of the
                    ' ini file, keyed by Nome. It defaults to "0" when absent, which forces a
                    ' first download.
                    Dim varVersInstal As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Arquivos", varNomeArq, "0")
                    If varVersInstal <> varVersao Then
                        ' Archives are downloaded into the Atualizacoes folder and extracted into
                        ' the application folder. Plain files overwrite varArqDestino directly.
                        Dim varArqDown As String = App_Path() & "\Atualizacoes" & varNomeArqAs
                        If varNomeArqAs = "" Then varArqDown = varArqDestino
                        If Web_Down("http://" & varServidorPNWeb & varNomeLocDown, varArqDown) Then
                            If RigthPN(LCase(varNomeArqAs), 3) = "rar" Then RAR_Descompacta(varArqDown, App_Path())
                        Else
                            MsgBox("Não foi possível baixar arquivos. (" & varNomeLocDown & ")" & Chr(13) & Chr(10) & "Verifique sua intenet e reinicie o sistema.", MsgBoxStyle.Information, "Aviso")
                            ' Stops at the first failed download without recording its version, so
                            ' that file and the rest are retried on the next start.
                            Exit Sub
                        End If
                        ' The new version is recorded only after a successful download, and
                        ' extraction where applicable. A later run with an equal version therefore
                        ' skips the file.
                        cConfig_Ini.ConfigSet(App_Path() & "\VeltaTia.ini", "Arquivos", varNomeArq, varVersao)
                    End If
                Next
            Else
                If varSistemaVersao <> "cusco" Then MsgBox("Não foi possível verificar arquivos. (1)", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors end the file check. The message is suppressed for the two listed system
            ' values.
            If varSistemaVersao <> "cusco" And varSistemaVersao <> "veltatia - interno" Then MsgBox("Não foi possível verificar arquivos. (2)" & ex.Message, MsgBoxStyle.Information, "Aviso")
        End Try
    End Sub

    Public Sub Baixar_Docs(ByVal varTipoDoc As String)
        Return
        If varVeltaTiaLocal = True Then
            If cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BaixarDocs", "0") = "0" Then Exit Sub
            If cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BaixarDocs", "0") = "SA" Then Exit Sub
        End If

        f_Splash.LblStatus.Text = "Conectando ao servidor .... d1"
        Application.DoEvents()
        If ConectaBancoWebPN(varServidorPNWebTabModelo, False) = False Then Exit Sub

        f_Splash.LblStatus.Text = "Conectando ao servidor .... d2"
        Application.DoEvents()
        On Error Resume Next
        MkDir(Path_Local(App_Path() & "\Docs"))
        On Error GoTo 0

        'Versao Banco
        Dim varNIncTab As String = f_Sobre.lblPadraoBD.Text
        If varNIncTab = "bronze" Then varNIncTab = "gold"
        If varNIncTab = "silver" Then varNIncTab = "gold"
        Dim Tabela As MySqlDataAdapter = New MySqlDataAdapter
        Dim TabelaDs As DataTable = New DataTable
        Dim SelectTab As String = "Select * from _tabelas Where nome = '" & varTipoDoc & "' and Sistema = '" & varNIncTab & "'"
        Dim TabelaWeb As MySqlDataAdapter = New MySqlDataAdapter(SelectTab, ADOComNet)
        Dim TabelaDsWeb As DataTable = New DataTable
        f_Splash.LblStatus.Text = "Conectando ao servidor .... d3"
        Application.DoEvents()
        TabelaWeb.Fill(TabelaDsWeb)
        f_Splash.LblStatus.Text = "Conectando ao servidor .... d4"
        Application.DoEvents()
        Dim varNomeArq, varVersao, varNomeLocDown As String
        Dim varNomeArqLocal As String
        For rowref = 0 To TabelaDsWeb.Rows.Count - 1

            varNomeArq = TabelaDsWeb.Rows(rowref).Item("NomeAs").ToString
            varVersao = TabelaDsWeb.Rows(rowref).Item("Versao").ToString
            varNomeLocDown = TabelaDsWeb.Rows(rowref).Item("Observacao").ToString
            Tabela = New MySqlDataAdapter("Select * from arquivos_docs Where Terminal = '" & f_Terminal.LblTerminal.Text & "' and NomeDoc = '" & varNomeArq.Replace("\", "_") & "'", ADOCom)
            TabelaDs.Clear()
            Tabela.Fill(TabelaDs)
            varNomeArqLocal = varNomeArq
            If InStr(varNomeArq, ":\") = 0 Then varNomeArqLocal = App_Path() & varNomeArq
            If TabelaDs.Rows.Count > 0 Then
                If TabelaDs.Rows(0).Item("Versao") <> varVersao Then
                    'Se for RAR não baixa , apenas atualiza registro
                    If RigthPN(LCase(varNomeLocDown), 3) = "rar" Then
                        If f_Sobre.LblModo.Text = "Testes" Then
                            MsgBox("Modo TESTES, down RAR : " & varNomeLocDown, MsgBoxStyle.Information, "Aviso")
                            Dim comandoMySQL6 As New MySqlCommand("Insert into arquivos_docs set " _
                                   & "Terminal = '" & f_Terminal.LblTerminal.Text & "'" _
                                   & ", NomeDoc = '" & varNomeArq.Replace("\", "_") & "'" _
                                   & ", Versao = '" & varVersao & "'", ADOCom)
                            comandoMySQL6.ExecuteNonQuery()
                            Continue For
                        End If
                    End If
                    If Web_Down("http://" & varServidorPNWeb & varNomeLocDown, varNomeArqLocal) = True Then
                        If RigthPN(LCase(varNomeLocDown), 3) = "rar" Then
                            Dim varPosic As Integer = InStrRev(varNomeArqLocal, "\")
                            RAR_Descompacta(varNomeArqLocal, LeftPN(varNomeArqLocal, varPosic))
                        End If

                        Dim comandoMySQL6 As New MySqlCommand("update arquivos_docs set " _
                                   & "Terminal = '" & f_Terminal.LblTerminal.Text & "'" _
                                   & ", NomeDoc = '" & varNomeArq.Replace("\", "_") & "'" _
                                   & ", Versao = '" & varVersao & "' Where Id = '" & TabelaDs.Rows(0).Item("Id") & "'", ADOCom)
                        comandoMySQL6.ExecuteNonQuery()
                    End If
                End If
            Else
                If RigthPN(LCase(varNomeLocDown), 3) = "rar" Then
                    If f_Sobre.LblModo.Text = "Testes" Then
                        MsgBox("Modo TESTES, down RAR : " & varNomeLocDown, MsgBoxStyle.Information, "Aviso")
                        Dim comandoMySQL6 As New MySqlCommand("Insert into arquivos_docs set " _
                            & "Terminal = '" & f_Terminal.LblTerminal.Text & "'" _
                            & ", NomeDoc = '" & varNomeArq.Replace("\", "_") & "'" _
                            & ", Versao = '" & varVersao & "'", ADOCom)
                        comandoMySQL6.ExecuteNonQuery()
                        Continue For
                    End If
                End If
                If Web_Down("http://" & varServidorPNWeb & varNomeLocDown, varNomeArqLocal) = True Then
                    If RigthPN(LCase(varNomeLocDown), 3) = "rar" Then
                        Dim varPosic As Integer = InStrRev(varNomeArqLocal, "\")
                        RAR_Descompacta(varNomeArqLocal, LeftPN(varNomeArqLocal, varPosic))
                    End If

                    Dim comandoMySQL6 As New MySqlCommand("Insert into arquivos_docs set " _
                                       & "Terminal = '" & f_Terminal.LblTerminal.Text & "'" _
                                       & ", NomeDoc = '" & varNomeArq.Replace("\", "_") & "'" _
                                       & ", Versao = '" & varVersao & "'", ADOCom)
                    comandoMySQL6.ExecuteNonQuery()
                End If
            End If
        Next
    End Sub

    Private Sub dpc(sender As Object, e As DownloadProgressChangedEventArgs) Handles httpClient.DownloadProgressChanged
        ' Progress events come from httpClient. DoEvents lets the splash label repaint while the
        ' download continues.
        f_Splash.LblStatus.Text = "Baixando atualização do sistema ... " & e.ProgressPercentage & "%"
        Application.DoEvents()
    End Sub

End Module
