' Synchronizes the clientes, produtos and contas_rp tables in both directions between the
' ADOComBridge and ADOCom MySQL connections, and writes receivable installments from the payment
' form into Contas_RP. Atualiza_Bridge_Geral runs CorrecoesVersao and then calls
' Atualiza_Bridge_Tabela once per table. That routine first pulls recently changed rows from the
' bridge into ADOCom and then pushes ADOCom's recent rows to the bridge, comparing keydate so the
' newer copy wins. Status_Bridge reports progress on f_Balancas_Cad, which Atualiza_Bridge_Geral
' closes at the end. Junta_Arquivos appends one file to another through a hidden shell command.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Module BancoDados
    ''' <summary>
    ''' Company registration and address data, every field a string with no format checking.
    ''' </summary>
    Public Structure tyEmpresaXXXX
        Public CodigoLoja As String
        Public Nome As String
        Public NomeFantasia As String
        Public ApelidoPasta As String
        Public Telefone As String
        Public CNPJ As String
        Public InscEst As String
        Public InsMunicipal As String
        Public Endereco As String
        Public End_Numero As String
        Public End_Complemento As String
        Public End_Bairro As String
        Public End_Municipio As String
        Public Municipio_Cod As String
        Public End_UF As String
        Public End_CEP As String
        Public E_mail As String
        Public Site As String
        Public CRT As String
        Public RegimeApuracao As String
        Public TipoFranquia As String
    End Structure
    Public Class EmpresaDados
        Public _Apelido As String = ""
        Public Nome As String = ""
        Public NomeFantasia As String = ""
        Public CNPJ As String = ""
        Public Municipio As String = ""
        Public End_Rua As String = ""
        Public End_Numero As String = ""
        Public End_Bairro As String = ""
        Public End_Complemento As String = ""
        Public UF As String = ""
        Public Pais As String = ""
        Public Telefone As String = ""
        Public CRT As String = ""
        ''' <summary>
        ''' Unlike the other fields, this one has no initializer, so it starts as Nothing rather
        ''' than an empty string.
        ''' </summary>
        Public RegimeApuracao As String
        Public InscricaoEstadual As String = ""
        Public InscricaoMunicipal As String = ""
        Public CEP As String = ""
        Public Fax As String = ""
        Public E_mail As String = ""
        Public Site As String = ""

    End Class

    ''' <summary>
    ''' Appends the whole origin file to the end of the destination file and waits at most about 15
    ''' seconds for the shell to finish. It never reports whether the copy succeeded.
    ''' </summary>
    Public Sub Junta_Arquivos(ByVal varArquivoOrigem As String, ByVal varArquivoDestino As String)
        Dim varComando As System.Diagnostics.ProcessStartInfo
        Dim varExecuta As System.Diagnostics.Process
        Dim varDataTempo As DateTime

        varComando = New System.Diagnostics.ProcessStartInfo
        varComando.FileName = "cmd"
        ' Embedded double quotes are stripped so each path stays inside its own pair of quotes.
        ' For example, C:\a.txt and C:\b.txt give /c type "C:\a.txt" >> "C:\b.txt".
        varComando.Arguments = "/c type """ & Replace(varArquivoOrigem, """", "") & """ >> """ & Replace(varArquivoDestino, """", "") & """"
        varComando.WindowStyle = ProcessWindowStyle.Hidden

        varExecuta = Process.Start(varComando)
        Try

        varDataTempo = Date.Now
        ' The loop polls without sleeping. DateDiff counts whole seconds, so the timeout fires
        ' once more than 15 have passed. Reading ExitTime throws while the process is still
        ' running, so control falls into the Catch until the process exits; errors from the
        ' Responding check are ignored.
        Do Until 1 = 2
            If DateDiff(DateInterval.Second, varDataTempo, Date.Now) > 15 Then
                Exit Sub
            End If
            Try
                If varExecuta.ExitTime < Date.Now Then
                    Exit Sub
                End If
            Catch ex As Exception
                Try
                    If varExecuta.Responding = False Then
                        Exit Sub
                    End If
                Catch ex1 As Exception

                End Try
            End Try

        Loop
        Finally
            ' The Exit Sub paths sit inside the Try, so the handle is released on each of them.
            ' Dispose does not stop a shell that is still running.
            If varExecuta IsNot Nothing Then varExecuta.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The order matters: version corrections run first, then a 500 ms pause, then the three tables
    ''' in turn. Each table uses a window starting one day before varData, so 08:00 on one day syncs
    ''' rows whose keydate is from 08:00 the previous day onward.
    ''' </summary>
    Public Sub Atualiza_Bridge_Geral(ByVal varData As Date)

        Status_Bridge("Verificando bk contas_RP...")
        Call BancoDados.CorrecoesVersao("")

        TempoMilisec(500, False)

        Status_Bridge("Atualizando...")

        ' The one-day overlap re-reads rows that were already synced. The keydate comparisons
        ' inside Atualiza_Bridge_Tabela skip those that are not newer.
        Call Atualiza_Bridge_Tabela("clientes", "codigo", varData.AddDays(-1))
        Call Atualiza_Bridge_Tabela("produtos", "codigoproduto", varData.AddDays(-1))
        Call Atualiza_Bridge_Tabela("contas_rp", "bigkey", varData.AddDays(-1))

        ' Status_Bridge shows this form on every progress message, and it is closed once the last
        ' table is done.
        f_Balancas_Cad.Close()

    End Sub

    ''' <summary>
    ''' varTabela is used both as the SQL table name and for its special cases, and varCampoChave
    ''' names the key column. If the bridge connection cannot be opened, the routine returns
    ''' silently without syncing that table.
    ''' </summary>
    Private Sub Atualiza_Bridge_Tabela(ByVal varTabela As String, ByVal varCampoChave As String, ByVal varDataIni As Date)

        ' varTabOrig only changes the name shown in status messages, so contas_rp is displayed as
        ' "contas".
        Dim varTabOrig = varTabela

        If varTabela = "contas_rp" Then
            varTabOrig = "contas"
        End If

        Dim varStrConnect As String = ""

        ' Each call builds a fresh connection object. The previous call's connection was closed in
        ' its Finally block.
        ADOComBridge = New MySqlConnection(varStrConnect)
        Try
            ADOComBridge.Open()
        Catch ex As Exception
            Exit Sub
        End Try
        Try


        Dim varSql As String
        Dim varAdo As MySqlDataAdapter

        Dim varTabelaDown As DataTable
        Dim varTabelaUp As DataTable

        'Vou no remoto baixar dados LOCAL --------------------------------------------------------------------------
        varSql = "Select * from " & varTabela & "  where keydate >= '" & Format(varDataIni, "yyyy-MM-dd HH:mm:ss") & "' "
        ' Download phase: every bridge row whose keydate is at or after the window start, with the
        ' date written into the SQL as a yyyy-MM-dd HH:mm:ss literal.
        varAdo = New MySqlDataAdapter(varSql, ADOComBridge)

        varTabelaDown = New DataTable
        varAdo.Fill(varTabelaDown)
        Status_Bridge("Atualizando " & varTabela & " - baixando dados...")

        For i = 0 To varTabelaDown.Rows.Count - 1

            ' The counter shows the rows still to go. With 5 rows it reads 4, 3, 2, 1, 0.
            Status_Bridge("Baixando dados..." & vbCrLf & varTabOrig & " - " & varTabelaDown.Rows.Count - 1 - i)
            Application.DoEvents()

            varSql = "Select * from " & varTabela & " Where " & varCampoChave & " = @Chave "
            If varTabela = "contas_rp" Then
                If Not varTabelaDown.Rows(i).Item("Id_Chave").ToString = "" Then
                    varSql = varSql & " and Id_Chave = @IdChave "
                End If
            End If

            ' A row with an empty key is not written. Its message box blocks the loop until it is
            ' dismissed.
            If varTabelaDown.Rows(i).Item(varCampoChave).ToString = "" Then
                MsgBox("Erro de codificação DOWN : " & vbCrLf & varSql, MsgBoxStyle.Information, "Aviso")
            Else

                ' The adapter runs against ADOCom, and the MySqlCommandBuilder below derives the
                ' INSERT and UPDATE that Update runs from this single-table SELECT.
                Dim varDb_Dest As New MySqlDataAdapter(varSql, ADOCom)
                varDb_Dest.SelectCommand.Parameters.AddWithValue("@Chave", varTabelaDown.Rows(i).Item(varCampoChave).ToString)
                If varSql.Contains("@IdChave") Then
                    varDb_Dest.SelectCommand.Parameters.AddWithValue("@IdChave", varTabelaDown.Rows(i).Item("Id_Chave").ToString)
                End If
                Dim varTabConf As New DataTable
                varDb_Dest.Fill(varTabConf)
                Dim varUpd As New MySqlCommandBuilder(varDb_Dest)

                Dim varTabELinha As DataRow

                If varTabConf.Rows.Count > 0 Then
                    varTabELinha = varTabConf.Rows(0)
                    ' Newer wins: the local row is overwritten only when the bridge keydate is
                    ' strictly later, so rows with equal keydates from the overlap are left alone.
                    If varTabelaDown.Rows(i).Item("keydate") <= varTabELinha("keydate") Then
                        GoTo Proximo
                    End If
                Else  'Add novo registro...
                    ' A missing row is added with its key set here, because the column loop below
                    ' skips the key column.
                    varTabELinha = varTabConf.NewRow()
                    varTabConf.Rows.Add(varTabELinha)
                    varTabELinha.Item(varCampoChave) = varTabelaDown.Rows(i).Item(varCampoChave)
                End If


                ' Every local column is filled by name from the downloaded row, so the bridge
                ' table must have each of those columns or Item throws. For tables other than
                ' contas_rp, Id_Chave is built from the bridge row's id instead, so id 57 gives
                ' "IdNet.57".
                For x = 0 To varTabELinha.Table.Columns.Count - 1
                    Dim varNomeCol As String
                    varNomeCol = varTabELinha.Table.Columns(x).ColumnName

                    If varNomeCol.ToLower = varCampoChave.ToLower Then
                        GoTo Proximo_x
                    End If

                    If varTabela <> "contas_rp" Then
                        If varNomeCol.ToLower = "id_chave" Then
                            varTabELinha.Item(varNomeCol) = "IdNet." & varTabelaDown.Rows(i).Item("id")
                            GoTo Proximo_x
                        End If
                    End If

                    varTabELinha.Item(varNomeCol) = varTabelaDown.Rows(i).Item(varNomeCol)
Proximo_x:
                Next
                ' GetUpdateCommand makes the builder generate its commands before Update, which
                ' inserts Added rows and updates Modified ones.
                varUpd.GetUpdateCommand()
                varDb_Dest.Update(varTabConf)

            End If
Proximo:
        Next

        'Agora vou atualizar REMOTO ----------------------------------------------------------------------------------------------------
        Status_Bridge("Atualizando dados : " & varTabOrig & "...")

        ' Upload phase, read from ADOCom after the download. Rows just pulled in can fall in the
        ' same window, and they are then skipped below because their keydates are equal.
        varSql = "Select * from " & varTabela & "  where keydate >= '" & Format(varDataIni, "yyyy-MM-dd HH:mm:ss") & "' "
        varAdo = New MySqlDataAdapter(varSql, ADOCom)

        varTabelaUp = New DataTable
        varAdo.Fill(varTabelaUp)

        For i = 0 To varTabelaUp.Rows.Count - 1
            varSql = "Select * from " & varTabela & " Where " & varCampoChave & " = @Chave "

            Status_Bridge("Enviando dados..." & vbCrLf & varTabOrig & " - " & varTabelaUp.Rows.Count - 1 - i & vbCrLf & varTabelaUp.Rows(i).Item(varCampoChave).ToString)
            Application.DoEvents()

            ' For an empty key, when varSistemaVersao is "cusco", CorrecoesVersao runs instead of
            ' the message box, once for each such row.
            If varTabelaUp.Rows(i).Item(varCampoChave).ToString = "" Then
                If varSistemaVersao <> "cusco" Then
                    MsgBox("Erro de codificação UP : " & vbCrLf & varSql, MsgBoxStyle.Information, "Aviso")
                Else
                    Call BancoDados.CorrecoesVersao("")
                End If

            Else

                ' For contas_rp, the first lookup on the bridge must match both the key and
                ' Id_Chave when the local row has one.
                If varTabela = "contas_rp" Then
                    If Not varTabelaUp.Rows(i).Item("Id_Chave").ToString = "" Then
                        varSql = varSql & " and Id_Chave = @IdChave "
                    End If
                End If


                ' varInsert marks the second pass. A miss on the first query always re-queries by
                ' key alone, for every table. Only a miss on that second query leads to an insert.
                Dim varInsert As Boolean = False
SelectNovamente:
                ' A new adapter is built on each pass so its parameters match the current varSql.
                Dim varDb_Dest As New MySqlDataAdapter(varSql, ADOComBridge)
                varDb_Dest.SelectCommand.Parameters.AddWithValue("@Chave", varTabelaUp.Rows(i).Item(varCampoChave).ToString)
                If varSql.Contains("@IdChave") Then
                    varDb_Dest.SelectCommand.Parameters.AddWithValue("@IdChave", varTabelaUp.Rows(i).Item("Id_Chave").ToString)
                End If
                Dim varTabConf As New DataTable

                ' If the fill fails on a closed connection, it reopens and tries once more. If it
                ' fails with the connection still open, the error is raised again.
                Try
                    varDb_Dest.Fill(varTabConf)
                Catch ex As Exception
                    If ADOComBridge.State = ConnectionState.Closed Then
                        ADOComBridge.Open()
                        varDb_Dest.Fill(varTabConf)
                    Else
                        Throw
                    End If

                End Try

                Dim varUpd As New MySqlCommandBuilder(varDb_Dest)

                Dim varTabELinha As DataRow

                If varTabConf.Rows.Count > 0 Then
                    varTabELinha = varTabConf.Rows(0)
                    ' If the local row is not newer, nothing is copied. The exception is a
                    ' contas_rp row found by key alone on the second pass: the bridge row then
                    ' receives the local Id_Chave and is saved.
                    If varTabelaUp.Rows(i).Item("keydate") <= varTabELinha("keydate") Then
                        If varTabela = "contas_rp" Then
                            If varInsert = True Then
                                varTabELinha.Item("Id_Chave") = varTabelaUp.Rows(i).Item("Id_Chave")
                                varUpd.GetUpdateCommand()
                                varDb_Dest.Update(varTabConf)
                            End If
                        End If
                        GoTo Proximo1
                    End If

                Else  'Add novo registro...
                    If varInsert = True Then
                        GoTo Insert
                    End If

                    ' Drops the Id_Chave condition so the retry matches on the key column only.
                    varSql = "Select * from " & varTabela & " Where " & varCampoChave & " = @Chave "
                    varInsert = True
                    GoTo SelectNovamente

Insert:
                    Status_Bridge("Enviando dados..." & vbCrLf & varTabOrig & " - " & varTabelaUp.Rows.Count - 1 - i & vbCrLf & " New -> " & varTabelaUp.Rows(i).Item(varCampoChave).ToString)
                    Application.DoEvents()

                    If varTabela <> "contas_rp" Then
                        ' Before each new row is inserted into clientes or produtos, TempoMilisec
                        ' is called with 5000. No such call is made for contas_rp.
                        Call AFuncoes.TempoMilisec(5000, True)
                    End If

                    varTabELinha = varTabConf.NewRow()
                    varTabConf.Rows.Add(varTabELinha)
                    varTabELinha.Item(varCampoChave) = varTabelaUp.Rows(i).Item(varCampoChave)
                End If


                Status_Bridge("Enviando dados..." & vbCrLf & varTabOrig & " - " & varTabelaUp.Rows.Count - 1 - i & vbCrLf & " -> " & varTabelaUp.Rows(i).Item(varCampoChave).ToString)
                Application.DoEvents()
                ' Both the key and Id_Chave are skipped for every table here, so an existing
                ' bridge row keeps its Id_Chave and a new one gets none from this loop.
                For x = 0 To varTabELinha.Table.Columns.Count - 1
                    Dim varNomeCol As String
                    varNomeCol = varTabELinha.Table.Columns(x).ColumnName

                    If varNomeCol.ToLower = varCampoChave.ToLower Then
                        GoTo Proximo2
                    End If

                    If varNomeCol.ToLower = "id_chave" Then
                        GoTo Proximo2
                    End If

                    varTabELinha.Item(varNomeCol) = varTabelaUp.Rows(i).Item(varNomeCol)
Proximo2:
                Next
                varUpd.GetUpdateCommand()
                varDb_Dest.Update(varTabConf)
            End If
Proximo1:
        Next

        Finally
            ' The close also runs when Fill or Update throws, and the exception then reaches the
            ' caller.
            ADOComBridge.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Each call switches the form to tab index 3, shows it, reskins it and places it relative to
    ''' f_Principal. Left uses only f_Principal's width: with a width of 1200 and picUpload 300
    ''' wide, Left is 890. The DoEvents calls let the label repaint during long loops.
    ''' </summary>
    Public Sub Status_Bridge(ByVal varStatus As String)
        f_Balancas_Cad.tabI.SelectedIndex = 3
        f_Balancas_Cad.Show()
        Skin_Form(f_Balancas_Cad, 11)
        f_Balancas_Cad.Width = f_Balancas_Cad.picUpload.Width
        f_Balancas_Cad.Top = f_Principal.Top + 150
        f_Balancas_Cad.Left = f_Principal.Width - f_Balancas_Cad.Width - 10
        Application.DoEvents()
        f_Balancas_Cad.Select()
        f_Balancas_Cad.LblStatus.Text = varStatus
        Application.DoEvents()
    End Sub

End Module


Module BD_CReceber
    Private varGeradorChave As New Random
    ''' <summary>
    ''' Writes one Contas_RP receivable for each grdVencimentos row whose Vencimento cell is not
    ''' blank. The document, charge type, cost center and observation are read from the f_Pagamentos
    ''' controls.
    ''' </summary>
    Public Function Grava_ContaReceber(ByVal varIdReferencia As String, ByVal varCodigoParticipante As String, ByVal varCPFCNPJ As String) As Boolean

        Dim varTabELinha As DataRow

        For x = 0 To f_Pagamentos.grdVencimentos.Rows.Count - 1
            If Not f_Pagamentos.grdVencimentos.Rows(x).Cells("Vencimento").FormattedValue.ToString = "" Then
                ' One Random shared by the module is used, so rows written in quick succession
                ' draw from a single sequence.
                Dim random As Random = varGeradorChave

                Dim varId_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(random.Next(0, 999), "000")
                ' The query serves only to get the table layout. Fill supplies the columns, and
                ' the single row added to that table is inserted by Update.
                Dim varSqlPesq As String = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"

                Dim varDb_Pesq As New MySqlDataAdapter(varSqlPesq, ADOCom)
                Dim varTabConf As New DataTable
                Dim varUpd As New MySqlCommandBuilder(varDb_Pesq)

                varDb_Pesq.Fill(varTabConf)
                varTabELinha = varTabConf.NewRow()
                varTabConf.Rows.Add(varTabELinha)

                ' Id_Chave is yyMMdd, HHmmss, milliseconds padded to three digits and Random.Next(0, 999),
                ' which yields 0 to 998, padded to three digits. For example, 13:45:07.042 with a random 5
                ' ends in "134507042005". Length is always 18 characters.
                varId_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(random.Next(0, 999), "000")

                varTabELinha("Id_Chave") = varId_Chave
                varTabELinha("Id_Referencia") = varIdReferencia
                varTabELinha("Empresa") = varVG_Empresa.CodigoLoja

                varTabELinha("CodigoParticipante") = varCodigoParticipante
                ' A failure on this assignment is swallowed, so the receivable is still saved
                ' without CPFCNPJ.
                Try
                    varTabELinha("CPFCNPJ") = varCPFCNPJ
                Catch ex As Exception

                End Try

                varTabELinha("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
                varTabELinha("DataFaturamento") = Date.Now
                varTabELinha("TipoOC") = "C"
                varTabELinha("TipoRP") = "R"

                varTabELinha("NumeroDocumento") = f_Pagamentos.lblDocumento.Text
                varTabELinha("TipoCobranca") = f_Pagamentos.cboFC.Text
                varTabELinha("CCentroCusto") = f_Pagamentos.lblCentroCusto.Text
                Try
                    ' Parcela is the grid index plus one. If only rows 0 and 2 are filled, they
                    ' are saved as installments 1 and 3.
                    varTabELinha("Parcela") = x + 1
                Catch ex As Exception

                End Try

                ' CDate and CDbl parse the grid's displayed text using the current culture. The
                ' due date is then stored as yyyy-MM-dd text.
                varTabELinha("Vencimento") = Format(CDate(f_Pagamentos.grdVencimentos.Rows(x).Cells("Vencimento").FormattedValue.ToString), "yyyy-MM-dd")
                varTabELinha("Situacao") = "00"
                varTabELinha("ValorParcela") = CDbl(f_Pagamentos.grdVencimentos.Rows(x).Cells("ValorPrazo").FormattedValue.ToString)

                varTabELinha("Observacao") = f_Pagamentos.txtObservacao.Text

                varUpd.GetUpdateCommand()
                varDb_Pesq.Update(varTabConf)

                ' BD_Id_Chave is called only after Update has saved the row, with the table name
                ' and the new key.
                Call BD_Id_Chave("Contas_RP", varId_Chave)
            End If
        Next


    End Function

    ''' <summary>
    ''' Works like Grava_ContaReceber but over grdVencCartoes. The participant comes from each row's
    ''' CrtCodigo cell, and CPFCNPJ, CCentroCusto and Parcela are not set.
    ''' </summary>
    Public Function Grava_CartaoReceber(ByVal varIdReferencia As String) As Boolean

        Dim varTabELinha As DataRow

        For x = 0 To f_Pagamentos.grdVencCartoes.Rows.Count - 1
            If Not f_Pagamentos.grdVencCartoes.Rows(x).Cells("CrtVencimento").FormattedValue.ToString = "" Then

                Dim random As Random = varGeradorChave
                Dim varId_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(random.Next(0, 999), "000")
                Dim varSqlPesq As String = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"

                Dim varDb_Pesq As New MySqlDataAdapter(varSqlPesq, ADOCom)
                Dim varTabConf As New DataTable
                Dim varUpd As New MySqlCommandBuilder(varDb_Pesq)

                varDb_Pesq.Fill(varTabConf)
                varTabELinha = varTabConf.NewRow()
                varTabConf.Rows.Add(varTabELinha)

                ' The key is built in the same 18-character layout as in Grava_ContaReceber, from
                ' the same shared Random.
                varId_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(random.Next(0, 999), "000")

                varTabELinha("Id_Chave") = varId_Chave
                varTabELinha("Id_Referencia") = varIdReferencia
                varTabELinha("Empresa") = varVG_Empresa.CodigoLoja

                varTabELinha("CodigoParticipante") = f_Pagamentos.grdVencCartoes.Rows(x).Cells("CrtCodigo").FormattedValue.ToString
                varTabELinha("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
                varTabELinha("DataFaturamento") = Date.Now
                varTabELinha("TipoOC") = "C"
                varTabELinha("TipoRP") = "R"

                varTabELinha("NumeroDocumento") = f_Pagamentos.lblDocumento.Text
                varTabELinha("TipoCobranca") = f_Pagamentos.cboFC.Text

                varTabELinha("Vencimento") = Format(CDate(f_Pagamentos.grdVencCartoes.Rows(x).Cells("CrtVencimento").FormattedValue.ToString), "yyyy-MM-dd")
                varTabELinha("Situacao") = "00"
                varTabELinha("ValorParcela") = CDbl(f_Pagamentos.grdVencCartoes.Rows(x).Cells("CrtValorPrazo").FormattedValue.ToString)

                varTabELinha("Observacao") = f_Pagamentos.txtObservacao.Text


                varUpd.GetUpdateCommand()
                varDb_Pesq.Update(varTabConf)

                Call BD_Id_Chave("Contas_RP", varId_Chave)
            End If
        Next

    End Function


End Module
