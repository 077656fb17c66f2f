''' <summary>
''' A menu form that opens other product-related forms. On first activation it calls Efect_Form with
''' "Down", guarded by varShow, and the exit button calls it with "Up". Load applies skin colours,
''' shows cmdKw from a configuration value, and hides cmdProdForn when varSistemaPadraoBD is
''' "prime". Three buttons open the same f_Balancas_Cad instance, differing only in which tab they
''' select.
''' </summary>
Public Class f_Produtos_Mais

    ''' <summary>
    ''' Starts True and is cleared after the first Activated event, so the "Down" effect runs once
    ''' rather than every time the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Produtos_Mais_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub

    Private Sub f_Produtos_Mais_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Skin_Form(Me, 4)

        cmdIntegracao.BackColor = Skin_Cor(6, 5)
        cmdIntegracao.FlatAppearance.MouseOverBackColor = Skin_Cor(6, 1)
        cmdIntegracao.FlatAppearance.MouseDownBackColor = Skin_Cor(6, 1)

        cmdCaixa.BackColor = Skin_Cor(9, 5)
        cmdCaixa.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdCaixa.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)

        ' CBool turns the returned KW setting into visibility; a string that is neither numeric
        ' nor a boolean word would raise an InvalidCastException here.
        cmdKw.Visible = CBool(Config_VeltaTia("KW", "0", False, False, "*", ""))

        If varSistemaPadraoBD = "prime" Then
            cmdProdForn.Visible = False
        End If

    End Sub

    Private Sub cmdFilizola_Click(sender As System.Object, e As System.EventArgs) Handles cmdFilizola.Click
        f_Balancas_Cad.Show()
        f_Balancas_Cad.Select()
    End Sub

    Private Sub cmdEditar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEditar.Click
        f_Produtos_Edit.Show()
        f_Produtos_Edit.Select()
    End Sub

    Private Sub cmdIntegracao_Click(sender As System.Object, e As System.EventArgs) Handles cmdIntegracao.Click
        f_Balancas_Cad.Show()
        ' Index 1 is the second tab of tabI.
        f_Balancas_Cad.tabI.SelectedIndex = 1
        f_Balancas_Cad.Select()
    End Sub

    Private Sub cmdProdForn_Click(sender As System.Object, e As System.EventArgs) Handles cmdProdForn.Click
        f_ProdutosFornecedor.Show()
        f_ProdutosFornecedor.Select()
    End Sub

    Private Sub cmdKw_Click(sender As System.Object, e As System.EventArgs) Handles cmdKw.Click
        ' Index 2 is the third tab, set here before Show is called.
        f_Balancas_Cad.tabI.SelectedIndex = 2
        f_Balancas_Cad.Show()
        f_Balancas_Cad.Select()
    End Sub

End Class
