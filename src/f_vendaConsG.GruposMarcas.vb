' Runs the lookups, the brand and group sales summary, and the printing for this sales-query form.
' Code boxes run a lookup when they lose focus. Search buttons configure the shared f_FindGeral
' dialog, copy its lblCodigo back and then run the same lookup. btnPesquisar sums item subtotals
' per manufacturer or product group into grdDados, and Busca_Produtos then breaks the selected
' grdDados row down by product into grdProdutos, so grdDados must be filled first. Both steps read
' the date pickers, cbTipoPesq and the store code, adding sale-type 001 amounts and subtracting
' 003 amounts, and the print buttons build a PDF from an HTML template when it exists or else fall
' back to an XML report.
Imports MySql.Data.MySqlClient
Partial Public Class f_vendaConsG
    Inherits System.Windows.Forms.Form

    Private Sub PN_BotaoFlat4_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat4.Click
        ' The dialog is generic: the title, table, code field and description field set here
        ' decide what it searches, and the chosen code is read from its lblCodigo after it closes.
        f_FindGeral.LblTitulo.Text = "Pesquisa de Vendedores"
        f_FindGeral.varTabela = "usuarios"
        f_FindGeral.varCampoCodigo = "codigo"
        f_FindGeral.varCampoDescricao = "nome"
        f_FindGeral.ShowDialog()
        ' The code must be copied out before Dispose below, which releases the dialog's controls.
        txtVendedor.Text = f_FindGeral.lblCodigo.Text
        ' Selecting the box and then focusing cboAndamento moves focus through txtVendedor, so its
        ' LostFocus handler can run the vendor lookup as well as the explicit call at the end.
        txtVendedor.Select()
        cboAndamento.Focus()
        f_FindGeral.Dispose()

        Me.Procura_Vendedor()
    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtCliente.LostFocus
        Me.Procura_Cliente()
    End Sub

    Private Sub txtCliente_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtCliente.MouseUp
        ' The whole text is selected on click, so typing replaces the code instead of inserting
        ' into it.
        sender.SelectAll()
    End Sub

    Private Sub txtProduto_LostFocus(sender As Object, e As System.EventArgs) Handles txtProduto.LostFocus
        ' The lookup runs on every focus loss, including when the box is unchanged.
        Me.Procura_Produto()
    End Sub

    Private Sub txtProduto_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtProduto.MouseUp
        sender.SelectAll()
    End Sub

    Private Sub txtVendedor_LostFocus(sender As Object, e As System.EventArgs) Handles txtVendedor.LostFocus
        Me.Procura_Vendedor()
    End Sub

    Private Sub txtVendedor_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVendedor.MouseUp
        sender.SelectAll()
    End Sub

    Private Sub grdVendas_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdVendas.SelectionChanged
        ' No Mono a troca da fonte de dados também avisa a seleção, ainda sem linha atual.
        If grdVendas.Rows.Count > 0 And grdVendas.CurrentRow IsNot Nothing Then
            Me.Procura_VdProd()
            Me.Procura_VdPgto()
        End If
    End Sub

    Private Sub cmdGrupoFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrupoFind.Click
        ' Same dialog pattern as the vendor search, pointed at the customer-group table, whose
        ' code column is CodigoGrupo.
        f_FindGeral.LblTitulo.Text = "Pesquisa de grupos clientes"
        f_FindGeral.varTabela = "clientes_grupos"
        f_FindGeral.varCampoCodigo = "CodigoGrupo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()
        txtGrupoInterno.Text = f_FindGeral.lblCodigo.Text

        ' The lookup runs while the dialog is still alive; only the code text is needed, since it
        ' was already copied into txtGrupoInterno.
        Me.Procura_Grupo()

        f_FindGeral.Dispose()
    End Sub

    Public Sub Procura_Grupo()

        ' Clearing first means an empty box or an unknown code leaves the description blank
        ' instead of showing the previous group.
        lblGrupo.Text = ""

        If txtGrupoInterno.Text = "" Then
            Exit Sub
        End If

        ' The code is normalized by PNFormataSubGrupo and written back, so the box shows the same
        ' form that is searched for.
        txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)

        Dim varquery As String = "Select * from clientes_grupos Where CodigoGrupo = @CodigoGrupo;"

        Dim AdpDados As New MySqlDataAdapter(varquery, ADOCom)
        ' The code goes in as a parameter, so its text is never spliced into the SQL.
        AdpDados.SelectCommand.Parameters.AddWithValue("@CodigoGrupo", txtGrupoInterno.Text)
        Dim DtsDados As New DataTable
        AdpDados.Fill(DtsDados)

        If DtsDados.Rows.Count > 0 Then
            ' Only the first matching row is used; with no match the label stays empty from the
            ' start of the method.
            lblGrupo.Text = DtsDados.Rows(0).Item("Descricao").ToString
        End If

    End Sub

    Private Sub txtGrupoInterno_LostFocus(sender As Object, e As System.EventArgs) Handles txtGrupoInterno.LostFocus
        Procura_Grupo()
    End Sub

    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        Dim varquery As String
        ' grdDados is rebuilt from scratch on every search, because the loop below adds to cell
        ' values rather than replacing them.
        grdDados.Rows.Clear()

        ' The button is disabled while the query runs and re-enabled before the product breakdown.
        ' The late-bound sender works for whichever button raised the event.
        sender.enabled = False
        Dim AdpDados As MySqlDataAdapter
        Dim DtsDados As New DataTable

        ' Only the two exact cbTipoPesq texts run a query. Any other text leaves DtsDados empty,
        ' so grdDados stays empty, the total shows zero and the product grid is cleared below.
        If cbTipoPesq.Text = "Marcas / Fabricantes" Then
            ' Items are tied to sale headers by matching Id_Referencia to 'VDC-' plus Id_Chave.
            ' Rows are grouped per manufacturer and sale type, so one manufacturer can come back
            ' twice, once for 001 and once for 003, and the loop below merges them.
            varquery = "select p.GrupoM as 'id', vc.CodigoTipoVenda, vi.Id_Referencia, f.Descricao as 'DescricaoPagamento', SUM(vi.Subtotal) as 'Valor' 
            from vendai vi
            left join vendac vc on concat('VDC-', vc.Id_Chave) =  vi.Id_Referencia 
            left join produtos p on p.CodigoProduto = vi.CodigoProduto 
            left join fabricantes f on p.GrupoM = f.Codigo 
            Where  (vc.DataOperacao BETWEEN '" & dtpDatade.Value.Date.ToString("yyyy/MM/dd") & "' AND '" & dtpDataate.Value.Date.ToString("yyyy/MM/dd") & "')  
            and (vc.SituacaoNF = '00' or vc.SituacaoNF = 'CT' or vc.SituacaoNF = 'TM' or vc.SituacaoNF = 'NT' or vc.SituacaoNF = '-' or vc.SituacaoNF = '09') 
            and (vc.Situacao <> '2')
            and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003')
            and (vc.CodigoLoja is null or vc.CodigoLoja = @CodigoLoja)
            GROUP BY f.id, vc.CodigoTipoVenda"

            AdpDados = New MySqlDataAdapter(varquery, ADOCom)
            AdpDados.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            AdpDados.Fill(DtsDados)

        ElseIf cbTipoPesq.Text = "Grupos" Then
            Dim varCampos As String
            varCampos = " Where (vc.DataOperacao BETWEEN '" & Format(dtpDatade.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataate.Value, "yyyy-MM-dd") & "')"

            varCampos &= " and (vc.Situacao <> '2') and (vc.SituacaoNF <> '99' or vc.SituacaoNF is null) and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003' or vc.CodigoTipoVenda = '051') and (vc.CodigoLoja is null or vc.CodigoLoja = '" & varVG_Empresa.CodigoLoja & "')"

            ' The filter applied is the one built from this line on, with the same status,
            ' sale-type and store criteria as the manufacturer query. The date range is the date
            ' part of both pickers, inclusive at both ends through BETWEEN.
            varCampos = "Where(vc.DataOperacao BETWEEN '" & dtpDatade.Value.Date.ToString("yyyy/MM/dd") & "' AND '" & dtpDataate.Value.Date.ToString("yyyy/MM/dd") & "') "
            varCampos &= "And (vc.SituacaoNF = '00' or vc.SituacaoNF = 'CT' or vc.SituacaoNF = 'TM' or vc.SituacaoNF = 'NT' or vc.SituacaoNF = '-' or vc.SituacaoNF = '09') "
            varCampos &= "And (vc.Situacao <> '2')"
            varCampos &= "And (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003')"
            varCampos &= "And (vc.CodigoLoja Is null Or vc.CodigoLoja = @CodigoLoja) "

            ' The group query also groups by vc.Situacao, so one group can return several rows per
            ' sale type; they are merged by description in the loop below.
            varquery = "select p.Grupo as 'id', vc.CodigoTipoVenda, vc.Situacao, vi.Id_Referencia, f.Descricao as 'DescricaoPagamento', SUM(vi.Subtotal) as 'Valor' From vendai vi left join vendac vc on concat('VDC-', vc.Id_Chave) =  vi.Id_Referencia Left Join produtos p on p.CodigoProduto = vi.CodigoProduto left join produtos_grupos f on p.Grupo = f.Codigo "
            varquery += varCampos
            varquery &= "GROUP BY f.id, vc.CodigoTipoVenda, vc.situacao"

            AdpDados = New MySqlDataAdapter(varquery, ADOCom)
            AdpDados.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            AdpDados.Fill(DtsDados)

        End If

        Dim varTipo As String = ""
        Dim varDescricao As String

        For cont As Integer = 0 To DtsDados.Rows.Count - 1
            varTipo = DtsDados.Rows(cont).Item("CodigoTipoVenda").ToString
            varDescricao = DtsDados.Rows(cont).Item("DescricaoPagamento").ToString

            ' Sale-type 003 totals are negated before merging. For example, a description with 200
            ' under 001 and 50 under 003 ends at 200 + (-50) = 150.
            If varTipo = "003" Then
                DtsDados.Rows(cont).Item("Valor") = DtsDados.Rows(cont).Item("Valor") * -1
            End If

            ' Rows sharing a description accumulate into the grid row whose index Find_Row
            ' returns, so two different ids with the same description end up in one line.
            Dim find_column = Find_Row(grdDados, "DescricaoPagamento", varDescricao, True)

            grdDados.Rows.Item(find_column).Cells("Valor").Value += DtsDados.Rows(cont).Item("Valor")

            ' When several rows merge, the id kept is the one from the last merged row, and
            ' Busca_Produtos filters by this id.
            grdDados.Rows.Item(find_column).Cells("id").Value = DtsDados.Rows(cont).Item("id")

        Next

        'Soma as marcas/ fabricantes / grupos
        LblTotaisMarcas.Text = "0"
        For cont As Integer = 0 To grdDados.Rows.Count - 1
            ' A left join with no matching manufacturer or group yields an empty description,
            ' which is shown as "Outros".
            If grdDados.Rows(cont).Cells("DescricaoPagamento").Value.ToString = "" Then
                grdDados.Rows.Item(cont).Cells("DescricaoPagamento").Value = "Outros"
            End If

            ' The running total is kept as label text and reparsed on every iteration, then
            ' formatted as currency once the loop ends.
            LblTotaisMarcas.Text = Convert.ToDouble(LblTotaisMarcas.Text) + Convert.ToDouble(grdDados.Rows(cont).Cells("Valor").Value)
        Next


        LblTotaisMarcas.Text = FormatMoeda(LblTotaisMarcas.Text, "")
        LblTotaisMarcas.Visible = True


        ' Busca_Produtos runs only when there are rows. An empty result clears the product grid
        ' and its totals.
        sender.enabled = True
        If grdDados.Rows.Count > 0 Then
            Me.Busca_Produtos()
        Else
            grdProdutos.Rows.Clear()
            LblTotaisProdutos.Text = "0"
            lblTotalCustoGrupos.Text = "0"
            LblTotalLucro.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Breaks the grdDados row that is selected (or row 0) down by product. A product can appear
    ''' once per sale type; 001 rows add to its quantity, value, cost and profit, and 003 rows
    ''' subtract from them.
    ''' </summary>
    Private Sub Busca_Produtos()
        grdProdutos.Rows.Clear()
        LblTotaisProdutos.Text = "0"
        lblTotalCustoGrupos.Text = "0"


        Dim varLinha As Integer
        Dim varCodigo As String
        Dim varCodigoGrupo As String = ""
        Dim varTipo As String
        Dim varTotal As Integer = 0
        Dim varquery As String

        If grdDados.Rows.Count > 0 Then
            Try
                ' With no selected cell the indexer throws, and the first summary row is used
                ' instead.
                varLinha = grdDados.SelectedCells.Item(0).RowIndex
            Catch ex As Exception
                varLinha = 0
            End Try

            ' The id is read as formatted text, so an empty cell gives "" and selects the products
            ' that have no manufacturer or group.
            varCodigo = grdDados.Rows(varLinha).Cells("id").FormattedValue
            lblMarcaGrupo.Text = grdDados.Rows(varLinha).Cells("DescricaoPagamento").FormattedValue

            ' Cost and profit come from the product's UCusto_NotaFiscalGeral times the quantity
            ' sold, so they follow the current product cost, not a stored sale cost.
            varquery = "select p.CodigoProduto as 'Codigo', vc.CodigoTipoVenda as 'Tipo', p.Descricao as 'Descricao', sum(vi.Quantidade) as QtdTotal, sum(vi.Subtotal) as 'Total',
        SUM(p.UCusto_NotaFiscalGeral * vi.Quantidade) AS CustoG, sum(vi.Subtotal) - SUM(p.UCusto_NotaFiscalGeral * vi.Quantidade) AS LucroG
        from vendai vi 
        left join vendac vc on concat('VDC-', vc.Id_Chave) =  vi.Id_Referencia 
        left join produtos p on p.CodigoProduto = vi.CodigoProduto 
        Where (vc.DataOperacao BETWEEN '" & dtpDatade.Value.Date.ToString("yyyy/MM/dd") & "' AND '" & dtpDataate.Value.Date.ToString("yyyy/MM/dd") & "') 
        and (vc.SituacaoNF = '00' or vc.SituacaoNF = 'CT' or vc.SituacaoNF = 'TM' or vc.SituacaoNF = 'NT' or vc.SituacaoNF = '-' or vc.SituacaoNF = '09') 
        and (vc.Situacao <> '2')
        and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003')
        and (vc.CodigoLoja is null or vc.CodigoLoja = @CodigoLoja)"

            If cbTipoPesq.Text = "Marcas / Fabricantes" Then
                ' The @Codigo parameter is added in every case but is only referenced when the
                ' code is not empty.
                If varCodigo <> "" Then
                    varquery &= "and p.GrupoM = @Codigo"
                Else
                    varquery &= "and (p.GrupoM = '' or p.GrupoM is null) "
                End If
            End If
            If cbTipoPesq.Text = "Grupos" Then
                If varCodigo <> "" Then
                    varquery &= "and p.Grupo = @Codigo"
                Else
                    varquery &= "and (p.Grupo = '' or p.Grupo is null) "
                End If
            End If

            varquery &= " GROUP BY vi.codigoproduto, vc.CodigoTipoVenda"

            Dim AdpDados As New MySqlDataAdapter(varquery, ADOCom)
            AdpDados.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
            AdpDados.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
            Dim DtsDados As New DataTable
            AdpDados.Fill(DtsDados)

            For cont As Integer = 0 To DtsDados.Rows.Count - 1

                varCodigoGrupo = DtsDados.Rows(cont).Item("Codigo").ToString
                Dim find_column = Find_Row(grdProdutos, "Codigo", varCodigoGrupo, True)

                grdProdutos.Rows.Item(find_column).Cells("Codigo").Value = varCodigoGrupo
                grdProdutos.Rows.Item(find_column).Cells("Descricao").Value = DtsDados.Rows(cont).Item("Descricao").ToString
                varTipo = DtsDados.Rows(cont).Item("Tipo").ToString

                ' A freshly found row has no numeric quantity, so quantity, cost and profit start
                ' at zero before the sums below.
                If Not IsNumeric(grdProdutos.Rows.Item(find_column).Cells("Quantidade").FormattedValue) Then
                    grdProdutos.Rows.Item(find_column).Cells("Quantidade").Value = 0
                    grdProdutos.Rows.Item(find_column).Cells("Custo").Value = 0
                    grdProdutos.Rows.Item(find_column).Cells("Lucro").Value = 0
                End If

                If varTipo = "003" Then
                    grdProdutos.Rows.Item(find_column).Cells("ValorTotal").Value += DtsDados.Rows(cont).Item("Total").ToString * -1
                    grdProdutos.Rows.Item(find_column).Cells("Quantidade").Value -= DtsDados.Rows(cont).Item("QtdTotal").ToString * 1


                    ' CustoG is skipped when it is not numeric, such as when the product has no
                    ' cost, and then the cost and profit columns keep their previous values.
                    If IsNumeric(DtsDados.Rows(cont).Item("CustoG").ToString) Then
                        grdProdutos.Rows.Item(find_column).Cells("Custo").Value -= DtsDados.Rows(cont).Item("CustoG").ToString * 1
                        grdProdutos.Rows.Item(find_column).Cells("Lucro").Value -= DtsDados.Rows(cont).Item("LucroG").ToString * 1
                    End If

                ElseIf varTipo = "001" Then
                    ' For example, a product with Total 100 under 001 and 30 under 003 ends with
                    ' ValorTotal 100 - 30 = 70; its quantity, cost and profit follow the same
                    ' add-then-subtract pattern.
                    grdProdutos.Rows.Item(find_column).Cells("ValorTotal").Value = grdProdutos.Rows.Item(find_column).Cells("ValorTotal").Value + DtsDados.Rows(cont).Item("Total").ToString * 1
                    grdProdutos.Rows.Item(find_column).Cells("Quantidade").Value += DtsDados.Rows(cont).Item("QtdTotal").ToString * 1

                    If IsNumeric(DtsDados.Rows(cont).Item("CustoG").ToString) Then
                        grdProdutos.Rows.Item(find_column).Cells("Custo").Value += DtsDados.Rows(cont).Item("CustoG").ToString * 1
                        grdProdutos.Rows.Item(find_column).Cells("Lucro").Value += DtsDados.Rows(cont).Item("LucroG").ToString * 1
                    End If
                Else
                    ' The query allows only types 001 and 003, so this message appears only if
                    ' another type reaches this point.
                    MessageBox.Show(varTipo)
                End If
            Next

            LblTotalLucro.Text = "0"
            For cont As Integer = 0 To grdProdutos.Rows.Count - 1
                LblTotaisProdutos.Text = Convert.ToDouble(LblTotaisProdutos.Text) + Convert.ToDouble(grdProdutos.Rows(cont).Cells("ValorTotal").Value)

                ' Profit and cost totals are summed from the cells' formatted text and, like the
                ' value total, are kept in the labels between iterations.
                LblTotalLucro.Text = (CDbl(LblTotalLucro.Text) * 1) + (grdProdutos.Rows(cont).Cells("Lucro").FormattedValue * 1)
                lblTotalCustoGrupos.Text = (CDbl(lblTotalCustoGrupos.Text) * 1) + (grdProdutos.Rows(cont).Cells("Custo").FormattedValue * 1)
            Next

            LblTotalLucro.Text = FormatMoeda(LblTotalLucro.Text, "")

            ' Any R$ symbol is stripped from the formatted product total, and a leading space is
            ' added.
            LblTotaisProdutos.Text = " " & FormatMoeda(LblTotaisProdutos.Text, "").Replace("R$", "")
            lblTotalCustoGrupos.Text = FormatMoeda(lblTotalCustoGrupos.Text, "")
            LblTotaisProdutos.Visible = True

            ' Hiding the grid, running DoEvents and showing it again makes it redraw after the
            ' many cell updates.
            grdProdutos.Visible = False
            Application.DoEvents()
            grdProdutos.Visible = True

        End If

    End Sub

    Private Sub cmdGrupos_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrupos.Click
        Tab1.SelectedIndex = 2
    End Sub

    Private Sub cmdDetalhar_Click(sender As System.Object, e As System.EventArgs) Handles cmdDetalhar.Click
        Tab1.SelectedIndex = 0
    End Sub

    Private Sub grdDados_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdDados.SelectionChanged
        ' Reselecting a summary row reloads the product breakdown for that row.
        If grdDados.Rows.Count > 0 Then
            Me.Busca_Produtos()
        End If

    End Sub

    Private Sub btnImprimirTab3_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirTab3.Click
        ' The HTML template is only used when it exists at the local path; otherwise the XML
        ' report definition is printed instead.
        Dim varArquivo As String = App_Path() & "\Relatorios\Vendas\PDF2-VendaGMarcas.html"

        If System.IO.File.Exists(Path_Local(varArquivo)) Then
            Dim varFormPDF As Veltatia_PDF_Form = New Veltatia_PDF_Form
            varFormPDF.GeraPDF(Me, varArquivo)
            PDF_Open(varArquivo)

        Else
            Dim VF_Arquivo As String = App_Path() & "\RelatoriosXML\consultaprodutosgrupomarca.xml"
            Call Imprime_PDF2PRN(VF_Arquivo, 1, Me, "")
        End If
    End Sub

    Private Sub btnImprimirTab1_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirTab1.Click
        Dim varArquivo As String = App_Path() & "\Relatorios\Vendas\PDF2-GeralDetalhamento.html"

        ' Unlike the tab-3 print, which opens the generated file, this one sends it straight to
        ' PDF_Print2.
        If System.IO.File.Exists(Path_Local(varArquivo)) Then
            Dim varFormPDF As Veltatia_PDF_Form = New Veltatia_PDF_Form
            varFormPDF.GeraPDF(Me, varArquivo)

            PDF_Print2(varArquivo, "")
        Else
            Dim VF_Arquivo As String = App_Path() & "\RelatoriosXML\consultavendasdetalhado.xml"
            Call Imprime_PDF2PRN(VF_Arquivo, 1, Me, "")
        End If
    End Sub

    Private Sub picIcone_Click(sender As Object, e As System.EventArgs) Handles picIcone.Click
        ' This runs only when varVeltaTiaLocal is set. It opens the file at the template path with
        ' .html replaced by .pdf.
        If varVeltaTiaLocal Then
            ' The form is exported to HTML before the PDF is generated from the model template.
            ExpForm_to_HTML(Me)
            Dim varArquivo = App_Path() & "\Relatorios\PDF2-Modelo.html"

            Dim varFormPDF As Veltatia_PDF_Form = New Veltatia_PDF_Form
            varFormPDF.GeraPDF(Me, varArquivo)

            Abre_Documento(varArquivo.Replace(".html", ".pdf"))
        End If
    End Sub

    Private Sub cmdVendedores_Click(sender As System.Object, e As System.EventArgs) Handles cmdVendedores.Click
        ' Tabs are chosen by index: 0 for detail, 2 for groups and 3 for vendors.
        Tab1.SelectedIndex = 3
    End Sub

End Class
