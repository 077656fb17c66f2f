' A lookup dialog that lists rows of a table chosen by the caller. Before showing it, the caller
' sets the table, the code and description column names and an optional extra filter. Typing more
' than three characters, or pressing Find, queries the table and binds the result to the grid's
' two fixed columns. Moving the selection copies the row into the labels, and double-click, Enter
' or Confirm end the dialog with OK so the caller can read those labels.
Imports MySql.Data.MySqlClient
Public Class f_FindGeral
#Region " VARIÁVEIS "
    Public varTela As String
    Public varTabela As String
    Public varCampoCodigo As String
    Public varCampoDescricao As String
    ''' <summary>
    ''' This is appended straight after the id condition, so it must be empty or begin with its own
    ''' connector, such as " and ...".
    ''' </summary>
    Public varWhereG As String
    ''' <summary>
    ''' Makes the opening effect run only on the first activation.
    ''' </summary>
    Dim varShow As Boolean = True
#End Region
    Private Sub f_FindGeral_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            txtProcurar.Select()
            varShow = False
        End If
        Try
            txtProcurar.Select()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Procura_Registros()
        ' This is declared above the label so the failure count survives each jump back.
        Dim x1 As Integer = 0
retorna:
        Dim db As New DataTable
        Dim dataAdap As MySqlDataAdapter
        Dim CommandBuilder As MySqlCommandBuilder
        Dim SQL As String
        SQL = " Where " & varTabela & ".id <> '' " & varWhereG
        If txtProcurar.Text <> "" Then
            ' With search text the query is capped at 1000 rows. With no text the whole table is
            ' returned.
            SQL = SQL & " and " & varCampoDescricao & " like @procura order by " & varCampoDescricao & " limit 1000 "
        Else
            SQL = SQL & " order by " & varCampoDescricao & " "
        End If
        dataAdap = New MySqlDataAdapter("Select * from " & varTabela & SQL, ADOCom)
        ' The wildcards on both sides make "abcd" match any description containing "abcd".
        dataAdap.SelectCommand.Parameters.AddWithValue("@procura", "%" & txtProcurar.Text & "%")
        CommandBuilder = New MySqlCommandBuilder(dataAdap)
        ' The designer columns keep the names Codigo and Descricao and are rebound here, so one
        ' grid serves any table.
        grd1.Columns("Codigo").DataPropertyName = varCampoCodigo
        grd1.Columns("Descricao").DataPropertyName = varCampoDescricao
        grd1.Columns("Descricao").HeaderText = varCampoDescricao.ToUpper
        grd1.AutoGenerateColumns = False
        Try
            dataAdap.Fill(db)
        Catch ex As Exception
            ' The first and second failures reconnect and rebuild the query. The third shows the
            ' error, and the grid then receives an empty table.
            x1 = x1 + 1
            If x1 < 3 Then
                ConectaBancoWeb()
                GoTo retorna
            Else
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        grd1.DataSource = db
    End Sub

    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        ' Shorter text leaves the grid as it was.
        If txtProcurar.TextLength > 3 Then
            Procura_Registros()
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Confirma_Codigo()
    End Sub
    Public Sub Confirma_Codigo()
        ' Hiding keeps the chosen code and description in the labels for the caller. The dialog
        ' result hides it and ends ShowDialog (Hide alone leaves Mono's modal state behind).
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        ' Errors while reading cells are skipped and the statements after them still run.
        On Error Resume Next
        If grd1.CurrentRow Is Nothing Then
            lblCodigo.Text = ""
            lblDescricao.Text = ""
            Exit Sub
        End If
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString()
        lblDescricao.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString()
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Procura_Registros()
    End Sub

    ''' <summary>
    ''' No dialog result is set here, unlike the confirm paths.
    ''' </summary>
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Confirma_Codigo()
    End Sub
End Class
