Imports MySql.Data.MySqlClient

Public Class f_Clientes_Find

    ' Tela que pediu a pesquisa e recebe o código escolhido (definida por quem abre).
    Public varTela As String = ""
    ''' <summary>
    ''' Set to False after the first activation, so the opening effect plays once while later
    ''' activations only return focus to the search box.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Clientes_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
        txtProcurar.Select()
    End Sub

    Sub Procura_Registros()
        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim str As String

        ' Com texto procura por nome, fantasia, CPF/CNPJ ou código (até 100); sem texto traz todos.
        str = " Where clientes.id <> '' "
        If txtProcurar.Text <> "" Then
            ' The same typed text is used as a partial pattern for name, trade name and CPF, but
            ' must equal the code exactly.
            str &= " and (Nome like @procura or NomeFantasia like @procura or CPF like @procura or Codigo = @codigo) order by Nome limit 100 "
        Else
            str &= " order by Nome "
        End If

        da = New MySqlDataAdapter("Select * from clientes " & str, ADOCom)
        ' Both parameters are bound even when the query without text uses neither. Example:
        ' "Silva" becomes the pattern "%Silva%".
        da.SelectCommand.Parameters.AddWithValue("@procura", "%" & txtProcurar.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@codigo", txtProcurar.Text)

        ' Only the columns designed on the grid are shown; the query's other columns are not
        ' turned into grid columns.
        grd1.AutoGenerateColumns = False
        da.Fill(dt)
        grd1.DataSource = dt
    End Sub

    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        ' The search runs as the user types only from four characters on. Example: "Ana" does not
        ' search until a fourth character is typed, or until Enter or cmdFind is used.
        If txtProcurar.TextLength > 3 Then
            Procura_Registros()
        End If
    End Sub

    Private Sub txtProcurar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProcurar.KeyPress
        If e.KeyChar = Chr(13) Then Procura_Registros()
    End Sub

    Sub Confirma_Codigo()
        ' Nothing is selected yet, so the method returns and the form stays open.
        If lblCodigo.Text = "" Then Exit Sub

        ' Each block below checks one distinct varTela value, so at most one runs. An unknown
        ' value runs none, but the form still closes.
        If varTela = "" Then
            ' With no caller set, the code is placed in the client screen's CPF box and that
            ' screen looks it up.
            f_Clientes_Cad.txtCPF.Text = lblCodigo.Text
            f_Clientes_Cad.Procura_Registro()
        End If

        If varTela = "clientes_grddep" Then
            ' Writes the code into the dependents grid's current row, so that grid must have a
            ' current row when this runs.
            f_Clientes_Cad.grdDep.Rows(f_Clientes_Cad.grdDep.CurrentRow.Index).Cells("depCodigo").Value = lblCodigo.Text
            f_Clientes_Cad.Procura_Dependente(-1)
        End If

        If varTela = "condicional_add" Then
            f_Condicional_Add.txtCliente.Text = lblCodigo.Text
            f_Condicional_Add.Procura_Cliente()
        End If

        If varTela = "contasP_add" Then
            f_ContasP_Add.txtCliente.Text = lblCodigo.Text
            f_ContasP_Add.Procura_Cliente()
        End If

        If varTela = "contasR_add" Then
            f_ContasR_Add.txtCliente.Text = lblCodigo.Text
            f_ContasR_Add.Procura_Cliente()
        End If

        If varTela = "contasmensais" Then
            f_ContasR_Mensais.txtCliente.Text = lblCodigo.Text
            f_ContasR_Mensais.Procura_Cliente()
        End If

        If varTela = "orcamento_add" Then
            f_Orcamento_Add.txtCliente.Text = lblCodigo.Text
            f_Orcamento_Add.Procura_Cliente()
        End If

        If varTela = "prevenda_add" Then
            f_PVenda.txtCliente.Text = lblCodigo.Text
            f_PVenda.Procura_Cliente()
        End If

        If varTela = "produtosfornecedor" Then
            f_ProdutosFornecedor.txtCliente.Text = lblCodigo.Text
            f_ProdutosFornecedor.Procura_Cliente()
        End If

        If varTela = "editprodutosfornecedor" Then
            f_Produtos_Edit.txtCliente.Text = lblCodigo.Text
            f_Produtos_Edit.Procura_Cliente()
        End If

        If varTela = "troca" Then
            f_Troca.txtCliente.Text = lblCodigo.Text
            f_Troca.Procura_Cliente()
        End If

        ' As duas telas de venda usam "vendas_add": vai para a que estiver aberta.
        If varTela = "vendas_add" Then
            If Tela_Aberta(GetType(f_VendasPI)) Then
                f_VendasPI.txtCliente.Text = lblCodigo.Text
                f_VendasPI.Procura_Cliente(1)
            Else
                f_Vendas_Add.txtCliente.Text = lblCodigo.Text
                f_Vendas_Add.Procura_Cliente(1)
            End If
        End If

        ' The same client list is reused here to pick a carrier for the sale.
        If varTela = "vendas_add_transp" Then
            f_Vendas_Add.txtTransportadora.Text = lblCodigo.Text
            f_Vendas_Add.Procura_Transportadora()
        End If

        If varTela = "VendasConsE" Then
            f_Vendas_ConsE.txtCliente.Text = lblCodigo.Text
            f_Vendas_ConsE.Procura_Cliente()
        End If

        ' Reached whenever a code was selected, whether or not any caller matched.
        Me.Close()
    End Sub

    Private Function Tela_Aberta(varTipo As Type) As Boolean
        ' Compares exact types, so the check is true only while a form of exactly that type is
        ' open.
        For Each frm As Form In My.Application.OpenForms
            If frm.GetType() Is varTipo Then Return True
        Next
        Return False
    End Function

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        ' When the grid has no current row, the error is ignored and lblCodigo keeps its previous
        ' value.
        On Error Resume Next
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Confirma_Codigo()
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Procura_Registros()
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Confirma_Codigo()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        ' Leaving goes through Efect_Form with "Up", matching the "Down" used on the first
        ' activation.
        Efect_Form(Me, "Up", "D")
    End Sub

End Class
