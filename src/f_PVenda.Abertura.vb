' Sets up the pre-sale form. On load it checks the user's "PreVenda" access and disposes the form
' if access is denied; otherwise it applies the skin, fills the seller combo from the usuarios
' table, selects the logged-in user and adjusts grid columns and price-table choices from
' configuration. On activation it fades in, resets through the cancel button and switches to
' check-out mode when the terminal's label holds a number. Shortcut keys and buttons open the
' product and client search forms with varTela set to "prevenda_add". Carrega_Vendedores builds
' each item as name, padding, "◘" and code, and Procura_Vendedor reads the code back after that
' marker.
Partial Public Class f_PVenda
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
    Private Sub f_PVenda_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs when varShow is set or the height is not 505, but never while varMaximizar is True.
        ' Clearing varShow means later activations skip this block unless the height differs.
        If (varShow Or Me.Height <> 505) And varMaximizar = False Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            ' Triggers the cancel button's handler, so the form starts from that state before
            ' check-out detection.
            cmdCancelar.PerformClick()

            ' Check-out mode depends only on whether the terminal label parses as a number. For
            ' example, "12" turns it on and an empty label leaves it off.
            varCheckOut = IsNumeric(My.Forms.f_Terminal.LblCheckOut.Text)
            If varCheckOut = True Then
                My.Forms.f_Vendas_Mais.cmdMaximizar_Click()
                lblTitulo.Text = "Check.Out"
            End If
        End If
    End Sub

#End Region

#Region "Atalhos Teclado"
    Private Sub f_PVenda_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then   ''Procurar Produtos
            cmdProdutosFind.PerformClick()
        End If

        If e.KeyCode = Keys.F3 Then   ''Procurar Clientes
            cmdClientesFind.PerformClick()
        End If

        If e.KeyCode = Keys.F4 Then   ''Consulta Produtos
            My.Forms.f_Produtos_Cons.Show()
            My.Forms.f_Produtos_Cons.Select()
        End If

        If e.KeyCode = Keys.F8 Then     'atalho imprimir
            cmdImprimir.PerformClick()
        End If

    End Sub
#End Region

#Region "Form load"
    Private Sub f_PVenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' On denial the form is disposed and load stops, so none of the setup below runs.
        If Usuario_Acesso("PreVenda", 1, AFuncoes.varSNO.S, "") = False Then
            Me.Dispose()
            Exit Sub
        End If

        Skin_Form(Me, 4)

        cmdImprimir.BackColor = barRodape.BackColor

        fraVendedor.Visible = Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")

        ' For "nfe" the combo keeps whatever items it already has, and Procura_Vendedor then
        ' searches only those.
        If varSistemaPadraoBD <> "nfe" Then
            Carrega_Vendedores()
        End If
        Procura_Vendedor(My.Forms.f_Principal.lblUsuarioNome.Text)
        tab1.ItemSize = New Size(1, 1) ''Remover espaço das abas do tabcontrol
        Configura_Sistema()

        ' Index 0 is selected before any renaming. When ProdTabela2 is non-zero, items 0 and 1 get
        ' configured names, defaulting to "Atacado" and "Varejo", so the combo must hold at least
        ' two items.
        cboTabela.SelectedIndex = 0
        If Config_VeltaTia("ProdTabela2", "0", False, False, "*", "") <> 0 Then
            LblTabela.Visible = True
            cboTabela.Visible = True
            cboTabela.Items(0) = Config_VeltaTia("NomePrecoVenda", "Atacado", False, False, "*", "")
            cboTabela.Items(1) = Config_VeltaTia("NomeTabela2", "Varejo", False, False, "*", "")
            Label3.Visible = False
            LblTotalOrc.Visible = False
        Else
            LblTabela.Visible = False
            cboTabela.Visible = False
        End If

        If Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", "") = "1" Then
            MySql_Procedure("atualiza_est_disponivel")
        End If

    End Sub
    Private Sub Carrega_Vendedores()

        Dim mySQL As String = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(mySQL, ADOCom)
        Dim dt As New DataTable
        da.Fill(dt)
        ' The padding pushes the code out of view in the combo, and "◘" marks where the code
        ' starts.
        Dim varSeparador As String = "                                            ◘"
        Dim varCodigo As String

        cboVendedor.Items.Clear()
        ' An empty table gives -1, so the loop does not run and the combo stays cleared.
        Dim varQuantReg As Integer = dt.Rows.Count - 1

        For count = 0 To varQuantReg
            varCodigo = dt.Rows(count).Item("Nome").ToString & varSeparador & dt.Rows(count).Item("Codigo").ToString
            cboVendedor.Items.Add(varCodigo)
        Next

    End Sub
    Private Sub Procura_Vendedor(varNome As String)
        Dim varCodVendedor As String
        Dim varQuantReg As Integer = cboVendedor.Items.Count - 1

        For I = 0 To varQuantReg
            ' This is a substring match, and the first item containing the name wins. For example,
            ' "Ana" matches a "Mariana" entry listed before it.
            If InStr(cboVendedor.Items(I).ToString(), varNome) <> 0 Then
                varCodVendedor = cboVendedor.Items(I).ToString()
                ' Takes up to 100 characters after "◘". For example, "Joao    ◘15" yields "15".
                lblCodVendedor.Text = Mid(varCodVendedor, InStr(varCodVendedor, "◘") + 1, 100)
                If cboVendedor.Text <> varNome Then
                    cboVendedor.SelectedIndex = I
                End If
                Exit For
            End If
        Next
    End Sub
    Private Sub Configura_Sistema()
        Dim varPadraoBD As String = My.Forms.f_Sobre.lblPadraoBD.Text

        If varPadraoBD = "nfe" Then
            cmdGravar.Visible = False
        End If

        ' The stock column shows only for "silver" or "gold". Other setups widen the description
        ' column to 325 instead.
        If varPadraoBD <> "silver" And varPadraoBD <> "gold" Then
            grdProd.Columns("Estoque").Visible = False
            grdProd.Columns("Descricao").Width = 325
        End If

        ' Any exception is ignored here, such as a missing column or a setting that does not
        ' convert to Boolean.
        Try
            grdProd.Columns("Complemento").Visible = Config_VeltaTia("VendaMostraComplementoProd", "0", False, False, "*", "")
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Botoes"
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub
    Private Sub cmdProdutosFind_Click(sender As Object, e As EventArgs) Handles cmdProdutosFind.Click
        My.Forms.f_Produtos_Find.Show()
        My.Forms.f_Produtos_Find.picFaturar.Visible = True
        ' Set after Show, so the search form knows its selection belongs to the pre-sale.
        My.Forms.f_Produtos_Find.varTela = "prevenda_add"
        My.Forms.f_Produtos_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click
        My.Forms.f_Clientes_Find.Show()
        My.Forms.f_Clientes_Find.varTela = "prevenda_add"
        My.Forms.f_Clientes_Find.Select()
    End Sub
#End Region

End Class
