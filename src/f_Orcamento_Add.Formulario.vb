' Builds a quote screen. On load it applies the skin, fills the seller combo from the usuarios
' table, preselects the logged-in user's entry, and adjusts grid columns by database edition. It
' disposes itself if the user lacks access to "Orcamento". Activation resets the screen through
' the cancel button and switches to check-out mode when a terminal label holds a number. Function
' keys and buttons open shared search forms tagged with "orcamento_add".
Imports MySql.Data.MySqlClient

Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

    Private Sub f_Orcamento_Add_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The reset runs when varShow is set or the height differs from 505. Clearing varShow
        ' stops later activations from repeating it at that height.
        If varShow Or Me.Height <> 505 Then
            If varMaximizar = False Then
                Call Efect_Form(Me, "OpacyON", "D")
                varShow = False
                ' Runs the cancel button's handler, so each showing starts from the state that
                ' handler leaves.
                cmdCancelar.PerformClick()
                '-------> Checar outs
                varCheckOut = IsNumeric(f_Terminal.LblCheckOut.Text)
                ' Check-out mode applies only when f_Terminal.LblCheckOut holds numeric text;
                ' empty or non-numeric text skips it.
                If varCheckOut = True Then
                    f_Vendas_Mais.cmdMaximizar_Click()
                    lblTitulo.Text = "Check.Out"
                End If
            End If
        End If
    End Sub

    Private Sub f_Orcamento_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The key checks are independent Ifs: F1 opens product search, F3 client search, F4
        ' product lookup and F8 printing.
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            cmdProdutosFind.PerformClick()
        End If
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            cmdClientesFind.PerformClick()
        End If
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            f_Produtos_Cons.Show()
            f_Produtos_Cons.Select()
        End If
        If e.KeyCode = Windows.Forms.Keys.F8 Then
            cmdImprimir.PerformClick()
        End If
    End Sub

    Private Sub f_Orcamento_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin_Form(Me, 4)
        cmdImprimir.BackColor = barRodape.BackColor

        ' The setting defaults to "0", which CBool turns into False, so the seller frame stays
        ' hidden unless configured.
        fraVendedor.Visible = CBool(Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", ""))
        ' With the "nfe" standard the combo stays empty, so Procura_Vendedor finds no match and
        ' leaves lblCodVendedor unchanged.
        If varSistemaPadraoBD <> "nfe" Then
            Call Carrega_Vendedores()
        End If

        Call Procura_Vendedor(f_Principal.lblUsuarioNome.Text)
        ' A 1x1 item size shrinks the tab headers to almost nothing.
        tab1.ItemSize = New Size(1, 1)

        Call Configura_Sistema()
        '-----------------------------------------------------------------
        'Controle de acesso ao módulo
        '----------------------------------------------------------------
        If AFuncoes.Usuario_Acesso("Orcamento", 1, AFuncoes.varSNO.S, "") = False Then
            ' Dispose comes only after the rest of Load has already run.
            Me.Dispose()
        End If
    End Sub

    Private Sub Carrega_Vendedores()

        ' Ativo other than '0', or null, counts as active.
        Dim varSql As String = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"
        Dim MyAdpt As New MySqlDataAdapter(varSql, ADOCom)
        Dim myData As New DataTable
        MyAdpt.Fill(myData)
        ' Each item reads name, padding, "◘", then code; "◘" marks where the code begins.
        Dim varEspacos As String = "                                            ◘"
        cboVendedor.Items.Clear()
        For I = 0 To myData.Rows.Count - 1
            cboVendedor.Items.Add(myData.Rows(I)("Nome").ToString + varEspacos + myData.Rows(I)("Codigo").ToString)
        Next
    End Sub

    Private Sub Procura_Vendedor(ByVal varNome As String)
        For z = 0 To cboVendedor.Items.Count - 1
            ' InStr matches substrings, so the first item containing the name wins; "Ana" would
            ' also match "Mariana".
            If InStr(cboVendedor.Items(z).ToString, varNome) <> 0 Then
                ' Takes up to 100 characters after "◘"; for an item ending in "◘12", this gives
                ' "12".
                lblCodVendedor.Text = Mid(cboVendedor.Items(z).ToString, InStr(cboVendedor.Items(z).ToString, "◘") + 1, 100)
                If cboVendedor.Text <> varNome Then
                    cboVendedor.SelectedIndex = z
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub Configura_Sistema()
        Dim varPadraoBD As String = f_Sobre.lblPadraoBD.Text
        If varPadraoBD = "nfe" Then
            cmdGravar.Visible = False
        End If
        ' Only "silver" and "gold" keep the Estoque column; the others hide it and widen Descricao
        ' to 325.
        If varPadraoBD <> "silver" And varPadraoBD <> "gold" Then
            grdProd.Columns("Estoque").Visible = False
            grdProd.Columns("Descricao").Width = 325
        End If

        '----------> Complemento
        grdProd.Columns("Complemento").Visible = CBool(Config_VeltaTia("VendaMostraComplementoProd", "0", False, False, "*", ""))
    End Sub

    Private Sub cmdSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdProdutosFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProdutosFind.Click
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        ' varTela tells the search form which screen opened it.
        f_Produtos_Find.varTela = "orcamento_add"
        f_Produtos_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "orcamento_add"
        f_Clientes_Find.Select()
    End Sub
End Class
