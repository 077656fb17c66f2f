' Builds a per-seller sales and commission summary for a chosen period and store, then lets the
' user drill down from a seller to product groups and from a group to products. The button runs
' Procura_Vendas_Vendedores, which fills grdComissao in three ordered passes and then calls
' Procura_VdVendGrupos. That method fills grdVGrupos with the selected seller's sales, then calls
' Procura_EstVendGrupos to subtract returns in the same rows. A change of seller selection reruns
' the group queries, and cmdProdutos runs Procura_Vd_Prod for the selected group. The grids'
' current rows pass the seller and group codes from level to level, every query takes its period
' and store from Parametros_Filtro, and every query picks its seller column from the
' VendaMostraVendedor setting.
Imports MySql.Data.MySqlClient
Imports ZenteVio.BancoDados

Partial Public Class f_vendaConsG
    Inherits System.Windows.Forms.Form

    Private Sub Parametros_Filtro(ByVal Adp As MySqlDataAdapter)
        '' Parametros comuns do filtro de periodo e loja
        Adp.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdDataIniV.Value, "yyyy-MM-dd"))
        ' Both ends of the range are passed as yyyy-MM-dd text taken from the date pickers, so any
        ' time of day set on the pickers is dropped.
        Adp.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdDataFimV.Value, "yyyy-MM-dd"))
        ' Concatenating with an empty string turns a Nothing store code into "", so the parameter
        ' always receives a string; the filters also accept headers whose CodigoLoja is null.
        Adp.SelectCommand.Parameters.AddWithValue("@CodigoLoja", "" & BancoDados.varVG_Empresa.CodigoLoja)
    End Sub

    ''' <summary>
    ''' Three passes build each seller row, and their order matters. Sales (001 and 051) add to
    ''' vdVendas and vdComissao. Returns (003) subtract from vdVendas and vdComissao. A last query sets
    ''' QtdVendasVd, adding sale counts and subtracting return counts.
    ''' </summary>
    Private Sub Procura_Vendas_Vendedores()
        '' Procura Vendas de Vendedores
        '' Entrando pela TAG, 001 = Venda / 002 = Consignação / 003 = Devolução / 051 = Venda Faturada
        grdComissao.Rows.Clear()
        ' All three passes reuse this variable, and each pass replaces it with a fresh DataTable
        ' so that rows and columns from the previous Fill do not carry over.
        Dim xtabela As New DataTable
        Dim Sql As String
        Dim varLinha As Integer

        Dim xvcodigovd As String
        Dim varComissao As Double

        '' VENDA
        Dim varFiltro As String = " (VendaC.CodigoTipoVenda = '001'" & _
                                    " or VendaC.CodigoTipoVenda = '051')" & _
                                    " and VendaC.DataOperacao >= @DataIni" & _
                                    " and VendaC.DataOperacao <= @DataFim" & _
                                    " and VendaC.Situacao <> '2'" & _
                                    " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                                    " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        ''   Definindo as Tabelas
        Dim strSelect As String = ""
        ' Each item points to its header through id_referencia, which holds "VDC-" followed by the
        ' header's id_Chave; for example, header key 57 matches "VDC-57". Because the Where clause
        ' tests VendaC columns, items with no matching header drop out despite the left join.
        Dim strTabelas As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        ' The product join supplies the commission percentage; a product missing from produtos
        ' yields a null Comissao, which the loop treats as zero commission.
        strTabelas = strTabelas & " Left join produtos on vendai.codigoproduto = produtos.codigoproduto "

        ' When VendaMostraVendedor is "1", the seller is the header's CodigoVendedor; otherwise it
        ' is the first three characters of cabin_usu. Every later query on this screen makes the
        ' same choice, so the codes written to vdCodigo here match the filters used in the
        ' drill-downs.
        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            ' Grouping by seller and product gives one row per pair, so each product's own
            ' percentage applies to that product's summed subtotal before the loop folds the pairs
            ' into one seller row.
            strSelect = "Select count(vendac.id) as QtdVd, vendaC.CodigoVendedor as codvendedor, usuarios.nome as nvendedor, produtos.Comissao, sum(vendai.subtotal) as Valor " & _
                    "from vendai"
            ''   Juntando as Tabelas pelo ID_Referencia
            strTabelas = strTabelas & " Left join usuarios on vendaC.CodigoVendedor = usuarios.codigo "
            ''   Fazendo o Select          
            Sql = strSelect & strTabelas & " Where " & varFiltro & " Group by vendaC.CodigoVendedor, vendai.codigoproduto order by vendaC.CodigoVendedor "
        Else
            ' The usuarios join here also matches on the three-character prefix, so a seller name
            ' appears only when that prefix equals a user code.
            strSelect = "Select count(vendac.id) as QtdVd, mid(vendaC.cabin_usu,1,3) as codvendedor, usuarios.nome as nvendedor, produtos.Comissao, sum(vendai.subtotal) as Valor " & _
                    "from vendai"
            ''   Juntando as Tabelas pelo ID_Referencia
            strTabelas = strTabelas & " Left join usuarios on mid(vendaC.cabin_usu,1,3) = usuarios.codigo "
            ''   Fazendo o Select          
            Sql = strSelect & strTabelas & " Where " & varFiltro & " Group by mid(vendaC.cabin_usu,1,3), vendai.codigoproduto order by mid(vendaC.cabin_usu,1,3) "
        End If
        Dim AdpVd = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        ' The shared period and store parameters must be attached before Fill runs the statement.
        Parametros_Filtro(AdpVd)
        AdpVd.Fill(xtabela)
        For varLinha = 0 To xtabela.Rows.Count - 1
            xvcodigovd = xtabela.Rows(varLinha)("codvendedor").ToString
            ' A null or non-numeric Comissao gives zero commission for that pair instead of
            ' stopping the loop.
            If IsNumeric(xtabela.Rows(varLinha)("Comissao").ToString) Then
                ' Commission is a percentage of the pair's value; for example, Comissao 5 and
                ' Valor 200 give 5 * 200 / 100 = 10. Late binding converts both strings to
                ' numbers.
                varComissao = xtabela.Rows(varLinha)("Comissao").ToString * xtabela.Rows(varLinha)("Valor").ToString / 100
            Else
                varComissao = 0
            End If
            '' Insere os dados no Grid
            Dim varProcura As Integer = AFuncoes.Find_Row(grdComissao, "vdCodigo", xvcodigovd, True)
            ' An empty name means the usuarios join found no user for the code, or the user's name
            ' is blank, so the row is labelled as having no seller.
            If xtabela.Rows(varLinha)("nvendedor").ToString <> "" Then
                grdComissao.Rows(varProcura).Cells("vdVendedor").Value = xtabela.Rows(varLinha)("nvendedor").ToString
            Else
                grdComissao.Rows(varProcura).Cells("vdVendedor").Value = " ** sem vendedor **"
            End If
            ' Empty cells are seeded with "0" so that the += below starts from zero. Cells that
            ' already hold a total keep it, which lets several product rows of one seller
            ' accumulate.
            If grdComissao.Rows(varProcura).Cells("vdComissao").FormattedValue = "" Then grdComissao.Rows(varProcura).Cells("vdComissao").Value = "0"
            If grdComissao.Rows(varProcura).Cells("QtdVendasVd").FormattedValue = "" Then grdComissao.Rows(varProcura).Cells("QtdVendasVd").Value = "0"
            If grdComissao.Rows(varProcura).Cells("vdVendas").FormattedValue = "" Then grdComissao.Rows(varProcura).Cells("vdVendas").Value = "0"
            ' The count is reset on every pair because the third pass is the only one that
            ' computes it.
            grdComissao.Rows(varProcura).Cells("QtdVendasVd").Value = "0"
            ' The * 1 forces the string value to a number before it is added to the cell.
            grdComissao.Rows(varProcura).Cells("vdComissao").Value += varComissao * 1
            ' vdVendas accumulates the seller's gross sales across all products; for example,
            ' pairs worth 200 and 300 give 500 before returns.
            grdComissao.Rows(varProcura).Cells("vdVendas").Value += xtabela.Rows(varLinha)("Valor").ToString * 1
        Next varLinha

        xtabela = New DataTable
        '' MAIS: CONSIGNO SAIDA
        varFiltro = " VendaC.CodigoTipoVenda = '003'" & _
                            " and VendaC.DataOperacao >= @DataIni" & _
                            " and VendaC.DataOperacao <= @DataFim" & _
                            " and VendaC.Situacao <> '2'" & _
                            " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                            " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        ''   Definindo as Tabelas
        strTabelas = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        strTabelas = strTabelas & " Left join produtos on vendai.codigoproduto = produtos.codigoproduto "

        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            ' Only code, percentage and value are selected, and no user join is made, so this pass
            ' never writes vdVendedor.
            strSelect = "Select vendaC.CodigoVendedor, produtos.Comissao, sum(vendai.subtotal) as Valor " & _
                        "from vendai"
            ''   Fazendo o Select          
            Sql = strSelect & strTabelas & " Where " & varFiltro & " Group by vendaC.CodigoVendedor, vendai.codigoproduto order by vendaC.CodigoVendedor "
        Else
            ' The alias codigovendedor differs in case from the CodigoVendedor column of the other
            ' branch. DataTable column lookup by name ignores case, so the read of CodigoVendedor
            ' below works for both branches.
            strSelect = "Select mid(vendaC.cabin_usu,1,3) as codigovendedor, produtos.Comissao, sum(vendai.subtotal) as Valor " & _
                    "from vendai"
            ''   Fazendo o Select          
            Sql = strSelect & strTabelas & " Where " & varFiltro & " Group by mid(vendaC.cabin_usu,1,3), vendai.codigoproduto order by mid(vendaC.cabin_usu,1,3)"
        End If
        Dim AdpConsigno = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Parametros_Filtro(AdpConsigno)
        AdpConsigno.Fill(xtabela)
        For varLinha = 0 To xtabela.Rows.Count - 1
            xvcodigovd = xtabela.Rows(varLinha)("CodigoVendedor").ToString
            If IsNumeric(xtabela.Rows(varLinha)("Comissao").ToString) Then
                ' The same percentage rule as the sales pass applies; for example, a return of 100
                ' on a 5 percent product takes 5 off vdComissao.
                varComissao = xtabela.Rows(varLinha)("Comissao").ToString * xtabela.Rows(varLinha)("Valor").ToString / 100
            Else
                varComissao = 0
            End If
            ''Buscando se já existe a linha do Vendedor
            Dim varProcura As Integer = AFuncoes.Find_Row(grdComissao, "vdCodigo", xvcodigovd, True)
            ' The code is written into vdCodigo so the count pass can find this row again by the
            ' same key.
            grdComissao.Rows(varProcura).Cells("vdCodigo").Value = xvcodigovd
            ' Only commission and sales are seeded here; QtdVendasVd is left to the count pass.
            If grdComissao.Rows(varProcura).Cells("vdComissao").FormattedValue = "" Then grdComissao.Rows(varProcura).Cells("vdComissao").Value = "0"
            If grdComissao.Rows(varProcura).Cells("vdVendas").FormattedValue = "" Then grdComissao.Rows(varProcura).Cells("vdVendas").Value = "0"
            ' Returns reduce net sales; for example, 500 sold and 80 returned leave 420, and a
            ' seller with only returns ends negative.
            grdComissao.Rows(varProcura).Cells("vdVendas").Value -= xtabela.Rows(varLinha)("Valor").ToString * 1
            grdComissao.Rows(varProcura).Cells("vdComissao").Value -= varComissao * 1
        Next varLinha

        xtabela = New DataTable
        '' QUANTIDADE DE VENDAS
        varFiltro = " (VendaC.CodigoTipoVenda = '001'" & _
                                    " or VendaC.CodigoTipoVenda = '003'" & _
                                    " or VendaC.CodigoTipoVenda = '051')" & _
                                    " and VendaC.DataOperacao >= @DataIni" & _
                                    " and VendaC.DataOperacao <= @DataFim" & _
                                    " and VendaC.Situacao <> '2'" & _
                                    " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                                    " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "


        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            ' Counts headers straight from VendaC with no item join, so each sale counts once
            ' however many items it has.
            strSelect = "Select count(vendaC.id) as QtdVdC, VendaC.CodigoTipoVenda, vendac.codigovendedor from VendaC "
            ' Grouping by seller and type gives separate rows for 001, 051 and 003, which the loop
            ' then adds or subtracts.
            Sql = strSelect & " Where " & varFiltro & " Group by vendaC.CodigoVendedor, VendaC.CodigoTipoVenda order by vendaC.CodigoVendedor "
        Else
            ' Here too the count is taken over headers, grouped by seller and sale type.
            strSelect = "Select count(vendaC.id) as QtdVdC, mid(vendaC.cabin_usu,1,3) as codigovendedor, VendaC.CodigoTipoVenda from VendaC "
            Sql = strSelect & " Where " & varFiltro & " Group by mid(vendaC.cabin_usu,1,3), VendaC.CodigoTipoVenda order by mid(vendaC.cabin_usu,1,3)"
        End If
        Dim AdpQtd = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Parametros_Filtro(AdpQtd)
        AdpQtd.Fill(xtabela)
        For varLinha = 0 To xtabela.Rows.Count - 1
            ' Both branches' column names are read through this case-insensitive lookup.
            xvcodigovd = xtabela.Rows(varLinha)("CodigoVendedor").ToString
            ''Buscando se já existe a linha do Vendedor
            Dim varProcura As Integer = AFuncoes.Find_Row(grdComissao, "vdCodigo", xvcodigovd, True)
            grdComissao.Rows(varProcura).Cells("vdCodigo").Value = xvcodigovd
            ' Types 001 and 051 add to the count, and 003, the only other type the filter admits,
            ' subtracts. For example, 5 sales, 2 invoiced sales and 1 return give 5 + 2 - 1 = 6.
            If xtabela.Rows(varLinha)("CodigoTipoVenda").ToString = "001" Or xtabela.Rows(varLinha)("CodigoTipoVenda").ToString = "051" Then
                grdComissao.Rows(varProcura).Cells("QtdVendasVd").Value += xtabela.Rows(varLinha)("QtdVdC").ToString * 1
            Else
                grdComissao.Rows(varProcura).Cells("QtdVendasVd").Value -= xtabela.Rows(varLinha)("QtdVdC").ToString * 1
            End If
        Next varLinha

        ''Vendedores Grupos
        Procura_VdVendGrupos()

        '' Update Grid
        grdComissao.Visible = False : Application.DoEvents() : grdComissao.Visible = True
    End Sub

    ''' <summary>
    ''' Fills grdVGrupos with the sales of the seller selected in grdComissao, grouped by product
    ''' group, then has Procura_EstVendGrupos subtract that seller's returns from the same rows.
    ''' </summary>
    Public Sub Procura_VdVendGrupos(Optional varDia As String = "")
        LblProcessando.Visible = True
        ' DoEvents lets the processing label paint before the queries block the UI thread.
        Application.DoEvents()
        '' Grupos Vendidos
        Dim xtabela As New DataTable
        Dim Sql, varFiltro As String
        '' Entrando pela TAG, 001 = Venda / 002 = Consignação / 003 = Devolução

        ''   Quais itens aparecerão na consulta
        varFiltro = " ( VendaC.CodigoTipoVenda = '001'" & _
                    " or VendaC.CodigoTipoVenda = '051')" & _
                    " and VendaC.DataOperacao >= @DataIni" & _
                    " and VendaC.DataOperacao <= @DataFim" & _
                    " and VendaC.Situacao <> '2'" & _
                    " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                    " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        ''   Colinha da Tabelas
        Dim strSelect As String = ""
        ' Groups are keyed by the first three characters of the code, and the product join matches
        ' on the first three characters of produtos.grupo. Sub-groups that share a prefix
        ' therefore roll up into one row; for example, product groups 012001 and 012005 both fall
        ' under 012.
        Dim strAdd As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "
        Dim strTabelas As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        strTabelas = strTabelas & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        Dim StrJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        ' The sums give the sold value and the item quantity for each group.
        strSelect = "Select sum(vendai.subtotal) as Valor, sum(vendai.quantidade) as vdItens, " & strAdd & " from vendai"

        '' Selecionado a Linha do Vendedor
        Dim xvendedor As String
        ' The guard works through the exception: when grdComissao has no current row, reading
        ' Index throws, and the Catch hides the label and exits before any query runs.
        Try
            If IsNothing(grdComissao.CurrentRow.Index) Then Exit Sub
        Catch ex As Exception
            LblProcessando.Visible = False
            Exit Sub
        End Try
        ' The seller code comes from the grid row, so it is already in the form that
        ' VendaMostraVendedor chose when the grid was filled.
        xvendedor = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        ' This must use the same seller column that filled grdComissao, or the code would be
        ' compared against the wrong field.
        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            varFiltro = varFiltro & " and VendaC.CodigoVendedor = @Vendedor "
        Else
            varFiltro = varFiltro & " and mid(VendaC.cabin_usu,1,3) = @Vendedor "
        End If

        '' Montando o Select
        Sql = strSelect & StrJoin & strTabelas & " Where " & varFiltro & " Group by CodigoGG Order by sum(vendai.subtotal) desc"

        '' Adaptando a tabela
        Dim Adptr = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Parametros_Filtro(Adptr)
        ' This is added after the shared parameters because the Where clause references @Vendedor
        ' alongside them.
        Adptr.SelectCommand.Parameters.AddWithValue("@Vendedor", xvendedor)
        Adptr.Fill(xtabela)

        ' With AutoGenerateColumns off, rows go into the designer columns; clearing first keeps
        ' out the groups of the previously selected seller.
        grdVGrupos.AutoGenerateColumns = False
        grdVGrupos.Rows.Clear()
        For i = 0 To xtabela.Rows.Count - 1
            Dim xCodGG = xtabela.Rows(i)("CodigoGG").ToString
            ' Rows are matched by GrupoCodVd, which lets the returns pass land on the same group
            ' row.
            Dim varProcura As Integer = AFuncoes.Find_Row(grdVGrupos, "GrupoCodVd", xCodGG, True)
            grdVGrupos.Rows(varProcura).Cells("GrupoVd").Value = xtabela.Rows(i)("Grupo").ToString
            ' Non-numeric cells are reset to "0" so the sums start from zero.
            If Not IsNumeric(grdVGrupos.Rows(varProcura).Cells("vdItens").FormattedValue) Then grdVGrupos.Rows(varProcura).Cells("vdItens").Value = "0"
            If Not IsNumeric(grdVGrupos.Rows(varProcura).Cells("VdGValor").FormattedValue) Then grdVGrupos.Rows(varProcura).Cells("VdGValor").Value = "0"
            grdVGrupos.Rows(varProcura).Cells("vdItens").Value += xtabela.Rows(i)("vdItens").ToString * 1
            grdVGrupos.Rows(varProcura).Cells("VdGValor").Value += xtabela.Rows(i)("Valor").ToString * 1
        Next i

        ' This must run after the sales loop and before the colouring, because it subtracts from
        ' the rows just filled and can turn a value negative.
        Procura_EstVendGrupos()

        For i = 0 To grdVGrupos.Rows.Count - 1
            ' Rows whose net value is below zero are painted Firebrick across every column; for
            ' example, 100 sold and 150 returned give -50.
            If grdVGrupos.Rows(i).Cells("VdGValor").FormattedValue * 1 < 0 Then
                For a = 0 To grdVGrupos.Columns.Count - 1
                    grdVGrupos.Rows(i).Cells(a).Style.ForeColor = Color.Firebrick
                Next a
            End If
        Next i

        '' Update Grid
        grdVGrupos.Visible = False : Application.DoEvents() : grdVGrupos.Visible = True
        ' The label is hidden here, after both passes; Procura_EstVendGrupos only shows it.
        LblProcessando.Visible = False
    End Sub

    ''' <summary>
    ''' Subtracts the selected seller's returns (type 003) from the group rows that
    ''' Procura_VdVendGrupos has just filled. It does not clear grdVGrupos, so it is meant to follow
    ''' that method's sales loop.
    ''' </summary>
    Public Sub Procura_EstVendGrupos(Optional varDia As String = "")
        LblProcessando.Visible = True
        Application.DoEvents()
        '' Grupos Vendidos
        Dim xtabela As New DataTable
        Dim Sql, varFiltro As String
        '' Entrando pela TAG, 001 = Venda / 002 = Consignação / 003 = Devolução

        ''   Quais itens aparecerão na consulta
        varFiltro = " VendaC.CodigoTipoVenda = '003'" & _
                    " and VendaC.DataOperacao >= @DataIni" & _
                    " and VendaC.DataOperacao <= @DataFim" & _
                    " and VendaC.Situacao <> '2'" & _
                    " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                    " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        ''   Colinha da Tabelas
        Dim strSelect As String = ""
        Dim strAdd As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "
        Dim strTabelas As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        strTabelas = strTabelas & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        Dim StrJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        strSelect = "Select sum(vendai.subtotal) as Valor, sum(vendai.quantidade) as vdItens, " & strAdd & " from vendai"

        Dim xvendedor As String
        ' This expects grdComissao to have a current row; the caller checks for one before making
        ' the call.
        xvendedor = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            varFiltro = varFiltro & " and VendaC.CodigoVendedor = @Vendedor "
        Else
            varFiltro = varFiltro & " and mid(VendaC.cabin_usu,1,3) = @Vendedor "
        End If
        ' The seller's name is kept in LblVendedorD, which cmdProdutos_Click later copies to the
        ' products view.
        LblVendedorD.Text = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdVendedor").FormattedValue

        '' Montando o Select
        Sql = strSelect & StrJoin & strTabelas & " Where " & varFiltro & " Group by CodigoGG Order by sum(vendai.subtotal) desc"

        '' Adaptando a tabela
        Dim Adptr = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Parametros_Filtro(Adptr)
        Adptr.SelectCommand.Parameters.AddWithValue("@Vendedor", xvendedor)
        Adptr.Fill(xtabela)

        For i = 0 To xtabela.Rows.Count - 1
            Dim xCodGG = xtabela.Rows(i)("CodigoGG").ToString
            ' Returns are matched to the sales rows by the same GrupoCodVd key.
            Dim varProcura As Integer = AFuncoes.Find_Row(grdVGrupos, "GrupoCodVd", xCodGG, True)
            grdVGrupos.Rows(varProcura).Cells("GrupoVd").Value = xtabela.Rows(i)("Grupo").ToString
            If Not IsNumeric(grdVGrupos.Rows(varProcura).Cells("vdItens").FormattedValue) Then grdVGrupos.Rows(varProcura).Cells("vdItens").Value = "0"
            If Not IsNumeric(grdVGrupos.Rows(varProcura).Cells("VdGValor").FormattedValue) Then grdVGrupos.Rows(varProcura).Cells("VdGValor").Value = "0"
            ' Both the item quantity and the value go down; for example, 10 items sold and 3
            ' returned leave 7.
            grdVGrupos.Rows(varProcura).Cells("vdItens").Value -= xtabela.Rows(i)("vdItens").ToString * 1
            grdVGrupos.Rows(varProcura).Cells("VdGValor").Value -= xtabela.Rows(i)("Valor").ToString * 1
        Next i
    End Sub

    ''' <summary>
    ''' Runs the whole refresh: seller totals first, then the group drill-down for the current
    ''' seller.
    ''' </summary>
    Private Sub PN_BotaoFlat2_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat2.Click
        Procura_Vendas_Vendedores()
    End Sub

    Private Sub grdComissao_SelectionChanged(sender As Object, e As EventArgs) Handles grdComissao.SelectionChanged
        ' Under Mono the grid raises SelectionChanged while the screen is disposed; the group grid is gone by then.
        If Me.Disposing Then Exit Sub
        ' Each new seller selection reruns both group queries for that seller.
        Procura_VdVendGrupos()
    End Sub

    Private Sub cmdProdutos_Click(sender As Object, e As EventArgs) Handles cmdProdutos.Click
        ' The seller label is copied before the group check, so it updates even when no group is
        ' selected.
        LblVendProd.Text = LblVendedorD.Text
        ' Without a current group row there is no group code for the product query, so nothing
        ' else runs.
        If grdVGrupos.CurrentRow Is Nothing Then Exit Sub
        LblGrupoProd.Text = grdVGrupos.Rows(grdVGrupos.CurrentRow.Index).Cells("GrupoVd").FormattedValue
        Procura_Vd_Prod()
        ' Switches to the tab at index 4 once the products are loaded.
        Tab1.SelectedIndex = 4
    End Sub

    ''' <summary>
    ''' Lists the products of the selected group that the selected seller sold in the period, with
    ''' quantity, value and cost, then totals sales and cost in the labels. Only sales (001 and 051)
    ''' are read here; returns are not subtracted.
    ''' </summary>
    Public Sub Procura_Vd_Prod()
        LblProcessando.Visible = True
        Application.DoEvents()
        '' Grupos Vendidos
        If grdVGrupos.Rows.Count = 0 Then Exit Sub
        Dim xtabela As New DataTable
        Dim Sql, varFiltro As String
        '' Entrando pela TAG, 001 = Venda / 002 = Consignação / 003 = Devolução

        ''   Quais itens aparecerão na consulta
        varFiltro = " (VendaC.CodigoTipoVenda = '001'" & _
                    " or VendaC.CodigoTipoVenda = '051')" & _
                    " and VendaC.DataOperacao >= @DataIni" & _
                    " and VendaC.DataOperacao <= @DataFim" & _
                    " and VendaC.Situacao <> '2'" & _
                    " and (SituacaoNF <> '99' or SituacaoNF is null)" & _
                    " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        ''   Colinha da Tabelas
        Dim strSelect As String = ""
        Dim strAdd As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos.descricao, produtos.unidade "
        Dim strTabelas As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        strTabelas = strTabelas & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        Dim StrJoin As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        '' Adiciona Grupo dos Produtos
        varFiltro += " and mid(produtos.grupo, 1, " & 3 & ") like @Grupo "
        ' The group code gets a trailing "%" for the like filter; for example, group 012 becomes
        ' "012%", and the filter tests only the first three characters of produtos.grupo.
        Dim xGrupo As String = grdVGrupos.Rows(grdVGrupos.CurrentRow.Index).Cells("GrupoCodVd").FormattedValue & "%"
        '' Adicionando o Vendedor
        Dim xvendedor As String
        ' The current rows of both grids are used here, so a seller and a group must both be
        ' selected; cmdProdutos_Click checks the group.
        xvendedor = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            varFiltro = varFiltro & " and VendaC.CodigoVendedor = @Vendedor "
        Else
            varFiltro = varFiltro & " and mid(VendaC.cabin_usu,1,3) = @Vendedor "
        End If

        '' Montando o Select
        ''   Monta a SELECT
        Dim xLucro As String
        ' Profit in money is sales minus quantity times unit cost; for example, 150 sold at a cost
        ' of 100 gives 50.
        xLucro = " sum(vendai.subtotal) - sum(VendaI.quantidade * UCusto_NotaFiscalGeral) as LucroV, "
        ' LucroP is the margin over sales. With sales of 150 and a cost of 100, the ratio is 1.5,
        ' 100 / 1.5 = 66.67, and 100 - 66.67 = 33.33 percent. A zero cost sum makes MySQL return
        ' NULL for the division.
        xLucro += " 100 - (100 / ( sum(vendai.subtotal) / sum(VendaI.quantidade * UCusto_NotaFiscalGeral))) as LucroP, "
        ' With the default "UC", the cost is UCusto_NotaFiscalGeral and PMV plus both profit
        ' columns are selected. Any other setting uses MCusto_NotaFiscalGeral without those
        ' columns, since xLucro is only added in this branch.
        If BancoDados.Config_VeltaTia("EstoqueCustoPadrao", "UC", False, False, "*", "") = "UC" Then
            ' PMV is the average price per unit; for example, 150 over 3 units is 50. Custo
            ' multiplies the total quantity by the product's cost column, which has a single value
            ' within each product group.
            strSelect = "Select vendai.codigoproduto, sum(vendai.subtotal) as Subtotal, sum(vendai.subtotal) / sum(VendaI.quantidade)  as PMV, sum(VendaI.quantidade) as quantidade2, sum(VendaI.quantidade) * UCusto_NotaFiscalGeral as Custo, " & xLucro & strAdd & " from vendai"
        Else
            strSelect = "Select vendai.codigoproduto, sum(vendai.subtotal) as Subtotal, sum(VendaI.quantidade) as quantidade2, sum(VendaI.quantidade) * MCusto_NotaFiscalGeral as Custo, " & strAdd & " from vendai"
        End If

        ' One row per product, so the sums cover all of the seller's sales of that product in the
        ' period.
        Sql = strSelect & StrJoin & strTabelas & " Where " & varFiltro & " Group by vendai.codigoproduto Order by vendai.codigoproduto"

        '' Adaptando a tabela
        Dim Adptr = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Parametros_Filtro(Adptr)
        Adptr.SelectCommand.Parameters.AddWithValue("@Grupo", xGrupo)
        Adptr.SelectCommand.Parameters.AddWithValue("@Vendedor", xvendedor)
        Adptr.Fill(xtabela)
        grdProd2.AutoGenerateColumns = False
        ' The table is bound directly, so the grid shows only the designer columns that map to its
        ' fields.
        grdProd2.DataSource = xtabela

        '' Pega o Estoque Atual e a Categoria
        Procura_Est_Prod()

        ' The totals restart from zero on each run.
        LblTotalVenda.Text = "0"
        LblTotalCusto.Text = "0"
        For i = 0 To grdProd2.Rows.Count - 1
            ' The labels hold the running sum as plain text that CDbl reads back on each row.
            ' Currency formatting waits until after the loop so the text stays numeric while it
            ' accumulates.
            LblTotalVenda.Text = CDbl(LblTotalVenda.Text) + (grdProd2.Rows(i).Cells("Subtotal").FormattedValue.ToString * 1)
            ' A product with no cost gets "0" so that it adds zero to the cost total.
            If Not IsNumeric(grdProd2.Rows(i).Cells("ProdCusto").FormattedValue.ToString) Then grdProd2.Rows(i).Cells("ProdCusto").Value = "0"
            LblTotalCusto.Text = CDbl(LblTotalCusto.Text) + (grdProd2.Rows(i).Cells("ProdCusto").FormattedValue.ToString * 1)
        Next i
        ' FormatCurrency applies the current culture's currency format to the final totals.
        LblTotalVenda.Text = FormatCurrency(LblTotalVenda.Text)
        LblTotalCusto.Text = FormatCurrency(LblTotalCusto.Text)

        LblProcessando.Visible = False
    End Sub
End Class
