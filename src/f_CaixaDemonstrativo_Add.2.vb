Imports MySql.Data.MySqlClient
Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call repeats the access check below, while the effect runs only when the condition on
    ''' the next line holds.
    ''' </summary>
    Private Sub f_CaixaDemonstrativo_Add_Ativated(sender As Object, e As EventArgs)
        ' Or evaluates both sides, so the effect runs while varShow is set, or whenever the width
        ' is anything other than exactly 1350.
        If varShow Or Not Me.Width = 1350 Then
            Efect_Form(Me, "OpacyON", "C")

            ' After the flag is cleared, later calls repeat the effect only when the width differs
            ' from 1350.
            varShow = False
        End If

        Dim Prog As String = "CaixaDemonstrativo"
        Dim Seq As Integer = 1
        ' A failed check only hides the form and does not close or dispose it, so it stays in
        ' memory. This sits outside the If, so the check runs on every call, after any effect has
        ' already run.
        If Not Usuario_Acesso(Prog, Seq, varSNO.N, "") Then Me.Visible = False

    End Sub

End Class
