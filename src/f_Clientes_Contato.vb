' Lists clients whose birthday falls on the day and month chosen in cmdMesAno, at most 100 ordered
' by name, and opens the chosen one in f_Clientes_Cad. The first Activated event plays the entry
' effect and loads the list, and each date change reloads it. Selecting a row copies its Codigo
' into lblCodigo, and Enter or a double-click passes that value on.
Imports MySql.Data.MySqlClient

Public Class f_Clientes_Contato
    Public varTela As String
    ''' <summary>
    ''' Set to False on the first activation, so the entry effect and the first query run only once
    ''' and not each time the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Clientes_Contato_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
            Call Procura_Registros()
        End If

        ' Preselection needs a row count minus one above zero, so a grid with a single row gets no
        ' preselected cell.
        If grd1.Rows.Count - 1 > 0 Then
            Try
                grd1.Rows(0).Cells("Nome").Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub f_Clientes_Contato_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Skin_Form(Me, 8)
    End Sub

    Sub Procura_Registros()
        Dim Tb As New DataTable
        Dim Da As MySqlDataAdapter

        Dim Pro_Dia, Pro_Mes As String
        ' Only day and month reach the query, so the picker's year is ignored: 15 March of any
        ' year matches every client born on 15 March.
        Pro_Dia = cmdMesAno.Value.Day
        Pro_Mes = cmdMesAno.Value.Month

        Dim Sql As String = ""

        Sql = "Select * from clientes Where Day(DataNascimento) = @Dia AND " &
              "MONTH(DataNascimento) = @Mes order by Nome limit 100 "

        Da = New MySqlDataAdapter(Sql, ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@Dia", Pro_Dia)
        Da.SelectCommand.Parameters.AddWithValue("@Mes", Pro_Mes)
        grd1.AutoGenerateColumns = False
        Da.Fill(Tb)
        grd1.DataSource = Tb

    End Sub

    Private Sub cmdDate_ValueChanged(sender As Object, e As EventArgs)
        Call Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged
        Call Procura_Registros()
    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged

        On Error Resume Next

        ' If CurrentRow is Nothing, the error is skipped and lblCodigo keeps its previous value.
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString

    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Confirma_Codigo()
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Call Confirma_Codigo()
    End Sub

    ''' <summary>
    ''' Uses lblCodigo, so it acts on the last selected row.
    ''' </summary>
    Sub Confirma_Codigo()
        f_Clientes_Cad.Show()
        f_Clientes_Cad.txtCPF.Text = lblCodigo.Text
        f_Clientes_Cad.Procura_Registro()
        f_Clientes_Cad.Select()
    End Sub

End Class
