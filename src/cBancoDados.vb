Imports System
Imports System.Data.SqlTypes
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient

''' <summary>
''' Wraps one MySQL connection plus the adapter, command builder, table and row of the latest
''' FindRow, so a caller can find a row, edit vRow and save it with UpdateRow on the same instance.
''' The query methods report failures through vMessage instead of throwing.
''' </summary>
Public Class cBancoDados

    ''' <summary>
    ''' OpenBD assigns a new MySqlConnection here whenever it reconnects, so a connection passed to
    ''' the constructor is kept only while it stays open under the same INI title.
    ''' </summary>
    Public vADOComLoc As MySqlConnection
    ''' <summary>
    ''' Set by FindRow: True when nothing matched and a blank row was added. GetRowID uses it to
    ''' choose between LAST_INSERT_ID and the loaded row's Id.
    ''' </summary>
    Public vIDNew As Boolean
    ''' <summary>
    ''' Holds the DataTable most recently filled, despite its name. UpdateRow saves the pending
    ''' changes of this table.
    ''' </summary>
    Public vDataSet As DataTable
    Public vRow As DataRow
    Private vAdapter As MySqlDataAdapter
    Private vBuilder As MySqlCommandBuilder
    Private vTrans As MySqlTransaction
    Public vMessage As String = ""
    ''' <summary>
    ''' INI title of the current connection. OpenBD compares it with the requested title to decide
    ''' whether the open connection can be reused.
    ''' </summary>
    Private vConexaoAberta As String = ""
    ''' <summary>
    ''' The first connection string OpenBD builds is cached here and reused on every later call. The
    ''' copy constructor carries it over so that both instances reach the same database.
    ''' </summary>
    Private vConnectionString As String = ""

    ' ======================================================================================================================
    ' Func Class cBancoDados          : Construtores
    '   Recebe Varíavel do tipo MYSQLCONNECTION
    ' ======================================================================================================================
    Sub New(Optional ByRef varConexao As MySqlConnection = Nothing)
        ' Only a non-Nothing connection is kept; otherwise OpenBD creates one on first use.
        If IsNothing(varConexao) = False Then vADOComLoc = varConexao
    End Sub

    ''' <summary>
    ''' Copies only the connection string, so the new instance opens its own separate connection on
    ''' its first OpenBD.
    ''' </summary>
    Sub New(ByRef varConexaoOrigem As cBancoDados)
        ' Um clone será construido para a segunda conexão com o banco de dados
        vConnectionString = varConexaoOrigem.vConnectionString
    End Sub

    Sub New(IniBancoAbrir As String)
        ' Abre Banco de acordo com o Ini Informado
        vConexaoAberta = IniBancoAbrir
        ' An empty title defers opening; the first query's OpenBD then falls back to the built-in
        ' default title.
        If IniBancoAbrir = "" Then Exit Sub
        OpenBD()
    End Sub

    ' ======================================================================================================================
    ' Func Class cBancoDados          : OpenBD
    '   Abre conexão com o banco de dados                                                                         OpenBD
    ' ======================================================================================================================
    Function OpenBD(Optional varTituloINI As String = "") As Boolean
        Dim vRetornoLoc As Boolean
        Dim tpConexao As String
        Dim timeout As Integer

        vMessage = ""
        ' The title is resolved from the argument, then the remembered title, then a fixed
        ' default. For example, after New("X") a later OpenBD() uses "X".
        If vConexaoAberta = "" Then vConexaoAberta = varTituloINI
        If varTituloINI = "" Then varTituloINI = vConexaoAberta
        If varTituloINI = "" Then
            varTituloINI = "Veltatia"
            vConexaoAberta = "Veltatia"
        End If
        '================================================================================================================
        ' Verifica Estado da Conexão
        '================================================================================================================
        If Not vADOComLoc Is Nothing Then
            ' The open connection is reused only when its title matches the one requested; with a
            ' different title a new connection is created.
            If vADOComLoc.State = ConnectionState.Open Then
                If vConexaoAberta = varTituloINI Then
                    Return True
                End If
            Else
                ' A connection that exists but isn't open is closed before it is replaced.
                vADOComLoc.Close()
            End If
        End If
        '================================================================================================================
        ' Estabelece Conexão e Abre
        '================================================================================================================
        Dim vServidor As String = cConfig_Ini.ConfigGet(App_Path() & "\" & varTituloINI & ".ini", varTituloINI, "IPServidor", "localhost")
        Dim vBanco As String = cConfig_Ini.ConfigGet(App_Path() & "\" & varTituloINI & ".ini", varTituloINI, "BDCliente", "veltatia")
        ' The default is the Cripto form of "(default)", so a missing key can decode to the marker
        ' that the next check tests.
        Dim vLogin As String = DesCripto(cConfig_Ini.ConfigGet(App_Path() & "\" & varTituloINI & ".ini", varTituloINI, "BDLogin", Cripto("(default)")))
        Dim vSenha As String = "YOUR_DB_PASSWORD"

        ' When the marker comes back, a built-in login and password are used; otherwise the
        ' password is also read and decoded.
        If Not vLogin = "(default)" Then
            vSenha = DesCripto(cConfig_Ini.ConfigGet(App_Path() & "\" & varTituloINI & ".ini", varTituloINI, "BDSenha", "-"))
        Else
            vLogin = "appdbuser"
        End If

        timeout = 15

        ' With pooling=false, every Open makes a new physical connection, which waits up to 15
        ' seconds.
        tpConexao = String.Format("server={0};user id={1}; password={2}; database=" & vBanco & "; pooling=false; Connect Timeout=" & timeout & "; ",
                                      vServidor, vLogin, vSenha)

        ' Once cached, this string wins over the settings just read, so a different title later
        ' still connects to the first server and database.
        If Not vConnectionString = "" Then tpConexao = vConnectionString Else vConnectionString = tpConexao
        Try

            '------------------------------------------------------------------------------------------------------------
            ' Abertura de Conexao Global
            '------------------------------------------------------------------------------------------------------------
            BancoDados.Charset_Utf8mb3()
            vADOComLoc = New MySqlConnection(tpConexao)
            vADOComLoc.Open()
            vRetornoLoc = True

        Catch myerror As MySqlException
            vMessage = myerror.Message
            vRetornoLoc = False

        End Try
        OpenBD = vRetornoLoc
    End Function

    Function Clone(ByRef varConexaoOrigem As cBancoDados) As cBancoDados
        Return Nothing
    End Function

    ''' <summary>
    ''' Needs vADOComLoc to be set by a constructor or by OpenBD; before that the field is Nothing.
    ''' </summary>
    Public Function State() As ConnectionState
        Return vADOComLoc.State
    End Function

    ''' <summary>
    ''' The condition is prefixed with Id &lt;&gt; ''. For example, ("cliente","Nome='A'") becomes
    ''' "Select * from cliente Where Id &lt;&gt; '' and Nome='A'". The first matching row becomes
    ''' vRow.
    ''' </summary>
    Function FindRow(varTabela As String, varWhere As String) As DataRow
        Dim varSql As String
        vMessage = ""
        ' Runs at most two fill attempts, reconnecting each time. Any failure leaves its message
        ' in vMessage, and the method then returns Nothing.
        For I As Integer = 1 To 2
            OpenBD()
            varSql = "Select * from " & varTabela & " Where Id <> '' and " & varWhere
            vAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
            vDataSet = New DataTable
            ' The builder derives INSERT and UPDATE commands from this select, which UpdateRow
            ' needs. MySqlCommandBuilder requires a single-table query that returns a key column.
            vBuilder = New MySqlCommandBuilder(vAdapter)
            vDataSet.TableName = varTabela
            Try
                vAdapter.Fill(vDataSet)
            Catch ex As Exception
                vMessage = ex.Message
                Continue For
            End Try
            Exit For
        Next

        If vMessage <> "" Then Return Nothing

        Dim vNewRow As DataRow
        If vDataSet.Rows.Count > 0 Then
            vNewRow = vDataSet.Rows(0)
            vIDNew = False
        Else
            ' A blank row added here is in the Added state, so UpdateRow inserts it as a new
            ' record.
            vNewRow = vDataSet.Rows.Add
            vIDNew = True
        End If
        vRow = vNewRow
        Return vNewRow
    End Function

    ''' <summary>
    ''' Works like the table-and-condition overload but runs the caller's full SQL. The table's
    ''' TableName stays unset here.
    ''' </summary>
    Function FindRow(varSql As String) As DataRow
        vMessage = ""
        For I As Integer = 1 To 2
            OpenBD()
            vAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
            vDataSet = New DataTable
            vBuilder = New MySqlCommandBuilder(vAdapter)
            Try
                vAdapter.Fill(vDataSet)
            Catch ex As Exception
                vMessage = ex.Message
                Continue For
            End Try
            Exit For
        Next

        If vMessage <> "" Then Return Nothing

        Dim vNewRow As DataRow
        If vDataSet.Rows.Count > 0 Then
            vNewRow = vDataSet.Rows(0)
            vIDNew = False
        Else
            vNewRow = vDataSet.Rows.Add
            vIDNew = True
        End If
        vRow = vNewRow
        Return vNewRow
    End Function

    ''' <summary>
    ''' A single word is treated as a table name: "clientes" becomes "Select * from clientes Order
    ''' by Id". The method returns Nothing if the connection can't open or both attempts fail.
    ''' </summary>
    Function FillTable(varSql As String) As DataTable
        vMessage = ""
        For I As Integer = 1 To 2
            If OpenBD() = False Then Return Nothing
            ' After the first pass varSql contains spaces, so a retry doesn't wrap it again.
            If InStr(varSql, " ") = 0 Then varSql = "Select * from " & varSql & " Order by Id"
            vAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
            vDataSet = New DataTable
            Try
                vAdapter.Fill(vDataSet)
                Return (vDataSet)
            Catch ex As Exception
                vMessage = ex.Message
                Continue For
            End Try
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The second argument is used as a WHERE clause when it contains "=", "like" or "&lt;&gt;".
    ''' Otherwise it is lowercased, stripped of "order by" and used as the ORDER BY list. For
    ''' example, ("t","Nome desc") becomes "Select * from t Order by nome desc". Only one attempt is
    ''' made.
    ''' </summary>
    Function FillTable(varTabela As String, varWhereOrderBy As String) As DataTable
        vMessage = ""

        If OpenBD() = False Then Return Nothing

        Dim varSql As String

        varSql = "Select * from " & varTabela
        If InStr(varWhereOrderBy, "=") <> 0 Or InStr(varWhereOrderBy, "like") <> 0 Or InStr(varWhereOrderBy, "<>") <> 0 Then
            varSql = varSql & " Where " & varWhereOrderBy
        Else
            varWhereOrderBy = varWhereOrderBy.ToLower.Trim.Replace("order by", "")
            varSql = varSql & " Order by " & varWhereOrderBy
        End If

        vAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
        vDataSet = New DataTable
        Try
            vAdapter.Fill(vDataSet)
            Return (vDataSet)
        Catch ex As Exception
            vMessage = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' True begins a transaction on the current connection without calling OpenBD; False commits
    ''' the stored one. A failed commit, including one with no transaction begun, returns False and
    ''' fills vMessage.
    ''' </summary>
    Function TransactionExec(varEnable As Boolean) As Boolean
        vMessage = ""
        If varEnable Then
            vTrans = vADOComLoc.BeginTransaction()
            Return True
        Else
            Try
                vTrans.Commit()
                TransactionExec = True
            Catch ex As Exception
                vMessage = ex.Message
                TransactionExec = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Sends every pending change of vDataSet through vAdapter: a found row that was edited becomes
    ''' an UPDATE and a blank added row an INSERT. vMessage changes only on failure.
    ''' </summary>
    Function UpdateRow() As Boolean
        Dim vRetorno As Boolean

        Try
            ' Forces the builder to generate its commands before the update, so schema problems
            ' such as a missing key column surface here and land in vMessage.
            vBuilder.GetUpdateCommand()
            vAdapter.Update(vDataSet)
            vRetorno = True
        Catch ex As Exception
            vMessage = ex.Message
            vRetorno = False
        End Try

        Return vRetorno
    End Function

    ''' <summary>
    ''' Returns -1 when no row is loaded. For a new row it returns LAST_INSERT_ID, which MySQL keeps
    ''' per connection, so the call must follow UpdateRow on the same connection. Otherwise it
    ''' returns the loaded row's Id.
    ''' </summary>
    Function GetRowID() As Integer
        If Not IsNothing(vRow) Then
            If vIDNew Then
                Dim varSql As String = "Select LAST_INSERT_ID() as MaxID"
                Dim mAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
                Dim mDataSet = New DataTable
                mAdapter.Fill(mDataSet)
                If mDataSet.Rows(0).Item("MaxID").ToString <> "" Then
                    Return mDataSet.Rows(0).Item("MaxID")
                Else
                    Return 0
                End If
            Else
                Return vRow.Item("Id")
            End If
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Writes the row's Id, formatted, into the named column. For example, Id 42 with format
    ''' "000000" gives "000042" and "Update cliente Set Codigo = '000042' Where id = '42'". Returns
    ''' "" when there is no Id or no row changes.
    ''' </summary>
    Function SetCodigo(vNomeCampo As String, vFormato As String) As String
        Dim lID As Integer = GetRowID()
        If lID <= 0 Then Return ""
        Dim vNumeroCampo As String = Format(lID, vFormato)
        Dim varSql As String = "Update " & vRow.Table.TableName & " Set " & vNomeCampo & " = '" & vNumeroCampo & "' Where id = '" & lID & "'"
        Dim vResult As Long = Comando_SQL(varSql)
        If vResult > 0 Then Return vNumeroCampo
        Return ""
    End Function

    ''' <summary>
    ''' Returns the number of affected rows, or -999 when the connection can't open or the command
    ''' fails on both attempts.
    ''' </summary>
    Function Comando_SQL(varComandoSql As String, Optional varAsync As Boolean = False) As Long
        vMessage = ""
        For I As Integer = 1 To 2
            If Not OpenBD() Then Return -999
            Try
                If varAsync = False Then
                    Dim mCommand As New MySqlCommand(varComandoSql, vADOComLoc)
                    Return mCommand.ExecuteNonQuery()
                Else
                    Return -999
                End If
            Catch myerror As Exception
                vMessage = myerror.Message
                ' The first failure loops back, reopens and retries; the second returns -999 with
                ' the error left in vMessage.
                If I = 2 Then Return -999
            End Try
        Next
        Return -999
    End Function

    ''' <summary>
    ''' Lists the server's threads and runs KILL on each one whose Time exceeds varTime seconds. If
    ''' the listing fails, the error is ignored and nothing is killed.
    ''' </summary>
    Sub KillProcess(varTime As Long)
        If Not OpenBD() Then Exit Sub
        Dim varSql = "SELECT ID, USER, HOST, DB, COMMAND, TIME, STATE, LEFT('INFO', 51200) AS 'Info' FROM information_schema.PROCESSLIST"
        vAdapter = New MySqlDataAdapter(varSql, vADOComLoc)
        Dim vProcessos As New DataTable
        Try
            vAdapter.Fill(vProcessos)
        Catch ex As Exception
        End Try
        For I As Integer = 0 To vProcessos.Rows.Count - 1
            Dim varId As String = vProcessos.Rows(I)("ID")
            ' Verifica quais processos estão ativos há mais de varTime segundos!
            If vProcessos.Rows(I)("Time").ToString * 1 > varTime Then
                Comando_SQL("Kill " & vProcessos.Rows(I)("ID").ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the connection when one exists.
    ''' </summary>
    Public Sub Dispose()
        If Not vADOComLoc Is Nothing Then vADOComLoc.Close()
        Finalize()
        System.GC.SuppressFinalize(Me)
    End Sub
End Class
