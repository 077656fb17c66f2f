Imports MySql.Data.MySqlClient

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ' Fabricante / marca das opções da pesquisa, como em f_Produtos.
    Private Sub txtFabricante_LostFocus(sender As Object, e As EventArgs) Handles txtFabricante.LostFocus
        Procura_Fabricante()
    End Sub

    Private Sub cmdFabFind_Click(sender As Object, e As EventArgs) Handles cmdFabFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de fabricantes"
        f_FindGeral.varTabela = "fabricantes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()

        txtFabricante.Text = f_FindGeral.lblCodigo.Text
        Procura_Fabricante()
        f_FindGeral.Dispose()
    End Sub

    Public Sub Procura_Fabricante()
        lblFabricante.Text = ""
        If txtFabricante.Text = "" Then Exit Sub
        txtFabricante.Text = PNFormataSubGrupo(txtFabricante.Text)
        Dim varDAdapter As New MySqlDataAdapter("Select * from fabricantes Where Codigo = @Codigo;", ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtFabricante.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then lblFabricante.Text = varDTable.Rows(0)("Descricao").ToString
    End Sub

    ' Relatório dos estoques mínimos da grade grdMinimo.
    Private Sub cmdImprimeMinimo_Click(sender As Object, e As EventArgs) Handles cmdImprimeMinimo.Click
        Dim sPath As String = App_Path() & "\Relatorios\Produtos\PDF2-Minimos.html"
        If System.IO.File.Exists(sPath) = True Then
            Dim p As New Veltatia_PDF_Form
            p.GeraPDF(Me, sPath)
            p.PDF_Open(sPath)
        Else
            MsgBox("Relatório não disponível.", MsgBoxStyle.Information, "Aviso")
        End If
    End Sub

    ' Mínimo digitado: refaz a diferença (estoque - mínimo) da linha, em vermelho se negativa.
    Private Sub grdMinimo_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdMinimo.CellEndEdit
        If grdMinimo.Columns(e.ColumnIndex).Name <> "MinMinimo" Then Exit Sub
        Dim varLinha As DataGridViewRow = grdMinimo.Rows(e.RowIndex)
        If IsNumeric(varLinha.Cells("MinEstoque").FormattedValue) And IsNumeric(varLinha.Cells("MinMinimo").FormattedValue) Then
            varLinha.Cells("MinDiferenca").Value = CDbl(varLinha.Cells("MinEstoque").FormattedValue) - CDbl(varLinha.Cells("MinMinimo").FormattedValue)
            varLinha.Cells("MinDiferenca").Style.ForeColor = IIf(varLinha.Cells("MinDiferenca").Value < 0, Color.Firebrick, grdMinimo.DefaultCellStyle.ForeColor)
        End If
    End Sub

    ' Quantidade e custo da contagem só aceitam números.
    Private Sub grdProdCont_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProdCont.EditingControlShowing
        Dim box As TextBox = TryCast(e.Control, TextBox)
        If box Is Nothing Then Exit Sub
        ' A grade usa a mesma caixa de edição em todas as colunas: o filtro sai antes e só volta nas numéricas.
        RemoveHandler box.KeyPress, AddressOf txtEdit_Keypress
        Dim varColunaName As String = grdProdCont.Columns(grdProdCont.CurrentCell.ColumnIndex).Name
        If varColunaName = "Quantidade" Or varColunaName = "Custo" Then
            AddHandler box.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub

    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)
        ' Só números, backspace, "." e ","; o "." vira ",".
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then e.KeyChar = ","
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        If BancoDados.varVeltaTiaLocal Then
            Af_html.ExpForm_to_HTML(Me)
            Af_PDF.GeraPDF(Me, AFuncoes.App_Path() & "\Relatorios\Modelo.html", True)
        End If
    End Sub

    ' Duplo clique num movimento: a entrada por nota de compra (NFI-) abre a nota na consulta de
    ' compras, como a grade de compras de f_ProdutosFornecedor; os demais abrem o cadastro do
    ' produto, como as grades de itens das vendas e compras. Pelo CellDoubleClick: o Mono não dispara
    ' o CellContentDoubleClick nas células de texto; o CellDoubleClick vale nos dois.
    Private Sub grdMovEstoque_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdMovEstoque.CellDoubleClick
        If e.RowIndex < 0 Or txtProduto.Text = "" Then Exit Sub
        Dim varRef As String = grdMovEstoque.Rows(e.RowIndex).Cells("Id_Ref").FormattedValue.ToString
        If LeftPN(varRef, 4) = "NFI-" Then
            Dim varDAdapter As New MySqlDataAdapter("Select fiscalc.NumeroNFe, fiscalc.CodigoParticipante from fiscali join fiscalc on fiscali.Id_Referencia = concat('NFC-', fiscalc.Id_Chave) Where fiscali.Id_Chave = @IdChave;", ADOCom)
            varDAdapter.SelectCommand.Parameters.AddWithValue("@IdChave", Mid(varRef, 5))
            Dim varDTable As New DataTable()
            varDAdapter.Fill(varDTable)
            If varDTable.Rows.Count > 0 Then
                f_Compras_ConsE.cmdDate.Checked = False
                f_Compras_ConsE.cmdDataFim.Checked = False
                f_Compras_ConsE.txtNotaFiscal.Text = varDTable.Rows(0)("NumeroNFe").ToString
                f_Compras_ConsE.txtCliente.Text = varDTable.Rows(0)("CodigoParticipante").ToString
                f_Compras_ConsE.Procura_Cliente()
                f_Compras_ConsE.Show()
                f_Compras_ConsE.Select()
                f_Compras_ConsE.Processa_Notas()
                Exit Sub
            End If
        End If
        f_Produtos.txtCodigo.Text = txtProduto.Text
        f_Produtos.Show()
        f_Produtos.Select()
        f_Produtos.Procura_Registro()
    End Sub

    ' O relatório "Produtos em Promoção" usa a lista só dos produtos em promoção: escolhê-lo marca a
    ' opção e refaz a lista do grupo.
    Private Sub cboTipoRel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoRel.SelectedIndexChanged
        If cboTipoRel.Text = "Produtos em Promoção" And chkPromocao.Checked = False Then
            chkPromocao.Checked = True
            Procura_GrupoInt()
        End If
    End Sub

End Class
