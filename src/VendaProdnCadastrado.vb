''' <summary>
''' Closes the form from the exit button and moves focus to Button1 whenever the form is activated.
''' </summary>
Public Class VendaProdnCadastrado

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    Private Sub VendaProdnCadastrado_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Button1.Select()
    End Sub
End Class
