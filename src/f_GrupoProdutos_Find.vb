' Lets the user pick a product group, either from a tree of all groups or from a text search grid,
' and hands the chosen code back to whichever form opened it. The caller sets varTela before
' showing the form, and that value decides which target form and field receive the code. Both the
' tree and the grid write the current choice into lblCodigo. A trailing "*" there marks a group
' that has subgroups. Confirma_Codigo reads that marker to either refuse the choice or strip it
' before passing the code on.
Imports MySql.Data.MySqlClient
Public Class f_GrupoProdutos_Find
    ''' <summary>
    ''' Key that names the calling screen; Confirma_Codigo compares it against a fixed set of
    ''' strings, and an unmatched value just hides the form.
    ''' </summary>
    Public varTela As String
    ''' <summary>
    ''' Lets the entrance effect run only on the first activation; nothing shown sets it back to
    ''' True, so later activations skip it.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_GrupoProdutos_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Sub Procura_Registros()
        Dim tabela As DataTable
        Dim vsql As String
        Dim DBDados As MySqlDataAdapter
        Dim Dbcommand As MySqlCommandBuilder
        tabela = New DataTable
        ' Filter that is always true, so optional conditions can be appended with "and".
        vsql = " Where produtos_grupos.id <> '' "
        If txtProcurar.Text <> "" Then
            vsql = vsql + " and Descricao like @Descricao "
            ' The 100-row cap is added only together with the text filter, so an empty search
            ' returns every group.
            vsql = vsql + " limit 100 "
        End If
        DBDados = New MySqlDataAdapter("Select * from produtos_grupos " & vsql, ADOCom)
        If txtProcurar.Text <> "" Then
            ' Wildcards on both sides make this a substring match, so "beb" matches any
            ' description containing it.
            DBDados.SelectCommand.Parameters.AddWithValue("@Descricao", "%" & txtProcurar.Text & "%")
        End If
        Dbcommand = New MySqlCommandBuilder(DBDados)
        grd1.AutoGenerateColumns = False
        DBDados.Fill(tabela)
        grd1.DataSource = tabela
    End Sub

    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        ' Searches only once the text is longer than three characters, so the fourth character
        ' typed is the first to query.
        If txtProcurar.TextLength > 3 Then
            Call Procura_Registros()
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Call Confirma_Codigo()
    End Sub

    Sub Confirma_Codigo()
        ' For these targets a code ending in "*" is refused with a message and the form stays
        ' open.
        If varTela = "produtos_cad" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            Else
                f_Produtos.txtGrupoInterno.Text = lblCodigo.Text
                f_Produtos.Procura_GrupoInt()
            End If
        End If
        ' This target only validates the choice; no code is passed to another form before hiding.
        If varTela = "produtos_pi" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        End If
        If varTela = "produtos_edit_g" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            Else
                f_Produtos_Edit.lblCodGrupo.Text = lblCodigo.Text
                ' The group name comes from the tree node whose key equals the code. If no node
                ' matches, the Descricao cell of the current grid row is used instead.
                Dim xNode() As TreeNode = tvGrupo.Nodes.Find(lblCodigo.Text, True)
                If xNode.Length > 0 Then
                    f_Produtos_Edit.lblNGrupo.Text = xNode(0).Text
                Else
                    f_Produtos_Edit.lblNGrupo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString
                End If
                f_Produtos_Edit.Produtos_Atualiza_Grupo()
            End If
        End If
        If varTela = "produtos_edit_g2" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            Else
                f_Produtos_Edit.grdProdG.CurrentCell.Value = lblCodigo.Text
                f_Produtos_Edit.Procura_GrupoIntGrd()
            End If
        End If
        If varTela = "produtos_invent" Then
            ' Targets like this one accept parent groups as well, so the "*" marker is removed
            ' instead of blocking.
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
            f_ProdutosInventarios.txtGrupoInterno.Text = lblCodigo.Text
            f_ProdutosInventarios.Procura_GrupoInt()
        End If
        If varTela = "produtos_invent_EstMin" Then
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
            f_ProdutosInventarios.txtMinGrupo.Text = lblCodigo.Text
            f_ProdutosInventarios.Procura_GrupoIntEM()
        End If
        If varTela = "produtos_grupos_cad" Then
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
            f_GrupoProdutos_Cad.txtCodigo.Text = lblCodigo.Text
            f_GrupoProdutos_Cad.Procura_Registro()
        End If
        If varTela = "produtos_editGS" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            Else
                f_Produtos_Edit.txtGrupo.Text = lblCodigo.Text
                f_Produtos_Edit.Procura_GrupoInt()
            End If
        End If
        If varTela = "produtos_editTP" Then
            If InStr(lblCodigo.Text, "*") <> 0 Then
                MsgBox("Este grupo possui subgrupo, selecione um subgrupo.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            Else
                f_Produtos_Edit.txtGrupoInterno.Text = lblCodigo.Text
                f_Produtos_Edit.Procura_GrupoIntTP()
            End If
        End If
        If varTela = "produtos_fornecedor" Then
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
            f_ProdutosFornecedor.txtGrupoInterno.Text = lblCodigo.Text
            f_ProdutosFornecedor.Procura_Grupo()
        End If
        If varTela = "produtos_fornecedorint" Then
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
            f_ProdutosFornecedor.txtGrupoInt.Text = lblCodigo.Text
            f_ProdutosFornecedor.Procura_GrupoInt()
        End If
        ' Reached only when no branch exited early; the form is hidden rather than closed, so its
        ' state stays for the next use.
        Me.Hide()
    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        ' Errors are ignored, such as when CurrentRow is Nothing during a grid rebind. Grid
        ' selections never carry the "*" marker.
        On Error Resume Next
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        ' Enter confirms only when a row is current, matching what a double-click does.
        If e.KeyCode = Keys.Enter AndAlso grd1.CurrentRow IsNot Nothing Then
            Call Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Call Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "Up", "D")
    End Sub

    Sub Procura_Grupos()
        tvGrupo.Visible = False
        tvGrupo.Nodes.Clear()
        Dim xTable As New DataTable
        Dim vSQL As String
        Dim vCod As String
        Dim xNode() As TreeNode
        ' Ordering by Codigo places a parent such as "01" before its children such as "01.02", so
        ' the loop below can find each parent node already in the tree.
        vSQL = "Select * from produtos_grupos Where Codigo <> 'GP'" & " order by Codigo;"
        Dim DBDados As New MySqlDataAdapter(vSQL, ADOCom)
        DBDados.Fill(xTable)
        For i = 0 To xTable.Rows.Count - 1
            vCod = xTable.Rows(i).Item("Codigo").ToString
            If InStr(vCod, ".") <> 0 Then
                ' Drops the last three characters to get the parent key, e.g. "01.02" becomes
                ' "01", and "01.02.03" becomes "01.02".
                vCod = Mid(vCod, 1, Len(vCod) - 3)
                xNode = tvGrupo.Nodes.Find(vCod, True)
                ' Setting SelectedNode fires AfterSelect while the tree is being built, which
                ' updates lblCodigo as a side effect.
                tvGrupo.SelectedNode = xNode(0)
                tvGrupo.SelectedNode.Nodes.Add(xTable.Rows(i).Item("Codigo").ToString, xTable.Rows(i).Item("Descricao").ToString)
                vCod = xTable.Rows(i).Item("Codigo").ToString
                xNode = tvGrupo.Nodes.Find(vCod, True)
                tvGrupo.SelectedNode = xNode(0)
                tvGrupo.SelectedNode.Checked = True
            Else
                ' Codes without a dot are top-level groups; each one is added with its code as the
                ' node key and shown in bold.
                tvGrupo.Nodes.Add(xTable.Rows(i).Item("Codigo").ToString, xTable.Rows(i).Item("Descricao").ToString)
                xNode = tvGrupo.Nodes.Find(xTable.Rows(i).Item("Codigo").ToString, True)
                tvGrupo.SelectedNode = xNode(0)
                tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
                tvGrupo.SelectedNode.Checked = True
            End If
        Next i
        ' The tree is hidden while it is rebuilt and shown collapsed at the end, so the user
        ' starts from the top-level groups.
        tvGrupo.CollapseAll()
        tvGrupo.Visible = True
    End Sub

    Private Sub f_GrupoProdutos_Find_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Shrinks the tab headers so the user can't switch tabs directly; cmdFindVendas switches
        ' them instead.
        Tab1.ItemSize = New Size(1, 1)
        Call Procura_Grupos()
    End Sub

    Private Sub tvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterSelect
        Dim varNum As Integer
        Try
            ' The node's key is the group code. The "*" is added when the node has children, which
            ' Confirma_Codigo then checks.
            lblCodigo.Text = tvGrupo.SelectedNode.Name.ToString
            varNum = tvGrupo.SelectedNode.Nodes.Count
            If varNum > 0 Then
                lblCodigo.Text = lblCodigo.Text & "*"
            End If
        Catch
        End Try
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Call Confirma_Codigo()
    End Sub

    Private Sub cmdFindVendas_Click(sender As Object, e As EventArgs) Handles cmdFindVendas.Click
        ' Toggles between the tree page (index 0) and the search page (index 1), and moves focus
        ' to the search box when the search page opens.
        If Tab1.SelectedIndex = 0 Then
            Tab1.SelectedIndex = 1
            txtProcurar.Select()
        Else
            Tab1.SelectedIndex = 0
        End If
    End Sub

    Private Sub imgIcon_Click(sender As Object, e As EventArgs) Handles imgIcon.Click
        Call Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\Produtos\" & "PDF-Grupos.html", True)
    End Sub
End Class
