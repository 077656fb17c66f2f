' Lets the user search fiscal group records and hand the chosen code back to another form. Typing
' more than three characters or pressing Find runs a MySQL query into grd1. Changing the selection
' copies the row's Codigo into lblCodigo. A double-click or Enter then writes that label into
' whichever form varTela names and calls its lookup routine.
Imports MySql.Data.MySqlClient

Public Class f_GrupoFiscal_Find

    ''' <summary>
    ''' Compared with fixed keys in Confirma_Codigo; any other value makes confirming do nothing.
    ''' </summary>
    Public varTela As String

    ''' <summary>
    ''' Lets the Down entry effect run only on the first activation, not each time the form regains
    ''' focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_GrupoFiscal_Find_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Sub Procura_Registros()
        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim db As MySqlCommandBuilder
        Dim str As String

        str = ""
        str &= " Where grupo_fiscal.id <> '' "
        If txtProcurar.Text <> "" Then
            ' The limit of 100 rows applies only to a text search; with an empty box every row
            ' whose id is not empty is returned.
            str &= " and Descricao like @descricao limit 100 "
        End If

        da = New MySqlDataAdapter("Select * from grupo_fiscal " & str, BancoDados.ADOCom)
        If txtProcurar.Text <> "" Then
            ' Wraps the text in wildcards, so "icms" matches any description containing it.
            da.SelectCommand.Parameters.AddWithValue("@descricao", "%" & txtProcurar.Text & "%")
        End If
        db = New MySqlCommandBuilder(da)

        grd1.AutoGenerateColumns = False
        da.Fill(dt)
        grd1.DataSource = dt
    End Sub

    Private Sub txtProcurar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProcurar.TextChanged
        ' Needs at least four characters: typing "abc" runs no query, and clearing the box leaves
        ' the last results in place.
        If txtProcurar.TextLength > 3 Then
            Procura_Registros()
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Confirma_Codigo()
    End Sub

    Sub Confirma_Codigo()
        If varTela = "produtos_cad" Then
            f_Produtos.txtGrupoFiscal.Text = lblCodigo.Text
            f_Produtos.Procura_GrupoF()
        End If

        If varTela = "fSped" Then
            f_SPED.txtGrupoFiscal.Text = lblCodigo.Text
            f_SPED.Procura_GrupoF()
        End If

        If varTela = "grupo_fiscal_cad" Then
            f_GrupoFiscal_Cad.txtCodigo.Text = lblCodigo.Text
            f_GrupoFiscal_Cad.Procura_Registro()
        End If

        If varTela = "notasfiscais" Then
            f_NotasFiscais.txtGrupoFiscal.Text = lblCodigo.Text
            f_NotasFiscais.Procura_GrupoF()
        End If
    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As System.EventArgs) Handles grd1.SelectionChanged
        On Error Resume Next
        lblCodigo.Text = ""
        ' With no current row this fails silently and lblCodigo stays empty.
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = 13 AndAlso grd1.CurrentRow IsNot Nothing Then
            Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdFind.Click
        Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub
End Class
