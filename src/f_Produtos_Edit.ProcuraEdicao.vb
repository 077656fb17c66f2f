' Handles the events and lookups of a product-editing form: it searches products into its edit,
' tax and promotion grids, and resolves group, line and supplier codes to their descriptions.
' Codes typed in text boxes or grid cells are normalised, looked up with parameterised MySQL
' queries on the shared ADOCom connection, and a successful text-box lookup reruns the product
' search with the new filter. Rows picked in the edit grid can receive a group in bulk. Other
' forms get work handed to them: the label grid, the group and client finders (told who called
' through varTela) and the report viewer.
Imports MySql.Data.MySqlClient

Imports BarcodeLib
Imports BarcodeLib.Barcode

Partial Public Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

#Region "Eventos"

    Private Sub cmdEtiquetasC_Click(sender As Object, e As EventArgs) Handles cmdEtiquetasC.Click

        f_ProdutosInventarios.Show()
        f_ProdutosInventarios.Select()

        ' Tab index 5 of the inventory form is the one holding grdEtiquetas, which is filled
        ' below.
        f_ProdutosInventarios.tab1.SelectedIndex = 5

        ' Each suggestion row becomes one new label row, copying its product code and its "Compra"
        ' value as the label quantity.
        For I As Integer = 0 To grdSugestao.Rows.Count - 1

            Dim varLinha As Integer = f_ProdutosInventarios.grdEtiquetas.Rows.Add()
            ' Procura_Produto_GrdEtq takes no arguments, so the new row is made current and given
            ' its code before the call, and the quantity is written only afterwards.
            f_ProdutosInventarios.grdEtiquetas.CurrentCell = f_ProdutosInventarios.grdEtiquetas.Rows(varLinha).Cells("EtqCodigoProduto")

            f_ProdutosInventarios.grdEtiquetas.Rows(varLinha).Cells("EtqCodigoProduto").Value = grdSugestao.Rows(I).Cells("CodigoProduto").FormattedValue

            f_ProdutosInventarios.Procura_Produto_GrdEtq()

            f_ProdutosInventarios.grdEtiquetas.Rows(varLinha).Cells("EtqQuantidade").Value = grdSugestao.Rows(I).Cells("Compra").FormattedValue

        Next

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it filters only the boxes it gets attached to. It lets through
    ''' digits, backspace (Chr(8)), period and comma, and turns a typed period into a comma so
    ''' decimals always use the comma; any other key is swallowed.
    ''' </summary>
    Private Sub txtEdit_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then

            If e.KeyChar = "." Then
                e.KeyChar = ","
            End If

            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub cmdConsGS_Click(sender As Object, e As EventArgs) Handles cmdConsGS.Click

        f_GrupoProdutos_Find.Show()
        ' varTela tells the shared group finder which screen and field should receive the chosen
        ' group.
        f_GrupoProdutos_Find.varTela = "produtos_editGS"
        f_GrupoProdutos_Find.Select()

    End Sub

    ''' <summary>
    ''' Works on the current row of grdProdG. It clears the description first, so an unknown code
    ''' leaves it blank instead of showing the previous group's name.
    ''' </summary>
    Public Sub Procura_GrupoIntGrd()

        grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GGrupo").Value = ""

        Dim varCod As String

        varCod = grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GCodGrupo").FormattedValue
        ' The typed code is normalised by PNFormataSubGrupo and written back to the cell, so the
        ' query and the grid both hold the same formatted code.
        varCod = PNFormataSubGrupo(varCod)
        grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GCodGrupo").Value = varCod

        Dim varComando As String = "Select * from produtos_grupos" & " Where Codigo = @Codigo;"
        Dim AdpTabela = New MySqlDataAdapter(varComando, ADOCom)
        AdpTabela.SelectCommand.Parameters.AddWithValue("@Codigo", varCod)
        Dim DtsTabela = New DataTable

        AdpTabela.Fill(DtsTabela)

        If DtsTabela.Rows.Count > 0 Then
            grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GGrupo").Value = DtsTabela.Rows(0).Item("Descricao").ToString

        End If

    End Sub

    ''' <summary>
    ''' Same flow as Procura_GrupoIntGrd, but it resolves the line code in GCodLinha against
    ''' produtos_grupos_z.
    ''' </summary>
    Public Sub Procura_Linha1Grd()

        grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GLinha").Value = ""

        Dim varCod As String
        varCod = grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GCodLinha").FormattedValue
        varCod = PNFormataSubGrupo(varCod)
        grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GCodLinha").Value = varCod

        Dim varComando As String = "Select * from produtos_grupos_z Where Codigo = @Codigo;"

        Dim AdpTabela = New MySqlDataAdapter(varComando, ADOCom)
        AdpTabela.SelectCommand.Parameters.AddWithValue("@Codigo", varCod)
        Dim DtsTabela = New DataTable

        AdpTabela.Fill(DtsTabela)

        If DtsTabela.Rows.Count > 0 Then
            grdProdG.Rows(grdProdG.CurrentRow.Index).Cells("GLinha").Value = DtsTabela.Rows(0).Item("Descricao").ToString

        End If

    End Sub

    ''' <summary>
    ''' Resolves txtGrupo and then runs the suggestion search. An empty code clears the label and
    ''' stops; an unknown code leaves the label empty and does not search.
    ''' </summary>
    Public Sub Procura_GrupoInt()

        lblGrupoS.Text = ""

        If txtGrupo.Text = "" Then
            Exit Sub
        End If

        ' "999" is the sentinel for products without a group. It skips both the formatting and the
        ' lookup but still runs the search.
        If txtGrupo.Text = "999" Then
            lblGrupoS.Text = "** Sem grupo"
            Procura_Produtos_Sugestao()
            Exit Sub
        End If

        txtGrupo.Text = PNFormataSubGrupo(txtGrupo.Text)

        Dim varComando As String = "Select * from produtos_grupos" & " Where Codigo = @Codigo;"
        Dim AdpTabela = New MySqlDataAdapter(varComando, ADOCom)
        AdpTabela.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupo.Text)
        Dim DtsTabela = New DataTable

        AdpTabela.Fill(DtsTabela)

        If DtsTabela.Rows.Count > 0 Then
            lblGrupoS.Text = DtsTabela.Rows(0).Item("Descricao").ToString
            Procura_Produtos_Sugestao()
        End If


    End Sub

    ''' <summary>
    ''' Same rules as Procura_GrupoInt, but for txtGrupoInterno. A found code, or "999", reruns
    ''' Procura_Produtos_Edicao.
    ''' </summary>
    Public Sub Procura_GrupoIntTP()

        lblGrupo.Text = ""

        If txtGrupoInterno.Text = "" Then
            Exit Sub
        End If

        If txtGrupoInterno.Text = "999" Then
            lblGrupo.Text = "** Sem grupo"
            Procura_Produtos_Edicao()
            Exit Sub
        End If

        txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)

        Dim varComando As String = "Select * from produtos_grupos" & " Where Codigo = @Codigo;"
        Dim AdpTabela = New MySqlDataAdapter(varComando, ADOCom)
        AdpTabela.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoInterno.Text)
        Dim DtsTabela = New DataTable

        AdpTabela.Fill(DtsTabela)

        If DtsTabela.Rows.Count > 0 Then
            lblGrupo.Text = DtsTabela.Rows(0).Item("Descricao").ToString
            Procura_Produtos_Edicao()
        End If

    End Sub

    Private Sub txtGrupo_LostFocus(sender As Object, e As EventArgs) Handles txtGrupo.LostFocus

        Procura_GrupoInt()

    End Sub

    ''' <summary>
    ''' Builds one SELECT from separate WHERE, JOIN and GROUP fragments, collecting user values as
    ''' MySqlParameters. It binds the result to grdProdTrib when tab1 is on index 3 and to grdProdG
    ''' otherwise.
    ''' </summary>
    Private Sub Procura_Produtos_Edicao()
        Dim varComandoOrder As String = ""

        Dim varComandoSQL As String
        Dim varComandoJoin As String

        Dim varComandoGroup As String

        varComandoGroup = " Group by produtos.codigoproduto "

        Dim DtsProd As New DataTable

        Dim varParametros As New List(Of MySqlParameter)

        ' Each later filter is appended with " and ", so this opening condition keeps the WHERE
        ' clause valid even when no checkbox or text adds anything.
        varComandoSQL = " Where produtos.id <> '' "
        ' Products count as active when ativo is '1', '-' or NULL, so only other values are
        ' hidden.
        varComandoSQL = varComandoSQL & " and (produtos.ativo = '1' or produtos.ativo is null or produtos.ativo = '-') "

        ' The stock filters and the estoque column alias use this fallback code when the company
        ' has no store code.
        Dim varCodLoja As String = "000001"

        If varVG_Empresa.CodigoLoja <> "" Then
            varCodLoja = varVG_Empresa.CodigoLoja
        End If

        If chkZerados.Checked = False Then
            ' The store code becomes part of a column name, which SQL parameters cannot carry, so
            ' it is concatenated into the text.
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varCodLoja & " <> 0 "
        End If
        ' Each unchecked box removes one stock class: Zerados drops exactly zero, Positivos drops
        ' quantities of 0.001 or more, and Negativos drops -0.001 or less. For example, a quantity
        ' of 5 is filtered out here because 5 < 0.001 fails.
        If chkPositivos.Checked = False Then
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varCodLoja & " < 0.001 "
        End If
        If chkNegativos.Checked = False Then
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varCodLoja & " > -0.001 "
        End If
        If txtNCM.Text <> "" Then
            varComandoSQL = varComandoSQL & " and produtos.NCM_SH like @NCM "
            ' The trailing % makes this a prefix match: "8471" finds every NCM that starts with
            ' those digits.
            varParametros.Add(New MySqlParameter("@NCM", txtNCM.Text & "%"))
        End If

        varComandoJoin = " "
        varComandoJoin = varComandoJoin & " LEFT JOIN produtos_grupos ON produtos.grupo = produtos_grupos.codigo "
        varComandoJoin = varComandoJoin & " LEFT JOIN produtos_grupos_z ON produtos.grupo_z = produtos_grupos_z.codigo "

        If tabTPesq.SelectedIndex = 2 Then
            ' fornecedores
            varComandoJoin = varComandoJoin & " LEFT JOIN produtos_fornecedores ON Produtos.CodigoProduto = produtos_fornecedores.CodigoProduto "
            ' Although the join is LEFT, this equality drops every product with no matching
            ' supplier row, so only products of the chosen supplier remain.
            varComandoSQL = varComandoSQL & " and produtos_fornecedores.codigofornecedor = @Fornecedor  "
            varParametros.Add(New MySqlParameter("@Fornecedor", txtCliente.Text))
        End If

        If tabTPesq.SelectedIndex = 0 Then
            ' descricao
            If txtProcurar.Text <> "" Then
                ' Every word must appear somewhere in the description. For "cabo azul" the query
                ' gets @Palavra0 = "%cabo%" and @Palavra1 = "%azul%", joined by AND. Two spaces in
                ' a row give an empty word whose "%%" pattern matches any non-null description.
                Dim varPalavras() As String = txtProcurar.Text.Split(New Char() {CChar(" ")})

                For P As Integer = 0 To varPalavras.Length - 1
                    varComandoSQL = varComandoSQL & " and produtos.Descricao like @Palavra" & P & " "
                    varParametros.Add(New MySqlParameter("@Palavra" & P, "%" & varPalavras(P) & "%"))
                Next
            End If
        End If

        If tab1.SelectedIndex = 3 AndAlso chkSemNCM.Checked = True Then
            ' Refers to produtos_ncm, which is joined further down only when tab1 is on index 3,
            ' the same condition checked here.
            varComandoSQL = varComandoSQL & " and (produtos_ncm.Descricao = '**com erro**' or produtos_ncm.Descricao = '' or produtos_ncm.Descricao is null) "
        End If

        ' Only the group search adds GROUP BY and ORDER BY. The other modes return rows in
        ' whatever order the server gives them.
        If tabTPesq.SelectedIndex = 1 Then
            varComandoSQL = varComandoSQL & " and produtos.grupo like @Grupo "
            ' The trailing % lets a group code prefix also match its subgroups, when the stored
            ' codes share that prefix.
            varParametros.Add(New MySqlParameter("@Grupo", txtGrupoInterno.Text & "%"))
            varComandoSQL = varComandoSQL & varComandoGroup
            varComandoSQL = varComandoSQL & " order by produtos.descricao " & varComandoOrder
        End If

        If tab1.SelectedIndex = 3 Then
            ' grid de tributos
            varComandoJoin = varComandoJoin & " LEFT JOIN produtos_ncm ON produtos.NCM_SH = produtos_ncm.Codigo "
            varComandoJoin = varComandoJoin & " LEFT JOIN sped_piscofins ON produtos.CST_PISs = sped_piscofins.Codigo "
            varComandoJoin = varComandoJoin & " LEFT JOIN grupo_fiscal ON produtos.grupof = grupo_fiscal.Codigo "

            Dim varCmdTrib As String

            ' Replace turns the decimal point of mva into a comma for display as MVAchar. The
            ' stock column of the active store is exposed as estoque, so the grids can use one
            ' fixed column name.
            varCmdTrib = "Select *, Replace(CAST(mva AS CHAR),'.',',') as MVAchar,  produtos_ncm.Descricao as NCMDesc, grupo_fiscal.descricao as GFDescricao, sped_piscofins.descricao as PISDesc, produtos_grupos_z.Descricao as Linha, " _
                                & "EstQuantidade_" & varCodLoja & " as estoque from produtos " & varComandoJoin & varComandoSQL

            Dim AdpTabelaGT As New MySqlDataAdapter(varCmdTrib, ADOCom)
            AdpTabelaGT.SelectCommand.Parameters.AddRange(varParametros.ToArray())

            Dim DtCP As New MySqlCommandBuilder(AdpTabelaGT)

            AdpTabelaGT.Fill(DtsProd)
            grdProdTrib.AutoGenerateColumns = False
            grdProdTrib.DataSource = DtsProd

        Else

            Dim varCmdTrib As String

            varCmdTrib = "Select *, produtos_grupos.Descricao as grupoDesc, produtos_grupos_z.Descricao as Linha, " _
                                & "EstQuantidade_" & varCodLoja & " as estoque from produtos " & varComandoJoin & varComandoSQL

            Dim AdpTabelaGT As New MySqlDataAdapter(varCmdTrib, ADOCom)
            AdpTabelaGT.SelectCommand.Parameters.AddRange(varParametros.ToArray())

            Dim DtCP As New MySqlCommandBuilder(AdpTabelaGT)

            AdpTabelaGT.Fill(DtsProd)
            grdProdG.AutoGenerateColumns = False
            grdProdG.DataSource = DtsProd

            Try
                ' With an empty result Rows(0) throws, and the catch leaves the grid with no
                ' current cell.
                grdProdG.CurrentCell = grdProdG.Rows(0).Cells(1)
            Catch EX As Exception
            End Try

            ' Setting the box to True fires CheckedChanged only when it was unchecked. The loop
            ' below marks every new row as selected even when the box was already checked.
            chkTodas.Checked = True

            For I As Integer = 0 To grdProdG.RowCount - 1

                grdProdG.Rows(I).Cells("Seleciona").Value = chkTodas.Checked

            Next


        End If

    End Sub

    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged

        For I As Integer = 0 To grdProdG.RowCount - 1

            grdProdG.Rows(I).Cells("Seleciona").Value = chkTodas.Checked

        Next

    End Sub

    ''' <summary>
    ''' Returns early on an empty grid. The GGrupo branch has no body, so a click triggers nothing
    ''' further.
    ''' </summary>
    Private Sub grdProdG_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProdG.CellContentClick

        Dim varColIndex As Integer = e.ColumnIndex
        Dim varColName As String = sender.Columns(varColIndex).Name

        If sender.Rows.Count = 0 Then
            Exit Sub
        End If

        If varColName = "GGrupo" Then

        End If

    End Sub

    ''' <summary>
    ''' Copies the group picked into lblCodGrupo and lblNGrupo onto every row whose Seleciona cell
    ''' is True. It bolds the description so the changed rows stand out; nothing is written to the
    ''' database here.
    ''' </summary>
    Public Function Produtos_Atualiza_Grupo()

        For I As Integer = 0 To grdProdG.RowCount - 1

            If grdProdG.Rows(I).Cells("Seleciona").Value = True Then

                grdProdG.Rows(I).Cells("GCodGrupo").Value = lblCodGrupo.Text
                grdProdG.Rows(I).Cells("GGrupo").Value = lblNGrupo.Text

                grdProdG.Rows(I).Cells("GGrupo").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)

            End If


        Next

    End Function

    ''' <summary>
    ''' Once a code cell is finished, its description cell is refreshed from the matching table:
    ''' group or line.
    ''' </summary>
    Private Sub grdProdG_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdProdG.CellEndEdit

        Dim varColIndex As Integer = e.ColumnIndex
        Dim varColName As String = sender.Columns(varColIndex).Name

        If varColName = "GCodGrupo" Then
            Procura_GrupoIntGrd()
        End If

        If varColName = "GCodLinha" Then
            Procura_Linha1Grd()
        End If

    End Sub

    Private Sub grdProdG_KeyDown(sender As Object, e As KeyEventArgs) Handles grdProdG.KeyDown

        ' sender is late-bound here, and the current cell's column name decides which keys do
        ' anything.
        Dim varColIndex As Integer = CInt(sender.CurrentCell.ColumnIndex)
        Dim varColName As String = sender.Columns(varColIndex).Name

        If e.KeyCode = Keys.F1 Then

            If varColName = "GCodGrupo" Or varColName = "GGrupo" Then

                f_GrupoProdutos_Find.Show()
                f_GrupoProdutos_Find.varTela = "produtos_edit_g2"
                f_GrupoProdutos_Find.Select()

            End If

        End If

        If e.KeyCode = Keys.Insert Then
            If varColName = "GCodGrupo" Then
                ' Insert pastes the clipboard text as the group code and resolves it at once.
                sender.CurrentCell.Value = Clipboard.GetText()

                Procura_GrupoIntGrd()

                Try
                    ' Moves down one row so repeated Insert presses fill a column. On the last row
                    ' the index is past the end and the catch leaves the cursor where it is.
                    grdProdG.CurrentCell = grdProdG.Rows(grdProdG.CurrentRow.Index + 1).Cells("GCodGrupo")
                Catch ex As Exception

                End Try

            End If
        End If

    End Sub

    Private Sub cmdPromocao_Click(sender As Object, e As EventArgs) Handles cmdPromocao.Click

        Procura_Produtos_Promocao()
        tab1.SelectedIndex = 2

    End Sub

    ''' <summary>
    ''' Lists active products with a promotional price, applying the same stock filters as the edit
    ''' search. It then bolds end dates that have already passed.
    ''' </summary>
    Private Sub Procura_Produtos_Promocao()
        Dim varComandoS As String
        Dim varComandoOrder As String = ""

        Dim varComandoSQL As String
        Dim varComandoJoin As String

        Dim DtsProd As New DataTable

        varComandoSQL = " Where produtos.id <> '' and PrecoPromocao is not null "
        varComandoSQL = varComandoSQL & " and (produtos.ativo = '1' or produtos.ativo is null or produtos.ativo = '-') "

        If chkZerados.Checked = False Then
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " <> 0 "
        End If
        If chkPositivos.Checked = False Then
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " < 0.001 "
        End If
        If chkNegativos.Checked = False Then
            varComandoSQL = varComandoSQL & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " > -0.001 "
        End If
        If txtProcurar.Text <> "" Then
            ' ORDER BY is appended only when search text exists, which keeps it at the end of the
            ' WHERE clause.
            varComandoSQL = varComandoSQL & " and produtos.Descricao like @Procurar order by produtos.descricao " & varComandoOrder
        End If

        Dim varCodLoja As String = "000001"

        If varVG_Empresa.CodigoLoja <> "" Then
            varCodLoja = varVG_Empresa.CodigoLoja
        End If

        varComandoJoin = " "
        varComandoJoin = varComandoJoin & " LEFT JOIN produtos_grupos ON produtos.grupo = produtos_grupos.codigo "

        ' The estoque alias uses the fallback store "000001", while the filters above use
        ' varVG_Empresa.CodigoLoja directly.
        varComandoS = "Select *, produtos_grupos.Descricao as grupoDesc, EstQuantidade_" & varCodLoja & " as estoque from produtos " & varComandoJoin & varComandoSQL

        Dim AdpTabela = New MySqlDataAdapter(varComandoS, ADOCom)
        If txtProcurar.Text <> "" Then
            AdpTabela.SelectCommand.Parameters.AddWithValue("@Procurar", "%" & txtProcurar.Text & "%")
        End If
        Dim DtCP = New MySqlCommandBuilder(AdpTabela)
        grdPromocao.AutoGenerateColumns = False

        AdpTabela.Fill(DtsProd)
        grdPromocao.DataSource = DtsProd

        ' Only cells holding a parseable date are compared with the current time. Blank or invalid
        ' end dates keep the normal font.
        For J As Integer = 0 To grdPromocao.RowCount - 1

            If IsDate(grdPromocao.Rows(J).Cells("pFinaliza").Value) Then

                If CDate(grdPromocao.Rows(J).Cells("pFinaliza").Value) < Date.Now Then

                    grdPromocao.Rows(J).Cells("pFinaliza").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)

                End If

            End If

        Next

        Try
            grdPromocao.CurrentCell = grdPromocao.Rows(0).Cells(1)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmdPrecosGrupos_Click(sender As Object, e As EventArgs) Handles cmdPrecosGrupos.Click
        tabEdicaoPreco.SelectedIndex = 1
    End Sub

    Private Sub cmdProdutos_Click(sender As Object, e As EventArgs) Handles cmdProdutos.Click
        tabEdicaoPreco.SelectedIndex = 0
    End Sub

    Private Sub cmdFindEd_Click(sender As Object, e As EventArgs) Handles cmdFindEd.Click

        Procura_Produtos_Sugestao()

    End Sub

    Private Sub cmdProdEdit_Click(sender As Object, e As EventArgs) Handles cmdProdEdit.Click
        tabTPesq.SelectedIndex = 0
    End Sub

    Private Sub cmdGrupoEdit_Click(sender As Object, e As EventArgs) Handles cmdGrupoEdit.Click
        tabTPesq.SelectedIndex = 1
    End Sub

    Private Sub cmdGrupoFind_Click(sender As Object, e As EventArgs) Handles cmdGrupoFind.Click

        f_GrupoProdutos_Find.Show()
        f_GrupoProdutos_Find.varTela = "produtos_editTP"
        f_GrupoProdutos_Find.Select()

    End Sub

    Private Sub txtGrupoInterno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGrupoInterno.KeyDown

        If e.KeyCode = Keys.Enter Then
            Procura_GrupoIntTP()
        End If

    End Sub

    Private Sub txtGrupoInterno_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoInterno.LostFocus
        Procura_GrupoIntTP()
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click

        Dim varArquivo1 As String
        Dim varArquivo2 As String

        varArquivo1 = App_Path() & "\Relatorios\Produtos\Edicao.html"
        varArquivo2 = App_Path() & "\Relatorios\Produtos\Rel-Edicao.html"

        Dim varPaginas As String
        Dim varErro As String

        ' Form_to_HTML renders the form into the template and output files. varPaginas and varErro
        ' are read only after the call.
        Form_to_HTML(Me, varArquivo1, varArquivo2, varPaginas, varErro)

        ' When varErro is non-empty, the report form is given the margins from varHTMLMargens.
        If varErro <> "" Then

            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right

        End If

        ' The page count defaults to "01" and is replaced only when the conversion reports a
        ' value.
        f_Relatorio.LblPaginas.Text = "01"

        If varPaginas <> "" Then
            f_Relatorio.LblPaginas.Text = varPaginas
        End If

        f_Relatorio.varArquivo = varArquivo2

        f_Relatorio.Show()
        f_Relatorio.Select()

    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click

        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "editprodutosfornecedor"
        f_Clientes_Find.Select()

    End Sub

    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown

        If e.KeyCode = Keys.Enter Then
            Procura_Cliente()
        End If

    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    ''' <summary>
    ''' Resolves the supplier code and reruns the edit search only when a client row is found. An
    ''' empty code just clears the name label.
    ''' </summary>
    Public Sub Procura_Cliente()

        lblCliente.Text = ""

        If txtCliente.Text = "" Then
            Exit Sub
        End If

        If IsNumeric(txtCliente.Text) Then
            ' Numeric codes are left-padded to six digits: "42" becomes 42 after "* 1" and is
            ' formatted as "000042" before querying.
            txtCliente.Text = Format(txtCliente.Text * 1, "000000")
        End If

        ' The municipality join compares UF and name concatenated together, so CodigoMunicipio
        ' stays NULL unless both match a nfe_municipios row exactly.
        Dim varComando As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio) " _
                                   & " Where clientes.Codigo = @Codigo;"

        Dim AdpTabela = New MySqlDataAdapter(varComando, ADOCom)
        AdpTabela.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim DtsTabela = New DataTable

        AdpTabela.Fill(DtsTabela)

        If DtsTabela.Rows.Count > 0 Then
            lblCliente.Text = DtsTabela.Rows(0).Item("Nome").ToString
            Procura_Produtos_Edicao()
        End If

    End Sub

    Private Sub cmdFiltroForn_Click(sender As Object, e As EventArgs) Handles cmdFiltroForn.Click

        tabTPesq.SelectedIndex = 2

    End Sub

    Private Sub PN_BotaoFlat2_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat2.Click

        tabTPesq.SelectedIndex = 0

    End Sub

    Private Sub cmdAtualizar_Click(sender As Object, e As EventArgs) Handles cmdAtualizar.Click

        Procura_Produtos_Sugestao()

    End Sub

    Private Sub cmdTributacao_Click(sender As Object, e As EventArgs) Handles cmdTributacao.Click

        tab1.SelectedIndex = 3
        tabSug.SelectedIndex = 2

        ' DoEvents lets the tab switch be processed before the grid is resized.
        Application.DoEvents()

        ' The grid is shrunk to 10 and set back to 256 after TempoMilisec(250, True), which forces
        ' it to lay itself out again at full height.
        grdProdTrib.Height = 10
        TempoMilisec(250, True)

        grdProdTrib.Height = 256

    End Sub

#End Region

End Class
