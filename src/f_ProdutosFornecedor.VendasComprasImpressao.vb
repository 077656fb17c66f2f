' Links products to a supplier and shows the sales and purchase history of whichever product is
' selected, reading MySQL through the ADOCom connection. Selecting a row in grdProd puts its code
' in lblCodigo, then Procura_Vendas and Procura_Compras run their queries with that code as a
' parameter and fill grdVendas and grdCompras. Grava_Edicao adds link rows for the products
' checked in grdProdG, and cmdDesvincular deletes one link. Imprime_CustoVenda fills an Excel
' template from grdProd and exports it to PDF, while cmdImprimir renders the form to HTML for
' f_Relatorio.
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

    Private Sub Procura_Vendas()
        Dim varSql As String
        ' The base filter keeps only sale type '001', drops Situacao '2', and drops SituacaoNF
        ' '99' while keeping rows whose SituacaoNF is null, since a plain <> would also exclude
        ' nulls.
        varSql = " Where vendac.CodigoTipoVenda = '001' and VendaC.Situacao <> '2' and (VendaC.SituacaoNF <> '99' or VendaC.SituacaoNF is null) and Vendai.CodigoProduto = @CodigoProduto "
        If optTipoUD.Checked = True Then
            ' A non-numeric day count is replaced in the textbox itself, so the user sees the
            ' 90-day default that was actually applied.
            If IsNumeric(txtDiasVd.Text) = False Then
                txtDiasVd.Text = "90"
            End If
            ' The cutoff is today minus the entered days, and > is strict: with 30 entered, sales
            ' dated exactly 30 days ago are left out.
            varSql = varSql & " and vendaC.Data > '" & Format(Date.Now.AddDays(CDbl(txtDiasVd.Text) * -1), "yyyy-MM-dd") & "' "
        Else
            ' Each bound applies only when its date picker is checked; with neither checked, the
            ' date is not restricted at all.
            If cmdDataIni.Checked = True Then
                varSql = varSql & " and vendaC.Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            End If
            If cmdDataFim.Checked = True Then
                varSql = varSql & " and vendaC.Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
            End If
        End If

        ' There is no leading space here because every earlier fragment already ends with one.
        ' Grouping by date makes each grid row one day's total quantity and value, newest first.
        varSql = varSql & "Group by vendaC.Data Order by vendaC.Data Desc"

        ' Items are matched to their header by 'VDC-' plus the header key. The WHERE conditions on
        ' vendaC columns then drop any item that has no header.
        Dim varMySql As String = "Select vendaC.data as datavd, sum(VendaI.quantidade) as QtdVenda, sum(VendaI.subtotal) as ValorVd  from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " & varSql
        Dim Da As New MySqlDataAdapter(varMySql, ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", lblCodigo.Text)
        Dim Dt As New DataTable
        Da.Fill(Dt)

        grdVendas.AutoGenerateColumns = False
        grdVendas.DataSource = Dt

        ' The labels act as accumulators: VB's + between a String and a Double adds numerically,
        ' so "0" plus 2 gives "2", and then plus 3 gives "5".
        LblQtdVd.Text = "0"
        LblValorVd.Text = "0"
        ' The totals come from the grid's formatted cells, not from Dt. Cells that do not parse as
        ' numbers, such as the blank new-row placeholder, are skipped.
        For Each row As DataGridViewRow In grdVendas.Rows
            If IsNumeric(row.Cells("QtdVenda").FormattedValue.ToString) Then
                LblQtdVd.Text += CDbl(row.Cells("QtdVenda").FormattedValue.ToString) * 1
            End If
            If IsNumeric(row.Cells("ValorVd").FormattedValue.ToString) Then
                LblValorVd.Text += CDbl(row.Cells("ValorVd").FormattedValue.ToString) * 1
            End If
        Next
        LblValorVd.Text = FormatCurrency(LblValorVd.Text * 1)
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Procura_Produtos()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        tab1.SelectedIndex = 1
    End Sub

    Private Sub cmdGrupoEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrupoEdit.Click
        tabTPesq.SelectedIndex = 1
    End Sub

    Private Sub cmdProdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProdEdit.Click
        tabTPesq.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' For each checked product, this looks up the link for supplier txtCliente and inserts one
    ''' only when none exists, so running it again creates no duplicates.
    ''' </summary>
    Private Sub Grava_Edicao()
        Dim varMySql As String
        Dim Da As New MySqlDataAdapter()
        Dim Dt As New DataTable
        Dim CB As MySqlCommandBuilder
        Dim newRow As DataRow

        For i As Integer = 0 To grdProdG.Rows.Count - 1
            If grdProdG.Rows(i).Cells("Seleciona").Value = True Then
                varMySql = "Select * from produtos_fornecedores Where CodigoFornecedor = @CodigoFornecedor and CodigoProduto = @CodigoProduto;"
                Da = New MySqlDataAdapter(varMySql, ADOCom)
                Da.SelectCommand.Parameters.AddWithValue("@CodigoFornecedor", txtCliente.Text)
                Da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", grdProdG.Rows(i).Cells("GCodigoProduto").FormattedValue.ToString)
                ' Dt is reused on every pass. Clearing it makes Rows.Count reflect only the
                ' current product's lookup.
                Dt.Clear()

                ' The command builder is tied to this pass's adapter and derives the INSERT from
                ' its SELECT. It must exist before Update runs.
                CB = New MySqlCommandBuilder(Da)
                Da.Fill(Dt)

                If Dt.Rows.Count = 0 Then
                    newRow = Dt.NewRow()
                    ' The row is added before its fields are set. That still works because Update
                    ' sends every row in the Added state with its current values.
                    Dt.Rows.Add(newRow)
                    newRow("CodigoFornecedor") = txtCliente.Text
                    newRow("CodigoProduto") = grdProdG.Rows(i).Cells("GCodigoProduto").FormattedValue.ToString

                    ' Forces the builder to generate its commands, so the following Update issues
                    ' the INSERT for the single added row.
                    CB.GetUpdateCommand()
                    Da.Update(Dt)
                End If
            End If
        Next

        ' The message appears even when every checked product was already linked and nothing was
        ' inserted.
        MsgBox("Produtos incluídos para este fornecedor.", vbInformation + vbOKOnly, "Aviso")
    End Sub

    Private Sub cmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGravar.Click
        Grava_Edicao()
    End Sub

    Private Sub Imprime_CustoVenda()
        Dim G_Custo As Double
        Dim G_Venda As Double

        ' Excel runs hidden. Every COM object created here is closed and released in the Finally
        ' block, even if a step fails.
        Dim xlsApp As Excel.Application = New Excel.Application
        Dim varAreaTrabalho As Excel.Workbook = Nothing
        Dim varPlan As Excel.Worksheet = Nothing
        Try
        xlsApp.Visible = False

        ' The third argument opens the template read-only, and it is closed without saving, so the
        ' template file stays unchanged.
        varAreaTrabalho = xlsApp.Workbooks.Open(App_Path() & "\docs\Estoque_CustoVenda.xlsx", , True)
        varPlan = varAreaTrabalho.Worksheets("sheet1")

        varPlan.Cells(2, 4) = varVG_Empresa.NomeFantasia
        varPlan.Cells(3, 4) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
        varPlan.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone

        G_Custo = 0
        G_Venda = 0
        ' The grand totals include only rows where stock, cost and sale are all numeric. Each line
        ' is rounded to two decimals before it is summed: stock 4 at cost 2.5 adds 10.00 to
        ' G_Custo.
        For i As Integer = 0 To grdProd.Rows.Count - 1
            If IsNumeric(grdProd.Rows(i).Cells("Estoque").Value) = True Then
                If IsNumeric(grdProd.Rows(i).Cells("Custo").Value) = True Then
                    If IsNumeric(grdProd.Rows(i).Cells("Venda").Value) = True Then
                        G_Custo = G_Custo + CDbl(Format(grdProd.Rows(i).Cells("Estoque").Value * grdProd.Rows(i).Cells("Custo").Value, "0.00"))
                        G_Venda = G_Venda + CDbl(Format(grdProd.Rows(i).Cells("Estoque").Value * grdProd.Rows(i).Cells("Venda").Value, "0.00"))

                        LblProcessando.Text = "Aguarde, processando ... " & i
                        Application.DoEvents()
                    End If
                End If
            End If
        Next
        varPlan.Cells(12, 8) = FormatCurrency(G_Custo)
        varPlan.Cells(14, 8) = FormatCurrency(G_Venda)

        ' Grid row i-1 goes to sheet row 9+i, so grid row 0 lands on template row 10.
        For i As Integer = 1 To grdProd.Rows.Count - 1
            ' The first product reuses template row 10. Each later product inserts a row, which
            ' pushes the template content below it, including the totals already written at rows
            ' 12 and 14, down by one.
            If i > 1 Then
                varPlan.Rows(9 + i).Insert()
            End If
            ' The leading apostrophe makes Excel store the code as text, so leading zeros are
            ' kept.
            varPlan.Cells(9 + i, 2) = "'" & grdProd.Rows(i - 1).Cells("CodigoProduto").FormattedValue.ToString
            varPlan.Cells(9 + i, 4) = "'                  " & grdProd.Rows(i - 1).Cells("CodBarras").FormattedValue.ToString
            varPlan.Cells(9 + i, 5) = grdProd.Rows(i - 1).Cells("Descricao").FormattedValue.ToString
            ' Decimal commas become dots before the stock value is written to the cell.
            varPlan.Cells(9 + i, 6) = grdProd.Rows(i - 1).Cells("Estoque").FormattedValue.ToString.Replace(",", ".")
            varPlan.Cells(9 + i, 7) = grdProd.Rows(i - 1).Cells("Unidade").FormattedValue.ToString
            ' Cost and sale are written as two-decimal text, and only when they parse as numbers.
            If IsNumeric(grdProd.Rows(i - 1).Cells("Custo").FormattedValue.ToString) Then varPlan.Cells(9 + i, 8) = "'" & Format(CDbl(grdProd.Rows(i - 1).Cells("Custo").FormattedValue.ToString * 1), "0.00")
            If IsNumeric(grdProd.Rows(i - 1).Cells("Venda").FormattedValue.ToString) Then varPlan.Cells(9 + i, 9) = "'" & Format(CDbl(grdProd.Rows(i - 1).Cells("Venda").FormattedValue.ToString * 1), "0.00")

            ' Shows how many rows are still left to write.
            LblStatus.Text = "Gerando relatório... " & grdProd.RowCount - 1 - i
            Application.DoEvents()
        Next
        LblStatus.Text = ""

        ' Exports pages 1 to 99 to a fixed path, ignoring print areas, and opens the PDF once it
        ' is published.
        varPlan.ExportAsFixedFormat(Type:=Excel.XlFixedFormatType.xlTypePDF, Filename:="c:\EstoqueContagem.PDF", Quality:=Excel.XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=False, IgnorePrintAreas:=True, From:=1, To:=99, OpenAfterPublish:=True)

        Finally
        If varAreaTrabalho IsNot Nothing Then varAreaTrabalho.Close(False)
        xlsApp.Quit()
        releaseObject(xlsApp)
        If varAreaTrabalho IsNot Nothing Then releaseObject(varAreaTrabalho)
        If varPlan IsNot Nothing Then releaseObject(varPlan)
        End Try
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        ' A default printer is set only when the configuration returns a non-empty name.
        Dim varImpressora As String = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")

        If varImpressora <> "" Then
            DefineImpressoraPadrao(varImpressora)
        End If

        Application.DoEvents()
        Dim varArqHTML As String = App_Path() & "\Relatorios\ProdForn\Completo.html"
        Dim varArqFinal As String = App_Path() & "\Relatorios\ProdForn\Rel-Completo.html"
        Dim varWidth As String
        Dim varPages As String

        ' When Form_to_HTML leaves varWidth non-empty, the margins in varHTMLMargens are copied to
        ' the report form. The page count defaults to "01" unless varPages comes back non-empty.
        Form_to_HTML(Me, varArqHTML, varArqFinal, varPages, varWidth)
        If varWidth <> "" Then
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right
        End If

        f_Relatorio.LblPaginas.Text = "01"
        If varPages <> "" Then f_Relatorio.LblPaginas.Text = varPages
        f_Relatorio.varArquivo = varArqFinal
        f_Relatorio.Show()
        f_Relatorio.Select()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        tab1.SelectedIndex = 0
        PesquisaProdutos()
    End Sub

    ''' <summary>
    ''' The Delete key goes through the same confirmation and deletion path as the unlink button.
    ''' </summary>
    Private Sub grdProd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProd.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmdDesvincular.PerformClick()
        End If
    End Sub

    Private Sub grdProd_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdProd.SelectionChanged
        ' A hidden grid is ignored, so selection changes while it is hidden do not trigger
        ' queries.
        If grdProd.Visible = False Then
            Exit Sub
        End If
        ' Errors such as having no current row are skipped, and the later steps still run.
        On Error Resume Next
        lblCodigo.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        LblProcessando.Visible = True
        ' The old results and totals are cleared, and DoEvents repaints the form before the
        ' queries start.
        grdVendas.DataSource = Nothing
        grdCompras.DataSource = Nothing
        LblQtdVd.Text = ""
        LblValorVd.Text = ""
        Application.DoEvents()
        'Carrega dados das vendas de produto
        Procura_Vendas()
        tabVendas.SelectedIndex = 0
        'Carrega dados das compras de produto
        Procura_Compras()
        LblProcessando.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles the sales area between its first and second tabs.
    ''' </summary>
    Private Sub cmdFiltroVd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFiltroVd.Click
        If tabVendas.SelectedIndex = 0 Then
            tabVendas.SelectedIndex = 1
        Else
            tabVendas.SelectedIndex = 0
        End If
    End Sub

    Private Sub Procura_Compras()
        Dim Dt As New DataTable
        Dim SQL As String
        Dim varMySql As String
        Dim Da As MySqlDataAdapter
        ' Items are joined to their fiscal header by 'NFC-' plus the header key. Only 'Compra'
        ' operations are kept, newest entry date first.
        SQL = " LEFT JOIN fiscalc ON fiscali.id_referencia = concat('NFC-', fiscalc.id_Chave) "

        'Compras
        varMySql = "Select fiscali.*, fiscalc.CodigoParticipante, fiscalc.nomeparticipante, fiscalc.dataentrada, fiscalc.numeronfe from fiscali " & SQL & " Where fiscalc.TipoOperacao = 'Compra' and fiscali.codigoproduto = @CodigoProduto order by fiscalc.dataentrada desc "
        Da = New MySqlDataAdapter(varMySql, ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", lblCodigo.Text)
        Da.Fill(Dt)
        grdCompras.AutoGenerateColumns = False
        grdCompras.DataSource = Dt
        grdCompras.Refresh()
    End Sub

    Private Sub grdCompras_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCompras.CellDoubleClick
        ' Unchecking both date filters keeps the purchase search from being limited by date, so
        ' the chosen invoice can be found.
        f_Compras_ConsE.cmdDate.Checked = False
        f_Compras_ConsE.cmdDataFim.Checked = False
        f_Compras_ConsE.txtProduto.Text = lblCodigo.Text
        f_Compras_ConsE.lblProduto.Text = "Consulta"
        f_Compras_ConsE.txtNotaFiscal.Text = sender.Rows(sender.CurrentRow.Index).Cells("NumeroNFe").FormattedValue.ToString
        f_Compras_ConsE.txtCliente.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoParticipante").FormattedValue.ToString
        ' The participant lookup runs before the form is shown. The note search runs after it, and
        ' the first result's products load only when at least one note is found.
        f_Compras_ConsE.Procura_Cliente()
        f_Compras_ConsE.Show()
        f_Compras_ConsE.Select()
        f_Compras_ConsE.Processa_Notas()
        If f_Compras_ConsE.grdDet.Rows.Count > 0 Then
            f_Compras_ConsE.grdDet.CurrentCell = f_Compras_ConsE.grdDet.Rows(0).Cells(1)
            f_Compras_ConsE.Procura_Produtos()
        End If
    End Sub

    Private Sub cmdDesvincular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDesvincular.Click
        Dim varCod As String
        Dim varID As String
        Dim Result As MsgBoxResult
        ' The new-row placeholder is ignored. The confirmation's default button is No.
        If grdProd.CurrentRow.IsNewRow = False Then
            Result = MsgBox("Confirma desvincular este produto ?", vbQuestion + vbYesNo + vbDefaultButton2, "Confirmação")
            If Result = vbNo Then
                Exit Sub
            End If

            varCod = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
            ' The log entry is written before the delete, using the product code and supplier
            ' label.
            Grava_Log_M("ProdForn", "Desvincullar", "", "Desvinculando prod. x fornec. : " & varCod & " x " & lblCliente.Text)

            varID = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Id_PF").FormattedValue.ToString
            ' The link is deleted by its Id_PF value. The grid row is then removed locally, with
            ' no requery.
            Comando_SQL("Delete from produtos_fornecedores Where Id = '" & varID & "'", False)

            grdProd.Rows.Remove(grdProd.CurrentRow)
        End If
    End Sub

    Private Sub picIcone_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIcone.DoubleClick
    End Sub

    ''' <summary>
    ''' Pinta_Grd runs again after every sort because sorting reorders the rows.
    ''' </summary>
    Private Sub grdProd_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdProd.Sorted
        Pinta_Grd()
    End Sub

    Public Sub Procura_GrupoInt()
        ' The label is cleared first, so an empty or unknown code leaves it blank.
        lblGrupoInt.Text = ""
        If txtGrupoInt.Text = "" Then
            Exit Sub
        End If
        ' The code is normalized by PNFormataSubGrupo and written back to the textbox before it is
        ' used in the lookup.
        txtGrupoInt.Text = PNFormataSubGrupo(txtGrupoInt.Text)
        Dim varMySql = "Select * from produtos_grupos Where Codigo = @Codigo;"
        Dim Da As New MySqlDataAdapter(varMySql, ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoInt.Text)
        Dim Dt As New DataTable
        Da.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            lblGrupoInt.Text = Dt.Rows(0)("Descricao").ToString
        End If
    End Sub

    Private Sub cmdFindGInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindGInt.Click
        f_GrupoProdutos_Find.Show()
        ' varTela is set on the search form only after Show.
        f_GrupoProdutos_Find.varTela = "produtos_fornecedorint"
        f_GrupoProdutos_Find.Select()
    End Sub

    ''' <summary>
    ''' Leaving the textbox triggers the group lookup, so typed codes are checked straight away.
    ''' </summary>
    Private Sub txtGrupoInt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrupoInt.LostFocus
        Procura_GrupoInt()
    End Sub
End Class
