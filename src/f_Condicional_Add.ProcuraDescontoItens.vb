' Loads a saved record from CondicionalC and its items from CondicionalI into the form, looks up
' client, carrier and products, and keeps the item grid and its totals consistent while the user
' edits. Procura_Venda drives the load: it clears the screen, fills the header through
' Procura_Cliente, which in turn calls Procura_ContasCliente, and then rebuilds grdProd row by row
' before calling Calcula_Total. Many steps rely on grdProd's current cell being on the row being
' written, so that cell is moved deliberately around every row add and removal. lblDescontoItens
' holds the money discount last spread over the items, which lets Calcula_DescontoRS skip work
' when the value has not changed.
Imports MySql.Data.MySqlClient

Partial Public Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

    Public Function Procura_Venda(Optional varLimpaAnterior As Boolean = True)
        ' The key is saved and written back around Limpa_Tela, so the queries below still use it
        ' after the screen is cleared; pass False to keep the current screen contents.
        Dim varIdChaveAux As String : varIdChaveAux = lblID.Text
        If varLimpaAnterior Then Limpa_Tela()
        lblID.Text = varIdChaveAux
        Dim varCmd As String = "Select * from CondicionalC where Id_Chave = @Id_Chave;"
        Dim varDa = New MySqlDataAdapter(varCmd, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim varDt = New DataTable : varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            ' Procura_Cliente runs right after the code is set, so it zero-pads the code and fills
            ' name, CPF and the overdue-accounts warning from this record.
            txtCliente.Text = varDt.Rows(0).Item("codigocliente").ToString : Procura_Cliente()
            If Not varDt.Rows(0).Item("Observacao").ToString = "" Then txtObservacao.Text = varDt.Rows(0).Item("Observacao").ToString
            Dim varCmd2 As String = "Select * from usuarios Where Codigo = @Codigo"
            Dim varDaVend = New MySqlDataAdapter(varCmd2, ADOCom)
            varDaVend.SelectCommand.Parameters.AddWithValue("@Codigo", varDt.Rows(0).Item("CodigoVendedor").ToString)
            Dim varDtVend = New DataTable : varDaVend.Fill(varDtVend)
            ' The seller is resolved by code in usuarios, and Procura_Vendedor receives the name,
            ' not the code; no seller row means the seller field is left as it is.
            If varDtVend.Rows.Count > 0 Then Procura_Vendedor(varDtVend.Rows(0).Item("Nome"))
        If Not varDt.Rows(0).Item("CodigoCentroCusto").ToString = "" Then txtCCusto.Text = varDt.Rows(0).Item("CodigoCentroCusto").ToString : Procura_CCusto()
        ' A "Faturada" or "Encerrada" record is shown read-only: the grid is locked and the save
        ' and sell buttons are hidden, so it cannot be changed from here. Any other status is
        ' treated as open.
        If varDt.Rows(0).Item("Situacao").ToString = "Faturada" Or varDt.Rows(0).Item("Situacao").ToString = "Encerrada" Then
            LblEditada.Text = varDt.Rows(0).Item("Situacao").ToString : LblEditada.ForeColor = Color.DarkGreen
            cmdGravar.Visible = False : cmdVender.Visible = False : grdProd.ReadOnly = True
        Else
            LblEditada.Text = "Em Aberto" : LblEditada.ForeColor = Color.Gold
            cmdGravar.Visible = True : cmdVender.Visible = True : grdProd.ReadOnly = False
        End If
        ' An empty DataLimite leaves the date picker unchecked with today's date, so a blank
        ' deadline stays blank when the record is saved again.
        If Not varDt.Rows(0).Item("DataLimite").ToString = "" Then
            cmdDataPrev.Value = varDt.Rows(0).Item("DataLimite").ToString : cmdDataPrev.Checked = True
        Else
            cmdDataPrev.Value = Now : cmdDataPrev.Checked = False
        End If
        End If
        varCmd = "Select * from CondicionalI where Id_Referencia = @Id_Referencia Order by Item;"
        Dim varDa2 = New MySqlDataAdapter(varCmd, ADOCom)
        ' Items are linked to the header by the key with a "CDC-" prefix, so id 15 matches
        ' Id_Referencia "CDC-15"; the Item order keeps grid rows in their saved sequence.
        varDa2.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "CDC-" & lblID.Text)
        Dim varDt2 = New DataTable : varDa2.Fill(varDt2)
        ' The loop expects the current cell to start on the grid's last row, the new-row
        ' placeholder, so the first pass adds a real row.
        grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        grdProd.Refresh()
        For varCont = 0 To varDt2.Rows.Count - 1
            ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, sem célula atual na
            ' linha nova (o SelectionChanged abriria no meio da troca uma edição que o Mono não fecha).
            If grdProd.Rows(grdProd.Rows.Count - 1).IsNewRow Then grdProd.CurrentCell = Nothing : grdProd.Rows.Add() : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 2).Cells(1)
            ' Only the product code is written before Procura_Produto runs with the current cell
            ' on this row; the saved discount, quantities and price are written after it, so those
            ' stored values are what remain in the cells.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varDt2.Rows(varCont).Item("CodigoProduto").ToString
            Procura_Produto()
            If IsNumeric(varDt2.Rows(varCont).Item("PDesconto").ToString) Then grdProd.Rows(varCont).Cells("Desconto").Value = varDt2.Rows(varCont).Item("PDesconto").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").Value = varDt2.Rows(varCont).Item("Entregue").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Devolvido").Value = varDt2.Rows(varCont).Item("Devolvido").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatCurrency(varDt2.Rows(varCont).Item("ValorUnitario").ToString)
            ' Moving the current cell back to the placeholder makes the next pass see IsNewRow and
            ' add a fresh row instead of overwriting this one.
            grdProd.Refresh() : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        Next varCont
        Calcula_Total(True, True)
        LblEditada.Visible = True
    End Function

    ''' <summary>
    ''' Returns the product code for a barcode, or "" when the code is blank or unknown. For weighed
    ''' labels it also writes the derived quantity into the current grid row.
    ''' </summary>
    Public Function Procura_CodigoBarras(varCodigoBarras) As String
        Procura_CodigoBarras = ""
        If Trim(varCodigoBarras) = "" Then Exit Function
        Dim varPesagem As Double : varPesagem = 1.0
        ' A 13-digit code starting with "2" is read as a weighed-item label. Digits 8 to 12 are
        ' taken as a value in hundredths, and the first 7 characters become the lookup code. For
        ' example, "2123456012345" gives 12,34 and code "2123456". The 0.0001 keeps a label of
        ' 1,00 from equalling the 1 tested below, as in the sale screens.
        If LeftPN(varCodigoBarras, 1) = "2" And Len(varCodigoBarras) = 13 Then
            varPesagem = (Mid(varCodigoBarras, 8, 5) * 1) * 1.0 / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If
        ' CodigoBarras holds one or more codes each wrapped in "|", so a product matches when its
        ' list contains "|code|"; only the first matching product is used.
        Dim varCmd As String = "Select codigoproduto, precovenda from produtos where CodigoBarras like concat('%|', @CodigoBarras, '|%');"
        Dim varDa = New MySqlDataAdapter(varCmd, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoBarras", CStr(varCodigoBarras))
        Dim varDt = New DataTable : varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            Procura_CodigoBarras = varDt.Rows(0).Item("codigoproduto").ToString
            ' The quantity is the label value divided by the sale price: a label of 12,34 on a
            ' product priced 6,17 gives about 2. Plain barcodes keep varPesagem at 1 and leave the
            ' quantity untouched.
            If Not varPesagem = 1 Then
                Dim varQuantidade As Double = varPesagem / varDt.Rows(0).Item("precovenda").ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills the carrier fields from Clientes. They are cleared first, so an empty or unknown code
    ''' leaves them all blank.
    ''' </summary>
    Public Sub Procura_Transportadora()
        lblTransportadora.Text = "" : txtTranspCNPJ.Text = "" : lblTranspEndereco.Text = "" : lblTranspMunicipio.Text = "" : lblTranspUF.Text = ""
        If txtTransportadora.Text = "" Then Exit Sub
        ' Numeric codes are zero-padded to six digits, so "42" becomes "000042" before the lookup;
        ' non-numeric text is searched as typed.
        If IsNumeric(txtTransportadora.Text) Then txtTransportadora.Text = Format((txtTransportadora.Text * 1), "000000")
        Dim varCmd As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim varDa = New MySqlDataAdapter(varCmd, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Codigo", txtTransportadora.Text)
        Dim varDt = New DataTable : varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            lblTransportadora.Text = varDt.Rows(0).Item("Nome").ToString
            txtTranspCNPJ.Text = varDt.Rows(0).Item("CPF").ToString
            lblTranspUF.Text = varDt.Rows(0).Item("UF").ToString
            lblTranspEndereco.Text = varDt.Rows(0).Item("Endereco").ToString & ", " & varDt.Rows(0).Item("Numero").ToString
            lblTranspMunicipio.Text = varDt.Rows(0).Item("Municipio").ToString
        End If
    End Sub

    Public Sub Procura_Cliente()
        ' A new tyClientes is created on every call, so a failed or empty lookup leaves no data
        ' from the previous client behind.
        varTyCliente = New tyClientes
        lblCliente.Text = "" : txtCPF.Text = "" : LblContasVencidas.Visible = False
        If txtCliente.Text = "" Then Exit Sub
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format((txtCliente.Text * 1), "000000")
        Dim varCmd As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim varDa = New MySqlDataAdapter(varCmd, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim varDt = New DataTable : varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            lblCliente.Text = varDt.Rows(0).Item("Nome").ToString
            txtCPF.Text = varDt.Rows(0).Item("CPF").ToString
            varTyCliente.Nome = lblCliente.Text
            varTyCliente.CPF = varDt.Rows(0).Item("CPF").ToString
            varTyCliente.InscEst = varDt.Rows(0).Item("InscricaoEstadual").ToString
            varTyCliente.Endereco = varDt.Rows(0).Item("Endereco").ToString
            varTyCliente.End_Numero = varDt.Rows(0).Item("Numero").ToString
            varTyCliente.End_Complemento = varDt.Rows(0).Item("Complemento").ToString
            varTyCliente.End_Bairro = varDt.Rows(0).Item("Bairro").ToString
            varTyCliente.End_Municipio = varDt.Rows(0).Item("Municipio").ToString
            varTyCliente.End_UF = varDt.Rows(0).Item("UF").ToString
            varTyCliente.End_CEP = varDt.Rows(0).Item("CEP").ToString
            varTyCliente.Telefone = varDt.Rows(0).Item("Telefone").ToString
            varTyCliente.E_mail = varDt.Rows(0).Item("E_mail").ToString
            ' The municipality code comes from the joined nfe_municipios row: up to ten characters
            ' starting at the fifth are passed through DesCripto. With no matching municipality
            ' the joined column is empty.
            varTyCliente.Municipio_Cod = DesCripto(Mid(varDt.Rows(0).Item("CodigoMunicipio").ToString, 5, 10))
            Procura_ContasCliente()
        End If
    End Sub
    Private Sub Procura_ContasCliente()
        ' When the warning is already showing, the query and message box are skipped;
        ' Procura_Cliente hides the label first, so each new client lookup checks again.
        If LblContasVencidas.Visible Then Exit Sub
        Dim varWhere As String = " where codigoparticipante = @CodigoParticipante and TipoRP = 'R' and Situacao = '00' "
        ' The query counts open receivables ('R', situation '00') for this client due on or before
        ' today. Grouping by participant means no row comes back when there are none, so
        ' Rows.Count > 0 alone signals overdue accounts.
        Dim varCmd As String = "select count(id) as QtdContas from contas_rp " & varWhere & " and vencimento <= '" & Format(Now, "yyyy-MM-dd") & "' group by codigoparticipante order by sum(ValorParcela) desc "
        Dim varDa = New MySqlDataAdapter(varCmd, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        Dim varDt = New DataTable : varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            LblContasVencidas.ForeColor = Color.Yellow : LblContasVencidas.Visible = True
            LblContasVencidas.Text = "Cliente possui " & varDt.Rows(0).Item("QtdContas").ToString * 1 & " conta(s) vencida(s)."
            MsgBox("Cliente possui " & varDt.Rows(0).Item("QtdContas").ToString * 1 & " conta(s) vencida(s).", vbCritical, "Aviso")
        End If
    End Sub

    ''' <summary>
    ''' Fills the departure-time list with 24 whole hours, "00:00" to "23:00", because the minute
    ''' loop runs only for 0.
    ''' </summary>
    Private Sub Carrega_Horarios()
        cboHoraSaida.Items.Clear()
        For varHora As Integer = 0 To 23
            For varMinuto As Integer = 0 To 0 Step 30
                cboHoraSaida.Items.Add(Format(varHora, "00") & ":" & Format(varMinuto, "00"))
            Next varMinuto
        Next varHora
    End Sub

    ''' <summary>
    ''' Turns the money discount typed in txtDesconto into one percentage applied to every priced
    ''' row. It then corrects rounding on the largest row so the item totals match the grand total
    ''' minus the discount.
    ''' </summary>
    Private Sub Calcula_DescontoRS()
        If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
        If Not IsNumeric(lblDescontoItens.Text) Then lblDescontoItens.Text = "0,00"
        ' lblDescontoItens keeps the amount last spread, so pressing Enter and then leaving the
        ' box does not repeat the work for the same value.
        If lblDescontoItens.Text = txtDesconto.Text Then Exit Sub
        Dim varDescontoRS As String = txtDesconto.Text
        lblDescontoItens.Text = "0"
        lblTotalFinal.Text = "0"
        ' Discounts are reset to zero and totals recalculated first, so lblTotalFinal holds the
        ' undiscounted total that the percentage is based on.
        For varCont = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varCont).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varCont).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(varCont).Cells("Desconto").Value = 0
        Next varCont
        Calcula_Total(True, True)
        ' A zero total ends here, which also keeps the percentage below from dividing by zero.
        If lblTotalFinal.Text * 1 = 0 Then Exit Sub
        Dim varDiferenca As Double = lblTotalFinal.Text - varDescontoRS
        Application.DoEvents()
        ' The percentage is rounded to one decimal. A total of 300,00 with a discount of 10,00
        ' gives 3,3% and a target item sum (varDiferenca) of 290,00.
        Dim varDescontoPerc As Double = Format((varDescontoRS / lblTotalFinal.Text) * 100, "0.0")
        For varCont = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varCont).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varCont).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(varCont).Cells("Desconto").Value = varDescontoPerc
        Next varCont
        Calcula_Total(True, True)
        Dim varTotalMaior As Double = 0, varIndexMaior As Integer = 0, varValorMaior As Double = 0.0
        grdProd.Refresh()
        ' Sums the totals of priced rows whose TipoItem is not "09" and remembers the row with the
        ' largest total; that row absorbs the rounding gap.
        For varCont = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varCont).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varCont).Cells("ValorUnitario").FormattedValue.ToString) Then
                If Not grdProd.Rows(varCont).Cells("TipoItem").FormattedValue.ToString = "09" Then
                    varTotalMaior += grdProd.Rows(varCont).Cells("Total").FormattedValue.ToString * 1
                    If grdProd.Rows(varCont).Cells("Total").FormattedValue.ToString * 1 > varValorMaior Then varIndexMaior = varCont : varValorMaior = grdProd.Rows(varCont).Cells("Total").FormattedValue.ToString * 1
                End If
            End If
        Next varCont
        ' In the example, if the rows add up to 290,10 against a target of 290,00, the 0,10 is
        ' taken off the largest row. The next block adds the gap instead when the rows come out
        ' short.
        If varTotalMaior > varDiferenca Then
            Dim varTotalIndex As String = grdProd.Rows(varIndexMaior).Cells("Total").Value
            Dim varTotalMaiorRS As Double = varTotalMaior - varDiferenca
            grdProd.Rows(varIndexMaior).Cells("Total").Value = FormatCurrency((Format(varTotalIndex * 1, "0.00") * 1) - (Format(varTotalMaiorRS, "0.00") * 1))
            varTotalIndex = grdProd.Rows(varIndexMaior).Cells("Total").FormattedValue
        End If
        If varTotalMaior < varDiferenca Then
            Dim varTotalIndex As String = grdProd.Rows(varIndexMaior).Cells("Total").Value
            Dim varTotalMaiorRS As Double = varDiferenca - varTotalMaior
            grdProd.Rows(varIndexMaior).Cells("Total").Value = FormatCurrency((Format(varTotalIndex * 1, "0.00") * 1) + (Format(varTotalMaiorRS, "0.00") * 1))
            varTotalIndex = grdProd.Rows(varIndexMaior).Cells("Total").FormattedValue
        End If
        ' Recording the spread amount here makes the guard at the top stop the next call that
        ' arrives with the same discount.
        lblDescontoItens.Text = varDescontoRS
        txtDesconto.Text = varDescontoRS : Calcula_Total(False, False)
    End Sub

    ''' <summary>
    ''' Double-clicking a product code opens the product screen with that code already filled in.
    ''' </summary>
    Private Sub grdProd_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellContentDoubleClick
        Dim varIndex As Integer = e.ColumnIndex
        Select Case grdProd.Columns(varIndex).Name
            Case "CodigoProduto"
                f_Produtos.txtCodigo.Text = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
                f_Produtos.Show() : f_Produtos.Select()
        End Select
    End Sub

    Private Sub grdProd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        ' When Linha_Nova_Depois returns True, none of the handling below runs for this edit.
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim varIndex As Integer = e.ColumnIndex
        Select Case grdProd.Columns(varIndex).Name
            Case "CodBarras"
                ' Column 2 is the barcode column. Text containing "*" sets the quantity instead of
                ' a product: "3*" drops its last character and gives 3, and text that is not a
                ' number falls back to 1. The barcode cell is cleared, and the early exit skips
                ' the total recalculation.
                If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString, "*") Then
                    Dim varQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString
                    varQuantidade = LeftPN(varQuantidade, Len(varQuantidade) - 1)
                    If Not IsNumeric(varQuantidade) Then varQuantidade = "1"
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                    Exit Sub
                Else
                    ' An unknown barcode writes an empty product code; for a weighed label,
                    ' Procura_CodigoBarras has already set the quantity of this row.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString)
                    Procura_Produto()
                End If
            Case "CodigoProduto"
                Procura_Produto()
            Case "ValorUnitario"
                If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
                ' Non-numeric prices become 0 first, so FormatCurrency always gets a number; the
                ' discount case below does the same and shows the value as a percentage, typing 5
                ' gives 5%.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatCurrency(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue)
            Case "Desconto"
                If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = 0
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = FormatPercent(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue / 100)
        End Select
        If grdProd.Columns(varIndex).Name = "Quantidade" Or grdProd.Columns(varIndex).Name = "ValorUnitario" Or grdProd.Columns(varIndex).Name = "Desconto" Then
            ' Editing quantity, price or discount on a row without a description removes that row
            ' instead of keeping an item with no product.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                If Not grdProd.CurrentRow.IsNewRow Then
                    ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                    Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                    BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total(True, True)))
                    Try
                        ' The current cell is moved to the next row at once, so the grid has left
                        ' this row before the deferred removal runs; if there is no next row, the
                        ' move is simply dropped.
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells(1)
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
        Select Case grdProd.Columns(varIndex).Name
            Case "Devolvido"
                ' The returned quantity is capped at the delivered one, so Entregue 2 and
                ' Devolvido 5 becomes 2. A non-numeric Entregue resets Devolvido to 0.
                If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").FormattedValue.ToString) Then
                    If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Devolvido").FormattedValue.ToString) Then
                        If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Devolvido").FormattedValue.ToString * 1 > grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").FormattedValue.ToString * 1 Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Devolvido").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").FormattedValue.ToString
                    End If
                Else
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Devolvido").Value = 0
                End If
        End Select
        Calcula_Total(True, True)
    End Sub

    Private Sub txtDesconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesconto.KeyPress
        ' Chr(13) is Enter: the discount is formatted as money, spread over the items and selected
        ' again for the next entry.
        If e.KeyChar = Chr(13) Then
            If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
            txtDesconto.Text = FormatCurrency(txtDesconto.Text)
            Calcula_DescontoRS() : txtDesconto.SelectAll()
        End If
    End Sub

    Private Sub txtDesconto_LostFocus(sender As Object, e As System.EventArgs) Handles txtDesconto.LostFocus
        ' Leaving the box spreads the discount too; the guard in Calcula_DescontoRS keeps this
        ' from redoing an Enter that already applied the same value.
        txtDesconto.Text = FormatCurrency(txtDesconto.Text)
        Calcula_DescontoRS()
    End Sub

    Private Sub txtDesconto_TextChanged(sender As Object, e As System.EventArgs) Handles txtDesconto.TextChanged
        TextBoxMoeda(sender)
    End Sub

    Private Sub Limpa_Tela()
        ' Sem isto o Mono, com a linha nova em edição ao limpar a grade, não a deixa ser a célula atual.
        grdProd.CancelEdit()
        LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        Limpa_Tela() : txtDesconto.Text = "0,00" : lblTotalFinal.Text = "0,00"
        ' The configured default input decides where the cursor starts: column 1 for typing
        ' product codes, otherwise column 2 for barcodes.
        If Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto" _
         , True, False, varVG_Empresa.CodigoLoja, "") = "CodigoProduto" Then grdProd.CurrentCell = grdProd.Rows(0).Cells(1) Else grdProd.CurrentCell = grdProd.Rows(0).Cells(2)
        grdProd.ReadOnly = False : grdProd.Select()
        cmdGravar.Visible = True : cmdVender.Visible = True : LblEditada.Visible = False
        grdProd.Enabled = True : cmdGravar.Enabled = True : LblContasVencidas.Visible = False
        ' The combo boxes go back to their first entries and the deadline picker to unchecked
        ' today, matching a new, empty record.
        cboPagamento.SelectedIndex = 0 : cboFrete.SelectedIndex = 0 : cboReferente.SelectedIndex = 0
        cmdDataPrev.Value = Now : cmdDataPrev.Checked = False
    End Sub

    Private Sub txtCliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Enter runs the client lookup and selects the code for retyping; leaving the box runs the
        ' same lookup.
        If e.KeyChar = Chr(13) Then Procura_Cliente() : txtCliente.SelectAll()
    End Sub
    Private Sub txtCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Private Sub grdProd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdProd.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The new-row placeholder cannot be removed, so Delete only acts on real item rows,
            ' and totals are recalculated after each removal.
            If Not grdProd.CurrentRow.IsNewRow Then
                grdProd.Rows.Remove(grdProd.CurrentRow) : Calcula_Total(True, True)
            End If
        End If
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As System.EventArgs) Handles cmdImprimir.Click
        ' Printing happens only when Grava_Registro returns True, and the screen is then reset
        ' through the cancel button, ready for a new record.
        If Grava_Registro() Then Imprime_Doc_Condicional() : cmdCancelar.PerformClick()
    End Sub

    ''' <summary>
    ''' Adds the Entregue column of all rows into lblQtdProdutos, so rows of 2 and 3 give 5; a
    ''' hidden form shows 0, and blank or non-numeric cells are skipped.
    ''' </summary>
    Private Sub CalculaPecas()
        lblQtdProdutos.Text = 0
        If Not Me.Visible Then Exit Sub
        For varCont As Integer = 0 To grdProd.Rows.Count - 1
            If grdProd.Rows(varCont).Cells("Entregue").FormattedValue <> "" Then
                If IsNumeric(grdProd.Rows(varCont).Cells("Entregue").FormattedValue) Then lblQtdProdutos.Text += grdProd.Rows(varCont).Cells("Entregue").FormattedValue * 1
            End If
        Next varCont
    End Sub

End Class
