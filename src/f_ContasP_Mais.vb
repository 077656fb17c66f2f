''' <summary>
''' Menu form whose buttons hand off to other forms. cmdPagar, cmdBaixar and cmdHistorico show and
''' focus the f_ContasP_Add default instance, then trigger one of its buttons through PerformClick.
''' cmdFind sets varTipoRP to "P" before showing f_ContasP_ConsE. The varShow flag limits the
''' Activated entry effect to the first activation.
''' </summary>
Public Class f_ContasP_Mais

    Dim varShow As Boolean = True

    Private Sub f_ContasP_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires again each time the form regains focus, so clearing the flag keeps the
        ' effect from replaying.
        If varShow = True Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_ContasP_Mais_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Skin_Form(Me, 8)

        ' The two buttons use different first indexes (8 and 9), and both reuse index 1 for hover
        ' and press.
        cmdPagar.BackColor = Skin_Cor(8, 5)
        cmdPagar.FlatAppearance.MouseOverBackColor = Skin_Cor(8, 1)
        cmdPagar.FlatAppearance.MouseDownBackColor = Skin_Cor(8, 1)
        cmdBaixar.BackColor = Skin_Cor(9, 5)
        cmdBaixar.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdBaixar.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub
    Private Sub cmdBaixar_Click(sender As Object, e As EventArgs) Handles cmdBaixar.Click
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
        ' PerformClick runs cmdAberto's Click handler, and it comes after Show and Select so the
        ' form is visible and focused first.
        f_ContasP_Add.cmdAberto.PerformClick()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
        f_ContasP_Add.cmdNew.PerformClick()
    End Sub

    Private Sub cmdHistorico_Click(sender As Object, e As EventArgs) Handles cmdHistorico.Click
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
        f_ContasP_Add.cmdHistorico.PerformClick()
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        ' The value is assigned before Show, so it is already in place when the form is displayed.
        f_ContasP_ConsE.varTipoRP = "P"
        f_ContasP_ConsE.Show()
        f_ContasP_ConsE.Select()
    End Sub

End Class
