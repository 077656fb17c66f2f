''' <summary>
''' Serves as a menu form whose buttons open other forms through their default instances. On load it
''' applies Skin_Form and recolors two buttons. Efect_Form is called with "Down" only on the first
''' activation and with "Up" from the exit button. Each open handler calls Show and then Select on
''' its target form.
''' </summary>
Public Class f_Condicional_Mais
    ''' <summary>
    ''' Starts True and is cleared after the first Activated event, so later reactivations, such as
    ''' returning from an opened form, skip the Down call.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Condicional_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "Up", "D")
    End Sub

    Private Sub f_Condicional_Mais_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Skin_Form(Me, 4)
        ' Normal color comes from index 5 of a Skin_Cor row, and hover and pressed colors come
        ' from index 1; row 6 is used here and row 9 for cmdCaixa.
        cmdConsVendasResumo.BackColor = Skin_Cor(6, 5) : cmdConsVendasResumo.FlatAppearance.MouseOverBackColor = Skin_Cor(6, 1) : cmdConsVendasResumo.FlatAppearance.MouseDownBackColor = Skin_Cor(6, 1)
        cmdCaixa.BackColor = Skin_Cor(9, 5) : cmdCaixa.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1) : cmdCaixa.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)
    End Sub

    Private Sub cmdConsVendaDia_Click(sender As Object, e As EventArgs) Handles cmdConsVendaDia.Click
        f_Condicional_ConsE.Show() : f_Condicional_ConsE.Select()
    End Sub


    Private Sub cmdConsVendasResumo_Click(sender As Object, e As EventArgs) Handles cmdConsVendasResumo.Click
        f_Vendas_ConsD.Show() : f_Vendas_ConsD.Select()
    End Sub

    Private Sub cmdCaixa_Click(sender As Object, e As EventArgs) Handles cmdCaixa.Click
        f_Caixa_FD_Cad.Show()
        f_Caixa_FD_Cad.Select()
    End Sub

    Private Sub cmdNotasFiscais_Click(sender As Object, e As EventArgs) Handles cmdNotasFiscais.Click
        f_NotasFiscais.Show()
        f_NotasFiscais.Select()
    End Sub

    Private Sub cmdOrcamento_Click(sender As Object, e As EventArgs) Handles cmdOrcamento.Click
        f_Orcamento_Add.Show()
        f_Orcamento_Add.Select()
    End Sub
End Class
