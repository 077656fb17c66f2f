' Adds to the sales query form the client, carrier and product-group lookups, a batch flow that
' issues invoices for the checked sales, and two pie charts of sales by product group and by
' seller. The lookups read one MySQL row by a zero-padded code and fill labels, and the client
' lookup and several controls then rerun Processa_VendasG. Checked rows in grdDet are copied to
' grdLote. The batch button then drives the f_Vendas_Add form row by row and reads each outcome
' back from LblLoteStatus. The group and seller summaries fill grdG and grdVendedor from grouped
' SQL, and the chart routines then read those grids back, so each grid must be filled before its
' chart is built.
Imports System.Data
Imports System.Data.Odbc
Imports System.Drawing
Imports MySql.Data.MySqlClient

Partial Public Class f_Vendas_ConsE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the client search form and tags it with this screen's key "VendasConsE" before giving
    ''' it focus.
    ''' </summary>
    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "VendasConsE"
        f_Clientes_Find.Select()
    End Sub
    ''' <summary>
    ''' Resolves txtCliente into a name and CPF, then reruns Processa_VendasG whether the code is
    ''' blank, found or not found.
    ''' </summary>
    Sub Procura_Cliente()
        ' Old name and CPF are cleared first, so a code with no match leaves both blank instead of
        ' showing the previous client.
        lblCliente.Text = ""
        txtCPF.Text = ""
        If txtCliente.Text = "" Then
            Processa_VendasG()
            Exit Sub
        End If

        ' Numeric codes are zero-padded to six digits before the query, e.g. "42" becomes
        ' "000042"; non-numeric text is sent unchanged.
        If IsNumeric(txtCliente.Text) Then
            txtCliente.Text = Format(txtCliente.Text * 1, "000000")
        End If

        Dim SQL As String = "Select Clientes.* from Clientes Where clientes.Codigo = @Codigo;"
        Dim Adp As New MySqlDataAdapter(SQL, ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim DT As New DataTable
        Adp.Fill(DT)
        ' Only the first matching row is used.
        If DT.Rows.Count > 0 Then
            lblCliente.Text = DT.Rows(0).Item("Nome").ToString
            txtCPF.Text = DT.Rows(0).Item("CPF").ToString
        End If
        Processa_VendasG()
    End Sub
    Private Sub cmdFiltros_Click(sender As Object, e As EventArgs) Handles cmdFiltros.Click
        ' Toggles the filter tab (index 2). Leaving it returns to tab 0 and reruns the query so
        ' that new filter values take effect.
        If tab1.SelectedIndex = 2 Then
            tab1.SelectedIndex = 0
            cmdImprimir.Visible = False
            Processa_VendasG()
        Else
            tab1.SelectedIndex = 2
        End If
    End Sub
    ''' <summary>
    ''' Leaving the client box triggers the lookup, which also refreshes the sales list.
    ''' </summary>
    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub
    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        Processa_VendasG()
    End Sub
    ''' <summary>
    ''' Toggles the products tab (index 3), showing cmdImprimir only while that tab is open and
    ''' hiding the per-sale buttons.
    ''' </summary>
    Private Sub cmdProdutos_Click(sender As Object, e As EventArgs) Handles cmdProdutos.Click
        If tab1.SelectedIndex = 3 Then
            tab1.SelectedIndex = 0
            cmdAbrir.Visible = True
            cmdNotasLote.Visible = True
            cmdImprimir.Visible = False
        Else
            If tab1.SelectedIndex <> 3 Then
                tab1.SelectedIndex = 3
                cmdAbrir.Visible = False
                cmdAnular.Visible = False
                cmdNotasLote.Visible = False
                cmdImprimir.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the batch tab (index 4); opening it rebuilds grdLote from the rows currently checked
    ''' in grdDet.
    ''' </summary>
    Private Sub cmdNotasLote_Click(sender As Object, e As EventArgs) Handles cmdNotasLote.Click
        If tab1.SelectedIndex = 4 Then
            tab1.SelectedIndex = 0
            cmdAbrir.Visible = True
            cmdProdutos.Visible = True
        Else
            cmdAbrir.Visible = False
            cmdAnular.Visible = False
            cmdProdutos.Visible = False
            tab1.SelectedIndex = 4

            ' Clearing first keeps rows from an earlier opening from being listed again.
            grdLote.Rows.Clear()

            For A As Integer = 0 To grdDet.RowCount - 1
                ' The checkbox column's formatted value is a "True"/"False" string, which CBool
                ' turns back into a Boolean.
                If CBool(grdDet.Rows(A).Cells("Seleciona").FormattedValue.ToString) Then
                    grdLote.Rows.Add()
                    ' Moving the current cell onto the new last row lets the following lines
                    ' address it through CurrentRow.
                    grdLote.CurrentCell = grdLote.Rows(grdLote.Rows.Count - 1).Cells(1)
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteId").Value = grdDet.Rows(A).Cells("Id").FormattedValue.ToString
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteHora").Value = grdDet.Rows(A).Cells("Hora").FormattedValue.ToString
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteCliente").Value = grdDet.Rows(A).Cells("Cliente").FormattedValue.ToString
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteTotal").Value = grdDet.Rows(A).Cells("TotalVenda").FormattedValue.ToString
                    ' Every copied row starts as pending; cmdImprimirLote_Click later overwrites
                    ' this with "OK" or "Falha".
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteSituacao").Value = "a imprimir..."
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteSituacao").Style.ForeColor = Color.DarkGoldenrod
                    grdLote.Rows(grdLote.CurrentRow.Index).Cells("LoteSituacao").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sends and prints an invoice for each grdLote row in turn, after a Yes/No prompt whose
    ''' default button is No.
    ''' </summary>
    Private Sub cmdImprimirLote_Click(sender As Object, e As EventArgs) Handles cmdImprimirLote.Click
        Dim varResp As MsgBoxResult = MsgBox("Este processo fará transmissão e impressão direta de todas as operações relacionadas." + vbNewLine + "Deseja continuar ?", vbYesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmação")
        If varResp = vbNo Then
            Exit Sub
        End If
        Dim varResult As String

        ' The button stays disabled until the loop ends, so a second batch cannot start from
        ' inside the DoEvents calls.
        cmdImprimirLote.Enabled = False
        LblLoteStatus.Visible = True
        LblLoteStatus.Text = "Processando..."
        Application.DoEvents()

        ' f_Vendas_Add serves as the worker form. It is shown and switched to "Nota Fiscal", and
        ' focus is then returned here.
        f_Vendas_Add.Show()
        f_Vendas_Add.Select()
        f_Vendas_Add.cboTipoNF.Text = "Nota Fiscal"
        Me.Select()

        Application.DoEvents()
        For N As Integer = 0 To grdLote.RowCount - 1
            ' Moving the current cell to row N highlights the sale being processed.
            grdLote.CurrentCell = grdLote.Rows(N).Cells("LoteCliente")
            ' Fields are filled in this order: the sale ID then Procura_Venda, operation code
            ' "001" then Procura_Operacao, and the carrier then Procura_Transportadora. Plate,
            ' departure date, hour and freight are copied from this form's batch fields.
            f_Vendas_Add.lblID.Text = grdLote.Rows(N).Cells("LoteId").FormattedValue
            f_Vendas_Add.Procura_Venda(False)
            f_Vendas_Add.lblCodigoOperacao.Text = "001"
            f_Vendas_Add.Procura_Operacao()
            f_Vendas_Add.txtTransportadora.Text = txtTransportadora.Text
            f_Vendas_Add.Procura_Transportadora()
            f_Vendas_Add.txtPlaca.Text = txtPlaca.Text
            f_Vendas_Add.cmdDataSaida.Text = cmdDataSaida.Text
            f_Vendas_Add.cboHoraSaida.Text = cboHoraSaida.Text
            f_Vendas_Add.cboFrete.Text = cboFrete.Text
            Me.Select()
            Application.DoEvents()

            ' The label doubles as the result channel. It is set to "Enviando..." before printing,
            ' and the wait below ends only when its text changes.
            LblLoteStatus.Text = "Enviando..."

            f_Vendas_Add.ImprimeDocumento()

            ' Keeps pumping messages until the label text differs from "Enviando...".
            While LblLoteStatus.Text = "Enviando..."
                Application.DoEvents()
            End While

            ' Whatever text replaced the status becomes this row's result. Exactly "OK" marks
            ' success; any other text is written to Observacao as the failure reason.
            varResult = LblLoteStatus.Text
            TempoMilisec(1000, True)

            Try
                If varResult = "OK" Then
                    grdLote.Rows(N).Cells("LoteSituacao").Value = "OK"
                    grdLote.Rows(N).Cells("Observacao").Value = ""
                    grdLote.Rows(N).Cells("LoteSituacao").Style.ForeColor = Color.DarkGreen
                    grdLote.Rows(N).Cells("LoteSituacao").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
                Else
                    grdLote.Rows(N).Cells("LoteSituacao").Value = "Falha"
                    grdLote.Rows(N).Cells("Observacao").Value = varResult
                    grdLote.Rows(N).Cells("LoteSituacao").Style.ForeColor = Color.Firebrick
                    grdLote.Rows(N).Cells("LoteSituacao").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
                End If
            Catch ex As Exception
                ' An error while writing the result cells stops the batch, and rows after N keep
                ' their "a imprimir..." status.
                Exit For
            End Try
            TempoMilisec(1000, True)
        Next

        ' Set even when the loop stopped early, so "Concluído" does not mean every row succeeded.
        LblLoteStatus.Text = "Concluído"
        cmdImprimirLote.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies the header checkbox state into every row's Seleciona cell.
    ''' </summary>
    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        For I As Integer = 0 To grdDet.RowCount - 1
            grdDet.Rows(I).Cells("Seleciona").Value = chkTodas.Checked
        Next
    End Sub
    ''' <summary>
    ''' Fills the carrier name, CNPJ, address, city and UF from the clients table; a blank code only
    ''' clears those fields.
    ''' </summary>
    Sub Procura_Transportadora()
        lblTransportadora.Text = ""
        txtTranspCNPJ.Text = ""
        lblTranspEndereco.Text = ""
        lblTranspMunicipio.Text = ""
        lblTranspUF.Text = ""

        If txtTransportadora.Text = "" Then
            Exit Sub
        End If

        ' Same six-digit padding as the client lookup.
        If IsNumeric(txtTransportadora.Text) Then
            txtTransportadora.Text = Format(txtTransportadora.Text * 1, "000000")
        End If

        ' The municipality join matches UF followed by city name, e.g. "SP" and "Campinas" compare
        ' as "SPCampinas". The LEFT JOIN keeps the carrier even when no municipality matches.
        Dim SQL As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim Adp As New MySqlDataAdapter(SQL, ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@Codigo", txtTransportadora.Text)
        Dim DT As New DataTable
        Adp.Fill(DT)
        If DT.Rows.Count > 0 Then
            lblTransportadora.Text = DT.Rows(0).Item("Nome").ToString
            txtTranspCNPJ.Text = DT.Rows(0).Item("CPF").ToString
            lblTranspUF.Text = DT.Rows(0).Item("UF").ToString
            lblTranspEndereco.Text = DT.Rows(0).Item("Endereco").ToString & ", " & DT.Rows(0).Item("Numero").ToString
            lblTranspMunicipio.Text = DT.Rows(0).Item("Municipio").ToString
        End If
    End Sub
    Private Sub txtTransportadora_LostFocus(sender As Object, e As EventArgs) Handles txtTransportadora.LostFocus
        Procura_Transportadora()
    End Sub
    ''' <summary>
    ''' Toggling this box reruns the main sales query.
    ''' </summary>
    Private Sub chkDestinatario_CheckedChanged(sender As Object, e As EventArgs) Handles chkDestinatario.CheckedChanged
        Processa_VendasG()
    End Sub
    ''' <summary>
    ''' Builds the sales-by-group summary in grdG, keeping the seven largest groups and folding the
    ''' rest into one "Outros" row, then draws Chart1.
    ''' </summary>
    Sub Processa_Vendas_Grupos()
        LblProcessando.Visible = True
        Application.DoEvents()
        Dim dt As New DataTable

        ' Groups are computed only when the payment filter is "Todas"; otherwise the groups button
        ' is hidden and nothing is queried.
        If cboPgtos.Text <> "Todas" Then cmdGrupos.Visible = False : Exit Sub Else cmdGrupos.Visible = True

        Dim Adp As MySqlDataAdapter
        Dim CB As MySqlCommandBuilder

        Dim SQL As String = ""
        Dim varCampos As String = "produtos_grupos.Codigo as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        Dim varJoin As String = " "
        ' Items are tied to their header through id_referencia, which holds "VDC-" plus the header
        ' key, e.g. id_Chave 15 matches "VDC-15".
        varJoin += " LEFT JOIN vendai ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varJoin += " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        varJoin += " left join produtos_grupos on produtos.grupo = produtos_grupos.Codigo "

        ' The " and ..." text appended below forms valid SQL only when varWhereG returns an
        ' opening WHERE clause.
        Dim varWhere As String = varWhereG()
        SQL = "Select sum(vendai.subtotal) as Valor, " & varCampos & " from vendac"
        SQL += varJoin
        SQL += varSQL_Inner
        ' Sales with Situacao '2' are excluded. Ordering by descending sum puts the largest groups
        ' in rows 0 to 6.
        SQL += varWhere & " and VendaC.Situacao <> '2'  Group by CodigoGG Order by sum(vendai.subtotal) desc"

        Adp = New MySqlDataAdapter(SQL, ADOCom)
        CB = New MySqlCommandBuilder(Adp)

        grdG.AutoGenerateColumns = False

        Adp.Fill(dt)

        grdG.DataSource = dt

        Dim varTotal As Double

        ' With more than seven rows, rows 7 onward are summed, e.g. rows 7, 8 and 9 of ten. Blank
        ' values are first set to "0,00" so that CDbl does not fail.
        If grdG.Rows.Count > 7 Then
            varTotal = 0
            For I As Integer = 7 To grdG.Rows.Count - 1
                If Not IsNumeric(grdG.Rows(I).Cells("ValorGrupo").FormattedValue.ToString) Then
                    grdG.Rows(I).Cells("ValorGrupo").Value = "0,00"
                End If
                varTotal += CDbl(grdG.Rows(I).Cells("ValorGrupo").FormattedValue.ToString) * 1
            Next
            ' The loop bound is fixed on entry, so this removes Count minus 8 rows from the end.
            ' With 10 rows it removes two, leaving rows 0 to 7, and row 7 then carries the summed
            ' total labelled "Outros".
            For I As Integer = 7 To grdG.Rows.Count - 2
                grdG.Rows.Remove(grdG.Rows(grdG.Rows.Count - 1))
            Next
            grdG.Rows(7).Cells("ValorGrupo").Value = varTotal
            grdG.Rows(7).Cells("Grupo").Value = "Outros"
        End If

        ' The chart reads grdG, so it must follow the trimming above.
        Monta_Grafico()
        grdG.Columns("CodigoGrupo").Visible = False
        LblProcessando.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the sales-by-seller summary. It runs only when the product, group and supplier
    ''' filters are empty and payments are "Todas"; otherwise cmdVendedores stays disabled.
    ''' </summary>
    Private Sub Processa_Vendas_Vendedor()
        cmdVendedores.Enabled = False
        If lblProduto.Text <> "" Then
            Exit Sub
        End If
        If cboPgtos.Text <> "Todas" Then
            Exit Sub
        End If
        If lblGrupo.Text <> "" Then
            Exit Sub
        End If
        If txtFornecedor.Text <> "" Then
            Exit Sub
        End If
        cmdVendedores.Enabled = True
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim dt As New DataTable
        Dim Adp As MySqlDataAdapter
        Dim SQL As String = ""
        Dim varCampos As String = " usuarios.nome as Vendedor "
        Dim varJoin As String = " "
        varJoin += " left join usuarios on usuarios.codigo = vendac.Codigovendedor "
        Dim varWhere As String = varWhereG()

        ' Sums header totals rather than item subtotals, grouped by seller code and excluding
        ' Situacao '2'.
        SQL = "Select sum(vendac.totalvenda) as Valor, " & varCampos & " from vendac"
        SQL += varJoin
        SQL += varWhere & " and VendaC.Situacao <> '2'  Group by VendaC.CodigoVendedor Order by sum(vendac.totalvenda) desc"

        Adp = New MySqlDataAdapter(SQL, ADOCom)

        grdVendedor.AutoGenerateColumns = False

        Adp.Fill(dt)

        grdVendedor.DataSource = dt

        Dim varTotV As Double = 0
        For I As Integer = 0 To grdVendedor.Rows.Count - 1
            If Not IsNumeric(grdVendedor.Rows(I).Cells("vdValor").FormattedValue.ToString) Then
                grdVendedor.Rows(I).Cells("vdValor").Value = "0,00"
            End If
            varTotV += CDbl(grdVendedor.Rows(I).Cells("vdValor").FormattedValue.ToString) * 1
            ' A sale without a matching user yields a blank name, which is shown as "(sem
            ' vendedor)".
            If grdVendedor.Rows(I).Cells("vdVendedor").Value.ToString = "" Then
                grdVendedor.Rows(I).Cells("vdVendedor").Value = "(sem vendedor)"
            End If
        Next

        ' The total is the sum of all seller rows, formatted as currency in the current culture.
        LblTotVendedores.Text = FormatCurrency(varTotV)

        Monta_GraficoVd()
        LblProcessando.Visible = False
    End Sub
    ''' <summary>
    ''' Draws one pie slice per grdVendedor row, with the row position plus one as X and the seller
    ''' name as the axis label. Values rely on Processa_Vendas_Vendedor having already replaced
    ''' non-numeric cells with "0,00".
    ''' </summary>
    Private Sub Monta_GraficoVd()
        ChartVd.Series.Clear()
        ChartVd.Series.Add("Series1")
        ChartVd.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie
        Dim varValord As Double

        For I As Integer = 0 To grdVendedor.Rows.Count - 1
            varValord = CDbl(grdVendedor.Rows(I).Cells("vdValor").FormattedValue.ToString) * 1
            ChartVd.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint(I + 1, varValord))
            ChartVd.Series("Series1").Points(I).AxisLabel = grdVendedor.Rows(I).Cells("vdVendedor").FormattedValue.ToString
        Next

        ChartVd.Series("Series1").LabelForeColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Draws grdG as a pie and totals it into LblTotalGrupo; blank group names become "Outros".
    ''' </summary>
    Private Sub Monta_Grafico()
        Chart1.Series.Clear()
        Chart1.Series.Add("Series1")
        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie
        Dim varValord As Double

        LblTotalGrupo.Text = "0"
        For I As Integer = 0 To grdG.Rows.Count - 1
            If IsNumeric(grdG.Rows(I).Cells("ValorGrupo").FormattedValue.ToString) Then
                varValord = CDbl(grdG.Rows(I).Cells("ValorGrupo").FormattedValue.ToString) * 1
            Else
                grdG.Rows(I).Cells("ValorGrupo").Value = "0,00"
                varValord = 0
            End If
            ' The label text serves as a running sum: VB's + turns it into a number, adds the
            ' slice and stores the result back as text, e.g. "0" becomes 120.5 and then 150.5
            ' after a row worth 30.
            LblTotalGrupo.Text += varValord

            Chart1.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint(I + 1, varValord))
            If grdG.Rows(I).Cells("Grupo").FormattedValue.ToString = "" Then
                grdG.Rows(I).Cells("Grupo").Value = "Outros"
            End If
            Chart1.Series("Series1").Points(I).AxisLabel = grdG.Rows(I).Cells("Grupo").FormattedValue.ToString
        Next

        ' Only here is the running total turned into a currency string.
        LblTotalGrupo.Text = FormatCurrency(LblTotalGrupo.Text)

        Chart1.Series("Series1").LabelForeColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Toggles the groups tab (index 5), hiding the per-sale buttons while it is open.
    ''' </summary>
    Private Sub cmdGrupos_Click(sender As Object, e As EventArgs) Handles cmdGrupos.Click
        If tab1.SelectedIndex = 5 Then
            tab1.SelectedIndex = 0
            cmdAbrir.Visible = True
            cmdNotasLote.Visible = True
        Else
            If tab1.SelectedIndex <> 5 Then
                tab1.SelectedIndex = 5
                cmdAbrir.Visible = False
                cmdAnular.Visible = False
                cmdNotasLote.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the product code or description opens f_Produtos on that product. Columns
    ''' are matched by header text, so renaming a header stops this from working.
    ''' </summary>
    Private Sub grdProd2_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd2.CellContentDoubleClick
        Dim VCol As Integer = e.ColumnIndex
        Dim varNomeColuna As String = grdProd2.Columns(VCol).HeaderText
        If varNomeColuna = "Cód. Prod." Or varNomeColuna = "Descrição" Then
            If grdProd2.Rows(grdProd2.CurrentRow.Index).Cells("CodigoProduto2").FormattedValue.ToString <> "" Then
                f_Produtos.txtCodigo.Text = grdProd2.Rows(grdProd2.CurrentRow.Index).Cells("CodigoProduto2").FormattedValue.ToString
                f_Produtos.Procura_Registro()
                f_Produtos.Show()
                f_Produtos.Select()
            End If
        End If
    End Sub
    Private Sub cmdGrupoFind_Click(sender As Object, e As EventArgs) Handles cmdGrupoFind.Click

    End Sub
    ''' <summary>
    ''' Normalises the typed group code with PNFormataSubGrupo, then shows the group description;
    ''' blank or unknown codes leave the label empty.
    ''' </summary>
    Sub Procura_GrupoInt()
        lblGrupo.Text = ""

        If txtGrupoInterno.Text = "" Then
            Exit Sub
        End If

        txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)
        Dim SQL As String = "Select * from produtos_grupos Where Codigo = @Codigo;"
        Dim Adp As New MySqlDataAdapter(SQL, ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoInterno.Text)
        Dim DT As New DataTable
        Adp.Fill(DT)
        If DT.Rows.Count > 0 Then
            lblGrupo.Text = DT.Rows(0).Item("Descricao").ToString
        End If
    End Sub
    Private Sub txtGrupoInterno_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoInterno.LostFocus
        Procura_GrupoInt()
    End Sub

    ''' <summary>
    ''' Opens the client record for a double-clicked Cliente cell, except when f_Sobre's database
    ''' label reads "nfe".
    ''' </summary>
    Private Sub grdDet_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdDet.CellContentDoubleClick
        Dim varTipoBanco As String = f_Sobre.lblPadraoBD.Text
        Dim VCol As Integer = e.ColumnIndex
        ' sender is used late-bound as the grid, so this works for any grid that has the same
        ' column names.
        Dim varNomeColuna As String = sender.Columns(VCol).HeaderText
        If varNomeColuna = "Cliente" And varTipoBanco <> "nfe" Then
            If sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").FormattedValue.ToString <> "" Then
                ' The client code goes into f_Clientes_Cad's txtCPF box before Procura_Registro is
                ' called.
                f_Clientes_Cad.txtCPF.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").FormattedValue.ToString
                f_Clientes_Cad.Procura_Registro()
                f_Clientes_Cad.Show()
                f_Clientes_Cad.Select()
            End If
        End If
    End Sub
End Class
