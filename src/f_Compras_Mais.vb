''' <summary>
''' Menu form that skins itself on load, plays a "Down" effect on first activation and "Up" on exit,
''' and opens the purchase-query or product-edit forms.
''' </summary>
Public Class f_Compras_Mais

    ''' <summary>
    ''' Cleared on the first activation so the opening effect runs only once, not each time the form
    ''' regains focus.
    ''' </summary>
    Dim varShow As Boolean = True
    Private Sub f_Compras_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub

    Private Sub f_Compras_Mais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Skin_Form(Me, 4)
        cmdCaixa.BackColor = Skin_Cor(9, 5)
        cmdCaixa.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdCaixa.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)

    End Sub

    Private Sub cmdConsCompras_Click(sender As Object, e As EventArgs) Handles cmdConsCompras.Click
        ' Select focuses the default instance even if it was already open.
        f_Compras_ConsE.Show()
        f_Compras_ConsE.Select()
    End Sub

    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        f_Produtos_Edit.Show()
        f_Produtos_Edit.Select()
    End Sub


End Class
