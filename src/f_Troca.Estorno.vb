' Handles product returns and exchanges. A product found by code or barcode lists up to 100
' matching sales, and picking a sale's document loads its items. The quantities typed in Estornar
' give the credit. Two paths then work through the shared f_Vendas_Add and f_Pagamentos forms:
' Envia_Estorno builds a return, and Envia_Venda builds a new sale. Each fills the sales grid row
' by row, sets the operation code and payment rows, then prints. The tab index and the
' picCliente/picVenda visibility switch between return mode and new-sale mode, and a printed
' return writes the credit to Contas_RP.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports BarcodeLib
Partial Public Class f_Troca
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches to new-sale mode: the third tab, with the sale panel shown instead of the client
    ''' panel. Envia_Estorno sets the same state after a printed return.
    ''' </summary>
    Private Sub cmdSai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSai.Click
        tab1.SelectedIndex = 2
        LblMovimento.Text = "Nova venda (saída de produtos)"
        picCliente.Visible = False
        picVenda.Visible = True
    End Sub

    ''' <summary>
    ''' Looks up a product by internal code. On a hit it fills barcode and description and reloads
    ''' the sales list. On a miss lblProduto stays empty, so Procura_Vendas_Produto leaves out its
    ''' product filter.
    ''' </summary>
    Sub Procura_Produto()
        lblProduto.Text = ""
        Dim varCodigo As String = txtProduto.Text
        ' Numeric codes are padded to six digits and written back to the box, so "42" becomes
        ' "000042". Codes already longer than six digits keep their length.
        If IsNumeric(varCodigo) Then varCodigo = Format(CDbl(varCodigo) * 1, "000000")
        txtProduto.Text = varCodigo
        If varCodigo = "" Then Exit Sub
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select produtos.* from produtos Where CodigoProduto = @CodigoProduto;"
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigo)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        If DT.Rows.Count > 0 Then
            txtCodigoBarras.Text = DT.Rows(0).Item("CodigoBarras").ToString
            lblProduto.Text = DT.Rows(0).Item("Descricao").ToString
            Procura_Vendas_Produto()
        End If
    End Sub

    ''' <summary>
    ''' Both Enter and leaving the box run the lookup, so a code confirmed with Enter is looked up
    ''' once more when focus moves.
    ''' </summary>
    Private Sub txtProduto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProduto.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Procura_Produto()
        End If
    End Sub

    Private Sub txtProduto_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProduto.LostFocus
        Procura_Produto()
    End Sub

    ''' <summary>
    ''' Looks up a product by barcode. CodigoBarras holds pipe-delimited codes, and the pattern
    ''' "%|code|%" matches a code only when it is stored between pipes, so one product can carry
    ''' several barcodes. The first matching row wins, and the code is not padded.
    ''' </summary>
    Sub Procura_ProdutoCB()
        lblProduto.Text = ""
        Dim varCodigo As String = txtCodigoBarras.Text
        If varCodigo = "" Then Exit Sub
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select produtos.* from produtos Where CodigoBarras like @CodigoBarras;"
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@CodigoBarras", "%|" & varCodigo & "|%")
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        If DT.Rows.Count > 0 Then
            txtProduto.Text = DT.Rows(0).Item("CodigoProduto").ToString
            lblProduto.Text = DT.Rows(0).Item("Descricao").ToString
            Procura_Vendas_Produto()
        End If
    End Sub

    Private Sub txtCodigoBarras_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoBarras.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Procura_ProdutoCB()
        End If
    End Sub

    Private Sub txtCodigoBarras_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigoBarras.LostFocus
        Procura_ProdutoCB()
    End Sub

    ''' <summary>
    ''' Builds the filter by appending " and ..." clauses to a base condition. The product clause
    ''' applies only when the last product lookup succeeded. The client clause applies only when
    ''' lblCliente is filled. Date bounds come from the checked pickers only, are inclusive and are
    ''' written as yyyy-MM-dd.
    ''' </summary>
    Private Sub Procura_Vendas_Produto()
        Dim Condicao As String = " Where VendaI.ID <> ''"
        If Not lblProduto.Text = "" Then Condicao = Condicao & " and VendaI.CodigoProduto = @CodigoProduto "
        If cmdDataIni.Checked Then Condicao = Condicao & " and VendaC.Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
        If cmdDataFim.Checked Then Condicao = Condicao & " and VendaC.Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
        If Not lblCliente.Text = "" Then Condicao = Condicao & " and VendaC.CodigoCliente = @CodigoCliente "
        Dim TextoNumerodoDoc As String
        ' The documento column is a four-character prefix ("cf- " or "nf- "), then the number, a
        ' dot and the series, for example "cf- 000123.1". cmdSelDoc_Click parses exactly this
        ' layout.
        If cboTipoNF.SelectedIndex = 0 Then TextoNumerodoDoc = ", Concat('cf- ', vendac.N_CupomFiscal, '.', vendac.NumeroSerie) as documento "
        If cboTipoNF.SelectedIndex = 1 Then TextoNumerodoDoc = ", Concat('nf- ', vendac.N_NotaFiscal, '.', vendac.NumeroSerie) as documento "
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        ' Items join to sale headers through id_referencia = "VDC-" plus the header key. The
        ' result is grouped per header, so a sale with several matching items appears once, newest
        ' first, capped at 100 rows.
        varComandoSQL = "Select VendaC.*, usuarios.nome as vendedor, clientes.nome as cliente " & TextoNumerodoDoc &
            " from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " &
            " left join produtos on vendai.codigoproduto = produtos.codigoproduto " &
            " Left join usuarios on vendac.codigovendedor = usuarios.codigo " &
            " Left join clientes on vendac.codigocliente = clientes.codigo " & Condicao & " group by VendaC.Id_Chave Order by Data Desc, Id Desc Limit 100 "
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        ' Both parameters are always bound; a parameter whose clause was not appended is simply
        ' not referenced by the query.
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@CodigoProduto", txtProduto.Text)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@CodigoCliente", txtCliente.Text)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        ' With automatic columns off, only the columns already defined on the grid show data from
        ' the table.
        grdDet.AutoGenerateColumns = False
        grdDet.DataSource = DT
        grdDet.Refresh()
    End Sub

    Private Sub cmdVendas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVendas.Click
        Procura_Vendas_Produto()
    End Sub

    ''' <summary>
    ''' Takes the selected sale's document, splits it into number and series, switches to return
    ''' mode and loads that sale's items.
    ''' </summary>
    Private Sub cmdSelDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelDoc.Click
        If IsNothing(grdDet.CurrentRow) Then Exit Sub
        ' MySQL Concat returns NULL when the number or series is NULL, so such sales show an empty
        ' document and are refused here.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Documento").FormattedValue = "" Then
            MsgBox("Operação sem documento.", vbInformation, "Aviso")
            Exit Sub
        End If
        tab1.SelectedIndex = 0
        LblMovimento.Text = "Estorno (entrada de produtos)"
        picCliente.Visible = True
        picVenda.Visible = False
        ' Position 5 skips the "cf- " or "nf- " prefix. For "cf- 000123.1" the dot is at 11, so
        ' the number is Mid(s, 5, 6) = "000123" and the series starts at 12, giving "1".
        txtNumeroIni.Text = Mid(grdDet.Rows(grdDet.CurrentRow.Index).Cells("Documento").FormattedValue, 5, InStr(grdDet.Rows(grdDet.CurrentRow.Index).Cells("Documento").FormattedValue, ".") - 5)
        txtNS.Text = Mid(grdDet.Rows(grdDet.CurrentRow.Index).Cells("Documento").FormattedValue, InStr(grdDet.Rows(grdDet.CurrentRow.Index).Cells("Documento").FormattedValue, ".") + 1, 99)
        Procura_Venda_Doc()
    End Sub

    ''' <summary>
    ''' Loads the items of one sale by number and series into the return grid, and shows the sale
    ''' date and the days elapsed since it.
    ''' </summary>
    Private Sub Procura_Venda_Doc()
        lblData.Text = ""
        lblDias.Text = ""
        ' A non-numeric number becomes "0" so the six-digit padding cannot fail; "0" turns into
        ' "000000".
        If Not IsNumeric(txtNumeroIni.Text) Then txtNumeroIni.Text = "0"
        txtNumeroIni.Text = Format(CDbl(txtNumeroIni.Text) * 1, "000000")
        Dim Condicao As String = " Where VendaC.N_CupomFiscal = @NumeroDoc and VendaC.NumeroSerie = @NumeroSerie "

        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select VendaC.Data, VendaI.*, produtos.descricao from VendaI " &
            " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " &
            " left join produtos on vendai.codigoproduto = produtos.codigoproduto  " &
            "  " & Condicao & "  "
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@NumeroDoc", txtNumeroIni.Text)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@NumeroSerie", txtNS.Text)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        grdProdEnt.AutoGenerateColumns = False
        grdProdEnt.DataSource = DT
        grdProdEnt.Refresh()
        ' The grid is rebound before this check, so on no match the previous sale's items are
        ' cleared along with the labels.
        If DT.Rows.Count = 0 Then
            MsgBox("Não foi encontrado nenhum NFC-e com este número.", vbInformation, "Aviso")
        Else
            lblData.Text = Format(CDate(DT.Rows(0).Item("Data").ToString), "dd/MM/yyyy")
            ' Whole days from the sale date to now, which an operator can compare against a return
            ' deadline.
            lblDias.Text = DateDiff(DateInterval.Day, CDate(DT.Rows(0).Item("Data").ToString), Date.Now)
        End If
    End Sub

    ''' <summary>
    ''' Credit = sum over rows of Estornar × Subtotal / QuantidadeEntr. For example, returning 2
    ''' from a line of 3 with Subtotal 90 gives 2 × 90 / 3 = 60. Rows where Estornar or Subtotal is
    ''' not numeric are skipped.
    ''' </summary>
    Private Sub CalculaCreditoGerar()
        ' The label text doubles as the accumulator; implicit conversion makes += add numbers, not
        ' concatenate, starting from 0.
        lblCreditoGerar.Text = 0
        For I = 0 To grdProdEnt.RowCount - 1
            If IsNumeric(grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString) And IsNumeric(grdProdEnt.Rows(I).Cells("Subtotal").FormattedValue.ToString) Then
                ' Subtotal é o total do item: o crédito vai pelo preço de cada peça (Subtotal / Quantidade), como em Envia_Estorno.
                lblCreditoGerar.Text += grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString * grdProdEnt.Rows(I).Cells("Subtotal").FormattedValue.ToString / grdProdEnt.Rows(I).Cells("QuantidadeEntr").FormattedValue.ToString
            End If
        Next
        ' Converted to a currency string for display. Envia_Estorno and Grava_Credito read this
        ' label as the credit amount.
        lblCreditoGerar.Text = FormatCurrency(lblCreditoGerar.Text * 1)
    End Sub

    ''' <summary>
    ''' Recomputes after every edited cell, so the credit follows each Estornar change.
    ''' </summary>
    Private Sub grdProdEnt_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdProdEnt.CellEndEdit
        CalculaCreditoGerar()
    End Sub

    ''' <summary>
    ''' After an Enter lookup the code is selected, so the next code typed replaces it.
    ''' </summary>
    Private Sub txtCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Procura_Cliente()
            txtCliente.SelectAll()
        End If
    End Sub

    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    ''' <summary>
    ''' Name, CPF and credit are cleared first, so a failed lookup leaves them empty. An empty
    ''' lblCliente also removes the client filter from the sales list.
    ''' </summary>
    Sub Procura_Cliente()
        lblCliente.Text = ""
        txtCPF.Text = ""
        lblCredito.Text = ""
        If txtCliente.Text = "" Then Exit Sub
        ' Numeric client codes are padded to six digits like product codes, e.g. "7" becomes
        ' "000007".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select * from Clientes Where Codigo = @Codigo;"
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        If DT.Rows.Count > 0 Then
            lblCliente.Text = DT.Rows(0).Item("Nome").ToString
            txtCPF.Text = DT.Rows(0).Item("CPF").ToString
            Procura_Credito()
        End If
    End Sub

    ''' <summary>
    ''' Sums the client's open entries (Situacao "00", TipoOC "C", TipoRP "P"), the same kind
    ''' Grava_Credito writes. With no such entry no row comes back, and the label keeps "0,00".
    ''' </summary>
    Private Sub Procura_Credito()
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select sum(valorparcela) as Total from Contas_RP Where Situacao = '00' and TipoOC = 'C' and TipoRP = 'P' and CodigoParticipante = @CodigoParticipante Group by CodigoParticipante;"
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        AdaptadorSQL.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        lblCredito.Text = "0,00"
        If DT.Rows.Count > 0 Then
            lblCredito.Text = Format(CDbl(DT.Rows(0).Item("Total").ToString) * 1, "#,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Builds a return on the sales form from rows with a positive Estornar. The target row index
    ''' II advances only when a row is copied, so skipped source rows leave no gaps.
    ''' </summary>
    Private Sub Envia_Estorno() Handles cmdImprimirEstorno.Click
        Try
            ' Discarding the default instance inside Try lets the next reference build a fresh
            ' form; a failure from an instance already disposed or never created is ignored.
            f_Vendas_Add.Dispose()
        Catch ex As Exception
        End Try
        ' Show followed by Hide runs the form's load logic without leaving it on screen;
        ' cmdCancelar then resets its entries.
        f_Vendas_Add.Show()
        f_Vendas_Add.Hide()
        Application.DoEvents()
        f_Vendas_Add.cmdCancelar.PerformClick()
        f_Vendas_Add.txtCliente.Text = txtCliente.Text
        f_Vendas_Add.Procura_Cliente(1)
        Dim II As Integer = 0
        ' Sem edição aberta na grade da venda: no Mono, a linha nova em edição vira linha a mais ao se acrescentarem os itens.
        f_Vendas_Add.grdProd.CancelEdit() : f_Vendas_Add.grdProd.EndEdit()
        For I = 0 To grdProdEnt.Rows.Count - 1
            ' Blank or non-numeric Estornar becomes "0", so the CDbl in the next test cannot fail.
            If Not IsNumeric(grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString) Then grdProdEnt.Rows(I).Cells("Estornar").Value = "0"
            ' A row is copied only when it has a product code and a quantity above zero.
            If Not grdProdEnt.Rows(I).Cells("CodigoProdutoEst").FormattedValue.ToString = "" And CDbl(grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString) * 1 > 0 Then
                ' Na linha nova em branco o valor se perde (Mono): cria a linha antes, como em f_Condicional_Add.
                If f_Vendas_Add.grdProd.Rows(II).IsNewRow Then f_Vendas_Add.grdProd.Rows.Add() : f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(II).Cells(1)
                f_Vendas_Add.grdProd.Rows(II).Cells("CodigoProduto").Value = grdProdEnt.Rows(I).Cells("CodigoProdutoEst").FormattedValue.ToString
                ' The sales form's own product lookup runs first. Quantity, total and unit price
                ' are then overwritten, so the return uses the price actually paid in the original
                ' sale.
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.grdProd.Rows(II).Cells("Quantidade").Value = grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(f_Vendas_Add.grdProd.Rows.Count - 1).Cells(1)
                ' Unit price paid is Subtotal / QuantidadeEntr, e.g. 90 / 3 = 30. Returning 2
                ' gives a total of 60, and the unit price is written back as total / quantity with
                ' two decimals.
                Dim NovoTotal As Double = grdProdEnt.Rows(I).Cells("Subtotal").FormattedValue.ToString / grdProdEnt.Rows(I).Cells("QuantidadeEntr").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(II).Cells("Total").Value = CDbl(grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString) * NovoTotal
                f_Vendas_Add.grdProd.Rows(II).Cells("ValorUnitario").Value = Format(CDbl(f_Vendas_Add.grdProd.Rows(II).Cells("Total").FormattedValue.ToString) / CDbl(grdProdEnt.Rows(I).Cells("Estornar").FormattedValue.ToString), "0.00")

                II += 1
            End If
            Application.DoEvents()
        Next
        f_Vendas_Add.Calcula_Total(True, True)
        ' The amount to settle is the credit. A "Débitos" payment row is added only when none
        ' exists yet, so it is never duplicated.
        f_Pagamentos.lblValorPagar.Text = lblCreditoGerar.Text
        Dim EncontrouDebRap As Boolean = False
        For I = 0 To f_Pagamentos.grdPgtos.RowCount - 1
            If f_Pagamentos.grdPgtos.Rows(I).Cells("Descricao").FormattedValue.ToString = "Débitos" Then
                EncontrouDebRap = True
                Exit For
            End If
        Next
        If Not EncontrouDebRap Then
            f_Pagamentos.grdPgtos.Rows.Add("Deb", "Débitos", lblCreditoGerar.Text, lblCreditoGerar.Text)
            f_Pagamentos.Calcula_Troco()
        End If
        ' Operation "003" with document type 1, and the original sale number as reference key,
        ' ties this return to the sale it reverses.
        f_Vendas_Add.lblCodigoOperacao.Text = "003"
        f_Vendas_Add.Procura_Operacao()
        Application.DoEvents()
        f_Vendas_Add.cboTipoNF.SelectedIndex = 1

        f_Vendas_Add.cboReferente.SelectedIndex = 0
        f_Vendas_Add.txtChaveRef.Text = txtNumeroIni.Text
        f_Vendas_Add.cboVendedor.Text = cboVendedor.Text

        ' With "-" the credit's NumeroDocumento becomes "NFe--".
        Dim varDocumento As String = "-"
        ' Only after a successful print is the credit recorded and the form reset. The client is
        ' then typed back and looked up, so lblCredito shows the new total.
        If f_Vendas_Add.ImprimeDocumento Then
            Grava_Credito(varDocumento)
            tab1.SelectedIndex = 2
            LblMovimento.Text = "Nova venda (saída de produtos)"
            picCliente.Visible = False
            picVenda.Visible = True
            Procura_Credito()
            ' The client code is kept aside because LimpaForm clears it.
            Dim Cliente As String = txtCliente.Text
            LimpaForm(Me, True, True, True, True)
            txtCliente.Text = Cliente
            Procura_Cliente()
        End If
        Try
            f_Vendas_Add.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the vendor list with active users, where Ativo is not "0" or is null. Each entry is
    ''' the name, a run of spaces, "◘" and the code; the spaces push the code out of sight while the
    ''' text still carries it. Both send paths copy this text verbatim to the sales form.
    ''' </summary>
    Private Sub Carrega_Vendedores()
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim varComandoSQL As String
        varComandoSQL = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        Dim DT As DataTable = New DataTable
        AdaptadorSQL.Fill(DT)
        Dim Espaco As String = "                                            ◘"
        cboVendedor.Items.Clear()
        For Linha = 0 To DT.Rows.Count - 1
            cboVendedor.Items.Add(DT.Rows(Linha).Item("Nome").ToString & Espaco & DT.Rows(Linha).Item("Codigo").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Builds a new sale on the sales form from this form's product grid, with the same reset and
    ''' row-copy steps as Envia_Estorno. The price comes from each row's total divided by its
    ''' quantity.
    ''' </summary>
    Private Sub Envia_Venda() Handles cmdImprimirVenda.Click
        Try
            f_Vendas_Add.Dispose()
        Catch ex As Exception
        End Try
        f_Vendas_Add.Show()
        f_Vendas_Add.Hide()
        Application.DoEvents()
        f_Vendas_Add.cmdCancelar.PerformClick()
        f_Vendas_Add.txtCliente.Text = txtCliente.Text
        f_Vendas_Add.Procura_Cliente(1)
        Dim II As Integer = 0
        ' Sem edição aberta na grade da venda: no Mono, a linha nova em edição vira linha a mais ao se acrescentarem os itens.
        f_Vendas_Add.grdProd.CancelEdit() : f_Vendas_Add.grdProd.EndEdit()
        For I = 0 To grdProd.Rows.Count - 1
            ' A linha nova em branco não leva produto (no Mono o "0" escrito nela se perde).
            If grdProd.Rows(I).IsNewRow Then Continue For
            ' A non-numeric quantity becomes "0", so the row is skipped without a conversion
            ' error.
            If Not IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) Then grdProd.Rows(I).Cells("Quantidade").Value = "0"
            If Not grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString = "" And CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) * 1 > 0 Then
                ' Na linha nova em branco o valor se perde (Mono): cria a linha antes, como em f_Condicional_Add.
                If f_Vendas_Add.grdProd.Rows(II).IsNewRow Then f_Vendas_Add.grdProd.Rows.Add() : f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(II).Cells(1)
                f_Vendas_Add.grdProd.Rows(II).Cells("CodigoProduto").Value = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(II).Cells(4)
                f_Vendas_Add.grdProd.Rows(II).Cells("Quantidade").Value = grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString
                Dim NovoTotal As Double = grdProd.Rows(I).Cells("total").FormattedValue.ToString / grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(II).Cells("Total").Value = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) * NovoTotal
                f_Vendas_Add.grdProd.Rows(II).Cells("ValorUnitario").Value = Format(CDbl(f_Vendas_Add.grdProd.Rows(II).Cells("Total").FormattedValue.ToString) / CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString), "0.00")
                II += 1
            End If
        Next
        f_Vendas_Add.Calcula_Total(True, True)
        ' Operation "001" with document type 0 marks a normal sale, in contrast to "003" for
        ' returns.
        f_Vendas_Add.lblCodigoOperacao.Text = "001"
        f_Vendas_Add.Procura_Operacao()
        f_Vendas_Add.cboVendedor.Text = cboVendedor.Text
        Application.DoEvents()
        f_Vendas_Add.cboTipoNF.SelectedIndex = 0

        ' An empty or non-numeric credit used is treated as "0,00", so the arithmetic below cannot
        ' fail.
        If Not IsNumeric(txtCreditoUt.Text) Then txtCreditoUt.Text = "0,00"

        f_Pagamentos.lblValorPagar.Text = lblTotalFinal.Text

        ' A "Créditos" payment row is added once, only when some credit is used.
        If txtCreditoUt.Text * 1 > 0 Then
            Dim EncontrouCred As Boolean = False
            For I = 0 To f_Pagamentos.grdPgtos.RowCount - 1
                If f_Pagamentos.grdPgtos.Rows(I).Cells("Descricao").FormattedValue.ToString = "Créditos" Then
                    EncontrouCred = True
                    Exit For
                End If
            Next
            If Not EncontrouCred Then
                f_Pagamentos.grdPgtos.Rows.Add("Cre", "Créditos", txtCreditoUt.Text, txtCreditoUt.Text)
                f_Pagamentos.Calcula_Troco()
            End If
        End If
        Application.DoEvents()
        ' Cash is the total minus credit used: total 150 with credit 40 gives 110. Cash payment
        ' runs only for a positive result, so credit covering the whole total records no cash.
        f_Pagamentos.txtDinheiro.Text = lblTotalFinal.Text - txtCreditoUt.Text
        If f_Pagamentos.txtDinheiro.Text * 1 > 0 Then
            f_Pagamentos.Efetua_Pagamento_Dinheiro(True)
        End If
        Application.DoEvents()
        ' The form is cleared only when printing reports success; otherwise the entries stay for
        ' another attempt.
        If f_Vendas_Add.Imprime_NFCe("", True) Then LimpaForm(Me, True, True, True, True)

        Application.DoEvents()
        Try
            f_Vendas_Add.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes one open credit entry for the current client to Contas_RP, for the amount in
    ''' lblCreditoGerar.
    ''' </summary>
    Private Function Grava_Credito(ByVal varDocumento As String) As Boolean
        Dim GeraID_Chave_01 As Random = New Random
        ' The key is yyMMdd, then HHmmss, then the millisecond and a random number from 0 to 998
        ' (Next's upper bound is exclusive). It is built again below just before use.
        Dim varID_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & GeraID_Chave_01.Next(0, 999)
        Dim varComandoSQL As String
        ' Selects by a key that no row holds, to get the table's columns with zero rows as the
        ' template for the insert.
        varComandoSQL = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"
        Dim AdaptadorSQL As MySqlDataAdapter
        Dim DT As DataTable = New DataTable
        AdaptadorSQL = New MySqlDataAdapter(varComandoSQL, ADOCom)
        ' The command builder derives the insert statement from this select, which Update uses for
        ' the added row.
        Dim SQLCB As MySqlCommandBuilder = New MySqlCommandBuilder(AdaptadorSQL)
        AdaptadorSQL.Fill(DT)

        Dim DL As DataRow = DT.NewRow
        DT.Rows.Add(DL)
        varID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & GeraID_Chave_01.Next(0, 999)
        DL.Item("Id_Chave") = varID_Chave
        DL.Item("Cabin_Loja") = varVG_Empresa.CodigoLoja
        DL.Item("CodigoParticipante") = txtCliente.Text

        DL.Item("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
        DL.Item("DataFaturamento") = Date.Now()
        DL.Item("TipoOC") = "C"
        DL.Item("TipoRP") = "P"
        DL.Item("NumeroDocumento") = "NFe-" & varDocumento
        DL.Item("TipoCobranca") = "Crédito concedido"
        ' Due 30 days ahead. Situacao "00" with TipoOC "C" and TipoRP "P" matches the
        ' Procura_Credito filter, so the entry counts toward the client's available credit.
        DL.Item("Vencimento") = Format(Date.Now.AddDays(30), "yyyy-MM-dd")
        DL.Item("Situacao") = "00"
        DL.Item("ValorParcela") = CDbl(lblCreditoGerar.Text)
        DL.Item("CPlanoContas") = "003.02.02"
        SQLCB.GetUpdateCommand()
        ' The row is in the Added state, so Update sends one insert. BD_Id_Chave then receives the
        ' table name and the new key.
        AdaptadorSQL.Update(DT)
        BD_Id_Chave("Contas_RP", varID_Chave)
    End Function

End Class
