' Window for product exchanges: on load it styles the form, hides the tab headers so only buttons
' switch pages, sets defaults and preselects the logged-in user's seller. It also adjusts grid
' columns by database mode and settings. Buttons open the search, registration and payment forms,
' setting each one's varTela before it is used. Dragging the title bar moves the form, and
' Activated replays the fade-in when varShow is set.
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class f_Troca
    Inherits System.Windows.Forms.Form

    Private Sub f_Troca_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The fade-in runs when varShow is set or the height is not 505; clearing varShow stops
        ' repeats, unless the height still differs.
        If varShow = True Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Troca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin_Form(Me, 4)

        ' A 1x1 item size hides the tab headers, so pages change only through cmdEntra (page 0)
        ' and cmdConsulta (page 1).
        tab1.ItemSize = New Size(1, 1)

        cboTipoNF.SelectedIndex = 0

        txtNumeroIni.Select()

        ' The search range starts 30 days before today.
        cmdDataIni.Value = Date.Now.AddDays(-30)

        fraVendedor.Visible = Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")

        If varSistemaPadraoBD <> "nfe" Then
            Carrega_Vendedores()
        End If

        ' Only the seller list is searched, so when it was not loaded in nfe mode nothing is
        ' selected.
        Procura_Vendedor(f_Principal.lblUsuarioNome.Text)

        Configura_Sistema()
    End Sub

    Private Sub Procura_Vendedor(varNome As String)
        For i As Integer = 0 To cboVendedor.Items.Count - 1
            ' InStr gives a position, so any nonzero match counts as True and the first item wins:
            ' with items "1 - Ana" and "2 - Ana Paula", searching "Ana" selects the first. With no
            ' match the selection is left unchanged.
            If InStr(cboVendedor.Items(i).ToString, varNome) Then
                If cboVendedor.Text <> varNome Then
                    cboVendedor.SelectedIndex = i
                End If
                Exit For
            End If
        Next i
    End Sub

    Private Sub Configura_Sistema()
        Dim varSistema As String = f_Sobre.lblPadraoBD.Text

        ' The stock column is hidden in every mode except silver and gold.
        If varSistema <> "silver" And varSistema <> "gold" Then
            grdProd.Columns("Estoque").Visible = False

            'eu aumentei a tabela aqui para ficar com bastante expação de descricao
            grdProd.Columns("Descricao").Width = 325
        End If

        'configuracoes de cada sub modulos
        grdProd.Columns("Complemento").Visible = Config_VeltaTia("VendaMostraComplementoProd", "0", False, False, "*", "")

    End Sub

    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdProdutosFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProdutosFind.Click
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        f_Produtos_Find.varTela = "orcamento_add"
        f_Produtos_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "troca"
        f_Clientes_Find.Select()
    End Sub

    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
        f_Pagamentos.Limpa_Zerando()
    End Sub

    Private Sub cmdClientesAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()

    End Sub

    Private Sub cmdMinimizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        ' With no button pressed the grab point is stored. While dragging, the form shifts by the
        ' distance from it: grabbed at X=40 and now at X=55, Left grows by 15.
        If e.Button = Windows.Forms.MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            Me.Left += (e.X - varMouseX)
            Me.Top += (e.Y - varMouseY)
        End If
    End Sub

    Private Sub cmdProdutosAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProdutosAdd.Click
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    Private Sub cmdConsulta_Click(sender As Object, e As EventArgs) Handles cmdConsulta.Click
        tab1.SelectedIndex = 1

        LblMovimento.Text = "Pesquisa de vendas por produto"
    End Sub

    Private Sub cmdPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPagamento.Click
        f_Pagamentos.lblCliente.Text = txtCliente.Text
        f_Pagamentos.Show()
        f_Pagamentos.Select()

        f_Pagamentos.varTela = "troca_add"
        ' From here errors are ignored, so a failure while passing the total or resetting the
        ' payment form still reaches the focus on the cash field.
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
        f_Pagamentos.cmdCancelar.PerformClick()
        f_Pagamentos.txtDinheiro.Select()

    End Sub

    Private Sub cmdEntra_Click(sender As Object, e As EventArgs) Handles cmdEntra.Click
        tab1.SelectedIndex = 0

        LblMovimento.Text = "Estorno (entrada de produtos)"

        picCliente.Visible = True
        picVenda.Visible = False

    End Sub

End Class
