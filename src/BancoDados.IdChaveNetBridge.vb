' Rewrites record keys and copies rows between MySQL tables through module-level connections. The
' two key functions look up a row by its current Id_Chave, build a new key from that row's numeric
' Id and the store code in varVG_Empresa.CodigoLoja, and write it back with a timestamp before
' returning it. They differ only in the connection used and in lowercasing the table name.
' BD_TableUpdate upserts each row of an in-memory DataTable into a destination table on ADOCom,
' matching rows by a caller-chosen id column.
Imports System
Imports System.Media
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports MySql.Data.MySqlClient


Partial Module BancoDados
#Region "Declaracoes"
#Region "Variaveis Publicas de Uso Comum"
#End Region
#End Region

#Region "Procedimentos"

    ''' <summary>
    ''' Returns Nothing when no row has the given key, so callers cannot tell a missing row from a
    ''' failed update by the result alone.
    ''' </summary>
    Public Function BD_Id_ChaveNet(varTabela As String, varTmpIdChave As String) As String
        Dim varSQL As String = "Select Id, Cabin_Loja from " & varTabela & " Where Id_Chave = @IdChave"
        Dim adpTmpVD As MySqlDataAdapter = New MySqlDataAdapter(varSQL, ADOComNet)
        adpTmpVD.SelectCommand.Parameters.AddWithValue("@IdChave", varTmpIdChave)
        Dim dtsTmpVD As DataSet = New DataSet
        Dim cmdTmpVD As MySqlCommand
        Dim lngi As Integer

        ' The results go into a table named TabelaFind, which the lines below read back by that
        ' name.
        adpTmpVD.Fill(dtsTmpVD, "TabelaFind")

        If dtsTmpVD.Tables("TabelaFind").Rows.Count > 0 Then
            Dim varSQLUpdate As String
            ' lngi is never assigned, so the Id comes from row 0. For example, Id 42 with
            ' CodigoLoja "3" gives 00000042.3. Val reads only the leading number of the store
            ' code, so "007" becomes 7. Ids longer than eight digits are printed in full.
            varSQLUpdate = " Id_Chave = '" & Format(CDbl(dtsTmpVD.Tables("TabelaFind").Rows(lngi).Item("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja) & "' "
            ' The update timestamp is written in a sortable text form down to milliseconds.
            varSQLUpdate = varSQLUpdate & ", cabup_data = '" & Format(Date.Now, "yyyyMMdd-HHmmssfff") & "' "
            ' The WHERE still matches the old key, so every row sharing that key receives the same
            ' new key.
            cmdTmpVD = New MySqlCommand("Update " & varTabela & " Set " & varSQLUpdate & " Where Id_Chave = @IdChave", ADOComNet)
            cmdTmpVD.Parameters.AddWithValue("@IdChave", varTmpIdChave)

            Try
                cmdTmpVD.ExecuteNonQuery()
            Catch ex As Exception
                ' A lost connection ends the whole program. Any other error is shown, and the
                ' function returns Nothing.
                If InStr(ex.Message.ToLower, "connection must be valid and open") Then
                    MsgBox("Houve perda de sinal na conexão com o servidor." & vbNewLine & "Verifique os equipamentos da rede : cabos, switch's, etc.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso de erro")
                    End
                Else
                    MsgBox("Erro com servidor : " & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso de erro")
                    Return Nothing
                End If
            End Try

            ' The new key is returned only when the update succeeded.
            Return (Format(CDbl(dtsTmpVD.Tables("TabelaFind").Rows(lngi).Item("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja))
        End If
        Return Nothing
    End Function

    Public Function BD_Id_ChaveSvrBridge(varTabela As String, varTmpIdChave As String) As String
        ' Apart from using ADOComBridge, lowercasing the table name is the only difference from
        ' BD_Id_ChaveNet.
        varTabela = LCase(varTabela)
        Dim varSQL As String = "Select Id, Cabin_Loja from " & varTabela & " Where Id_Chave = @IdChave"
        Dim adpTmpVD As MySqlDataAdapter = New MySqlDataAdapter(varSQL, ADOComBridge)
        adpTmpVD.SelectCommand.Parameters.AddWithValue("@IdChave", varTmpIdChave)
        Dim dtsTmpVD As DataSet = New DataSet
        Dim cmdTmpVD As MySqlCommand
        Dim lngi As Integer

        adpTmpVD.Fill(dtsTmpVD, "TabelaFind")

        If dtsTmpVD.Tables("TabelaFind").Rows.Count > 0 Then
            Dim varSQLUpdate As String
            varSQLUpdate = " Id_Chave = '" & Format(CDbl(dtsTmpVD.Tables("TabelaFind").Rows(lngi).Item("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja) & "' "
            varSQLUpdate = varSQLUpdate & ", cabup_data = '" & Format(Date.Now, "yyyyMMdd-HHmmssfff") & "' "
            cmdTmpVD = New MySqlCommand("Update " & varTabela & " Set " & varSQLUpdate & " Where Id_Chave = @IdChave", ADOComBridge)
            cmdTmpVD.Parameters.AddWithValue("@IdChave", varTmpIdChave)

            Try
                cmdTmpVD.ExecuteNonQuery()
            Catch ex As Exception
                If InStr(ex.Message.ToLower, "connection must be valid and open") Then
                    MsgBox("Houve perda de sinal na conexão com o servidor." & vbNewLine & "Verifique os equipamentos da rede : cabos, switch's, etc.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso de erro")
                    End
                Else
                    MsgBox("Erro com servidor : " & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso de erro")
                    Return Nothing
                End If
            End Try

            ' Rebuilds the key exactly as the SET clause does. The two expressions must stay
            ' identical, or the caller receives a key that differs from the stored one.
            Return (Format(CDbl(dtsTmpVD.Tables("TabelaFind").Rows(lngi).Item("Id").ToString) * 1, "00000000") & "." & Val(varVG_Empresa.CodigoLoja))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Values are copied by destination column name, so every destination column must also exist in
    ''' the source table. If one is missing, the copy throws.
    ''' </summary>
    Public Sub BD_TableUpdate(varTabelaDestino As String, ByRef varTabelaOrigem As DataTable, varCampoId As String)
        Dim varSQL As String
        Dim lngi, lngc As Integer
        Dim varColumnName As String

        If IsNothing(varTabelaOrigem) Then Exit Sub

        ' Each source row costs one select and one write, and an empty source table does nothing.
        For lngi = 0 To varTabelaOrigem.Rows.Count - 1 Step 1
            ''Verificar se tem que inserir ou pode atualizar
            varSQL = "Select * from " & varTabelaDestino & " Where " & varCampoId & " = @CampoId;"
            Dim adpTmpVD As MySqlDataAdapter = New MySqlDataAdapter(varSQL, ADOCom)
            adpTmpVD.SelectCommand.Parameters.AddWithValue("@CampoId", varTabelaOrigem.Rows(lngi).Item(varCampoId).ToString)
            Dim dtsTmpVD As DataTable = New DataTable
            ' The builder derives INSERT and UPDATE statements from the select. This requires the
            ' destination table to expose a primary or unique key.
            Dim cmdTmpVD As MySqlCommandBuilder = New MySqlCommandBuilder(adpTmpVD)
            Dim rowTmp As DataRow

            adpTmpVD.Fill(dtsTmpVD)

            ''Verificar se pode atualizar, ou tem que inserir
            If dtsTmpVD.Rows.Count > 0 Then
                ' When several destination rows match, only the first one is changed.
                rowTmp = dtsTmpVD.Rows(0)
            Else
                ' A newly added row is sent as an INSERT, while a found row that was modified is
                ' sent as an UPDATE.
                rowTmp = dtsTmpVD.NewRow
                dtsTmpVD.Rows.Add(rowTmp)
            End If

            ''Passar os valores
            For lngc = 0 To dtsTmpVD.Columns.Count - 1 Step 1
                ''Verificar as colunas e mudar as colunas da tabela
                varColumnName = dtsTmpVD.Columns(lngc).ColumnName.ToString
                rowTmp.Item(varColumnName) = varTabelaOrigem.Rows(lngi).Item(varColumnName)
            Next

            ''Mandar para o MySQL
            cmdTmpVD.GetUpdateCommand()
            ' Sends the single pending change for this source row before the next iteration
            ' creates fresh objects.
            adpTmpVD.Update(dtsTmpVD)
            cmdTmpVD.Dispose()
            dtsTmpVD.Dispose()
            adpTmpVD.Dispose()

        Next


    End Sub

#End Region


End Module
