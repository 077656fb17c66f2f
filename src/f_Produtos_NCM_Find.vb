' Looks up NCM codes in the produtos_ncm MySQL table and returns the chosen code to the form that
' opened this one. Typing in the search box or clicking find runs Procura_Registros, which fills
' the grid and then restyles rows through Pinta_grd1. Selecting a row copies its Codigo into
' lblCodigo. A double-click or Enter then hands that text to the form named by varTela.
Imports MySql.Data.MySqlClient

Public Class f_Produtos_NCM_Find
    ''' <summary>
    ''' The caller sets this to "grupofiscal_cad" or "produtos_cad". Any other value makes
    ''' Confirma_Codigo do nothing.
    ''' </summary>
    Public varTela As String
    ''' <summary>
    ''' This is cleared on the first activation, so the opening effect plays once rather than every
    ''' time the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True
    Private Shared ReadOnly fonteCodigo As New Drawing.Font("Segoe UI", 8, FontStyle.Italic)
    Private Shared ReadOnly fonteDescricao As New Drawing.Font("Segoe UI", 10, FontStyle.Italic)

    Private Sub f_Produtos_NCM_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub
    Public Sub Procura_Registros()
        Dim Tabela As New DataTable
        Dim AdaptadorMySQL As MySqlDataAdapter
        Dim AdaptadorMySQLBuild As MySqlCommandBuilder
        Dim Sql As String
        ' This is the base clause that the search appends to. With an empty search box no LIMIT is
        ' added, so the whole table is loaded.
        Sql = " Where produtos_ncm.id <> '' "
        If txtProcurar.Text <> "" Then
            Sql = Sql & " and Descricao like @Procurar limit 100 "
        End If

        AdaptadorMySQL = New MySqlDataAdapter("Select * from produtos_ncm " & Sql, ADOCom)
        If txtProcurar.Text <> "" Then
            ' Wildcards on both sides match the text anywhere in Descricao; for example, "cafe"
            ' becomes "%cafe%".
            AdaptadorMySQL.SelectCommand.Parameters.AddWithValue("@Procurar", "%" & txtProcurar.Text & "%")
        End If
        AdaptadorMySQLBuild = New MySqlCommandBuilder(AdaptadorMySQL)
        grd1.AutoGenerateColumns = False
        AdaptadorMySQL.Fill(Tabela)
        grd1.DataSource = Tabela
        Pinta_grd1()
    End Sub

    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        ' A search runs only from the fourth character on, and clearing the box does not refresh
        ' the grid.
        If txtProcurar.TextLength > 3 Then Procura_Registros()
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Confirma_Codigo()
    End Sub
    ''' <summary>
    ''' Writes the selected code into the calling form's txtNCM and has that form look it up. This
    ''' form stays open.
    ''' </summary>
    Sub Confirma_Codigo()

        If varTela = "grupofiscal_cad" Then
            f_GrupoFiscal_Cad.txtNCM.Text = lblCodigo.Text
            f_GrupoFiscal_Cad.Procura_NCM()
        End If
        If varTela = "produtos_cad" Then
            f_Produtos.txtNCM.Text = lblCodigo.Text
            f_Produtos.Procura_NCM()
        End If

    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        ' Errors are ignored, for example when CurrentRow is Nothing while the grid is rebinding.
        On Error Resume Next
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Enter AndAlso grd1.CurrentRow IsNot Nothing Then Confirma_Codigo()
    End Sub


    Private Sub f_Produtos_NCM_Find_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 6)
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Sub Pinta_grd1()

        For Each row As DataGridViewRow In grd1.Rows
            ' Codes whose Somente_Numero result is shorter than 8 characters get grey italic text.
            ' A result of length 4 qualifies, but one of length 8 does not.
            If Len(Somente_Numero(row.Cells("Codigo").Value.ToString)) < 8 Then
                grd1.Rows(row.Index).Cells("Codigo").Style.ForeColor = Drawing.Color.DimGray
                grd1.Rows(row.Index).Cells("Codigo").Style.Font = fonteCodigo
                grd1.Rows(row.Index).Cells("Descricao").Style.ForeColor = Drawing.Color.DimGray
                grd1.Rows(row.Index).Cells("Descricao").Style.Font = fonteDescricao
            End If
        Next

    End Sub

    Private Sub grd1_Sorted(sender As Object, e As EventArgs) Handles grd1.Sorted
        ' Sorting reorders the rows, so the grey styling is applied again.
        Pinta_grd1()
    End Sub
End Class
