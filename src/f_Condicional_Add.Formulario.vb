' Sets up and drives a data-entry screen: on load it skins the form, hides the tab headers,
' applies database-pattern and config switches and loads the seller list. On first showing, it
' fades the form in, resets it through the Cancel button and switches to checkout mode if the
' terminal label holds a number. Function keys trigger the finder, print and product-query
' buttons, and the product and customer finders are opened tagged with "condicional_add" as their
' calling screen.
Partial Public Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

    ' A abertura do primeiro Activated roda quando a tela aparece (Show): no Mono o Activated vem só
    ' depois que a consulta já carregou a condicional, e o Cancelar dele a apagaria.
    Private Sub f_Condicional_Add_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        ' Runs the first-open block only while varShow is still set; Activated clears varShow, so
        ' the block runs once.
        If Me.Visible And varShow Then f_Condicional_Add_Activated(sender, e)
    End Sub

    Private Sub f_Condicional_Add_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The access check repeats on every activation, and a denied user gets the form disposed.
        If AFuncoes.Usuario_Acesso("Condicional", 1, AFuncoes.varSNO.S, "") = False Then Me.Dispose() : Exit Sub
        If varShow = True Or Me.Height <> 505 Then
            If varMaximizar = False Then
                Call FuncoesForm.Efect_Form(Me, "OpacyON", "D")
                ' varShow is cleared before Cancel is clicked, so a re-entry through
                ' VisibleChanged skips this block.
                varShow = False
                Call cmdCancelar.PerformClick()
                varcheckout = IsNumeric(f_Terminal.LblCheckOut.Text)
                If varcheckout = True Then
                    Call f_Vendas_Mais.cmdMaximizar_Click()
                    Me.lblTitulo.Text = "Check.Out"
                End If
            End If
        End If
    End Sub

    Private Sub f_Condicional_Add_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then cmdProdutosFind.PerformClick()
        If e.KeyCode = Keys.F3 Then cmdClientesFind.PerformClick()
        If e.KeyCode = Keys.F4 Then
            f_Produtos_Cons.Show()
            f_Produtos_Cons.Select()
        End If
        If e.KeyCode = Keys.F8 Then cmdImprimir.PerformClick()
    End Sub

    Private Sub f_Condicional_Add_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call FuncoesForm.Skin_Form(Me, 4)
        cmdImprimir.BackColor = barRodape.BackColor
        ' A 1x1 item size hides the tab headers, so tabs are only switched from code.
        tab1.ItemSize = New Size(1, 1)
        tabNFe.ItemSize = New Size(1, 1)
        LblEditada.ForeColor = Color.Gold
        Call Carrega_Horarios()
        Call Configura_Sistema()
        fraVendedor.Visible = BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")
        fraCC.Visible = BancoDados.Config_VeltaTia("VendaMostraCentroCusto", "0", False, False, "*", "")
        Call Carrega_Vendedores()
        ' Preselects the seller whose name matches the logged-in user.
        Call Procura_Vendedor(f_Principal.lblUsuarioNome.Text)
    End Sub

    Private Sub Configura_Sistema()
        Dim padrao As String = f_Sobre.lblPadraoBD.Text
        ' The "nfe" pattern hides Gravar; any pattern except silver or gold also drops the stock
        ' column and widens the description to 325.
        If padrao = "nfe" Then cmdGravar.Visible = False
        If padrao <> "silver" And padrao <> "gold" Then
            grdProd.Columns.Item("Estoque").Visible = False
            grdProd.Columns.Item("Descricao").Width = 325
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As System.EventArgs) Handles cmdSair.Click
        Call FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdProdutosFind_Click(sender As Object, e As System.EventArgs) Handles cmdProdutosFind.Click
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        ' Tags the finder with this screen as its caller.
        f_Produtos_Find.varTela = "condicional_add"
        f_Produtos_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As System.EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "condicional_add"
        f_Clientes_Find.Select()
    End Sub

End Class
