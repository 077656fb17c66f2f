' Shows inventory value by product group as a pie chart, and lets the user compute, review and
' save minimum stock levels per product for the current store. Clicking an inventory in
' grdInventarios runs Processa_Inventario_Grupos, which fills grdG and then calls Monta_Grafico to
' build the chart from it. For minimums, Procura_GrupoIntEM resolves the group code and calls
' Procura_Produtos_Min to fill grdMinimo, Processa_Vendas_Prod writes VMD and minimum cells into
' that grid, and cmdGravaMinimo_Click saves those cells back to produtos and reloads the grid.
' Store-specific columns such as EstMinimo_, FatorK_ and MedVendaDia_ are named by appending
' BancoDados.varVG_Empresa.CodigoLoja.
Imports MySql.Data.MySqlClient

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report path under the application folder; only when that file exists is the PDF
    ''' generated into it and then opened, otherwise nothing happens.
    ''' </summary>
    Private Sub Imprime_CustoVenda()
        Dim arquivoCV As String
        arquivoCV = ZenteVio.AFuncoes.App_Path & "\Relatorios\Produtos\PDF2-CustoVenda.html"
        If System.IO.File.Exists(arquivoCV) Then
            Dim f As New Veltatia_PDF_Form

            f.GeraPDF(Me, arquivoCV)
            f.PDF_Open(arquivoCV)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Totals counted inventory value per top-level group for the inventory selected in
    ''' grdInventarios, then folds the smaller groups into one row before charting.
    ''' </summary>
    Public Sub Processa_Inventario_Grupos()
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim varData, varSQL, varWSQL As String
        ' A row whose DataInventario cell does not parse as a date ends the routine before any
        ' query runs.
        If IsDate(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue) Then
            LblDataInventario.Text = grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue
        Else
            Exit Sub
        End If

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim TBG As New DataTable
        Dim daG As MySqlDataAdapter
        Dim DCG As MySqlCommandBuilder
        Dim varWSQLG As String

        ' Only items with positive counted stock are summed, and only those whose fechado status
        ' matches the Situacao cell of the selected row.
        varWSQL = " Where EstoqueContado > 0 and produtos_inventario.Id <> '' and produtos_inventario.fechado = @Situacao  "
        ' The date goes into the query as yyyy-MM-dd text, bound through the @DataInventario
        ' parameter.
        varData = Format(CDate(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("DataInventario").FormattedValue), "yyyy-MM-dd")
        varWSQL = varWSQL & " and DataInventario = @DataInventario "

        ' Grouping on the first three characters of the group code rolls subgroups into their top
        ' group; sorting by value descending puts the largest groups first, which the Outros
        ' folding below depends on.
        varWSQL = varWSQL & " Group by mid(produtos.grupo,1,3) Order by sum((produtos_inventario.estoquecontado * produtos_inventario.custo_nf)) Desc"
        ' The left joins keep inventory rows whose product or group is not found; those rows get
        ' an empty group description, which Monta_Grafico later labels Outros.
        daG = New MySqlDataAdapter("Select produtos_grupos.descricao as grupo, produtos.grupo as CodigoGG, sum((produtos_inventario.estoquecontado * produtos_inventario.custo_nf)) as Valor from produtos_inventario left join produtos on produtos.codigoproduto = produtos_inventario.codigoproduto left join produtos_grupos on mid(produtos.grupo,1,3) = produtos_grupos.codigo " & varWSQL, BancoDados.ADOCom)
        daG.SelectCommand.Parameters.AddWithValue("@Situacao", Convert.ToString(grdInventarios.Rows(grdInventarios.CurrentRow.Index).Cells("Situacao").FormattedValue))
        daG.SelectCommand.Parameters.AddWithValue("@DataInventario", varData)
        DCG = New MySqlCommandBuilder(daG)
        daG.Fill(TBG)
        grdG.DataSource = TBG
        'Rotina para colocar Outros quando passar de 10
        Dim varLimiteGrupo As Integer
        varLimiteGrupo = 10
        ' Example with 14 rows (indexes 0 to 13): indexes 10 to 13 are summed, the removal loop
        ' runs for 10 to 12 and drops the last row three times, and row 10 survives to be
        ' overwritten, leaving the top 10 plus one Outros row.
        If grdG.Rows.Count > varLimiteGrupo Then
            'Soma o valor dos grupos a partir do limite
            Dim somaoutros As Double
            somaoutros = 0
            For index = varLimiteGrupo To grdG.Rows.Count - 1
                ' Multiplying by 1 makes VB convert the formatted text to a number, so parsing
                ' follows the current culture's number format.
                somaoutros = somaoutros + (grdG.Rows(index).Cells("ValorGrupo").FormattedValue.ToString * 1)
            Next
            'remove todos no grid
            For index = varLimiteGrupo To grdG.Rows.Count - 2
                grdG.Rows.Remove(grdG.Rows(grdG.Rows.Count - 1))
            Next
            grdG.Rows(varLimiteGrupo).Cells("ValorGrupo").Value = somaoutros
            grdG.Rows(varLimiteGrupo).Cells("Grupo").Value = "Outros -***"
        End If
        'Para mostrar grafico
        Monta_Grafico()

        ' The code column is hidden only after charting, since the chart reads just Grupo and
        ' ValorGrupo.
        grdG.Columns("CodigoGrupo").Visible = False
        LblProcessando.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds a single pie series with one point per grdG row, X values 1, 2, 3 and so on,
    ''' labelled with the group name, and keeps a running total in LblTotalGrupo.
    ''' </summary>
    Private Sub Monta_Grafico()
        Chart1.Series.Clear()
        Chart1.Series.Add("Series1")
        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        ' The label text serves as the running sum: each addition converts the text to a number
        ' and stores the result back as text, for example "0" plus 150.5 gives "150.5".
        LblTotalGrupo.Text = "0"
        Dim ValorLinha As Double
        For index = 0 To grdG.Rows.Count - 1
            ValorLinha = (grdG.Rows(index).Cells("ValorGrupo").FormattedValue.ToString * 1)
            'Atualiza o total destacado
            LblTotalGrupo.Text = LblTotalGrupo.Text + ValorLinha
            ' The series is cleared at the start, so Points(index) on the following lines is the
            ' point added here.
            Chart1.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint(index + 1, ValorLinha))
            'Pega nome do grupo
            If grdG.Rows(index).Cells("Grupo").FormattedValue.ToString = "" Then
                ' The name is replaced in the grid itself, so the axis label below and any later
                ' reads see Outros.
                grdG.Rows(index).Cells("Grupo").Value = "Outros"
            End If
            Chart1.Series("Series1").Points(index).AxisLabel = grdG.Rows(index).Cells("Grupo").FormattedValue.ToString
        Next
        ' Currency formatting happens only once the loop has finished, because the loop needs the
        ' label as plain numeric text.
        LblTotalGrupo.Text = FormatCurrency(LblTotalGrupo.Text)

        ' Transparent label text hides the slice labels while the axis labels stay set on each
        ' point.
        Chart1.Series("Series1").LabelForeColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Reruns the group totals for the clicked inventory; chkEstIni is shown only when the current
    ''' row is the last row of the grid.
    ''' </summary>
    Private Sub grdInventarios_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdInventarios.CellContentClick
        Processa_Inventario_Grupos()

        chkEstIni.Visible = False
        If grdInventarios.CurrentRow.Index = (grdInventarios.Rows.Count - 1) Then
            chkEstIni.Visible = True
        End If
    End Sub

    Private Sub chkPositivos_CheckedChanged(sender As Object, e As EventArgs) Handles chkPositivos.CheckedChanged

    End Sub

    Private Sub chkZerados_CheckedChanged(sender As Object, e As EventArgs) Handles chkZerados.CheckedChanged

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        EtiquetaWord()
    End Sub

    ''' <summary>
    ''' Toggles between the first two tabs of tabCont, but only when Usuario_Acesso grants level 1
    ''' on Configuracoes.
    ''' </summary>
    Private Sub cmdConfigCont_Click(sender As Object, e As EventArgs) Handles cmdConfigCont.Click
        Dim varAcesso As String
        Dim varPermissao As Integer
        varAcesso = "Configuracoes"
        Dim N As Integer
        varPermissao = 1
        If ZenteVio.AFuncoes.Usuario_Acesso(varAcesso, varPermissao, ZenteVio.AFuncoes.varSNO.S, "") Then
            If tabCont.SelectedIndex = 0 Then
                tabCont.SelectedIndex = 1
            Else
                tabCont.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one produtos_inventario record per grdProdCont row, each with a fixed inventory date
    ''' and Fechado set to A, while LblStatus counts down the rows left.
    ''' </summary>
    Private Sub Gera_Inventario_31()
        Dim i As Integer
        Dim RegM As DataRow

        vgADOComLoc.OpenBD("")

        For i = 0 To grdProdCont.Rows.Count - 1
            LblStatus.Text = grdProdCont.Rows.Count - 1 - i

            Application.DoEvents()
            ' Each pass gets a row from vgADOComLoc with the filter Id = 'Add', fills it, and
            ' saves it with UpdateRow at the end of the pass.
            RegM = vgADOComLoc.FindRow("produtos_inventario", "Id = '" & "Add" & "'")
            'Alimenta codigo da loja
            RegM("CodigoLoja") = BancoDados.varVG_Empresa.CodigoLoja
            RegM("DataInventario") = "2020-12-31"
            RegM("DataInventarioIND") = "20201231"
            RegM("Fechado") = "A"
            RegM("CodigoProduto") = grdProdCont.Rows(i).Cells("CodigoProduto").FormattedValue
            RegM("Unidade") = grdProdCont.Rows(i).Cells("Unidade").FormattedValue
            ' When Quantidade is not numeric the code beeps and leaves the stock and cost fields
            ' unset, yet the row is still saved with Calc_CustoMedio 0.
            If IsNumeric(grdProdCont.Rows(i).Cells("Quantidade").FormattedValue) Then
                RegM("EstoqueCalculado") = grdProdCont.Rows(i).Cells("Quantidade").FormattedValue * 1
                RegM("EstoqueContado") = grdProdCont.Rows(i).Cells("Quantidade").FormattedValue * 1
                RegM("Custo_NF") = grdProdCont.Rows(i).Cells("Custo").FormattedValue * 1
            Else
                Beep()
            End If

            RegM("Calc_CustoMedio") = 0

            vgADOComLoc.UpdateRow()
        Next
    End Sub

    ''' <summary>
    ''' Events from a hidden option are ignored; the setting is saved only on check, but
    ''' Configura_ColunasCont runs for both check and uncheck of a visible option.
    ''' </summary>
    Private Sub optTipoUC_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoUC.CheckedChanged
        If sender.visible = False Then Exit Sub
        If sender.checked = True Then BancoDados.Config_VeltaTia("EstoqueCustoPadrao", "UC", False, True, "*", "")
        Configura_ColunasCont()
    End Sub

    Private Sub optTipoCM_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoCM.CheckedChanged
        If sender.visible = False Then Exit Sub
        If sender.checked = True Then BancoDados.Config_VeltaTia("EstoqueCustoPadrao", "CM", False, True, "*", "")
        Configura_ColunasCont()
    End Sub

    ''' <summary>
    ''' Double-clicking the title is the only place in this code that reveals cmdPintWK.
    ''' </summary>
    Private Sub lblTitulo_DoubleClick(sender As Object, e As EventArgs) Handles lblTitulo.DoubleClick
        cmdPintWK.Visible = True
    End Sub

    Private Sub cmdConfigMinimo_Click(sender As Object, e As EventArgs) Handles cmdConfigMinimo.Click
        If tabEstMin.SelectedIndex = 0 Then
            tabEstMin.SelectedIndex = 1
        Else
            tabEstMin.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The button stays disabled while Processa_Vendas_Prod runs, because its DoEvents calls would
    ''' otherwise let a second click start the calculation again; afterwards the first tab is shown.
    ''' </summary>
    Private Sub cmdCalcMinimo_Click(sender As Object, e As EventArgs) Handles cmdCalcMinimo.Click
        cmdCalcMinimo.Enabled = False
        Processa_Vendas_Prod()

        cmdCalcMinimo.Enabled = True
        tabEstMin.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' varTela is set after Show and tells the group finder form which screen opened it.
    ''' </summary>
    Private Sub cmdFindGMin_Click(sender As Object, e As EventArgs) Handles cmdFindGMin.Click
        f_GrupoProdutos_Find.Show()
        f_GrupoProdutos_Find.varTela = "produtos_invent_EstMin"
        f_GrupoProdutos_Find.Select()
    End Sub

    ''' <summary>
    ''' Clears the description, then runs the product search only when a description ends up set: an
    ''' empty code exits at once, and an unknown code leaves grdMinimo as it was.
    ''' </summary>
    Sub Procura_GrupoIntEM()
        lblMinGrupo.Text = ""
        If txtMinGrupo.Text = "" Then Exit Sub
        If txtMinGrupo.Text = "999" Then
            lblMinGrupo.Text = "** Sem grupo"
            ' Code 999 skips the group lookup. The label is still non-empty, so the search below
            ' filters on products without a group, as the count list does.
            GoTo Processa_Produtos_Min
        End If

        '====================
        txtMinGrupo.Text = AFuncoes.PNFormataSubGrupo(txtMinGrupo.Text)
        Dim varComando, varErro As String
        varComando = "Select * from produtos_grupos Where Codigo = @Codigo;"


        Dim CmD As MySqlDataAdapter
        Dim TbD As New DataTable
        CmD = New MySqlDataAdapter(varComando, BancoDados.ADOCom)
        CmD.SelectCommand.Parameters.AddWithValue("@Codigo", txtMinGrupo.Text)
        CmD.Fill(TbD)

        If TbD.Rows.Count > 0 Then
            lblMinGrupo.Text = TbD.Rows(0)("Descricao").ToString
        End If

        '====================
        If lblMinGrupo.Text <> "" Then
Processa_Produtos_Min:
            Procura_Produtos_Min()
        End If
    End Sub

    ''' <summary>
    ''' Loads active products (Ativo 1 or -) for the current store with stock, minimum, FatorK and
    ''' diferenca, optionally limited to a group and to items at or below their minimum.
    ''' </summary>
    Private Sub Procura_Produtos_Min()
        txtMinGrupo.Enabled = False
        Application.DoEvents()

        Dim varWSQLMin, varSQLMin As String

        varWSQLMin = ""

        ' LIKE with a trailing % matches the code as a prefix, so a group also brings in its
        ' subgroups; the parameter is bound further down.
        If lblMinGrupo.Text <> "" Then varWSQLMin = varWSQLMin & If(txtMinGrupo.Text = "999", " and (Grupo is null or Grupo = '') ", " and Grupo like @Grupo ")
        varWSQLMin = varWSQLMin & " AND (produtos.Ativo = '1' or produtos.Ativo = '-') "

        Dim varEstoque, varWSQLEstMin As String
        If chkEstReserva.Checked = False Then
            ' At-or-below-minimum filter, for example stock 4 with minimum 5 passes; products with
            ' a NULL minimum are left out.
            If chkMinimos.Checked = True Then varWSQLMin = varWSQLMin & " and EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " <= EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " and EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " is not null "
            varSQLMin = "Select produtos.*, EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " as estoque, EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " as minimo, FatorK_" & BancoDados.varVG_Empresa.CodigoLoja & " as FatorK, EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " - EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " as diferenca from produtos Where Id <> '' " & varWSQLMin & " Order by descricao"
        Else
            'Trocar o valor com reserva (Faz select de soma da pvendai)
            If chkMinimos.Checked = True Then varWSQLMin = varWSQLMin & " and EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " - if(tabPVenda.qtdpvenda is null, 0 ,tabPVenda.qtdpvenda) <= EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " and EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " is not null "
            ' Sums open order quantities (situacao 1) per product; the left join and the IF turn a
            ' product with no open orders into 0 reserved, so stock 10 with 4 reserved shows
            ' estoque 6.
            Dim WSQL As String = " left join (select codigoproduto, sum(quantidade) as qtdpvenda from pvendai where situacao = '1' group by codigoproduto) as tabPVenda on tabPVenda.codigoproduto = produtos.CodigoProduto "
            ' In both branches diferenca is computed from the raw EstQuantidade column, not from
            ' the reserved-adjusted estoque.
            varSQLMin = "Select produtos.*, EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " - if(tabPVenda.qtdpvenda is null, 0 ,tabPVenda.qtdpvenda) as estoque, EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " as minimo, FatorK_" & BancoDados.varVG_Empresa.CodigoLoja & " as FatorK, EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja & " - EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja & " as diferenca from produtos " & WSQL & "  Where produtos.Id <> '' " & varWSQLMin & " Order by descricao"
        End If

        Dim daMIN As New MySqlDataAdapter(varSQLMin, BancoDados.ADOCom)
        If lblMinGrupo.Text <> "" Then daMIN.SelectCommand.Parameters.AddWithValue("@Grupo", txtMinGrupo.Text & "%")
        Dim TbMIN As New DataTable

        LblProcessando.Visible = True
        Application.DoEvents()

        daMIN.Fill(TbMIN)
        'Exibe na tabela
        grdMinimo.AutoGenerateColumns = False
        grdMinimo.DataSource = TbMIN
        ' The grid is hidden while rows are coloured, and the loop reads grid rows by table index,
        ' so it relies on grid order matching TbMIN.
        grdMinimo.Visible = False
        'Colorir realçar se Minimo
        For index = 0 To TbMIN.Rows.Count - 1
            If IsNumeric(grdMinimo.Rows(index).Cells("MinDiferenca").FormattedValue) Then
                ' A negative diferenca means stock is below minimum, for example 3 minus 5 gives
                ' -2, and is painted Firebrick.
                If (grdMinimo.Rows(index).Cells("MinDiferenca").Value * 1) < 0 Then
                    grdMinimo.Rows(index).Cells("MinDiferenca").Style.ForeColor = Color.Firebrick
                End If
            End If

            LblProcessando.Text = "Aguarde, processando ... " & index
            Application.DoEvents()
        Next

        grdMinimo.Visible = True
        LblProcessando.Text = "Processando ... "
        LblProcessando.Visible = False

        txtMinGrupo.Enabled = True

    End Sub

    Private Sub txtMinGrupo_LostFocus(sender As Object, e As EventArgs) Handles txtMinGrupo.LostFocus
        Procura_GrupoIntEM()
    End Sub

    ''' <summary>
    ''' Saves the minimum, FatorK and VMD of each grid row that has a description into the
    ''' store-specific columns of its produtos record, then reloads the search.
    ''' </summary>
    Private Sub cmdGravaMinimo_Click(sender As Object, e As EventArgs) Handles cmdGravaMinimo.Click
        cmdGravaMinimo.Enabled = False
        grdMinimo.Enabled = False

        'Pega produto e altera min, FatorK e VMD 
        Dim varVMD As Double
        Dim RegM As DataRow

        For index = 0 To grdMinimo.Rows.Count - 1
            'Pular linhas que nao tem dados
            If grdMinimo.Rows(index).Cells("MinDescricao").FormattedValue.ToString = "" Then GoTo Proxima_LinhaMin
            'Atualiza status 
            LblStatus.Text = "Gravando ... " & grdMinimo.Rows.Count - index
            Application.DoEvents()
            '=========================================
            Dim varCodigoProduto, varComando, varErro As String
            varCodigoProduto = grdMinimo.Rows(index).Cells("MinCodigoProduto").FormattedValue.ToString
            '=========================================
            varComando = "Select * from produtos Where CodigoProduto = @CodigoProduto;"

            Dim CmD As MySqlDataAdapter
            Dim TbD As New DataTable
            CmD = New MySqlDataAdapter(varComando, BancoDados.ADOCom)
            CmD.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
            Dim CbR As MySqlCommandBuilder
            CbR = New MySqlCommandBuilder(CmD)
            CmD.Fill(TbD)

            If TbD.Rows.Count > 0 Then
                Dim RegM2 As DataRow
                RegM2 = TbD.Rows(0)
                If IsNumeric(grdMinimo.Rows(index).Cells("MinMinimo").FormattedValue.ToString) Then
                    ' Negative values, such as the -1 written by the no-sales reset, and
                    ' non-numeric text are stored as NULL; 0 and above are saved as typed.
                    If (grdMinimo.Rows(index).Cells("MinMinimo").FormattedValue * 1) >= 0 Then
                        RegM2("EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja) = grdMinimo.Rows(index).Cells("MinMinimo").FormattedValue
                    Else
                        RegM2("EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja) = DBNull.Value
                    End If
                Else
                    RegM2("EstMinimo_" & BancoDados.varVG_Empresa.CodigoLoja) = DBNull.Value
                End If

                ''=====================Gravar fator k 
                If IsNumeric(grdMinimo.Rows(index).Cells("FatorK").FormattedValue.ToString) Then
                    ' FatorK and VMD are written only when numeric, so a blank cell keeps the
                    ' value already in the database.
                    RegM2("FatorK_" & BancoDados.varVG_Empresa.CodigoLoja) = grdMinimo.Rows(index).Cells("FatorK").FormattedValue
                End If

                ''=====================Gravar VMD (media de vendas por dia) 
                If IsNumeric(grdMinimo.Rows(index).Cells("VMD").FormattedValue.ToString) Then
                    RegM2("MedVendaDia_" & BancoDados.varVG_Empresa.CodigoLoja) = grdMinimo.Rows(index).Cells("VMD").FormattedValue
                End If

                'Finalizar update do produto
                CbR.GetUpdateCommand()
                ' Each product is saved on its own round trip, using the update command generated
                ' from the single-row select.
                CmD.Update(TbD)

            End If

Proxima_LinhaMin:
        Next

        ' Reloads grdMinimo from the database so it shows the saved values.
        Procura_GrupoIntEM()

        LblStatus.Text = ""
        Try
            ' Any exception from clearing the grid is ignored, so the controls below are always
            ' re-enabled.
            grdMinimo.Rows.Clear()
        Catch ex As Exception
        End Try

        cmdGravaMinimo.Enabled = True
        grdMinimo.Enabled = True
    End Sub

    ''' <summary>
    ''' Sums quantity sold per product over the chosen period, then fills VMD and MinMinimo in the
    ''' matching grdMinimo rows.
    ''' </summary>
    Private Sub Processa_Vendas_Prod()

        Dim TabV As New DataTable
        Dim daV As MySqlDataAdapter
        Dim varWSQLV As String

        varWSQLV = " Where VendaC.ID <> '' and VendaC.Situacao <> '2' " 'Somente vendas fechadas ou em PV

        If lblGrupo.Text <> "" Then varWSQLV = varWSQLV & " and Produtos.grupo like @Grupo "
        ' DataIND is compared as yyyyMMdd text, where text order matches date order.
        If cmdMinDataIni.Checked Then varWSQLV = varWSQLV & " and DataIND >= '" & Format(cmdMinDataIni.Value, "yyyyMMdd") & "' "
        If cmdMinDataFIM.Checked Then varWSQLV = varWSQLV & " and DataIND <= '" & Format(cmdMinDataFIM.Value, "yyyyMMdd") & "' "

        Dim varIntervaloDias As Integer
        ' The divisor always comes from both pickers, even when a picker is unchecked and its date
        ' filter is off. It is DateDiff in days plus one, so equal start and end dates make it 1.
        varIntervaloDias = DateDiff(DateInterval.Day, cmdMinDataIni.Value, cmdMinDataFIM.Value) + 1

        varWSQLV = varWSQLV & " group by VendaI.codigoproduto Order by VendaI.codigoproduto"

        Dim varIDBncADO As String
        varIDBncADO = f_Sobre.lblPadraoBD.Text
        ' Items are linked to their header through the text VDC- plus id_Chave; because the WHERE
        ' tests VendaC columns, items with no matching header drop out despite the LEFT JOIN.
        daV = New MySqlDataAdapter("Select VendaI.codigoproduto, sum(VendaI.quantidade) as quantidade from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " & varWSQLV, BancoDados.ADOCom)
        ' The group filter here is driven by lblGrupo and txtGrupoInterno, not by the group fields
        ' of the minimum search.
        If lblGrupo.Text <> "" Then daV.SelectCommand.Parameters.AddWithValue("@Grupo", txtGrupoInterno.Text & "%")
        daV.Fill(TabV)

        'Faz o loop para atualizar campo vmd no grid de po minimo
        If chkSemVenda.Checked Then
            For index = 0 To grdMinimo.Rows.Count - 1
                LblStatus.Text = "Zerando mínimos ... " & grdMinimo.Rows.Count - index
                Application.DoEvents()
                If grdMinimo.Rows(index).Cells("MinDescricao").FormattedValue.ToString <> "" Then
                    grdMinimo.Rows(index).Cells("FatorK").Value = txtFatorK.Text 'Padrao
                    grdMinimo.Rows(index).Cells("VMD").Value = "0" 'Media de venda zero
                    grdMinimo.Rows(index).Cells("MinMinimo").Value = "-1" 'Calculo do campo minimos
                End If
            Next
        End If

        'Colocar media
        '(resultado / quantidade de dias)
        '(1785 / 91) * 30 = 588,4
        'Colocar minimo
        '((resultado / quantidade de dias) * fator K
        'Ajustar tabela para todos produtos que tem vendas a medida que vai pegando na tabela
        For index = 0 To TabV.Rows.Count - 1
            ' LblStatus counts down the sold products still to be matched against the grid.
            LblStatus.Text = "Calculando mínimos ... " & TabV.Rows.Count - index
            Application.DoEvents()
            'Buscar na tabela de produtos se esta incluso para calculo
            For index2 = 0 To grdMinimo.Rows.Count - 1
                ' Linear search for the grid row of this product; Exit For stops at the first
                ' match.
                If grdMinimo.Rows(index2).Cells("MinCodigoProduto").FormattedValue.ToString = TabV.Rows(index).Item("CodigoProduto") Then
                    'Calcular media de venda por dia
                    grdMinimo.Rows(index2).Cells("VMD").Value = Format(TabV.Rows(index).Item("Quantidade") / varIntervaloDias, "0.000")
                    'Calcula com k
                    If CInt((TabV.Rows(index).Item("Quantidade") / varIntervaloDias) * txtFatorK.Text) > 0 Then
                        grdMinimo.Rows(index2).Cells("MinMinimo").Value = CInt((TabV.Rows(index).Item("Quantidade") / varIntervaloDias) * txtFatorK.Text)
                    End If

                    Exit For
                End If
            Next
        Next

        LblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Both toggling chkMinimos and clicking PN_BotaoFlat1 rerun the group lookup and product
    ''' search.
    ''' </summary>
    Private Sub chkMinimos_CheckedChanged(sender As Object, e As EventArgs) Handles chkMinimos.CheckedChanged, PN_BotaoFlat1.Click
        Procura_GrupoIntEM()
    End Sub
End Class
