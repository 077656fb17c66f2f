' Subtracts sales of type '003' from the per-product commission breakdown for the vendor and group
' selected in the grids, and links the commission tab back to the sales search. Procura_Est_Prod
' runs one query grouped by product and takes each product's quantity and value off its row in
' grdProd2. Products with no row there are summed as a negative total in LblTotEstornos. The
' button and key handlers copy the selected vendor and the commission dates into the sales search,
' then call Procura_Vendedor and Procura_Vendas.
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Data.OleDb
Imports System.IO.Ports
Imports Bunifu


Partial Public Class f_vendaConsG
    Inherits System.Windows.Forms.Form



    Public Sub Procura_Est_Prod()
        LblTotEstornos.Text = "0"
        LblTotEstornos.ForeColor = Color.Firebrick
        LblTotEstornos.Visible = False
        LblProcessando.Visible = True
        ' Lets the form repaint the reset labels before the query blocks the UI thread.
        Application.DoEvents()

        Dim vSQL As String
        Dim vSQL2 As String
        Dim Campos As String
        Dim JoinVenda As String
        Dim JoinProduto As String
        Dim Tbl As New DataTable
        Dim AdpProduto As MySqlDataAdapter

        JoinProduto = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        JoinProduto = JoinProduto & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "

        ' Items are tied to their header only when id_referencia equals 'VDC-' plus the header
        ' key. Other items get a null header and are dropped by the VendaC conditions in the WHERE
        ' clause.
        JoinVenda = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        ' Rows whose CodigoLoja is null count for every store, as do rows whose SituacaoNF is
        ' null.
        vSQL = " VendaC.CodigoTipoVenda = '003' and VendaC.DataOperacao >= @DataIni and VendaC.DataOperacao <= @DataFim and VendaC.Situacao <> '2' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        Dim vargrupo As String
        ' Appending "" turns a missing value into an empty string. LIKE concat('', '%') then
        ' matches every group.
        vargrupo = grdVGrupos.Rows(grdVGrupos.CurrentRow.Index).Cells("GrupoCodVd").FormattedValue & ""
        vSQL = vSQL & " and mid(produtos.grupo, 1, " & 3 & ") like concat(@Grupo, '%') "

        Dim varvendedor As String
        varvendedor = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue
        ' When the setting is "1", rows are filtered by CodigoVendedor. Otherwise the first three
        ' characters of cabin_usu are compared with the same @Vendedor code.
        If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
            vSQL = vSQL & " and VendaC.CodigoVendedor = @Vendedor "
        Else
            vSQL = vSQL & " and mid(VendaC.cabin_usu,1,3) = @Vendedor "
        End If

        Campos = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "
        ' Grouping by codigoproduto gives one row per product. Custo is the summed quantity times
        ' UCusto_NotaFiscalGeral.
        vSQL2 = "Select vendai.codigoproduto, sum(vendai.subtotal) as Valor, sum(VendaI.quantidade) as qtdtotal, sum(VendaI.quantidade) * UCusto_NotaFiscalGeral as Custo, " & Campos & " from vendai"
        vSQL2 = vSQL2 & JoinVenda & JoinProduto & " Where " & vSQL & " Group by vendai.codigoproduto Order by vendai.codigoproduto"

        AdpProduto = New MySqlDataAdapter(vSQL2, ADOCom)
        AdpProduto.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdDataIniV.Value, "yyyy-MM-dd"))
        AdpProduto.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdDataFimV.Value, "yyyy-MM-dd"))
        AdpProduto.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        AdpProduto.SelectCommand.Parameters.AddWithValue("@Grupo", vargrupo)
        AdpProduto.SelectCommand.Parameters.AddWithValue("@Vendedor", varvendedor & "")
        AdpProduto.Fill(Tbl)

        Dim Contador As Integer

        Dim existelinha As Boolean = False

        Dim codigoproduto3 As String

        For Contador = 0 To Tbl.Rows.Count - 1

            existelinha = False
            ' Linear search for this product's row in grdProd2. The first match wins.
            For cont3 As Integer = 0 To grdProd2.Rows.Count - 1

                codigoproduto3 = grdProd2.Rows(cont3).Cells("CodigoProduto2").FormattedValue.ToString()

                If codigoproduto3 = Tbl.Rows(Contador)("codigoproduto").ToString() Then
                    existelinha = True

                    ' Reduces the grid row in place. For example, 10 sold minus 2 in these sales
                    ' leaves 8.
                    grdProd2.Rows(cont3).Cells("Quantidade2").Value -= CDbl(Tbl.Rows(Contador)("qtdtotal").ToString * 1)
                    grdProd2.Rows(cont3).Cells("Subtotal").Value -= CDbl(Tbl.Rows(Contador)("Valor").ToString * 1)

                    Exit For
                End If
            Next

            If existelinha = False Then

                LblTotEstornos.Text -= CDbl(Tbl.Rows(Contador)("Valor").ToString * 1)
                LblTotEstornos.Visible = True
                Label17.Visible = True
            End If
        Next

        LblTotEstornos.Text = FormatCurrency(LblTotEstornos.Text)


    End Sub


    Private Sub cmdVoltarS_Click(sender As System.Object, e As System.EventArgs) Handles cmdVoltarS.Click
        ' Returns to the tab at index 3.
        Tab1.SelectedIndex = 3
    End Sub

    Private Sub PN_BotaoFlat5_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat5.Click
        Dim codigovendedor As String
        codigovendedor = grdComissao.Rows(grdComissao.CurrentRow.Index).Cells("vdCodigo").FormattedValue

        txtVendedor.Text = codigovendedor
        Procura_Vendedor()

        ' The commission period is copied before Procura_Vendas runs, so the sales pickers already
        ' hold those dates when it is called.
        cmdDataIni.Value = cmdDataIniV.Value
        cmdDataFim.Value = cmdDataFimV.Value

        ' Clears the previous sale's item and payment grids.
        grdVProdutos.DataSource = Nothing
        grdVPagto.DataSource = Nothing
        Procura_Vendas()

        Tab1.SelectedIndex = 0

    End Sub

    Private Sub txtVendedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVendedor.KeyDown
        ' Only Enter triggers the vendor lookup.
        If e.KeyCode = Keys.Enter Then
            Procura_Vendedor()
        End If
    End Sub


End Class
