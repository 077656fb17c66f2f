''' <summary>
''' Menu panel whose buttons open other forms through their default instances: most call Show then
''' Select, Produtos goes through FuncoesForm.openChildForm, and the close button hides
''' f_Principal2's fixed left menu. The close icon turns dark orange while the mouse moves over it
''' and white again when it leaves.
''' </summary>
Public Class ml_Inicio
    Private Sub btnFechar_MouseLeave(sender As Object, e As EventArgs) Handles btnFechar.MouseLeave
        ' Because sender is typed Object, IconColor is resolved by late binding at run time, which
        ' needs Option Strict Off.
        sender.IconColor = Color.White
    End Sub
    Private Sub btnFechar_MouseMove(sender As Object, e As MouseEventArgs) Handles btnFechar.MouseMove
        sender.IconColor = Color.DarkOrange
    End Sub
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        ' Hiding the panel and showing btnMenuH go together, so the menu can be brought back.
        f_Principal2.pnlMenuLFixo.Visible = False
        f_Principal2.btnMenuH.Visible = True
    End Sub
    Private Sub btnProdutos_Click(sender As Object, e As EventArgs) Handles btnProdutos.Click
        Call FuncoesForm.openChildForm(f_Produtos)
    End Sub

    Private Sub btnClientes_Click(sender As Object, e As EventArgs) Handles btnClientes.Click
        ' Select after Show brings the form to the front even when it is already open.
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    ' Cada botão abre, à frente, a tela que o bloco de mesmo nome da janela principal abre.
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        f_MenuCadastros.Show()
        f_MenuCadastros.Select()
    End Sub

    Private Sub btnMeuDia_Click(sender As Object, e As EventArgs) Handles btnMeuDia.Click
        f_MenuMeuDia.Show()
        f_MenuMeuDia.Select()
    End Sub

    Private Sub btnConsultas_Click(sender As Object, e As EventArgs) Handles btnConsultas.Click
        f_MenuConsultas.Show()
        f_MenuConsultas.Select()
    End Sub

    Private Sub btnDRE_Click(sender As Object, e As EventArgs) Handles btnDRE.Click
        f_DRE.Show()
        f_DRE.Select()
    End Sub

    Private Sub btnVeltatia_Click(sender As Object, e As EventArgs) Handles btnVeltatia.Click
        f_MenuVeltaTia.Show()
        f_MenuVeltaTia.Select()
    End Sub
End Class
