' Builds a seller's monthly sales views on the goals form from MySQL: totals per product group,
' totals per product with cost and margin, and a list of the seller's sales documents. Each query
' takes the seller from the current row of grdComissao. It filters either on VendaC.CodigoVendedor
' or on the first three characters of cabin_usu, depending on the VendaMostraVendedor setting.
' Type '003' sales are queried separately and subtracted from the group and product grids already
' on screen, so those grids must be filled first; Procura_Vd_Prod binds grdProd2 and then calls
' Procura_Est_Prod. LblProcessando is made visible at the start of each load, with DoEvents so it
' paints.
Imports BunifuAnimatorNS
Imports WebKit
Imports WaveControls


Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

#Region "Metas Vendedor"
    ''' <summary>
    ''' Subtracts the type '003' items of the selected month, store, group and seller from the
    ''' product grid. Each product found in grdProd2 has its Quantidade2 and Subtotal reduced. A
    ''' product not in the grid has its value subtracted from LblTotEstornos instead, and only then
    ''' are that label and Label17 shown. Expects grdProd2 to be filled already and current rows to
    ''' exist in grdVGrupos and grdComissao.
    ''' </summary>
    Public Sub Procura_Est_Prod()

        LblTotEstornos.Text = "0"
        LblTotEstornos.ForeColor = Color.Firebrick
        LblTotEstornos.Visible = False
        Label17.Visible = False

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim data2 As New DataTable
        Dim adapter2 As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varAno As String = Format(cmdMesAno.Value, "yyyyMM")

        ' Month and year come from cmdAnoMesV and are written into the SQL text. Cancelled sales
        ' (Situacao '2') and NF situation '99' are left out. Sales without a store are kept along
        ' with the current store's.
        Dim varCampoCondicao As String = " VendaC.CodigoTipoVenda = '003' and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varTabela As String = ""

        Dim Camndo2 As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        Dim criterio4 As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        criterio4 += " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        ' Items link to their header through id_referencia; for example, header id_Chave 57
        ' matches 'VDC-57'.
        Dim criterio5 As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        ' Product groups are compared on their first three characters, and the selected group code
        ' from grdVGrupos, bound as @Grupo, is used as a prefix.
        varCampoCondicao += " and mid(produtos.grupo, 1, " & 3 & ") like concat(@Grupo, '%') "
        Dim VGrupo As String = CStr(grdVGrupos.Rows(grdVGrupos.CurrentRow.Index).Cells("GrupoCodVd").FormattedValue)

        Dim VCodigoVendedor As String = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        ' When the VendaMostraVendedor setting is "1", the seller column is matched; otherwise the
        ' first three characters of cabin_usu are matched.
        varCampoCondicao += If(Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1", " and VendaC.CodigoVendedor = @CodigoVendedor ", " and mid(vendaC.cabin_usu,1,3) = @CodigoVendedor ")

        varTabela = "Select vendai.codigoproduto, sum(vendai.subtotal) as Valor, sum(VendaI.quantidade) as qtdtotal, sum(VendaI.quantidade) * UCusto_NotaFiscalGeral as Custo, " & Camndo2 & " from vendai"
        varTabela += criterio5 & criterio4 & " Where " & varCampoCondicao & " Group by vendai.codigoproduto Order by vendai.codigoproduto"
        adapter2 = New MySql.Data.MySqlClient.MySqlDataAdapter(varTabela, ADOCom)
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        adapter2.SelectCommand.Parameters.AddWithValue("@Grupo", VGrupo & "")
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", VCodigoVendedor & "")
        adapter2.Fill(data2)

        Dim ProdEatualiz As Boolean = False

        ' Linear search by product code: the first matching grid row takes the deduction and the
        ' search stops.
        For i As Integer = 0 To data2.Rows.Count - 1
            ProdEatualiz = False
            For L As Integer = 0 To grdProd2.Rows.Count - 1
                'se localizado o produto na Grade ATUALIZA ================================================================================================================================
                If grdProd2.Rows(L).Cells("CodigoProduto2").FormattedValue.ToString = data2.Rows(i).Item("codigoproduto").ToString Then
                    ProdEatualiz = True
                    grdProd2.Rows(L).Cells("Quantidade2").Value -= data2.Rows(i).Item("qtdtotal").ToString * 1
                    grdProd2.Rows(L).Cells("Subtotal").Value -= data2.Rows(i).Item("Valor").ToString * 1
                    Exit For
                End If
            Next

            If ProdEatualiz = False Then
                ' Arithmetic on the label text goes through late binding: "0" minus 50 and then
                ' minus 30 leaves "-80", so the total of unmatched items is negative before
                ' FormatCurrency.
                LblTotEstornos.Text -= data2.Rows(i).Item("Valor").ToString * 1
                LblTotEstornos.Visible = True
                Label17.Visible = True
            End If
        Next

        LblTotEstornos.Text = FormatCurrency(LblTotEstornos.Text)

    End Sub

    ''' <summary>
    ''' Applies the same subtraction to grdVGrupos. The month's type '003' totals, grouped by
    ''' three-character group, reduce vdItens and VdGValor of the matching group row. Also shows the
    ''' selected seller's name in LblVendedor.
    ''' </summary>
    Public Sub Procura_EstVendGrupos(Optional varDia As String = "")

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim data2 As New DataTable
        Dim adapter2 As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varAno As String = Format(cmdAnoMesV.Value, "yyyyMM") & varDia

        Dim varCampoCondicao As String = " VendaC.CodigoTipoVenda = '003' and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varTabela As String = ""

        Dim Camndo2 As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        Dim criterio4 As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        criterio4 += " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        Dim criterio5 As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varTabela = "Select sum(vendai.subtotal) as Valor, sum(vendai.quantidade) as vdItens, " & Camndo2 & " from vendai"

        Dim VCodigoVendedor As String = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        varCampoCondicao += If(Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1", " and VendaC.CodigoVendedor = @CodigoVendedor ", " and mid(vendaC.cabin_usu,1,3) = @CodigoVendedor ")

        LblVendedor.Text = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdVendedor").FormattedValue

        ' One row per group prefix, largest sale value first.
        varTabela += criterio5 & criterio4 & " Where " & varCampoCondicao & " Group by CodigoGG Order by sum(vendai.subtotal) desc"
        adapter2 = New MySql.Data.MySqlClient.MySqlDataAdapter(varTabela, ADOCom)
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", VCodigoVendedor & "")
        adapter2.Fill(data2)

        Dim GrupoEatualiz As Boolean = False

        For i As Integer = 0 To data2.Rows.Count - 1
            GrupoEatualiz = False
            For L As Integer = 0 To grdVGrupos.Rows.Count - 1
                'atualiza os Dados do GRUPO ====================================================================================================================================================
                If grdVGrupos.Rows(L).Cells("GrupoCodVd").FormattedValue.ToString = data2.Rows(i).Item("CodigoGG").ToString Then

                    grdVGrupos.Rows(L).Cells("vdItens").Value -= data2.Rows(i).Item("vdItens").ToString * 1
                    grdVGrupos.Rows(L).Cells("VdGValor").Value -= data2.Rows(i).Item("Valor").ToString * 1
                    GrupoEatualiz = True
                    Exit For
                End If
            Next

            ' With an empty grid no group can match, so an "Outros" row with value 0 is created to
            ' collect the amounts. This check sits inside the loop, but it adds a row only once
            ' because the grid is no longer empty afterwards.
            If grdVGrupos.Rows.Count = 0 Then

                grdVGrupos.DataSource = Nothing
                grdVGrupos.Refresh()

                grdVGrupos.Rows.Add()
                grdVGrupos.Rows(0).Cells("GrupoCodVd").Value = "Outros"
                grdVGrupos.Rows(0).Cells("VdGValor").Value = "0"
            End If

            ' An unmatched group's amount goes to the last row only when that row is "Outros";
            ' otherwise the amount is dropped.
            If GrupoEatualiz = False Then
                If grdVGrupos.Rows(grdVGrupos.Rows.Count - 1).Cells("GrupoCodVd").Value = "Outros" Then
                    grdVGrupos.Rows(grdVGrupos.Rows.Count - 1).Cells("VdGValor").Value -= data2.Rows(i).Item("Valor").ToString * 1
                End If
            End If
        Next

    End Sub

    Private Sub grdComissao_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdComissao.CellContentClick

    End Sub

    ''' <summary>
    ''' Loads per-product sales of types '001' and '051' for the selected month, group and seller
    ''' into grdProd2. It then deducts type '003' items through Procura_Est_Prod and totals sales
    ''' and cost into labels. Exits early when there are no groups, since the group filter comes
    ''' from the current row of grdVGrupos.
    ''' </summary>
    Public Sub Procura_Vd_Prod()

        LblProcessando.Visible = True
        Application.DoEvents()

        If grdVGrupos.Rows.Count = 0 Then
            LblProcessando.Visible = False
            Exit Sub
        End If

        Dim data2 As New DataTable
        Dim adapter2 As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varAno As String = Format(cmdMesAno.Value, "yyyyMM")

        Dim varCampoCondicao As String = " (VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051') and year(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "yyyy") & "' and month(VendaC.DataOperacao) = '" & Format(cmdAnoMesV.Value, "MM") & "' and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "
        Dim varTabela As String = ""

        Dim Camndo2 As String = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos.descricao, produtos.unidade "

        Dim criterio4 As String = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        criterio4 += " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        Dim criterio5 As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varCampoCondicao += " and mid(produtos.grupo, 1, " & 3 & ") like concat(@Grupo, '%') "
        Dim VGrupo As String = CStr(grdVGrupos.Rows(grdVGrupos.CurrentRow.Index).Cells("GrupoCodVd").FormattedValue)

        Dim VCodigoVendedor As String = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        varCampoCondicao += If(Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1", " and VendaC.CodigoVendedor = @CodigoVendedor ", " and mid(vendaC.cabin_usu,1,3) = @CodigoVendedor ")

        ' Profit in money and margin on the sale price: sales of 150 against cost of 100 give
        ' LucroV 50 and LucroP 100 - 100/1.5 = 33.33.
        Dim CampoExtra As String = " sum(vendai.subtotal) - sum(VendaI.quantidade * UCusto_NotaFiscalGeral) as LucroV, "
        CampoExtra += " 100 - (100 / ( sum(vendai.subtotal) / sum(VendaI.quantidade * UCusto_NotaFiscalGeral))) as LucroP, "


        ' With the default "UC" setting, unit cost UCusto is used and PMV, LucroV and LucroP are
        ' added. Any other value uses MCusto without those columns.
        If Config_VeltaTia("EstoqueCustoPadrao", "UC", False, False, "*", "") = "UC" Then
            varTabela = "Select vendai.codigoproduto, sum(vendai.subtotal) as Subtotal, sum(vendai.subtotal) / sum(VendaI.quantidade)  as PMV, sum(VendaI.quantidade) as quantidade2, sum(VendaI.quantidade) * UCusto_NotaFiscalGeral as Custo, " & CampoExtra & Camndo2 & " from vendai"
        Else
            varTabela = "Select vendai.codigoproduto, sum(vendai.subtotal) as Subtotal, sum(VendaI.quantidade) as quantidade2, sum(VendaI.quantidade) * MCusto_NotaFiscalGeral as Custo, " & Camndo2 & " from vendai"

        End If

        varTabela += criterio5 & criterio4 & " Where " & varCampoCondicao & " Group by vendai.codigoproduto Order by vendai.codigoproduto"
        adapter2 = New MySql.Data.MySqlClient.MySqlDataAdapter(varTabela, ADOCom)
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        adapter2.SelectCommand.Parameters.AddWithValue("@Grupo", VGrupo & "")
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", VCodigoVendedor & "")
        adapter2.Fill(data2)

        ' Binding must come before Procura_Est_Prod, which edits these grid rows in place.
        grdProd2.AutoGenerateColumns = False
        grdProd2.DataSource = data2

        Procura_Est_Prod()

        LblTotalVenda.Text = "0"
        LblTotalCusto.Text = "0"
        ' The sums rely on late binding: adding a number to label text converts the text, so "0" +
        ' 120 + 80 gives 200. Cost cells that are not numeric are set to "0" first so the addition
        ' does not fail.
        For L As Integer = 0 To grdProd2.Rows.Count - 1
            LblTotalVenda.Text += grdProd2.Rows(L).Cells("Subtotal").FormattedValue.ToString * 1

            If IsNumeric(grdProd2.Rows(L).Cells("ProdCusto").FormattedValue.ToString) = False Then
                grdProd2.Rows(L).Cells("ProdCusto").Value = "0"
            End If

            LblTotalCusto.Text += grdProd2.Rows(L).Cells("ProdCusto").FormattedValue.ToString * 1
        Next

        ' Sizes the grid to all rows plus five spare ones at 24 pixels each; for example, 10 rows
        ' give 360.
        grdProd2.Height = 24 * (grdProd2.Rows.Count + 5)

        LblTotalVenda.Text = FormatCurrency(LblTotalVenda.Text)
        LblTotalCusto.Text = FormatCurrency(LblTotalCusto.Text)

        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Hides both grids, lets pending messages run, then shows them again so they redraw after the
    ''' tab page scrolls.
    ''' </summary>
    Private Sub TabPage3_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles TabPage3.Scroll
        grdVGrupos.Visible = False
        grdComissao.Visible = False
        Application.DoEvents()

        grdVGrupos.Visible = True
        grdComissao.Visible = True
    End Sub

    Private Sub cmdProdutos_Click(sender As System.Object, e As System.EventArgs) Handles cmdProdutos.Click

        ' Switches to the products tab before loading it.
        tabVd.SelectedIndex = 1
        Procura_Vd_Prod()

    End Sub

    Private Sub grdComissao_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdComissao.SelectionChanged
        ' Under Mono the grid raises SelectionChanged while the screen is disposed; the group grid is gone by then.
        If Me.Disposing Then Exit Sub
        ' Reloads the group totals and the sales list for the newly selected seller.
        Procura_VdVendGrupos("")
        Processa_VendasG()
    End Sub

    Private Sub PN_BotaoFlat2_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat2.Click
        ' Moves the main tab control to its fourth page.
        Tab1.SelectedIndex = 3

    End Sub

    Private Sub PN_BotaoFlat4_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat4.Click
        ' Returns tabVd to its first page.
        tabVd.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A single font shared by every cell of cancelled sales in grdDet; the form owns it and
    ''' disposes it in FonteExcluidas_Liberar.
    ''' </summary>
    Private ReadOnly FonteExcluidas As New Font("Segoe UI", 10, FontStyle.Italic Or FontStyle.Strikeout)

    Private Sub FonteExcluidas_Liberar(sender As Object, e As System.EventArgs) Handles MyBase.Disposed
        FonteExcluidas.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the selected seller's sales of type '001' or '051' in grdDet, with the client name and
    ''' a coupon-number.series column; for example, coupon 123 with series 1 gives "123.1". A date
    ''' limit applies only when its picker is checked. Unlike the month queries, cancelled sales are
    ''' kept and shown struck through in red.
    ''' </summary>
    Public Sub Processa_VendasG()

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim data2 As New DataTable
        Dim adapter2 As MySql.Data.MySqlClient.MySqlDataAdapter


        Dim varCampoCondicao As String = " Where ( VendaC.CodigoTipoVenda = '001' or VendaC.CodigoTipoVenda = '051' ) "

        Dim cVendedor As String = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        varCampoCondicao += If(Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1", " and VendaC.CodigoVendedor = @CodigoVendedor ", " and mid(vendaC.cabin_usu,1,3) = @CodigoVendedor ")

        If cmdDataINIVd.Checked = True Then
            varCampoCondicao += " and VendaC.DataOperacao >= '" & Format(cmdDataINIVd.Value, "yyyy-MM-dd") & "' "

        End If
        If cmdDataFIMVd.Checked = True Then
            varCampoCondicao += " and VendaC.DataOperacao <= '" & Format(cmdDataFIMVd.Value, "yyyy-MM-dd") & "' "
        End If

        ' Grouping by vendac.id keeps one row per sale even if the client join repeats it.
        adapter2 = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, concat(vendac.n_cupomfiscal,'.',vendac.numeroserie) as NFCeSerie, Clientes.nome as cliente from VendaC left join Clientes on clientes.codigo = vendac.codigocliente " & varCampoCondicao & " Group by vendac.id Order by id", ADOCom)
        adapter2.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", cVendedor & "")
        adapter2.Fill(data2)

        grdDet.AutoGenerateColumns = False
        grdDet.DataSource = data2
        grdDet.Refresh()

        Dim ColorValor As Color = Color.Firebrick

        For Each D As DataGridViewRow In grdDet.Rows
            ColorValor = Color.Firebrick
            'ATUALIZA COR VALOR-------------------------------------------------------------------------------------------------------------------------------------------------------
            'EXCLUIDAS
            If D.Cells("Situacao").Value.ToString.Equals("2") Then
                ' The column count is taken from the first row, since all grid rows share the same
                ' columns.
                For i As Integer = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(D.Index).Cells(i).Style.ForeColor = ColorValor
                    grdDet.Rows(D.Index).Cells(i).Style.Font = FonteExcluidas
                Next
            End If
        Next

        LblProcessando.Visible = False
        Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Picking a month sets both date limits of the sales list to that same date.
    ''' </summary>
    Private Sub cmdAnoMesV_ValueChanged(sender As Object, e As System.EventArgs) Handles cmdAnoMesV.ValueChanged
        cmdDataINIVd.Value = cmdAnoMesV.Value
        cmdDataFIMVd.Value = cmdAnoMesV.Value

    End Sub

    Private Sub PN_BotaoFlat5_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat5.Click
        ' Reloads the sales list with the current date limits.
        Processa_VendasG()
    End Sub

    Private Sub PN_BotaoFlat3_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat3.Click

    End Sub

#End Region



End Class
