''' <summary>
''' Highlights the close icon while hovered and, on click, swaps the main form's fixed left menu for
''' its menu button.
''' </summary>
Public Class ml_Vendas

    Private Sub btnFechar_MouseLeave(sender As Object, e As EventArgs) Handles btnFechar.MouseLeave
        ' IconColor is bound late, since sender is typed Object.
        sender.IconColor = Color.White
    End Sub

    Private Sub btnFechar_MouseMove(sender As Object, e As MouseEventArgs) Handles btnFechar.MouseMove
        sender.IconColor = Color.DarkOrange
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        f_Principal2.pnlMenuLFixo.Visible = False
        f_Principal2.btnMenuH.Visible = True
    End Sub
End Class
