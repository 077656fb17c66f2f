' Handles the budget screen: it searches saved budgets into the grdDet list on the second tab,
' loads one back into the product grid grdProd, saves, prints and deletes budgets, and hands a
' budget over to f_Vendas_Add as a sale. lblID is the state every path shares: empty means a
' budget not yet saved, otherwise it holds the key that Procura_Orcamento reads, Grava_Registro
' writes and Vender passes on. Items are linked to the header by "VDC-" plus that key, and
' simulated payments by "ORC-" plus that key, both on writing and on reading. Changing the dates,
' the observation text, the closed-budget check, the seller or the client label reruns
' Processa_Orcamentos, so the list follows the filters. Totals come from the grid calculation of
' f_Vendas_Add.
#Region "Imports"
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Xml
#End Region

Partial Public Class f_Orcamento_Add
    Inherits Form
#Region "Novo Orcamento"

    ''' <summary>
    ''' Keeps the user from moving past an incomplete row. If the row above the current one has no
    ''' description, the focus goes back to that row's third column and opens it for editing. The
    ''' empty Catch ends the handler without a message on any exception, such as a missing current
    ''' row or current cell.
    ''' </summary>
    Private Sub grdProd_SelectionChanged(sender As Object, e As EventArgs) Handles grdProd.SelectionChanged
        Try
            If grdProd.Rows.Count > 0 Then
                ' Row 0 has no row above it, so there is nothing to check.
                If grdProd.CurrentRow.Index > 0 Then
                    If grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells("Descricao").FormattedValue.ToString = "" Then
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(2)
                        grdProd.BeginEdit(True)
                    End If
                End If
            End If

            ' With varGrdEnter at "1", an empty cell sends the focus up to the same column of the
            ' previous row.
            If varGrdEnter = "1" Then
                Select Case grdProd.Columns(grdProd.CurrentCell.ColumnIndex).Name
                    ' The empty case leaves the selection alone in these columns, because they may
                    ' stay blank.
                    Case "CodigoProduto", "CodBarras", "Desconto"
                    Case Else
                        If grdProd.Rows(grdProd.CurrentRow.Index).Cells(grdProd.CurrentCell.ColumnIndex).FormattedValue.ToString = "" Then
                            ' On the first row Index - 1 is -1, so the lookup throws and the Catch
                            ' leaves the selection unchanged.
                            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(grdProd.CurrentCell.ColumnIndex)
                        End If
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A double click on the code or barcode column stores that column's kind as the store's
    ''' default code type through the configuration call. A double click on the stock column brings
    ''' up the inventory form.
    ''' </summary>
    Private Sub grdProd_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellDoubleClick
        Dim cColuna As Integer = Me.grdProd.CurrentCell.ColumnIndex

        Select Case Me.grdProd.Columns(cColuna).Name
            Case "CodigoProduto"
                BancoDados.Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
            Case "CodBarras"
                BancoDados.Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoBarras", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
            Case "Estoque"
                f_ProdutosInventarios.Show()
                f_ProdutosInventarios.Select()
        End Select
    End Sub

#End Region

#Region "Consulta dos orcamentos"
    ''' <summary>
    ''' Switches between the editing tab (0) and the search tab (1) and swaps which buttons are
    ''' visible. The query runs only when entering the search tab, so the list is fresh each time it
    ''' opens.
    ''' </summary>
    Private Sub cmdConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsulta.Click
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
            cmdEditar.Visible = True
            Call Processa_Orcamentos()

            cmdImprimir.Visible = False
            cmdImprimirA4.Visible = False

            cmdConfig.Visible = True

        Else
            tab1.SelectedIndex = 0
            cmdEditar.Visible = False
            cmdImprimir.Visible = True
            cmdImprimirA4.Visible = True

            cmdVender.Visible = True
            cmdConfig.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from the filter controls and fills grdDet with the matching budgets.
    ''' It then adds up TotalVenda into LblTotalOrc and restyles the rows whose situation is
    ''' Faturado.
    ''' </summary>
    Private Sub Processa_Orcamentos()
        LblProcessando.Visible = True
        ' DoEvents lets the "processing" label paint before the query blocks the UI thread.
        Application.DoEvents()

        Dim rsADO As MySqlDataAdapter
        Dim ADOrs As DataTable
        Dim Msql As String
        Dim CommandBuilder As MySqlCommandBuilder

        ' A fixed base condition, so each optional filter below can simply be appended starting
        ' with " and ".
        Dim Filtro As String = " Where OrcamentoC.ID <> '' "
        If txtCliente.Text <> "" Then
            Filtro = Filtro & " and OrcamentoC.CodigoCliente = @CodigoCliente "

        End If

        If txtNome.Text <> "" Then
            Filtro = Filtro & " and OrcamentoC.NomeCliente like @NomeCliente "
        End If

        If txtObservacaoCons.Text <> "" Then
            Filtro = Filtro & " and OrcamentoC.Observacao like @Observacao "
        End If

        ' Dates go into the SQL as yyyy-MM-dd text, and each bound counts only when its picker is
        ' checked.
        If cmdDataIni.Checked = True Then
            Filtro = Filtro & " and Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataFim.Checked = True Then
            Filtro = Filtro & " and Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        End If

        ' With the box unchecked, budgets already turned into sales (Faturado) are hidden.
        If chkFechados.Checked = False Then
            Filtro = Filtro & " and OrcamentoC.Situacao <> 'Faturado'  "
        End If

        ' The seller filter applies only when the seller frame is shown and a seller is picked. It
        ' compares against lblCodVendedor, not the combo text.
        If fraVendedor.Visible = True Then
            If cboVendedor.Text <> "" Then
                Filtro = Filtro & " and OrcamentoC.CodigoVendedor = @CodigoVendedor  "
            End If
        End If

        Filtro = Filtro & " Order by Data, HoraTXT "

        ' Without the seller frame, Vendedor is cut from cabin_usu from the fifth character on.
        ' Grava_Registro stores that column as "code - name", so a one-character code such as "7 -
        ' X" yields "X".
        Msql = "Select OrcamentoC.*, mid(OrcamentoC.cabin_usu,5,100) as Vendedor, Clientes.nome as cliente from OrcamentoC left join Clientes on clientes.codigo = OrcamentoC.codigocliente " & Filtro
        If fraVendedor.Visible = True Then
            ' With the seller frame shown, the seller name comes instead from usuarios, joined on
            ' CodigoVendedor.
            Msql = "Select OrcamentoC.*, usuarios.nome as Vendedor, Clientes.nome as cliente from OrcamentoC left join Clientes on clientes.codigo = OrcamentoC.codigocliente left join usuarios on usuarios.codigo = orcamentoc.codigovendedor " & Filtro
        End If

        rsADO = New MySqlDataAdapter(Msql, ADOCom)
        ' All four parameters are added whether or not their condition was appended. The two like
        ' filters are wrapped in %, so they match text anywhere in the field.
        rsADO.SelectCommand.Parameters.AddWithValue("@CodigoCliente", txtCliente.Text)
        rsADO.SelectCommand.Parameters.AddWithValue("@NomeCliente", "%" & txtNome.Text & "%")
        rsADO.SelectCommand.Parameters.AddWithValue("@Observacao", "%" & txtObservacaoCons.Text & "%")
        rsADO.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", lblCodVendedor.Text)
        CommandBuilder = New MySqlCommandBuilder(rsADO)

        ' Only the columns defined on the grid are shown, so new columns from OrcamentoC.* do not
        ' appear on their own.
        grdDet.AutoGenerateColumns = False
        ADOrs = New DataTable
        rsADO.Fill(ADOrs)
        grdDet.DataSource = ADOrs
        grdDet.Refresh()

        LblTotalOrc.Text = "0"
        Dim cCor As Color = Color.Firebrick
        For c = 0 To grdDet.Rows.Count - 1
            ' The running total is kept as label text and parsed back with CDbl on each row. For
            ' example, rows of 10,50 and 5,25 leave 15,75, which the line after the loop formats
            ' as currency.
            LblTotalOrc.Text = (CDbl(LblTotalOrc.Text) * 1) + (CDbl(grdDet.Rows(c).Cells("TotalVenda").FormattedValue.ToString) * 1)

            ' Each cell of a Faturado row gets the title bar colour and italic Segoe UI 10, which
            ' marks it apart from open budgets.
            If grdDet.Rows(c).Cells("Situacao").FormattedValue = "Faturado" Then
                cCor = barTitulo.BackColor

                For c1 = 0 To grdDet.Columns.Count - 1
                    grdDet.Rows(c).Cells(c1).Style.ForeColor = cCor
                    grdDet.Rows(c).Cells(c1).Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                Next
            End If
        Next
        ' FormatCurrency uses the current culture, so the label shows the local currency format.
        LblTotalOrc.Text = FormatCurrency(LblTotalOrc.Text)

        LblProcessando.Visible = False
        Application.DoEvents()

    End Sub

#End Region


#Region "Duplicar Orcamento"

    ''' <summary>
    ''' Loads the selected search row into the editing tab. Its Id is placed in lblID and
    ''' Procura_Orcamento is called, which is the only input that method reads.
    ''' </summary>
    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        If grdDet.Rows.Count = 0 Then Exit Sub
        ' A row with a blank Id, such as the grid's empty new row, is ignored.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then Exit Sub

        lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Call Procura_Orcamento()

        tab1.SelectedIndex = 0
        cmdEditar.Visible = False
        cmdImprimir.Visible = True
        cmdImprimirA4.Visible = True
    End Sub

    ''' <summary>
    ''' Loads a budget from the key in lblID. A key containing "." is searched as Id_Chave, any
    ''' other key as Id. The method then fills the client, seller, validity date, observation,
    ''' items, header discount and payments. It is declared without a return type and returns
    ''' nothing useful, so callers use it as a procedure.
    ''' </summary>
    Public Function Procura_Orcamento()
        Dim msql As String
        Dim varIdChave As String = lblID.Text
        ' lblID is saved and written back around Limpa_Tela, so the key survives the screen reset.
        Call Limpa_Tela()
        lblID.Text = varIdChave

        msql = "Select * from OrcamentoC where Id_Chave = @Id;"
        ' InStr returns 0 when there is no ".", so a plain key is matched against the Id column.
        If InStr(lblID.Text, ".") = 0 Then
            msql = "Select * from OrcamentoC where Id = @Id;"
        End If
        Dim rsADO As MySqlDataAdapter = New MySqlDataAdapter(msql, ADOCom)
        rsADO.SelectCommand.Parameters.AddWithValue("@Id", lblID.Text)
        Dim ADOrs As DataTable = New DataTable
        rsADO.Fill(ADOrs)
        If ADOrs.Rows.Count > 0 Then
            ' lblID ends up holding the Id_Chave form, used through BD_Id_Chave when the stored
            ' key has no ".". The item and payment keys below are built from this value, as
            ' Grava_Registro does after an insert.
            If InStr(ADOrs.Rows(0).Item("Id_Chave").ToString, ".") = 0 Then
                Dim varIdChave1 As String = BD_Id_Chave("orcamentoC", ADOrs.Rows(0).Item("Id_Chave").ToString)
                lblID.Text = varIdChave1
            Else
                lblID.Text = ADOrs.Rows(0).Item("Id_Chave").ToString
            End If
            txtCliente.Text = ADOrs.Rows(0).Item("codigocliente").ToString
            Call Procura_Cliente()

            If ADOrs.Rows(0).Item("nomecliente").ToString <> "" Then txtNome.Text = ADOrs.Rows(0).Item("nomecliente").ToString

        Else

            ' With no matching budget the screen stays cleared, but lblID keeps the key that was
            ' searched.
            Exit Function
        End If

        ' The seller's code is turned into a name through usuarios, and Procura_Vendedor is called
        ' with that name.
        If ADOrs.Rows(0).Item("CodigoVendedor").ToString <> "" Then
            Dim msql1 As String = "Select * from usuarios Where Codigo = @Codigo"
            Dim rsADO1 As MySqlDataAdapter = New MySqlDataAdapter(msql1, ADOCom)
            rsADO1.SelectCommand.Parameters.AddWithValue("@Codigo", ADOrs.Rows(0).Item("CodigoVendedor").ToString)
            Dim ADOrs1 As DataTable = New DataTable
            rsADO1.Fill(ADOrs1)
            If ADOrs1.Rows.Count > 0 Then
                Call Procura_Vendedor(ADOrs1.Rows(0).Item("Nome"))
            End If
        End If


        If ADOrs.Rows(0).Item("DataLimite").ToString <> "" Then
            cmdDataValidade.Value = ADOrs.Rows(0).Item("DataLimite").ToString
            ' A validity date earlier than now paints the calendar text red, marking the budget as
            ' expired.
            If ADOrs.Rows(0).Item("DataLimite").ToString < Date.Now Then cmdDataValidade.CalendarForeColor = Color.Red
        End If

        If ADOrs.Rows(0).Item("Observacao").ToString <> "" Then txtObservacao.Text = ADOrs.Rows(0).Item("Observacao").ToString

        ' Items come back in the order of their Item number, which Grava_Registro assigns 1, 2, 3
        ' and so on.
        msql = "Select * from OrcamentoI where Id_Referencia = @Id_Referencia Order by Item;"
        Dim rsADO2 As MySqlDataAdapter = New MySqlDataAdapter(msql, ADOCom)
        rsADO2.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & lblID.Text)
        Dim ADOrs2 As DataTable = New DataTable
        rsADO2.Fill(ADOrs2)

        ' Filling starts on the first row, second column.
        grdProd.CurrentCell = grdProd.Rows(0).Cells(1)

        For c = 0 To ADOrs2.Rows.Count - 1
            ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, sem célula atual na
            ' linha nova. Voltar dela à criada, ainda sem descrição, faria o SelectionChanged abrir edição no
            ' código da criada no meio da troca, e o Mono não a fecha: o código não aparece e, confirmado, apaga a linha.
            If grdProd.Rows(grdProd.Rows.Count - 1).IsNewRow Then grdProd.CurrentCell = Nothing : grdProd.Rows.Add() : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 2).Cells(1)
            ' The product code is set first, and Procura_Produto then runs for the current row.
            ' The saved complement, quantity, price and discount written next take precedence over
            ' what the lookup put there.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = ADOrs2.Rows(c).Item("CodigoProduto").ToString
            Call Procura_Produto()

            If ADOrs2.Rows(c).Item("DescricaoComplemento").ToString <> "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Complemento").Value = ADOrs2.Rows(c).Item("DescricaoComplemento").ToString
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = ADOrs2.Rows(c).Item("Quantidade").ToString
            ' The saved price goes through FormatCurrency and back through CDbl, so the cell
            ' receives a number rather than text.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = CDbl(FormatCurrency(ADOrs2.Rows(c).Item("ValorUnitario").ToString)) * 1

            ' If the saved price differs from colValorAtual, the update button is shown. This
            ' later triggers the price-change question at the end of the method.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue <> grdProd.Rows(grdProd.CurrentRow.Index).Cells("colValorAtual").FormattedValue Then
                btnAtualizar.Visible = True

            End If

            ' The saved price table goes into Promocao. A price taken from the cost table
            ' ("PCusto") is shown in blue.
            grdProd.Rows(c).Cells("Promocao").Value = ADOrs2.Rows(c).Item("Tabela").ToString
            If ADOrs2.Rows(c).Item("Tabela").ToString = "PCusto" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.ForeColor = Color.Blue

            If ADOrs2.Rows(c).Item("PDesconto").ToString <> "" Then
                ' PDesconto holds a plain percent, so it is divided by 100 for FormatPercent. For
                ' example, 10 becomes 0.1 and shows as 10% in the local format. Grava_Registro
                ' strips the "%" again when saving.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = FormatPercent(CDbl(ADOrs2.Rows(c).Item("PDesconto").ToString) / 100)
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = ""
            End If

            grdProd.Refresh()
            ' Moving to the last row, the grid's new row, makes the next pass add a real row
            ' before writing into it.
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)

        Next
        ' Totals are recalculated with both flags before the header discount is restored, so that
        ' discount is applied to the fresh item total.
        Call Calcula_Total(True, True)

        'desconto
        If (ADOrs.Rows(0).Item("Desconto").ToString * 1) > 0 Then
            ' Only a positive header discount is restored. Calcula_DescontoRS then applies it to
            ' the totals.
            txtDesconto.Text = Format(ADOrs.Rows(0).Item("Desconto").ToString * 1, "0.00")
            Call Calcula_DescontoRS()
        End If

        ' These controls mark the screen as holding a saved budget and offer the duplicate and
        ' sell actions.
        LblEditada.Visible = True
        cmdDuplicar.Visible = True
        cmdVender.Visible = True

        ' The payments form is opened and loaded from the "ORC-" key, the same key Grava_Pgtos
        ' writes.
        f_Pagamentos.Show()
        f_Pagamentos.Select()

        f_Pagamentos.Procura_Pgtos("ORC-" & lblID.Text)


        ' The price-update question is asked only when a saved price differed from the current one
        ' and varMsgAtualizaProdutos is on. Answering yes runs the update button's handler.
        If btnAtualizar.Visible = True And varMsgAtualizaProdutos = True Then
            Dim ex As MsgBoxResult = MsgBox("Existe alterações de preços de produtos." & vbNewLine & "Deseja atualizar o orçamento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
            If ex = MsgBoxResult.Yes Then btnAtualizar.PerformClick()
        End If

    End Function

    ''' <summary>
    ''' Duplicating keeps everything on the screen but clears lblID. The next Grava_Registro then
    ''' inserts a new header with a new key instead of overwriting this budget.
    ''' </summary>
    Private Sub cmdDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuplicar.Click
        Dim ex As MsgBoxResult = MsgBox("Você deseja duplicar este orçamento para alterações ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação")
        If ex = MsgBoxResult.No Then Exit Sub
        lblID.Text = ""

        LblEditada.Visible = False
        cmdDuplicar.Visible = False
        Foca_grdProdutos()
    End Sub
#End Region

#Region "Venda"
    ''' <summary>
    ''' If the search tab is active, the selected budget is loaded first through cmdEditar. A new
    ''' budget must be saved before it can be sold. A loaded one is saved again only while this form
    ''' is visible; when hidden, it is sold as stored.
    ''' </summary>
    Private Sub cmdVender_Click(sender As Object, e As EventArgs) Handles cmdVender.Click
        If tab1.SelectedIndex = 1 Then cmdEditar.PerformClick()

        If lblID.Text = "" Then
            If Grava_Registro("Aberto") = True Then Call Vender()
        Else
            If Me.Visible = True Then

                If Grava_Registro("Aberto") = False Then Exit Sub

            End If
            Call Vender()
        End If

    End Sub

    ''' <summary>
    ''' Copies this budget into f_Vendas_Add. The sales form is reset through its cancel button,
    ''' then receives the budget number, client, seller, each grid row that has a description, the
    ''' totals, the discount and the observation. This screen is then cleared, and the payments form
    ''' is pointed at the sales form with the budget's payments.
    ''' </summary>
    Public Sub Vender()
        f_Vendas_Add.Show()
        f_Vendas_Add.cmdCancelar.PerformClick()
        f_Vendas_Add.txtNumeroOrc.Text = lblID.Text
        f_Vendas_Add.txtCliente.Text = txtCliente.Text
        f_Vendas_Add.Procura_Cliente(1)

        If fraVendedor.Visible = True Then
            f_Vendas_Add.cboVendedor.Text = cboVendedor.Text
        End If

        ' Sem edição aberta na grade da venda: no Mono, a linha nova em edição vira linha a mais ao se acrescentarem os itens.
        f_Vendas_Add.grdProd.CancelEdit() : f_Vendas_Add.grdProd.EndEdit()
        ' Row c of this grid fills row c of the sales grid.
        For c = 0 To grdProd.Rows.Count - 1
            If grdProd.Rows(c).Cells("Descricao").FormattedValue.ToString <> "" Then
                ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, como em f_Condicional_Add.
                If f_Vendas_Add.grdProd.Rows(c).IsNewRow Then f_Vendas_Add.grdProd.Rows.Add() : f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(c).Cells(1)
                f_Vendas_Add.grdProd.Rows(c).Cells("CodigoProduto").Value = grdProd.Rows(c).Cells("CodigoProduto").FormattedValue.ToString
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(c).Cells("Descricao")
                ' The product lookup runs on the sales form first. The values copied next then
                ' replace its defaults with the budget's values.
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(c).Cells("Descricao")

                f_Vendas_Add.grdProd.Rows(c).Cells("Complemento").Value = grdProd.Rows(c).Cells("Complemento").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(c).Cells("Quantidade").Value = grdProd.Rows(c).Cells("Quantidade").FormattedValue.ToString
                ' Values are copied as their formatted text, as this grid displays them.
                f_Vendas_Add.grdProd.Rows(c).Cells("ValorUnitario").Value = grdProd.Rows(c).Cells("ValorUnitario").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(c).Cells("Desconto").Value = grdProd.Rows(c).Cells("Desconto").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(c).Cells("Total").Value = grdProd.Rows(c).Cells("Total").FormattedValue.ToString
                f_Vendas_Add.grdProd.Refresh()
            End If

        Next

        ' Totals are recalculated before the discount is copied, the same order Procura_Orcamento
        ' uses.
        f_Vendas_Add.Calcula_Total(True, True)
        f_Vendas_Add.txtDesconto.Text = txtDesconto.Text
        f_Vendas_Add.Calcula_DescontoRS()
        f_Vendas_Add.txtObservacao.Text = txtObservacao.Text

        ' The key is kept here because the payment lookup below runs after cmdCancelar has reset
        ' this form.
        Dim varIdVenda As String = lblID.Text
        cmdCancelar.PerformClick()

        f_Pagamentos.varTela = "vendas_add"
        ' From here on, an error in any line is skipped and the next line still runs.
        On Error Resume Next
        ' The payment total is the sales form's final total, not this form's.
        f_Pagamentos.lblValorTotal.Text = f_Vendas_Add.lblTotalFinal.Text
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        ' The payments simulated on the budget are loaded under its "ORC-" key, so they carry over
        ' to the sale.
        f_Pagamentos.Procura_Pgtos("ORC-" & varIdVenda)

        f_Vendas_Add.Select()
    End Sub

#End Region


    ''' <summary>
    ''' Each of these handlers reruns the search so the list matches the filters as they change.
    ''' </summary>
    Private Sub lblCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCliente.TextChanged
        Call Processa_Orcamentos()
    End Sub


    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        Call Processa_Orcamentos()
    End Sub


    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged
        Call Processa_Orcamentos()

    End Sub

    Private Sub txtObservacaoCons_TextChanged(sender As Object, e As EventArgs) Handles txtObservacaoCons.TextChanged
        Call Processa_Orcamentos()
    End Sub

    ''' <summary>
    ''' Saves the budget, then prints it on A4 to the default printer read from configuration. If
    ''' the HTML template exists, a PDF is generated from it, printed, and the screen is cleared.
    ''' Otherwise the XML report path prints it instead. The button stays disabled while this runs,
    ''' so a second click cannot start another print.
    ''' </summary>
    Private Sub cmdImprimirA4_Click(sender As Object, e As EventArgs) Handles cmdImprimirA4.Click
        cmdImprimirA4.Enabled = False
        If Grava_Registro("Aberto") = True Then
            Dim varImpressorPadrao As String = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")

            Dim varArquivo As String = App_Path() & "\Relatorios\Orcamento\PDF2-OrcamentoA4.html"
            ' Path_Local is applied only to the existence check; GeraPDF and PDF_Print2 receive
            ' the path as built.
            If File.Exists(Path_Local(varArquivo)) Then
                Dim f_PDF As New Veltatia_PDF_Form
                f_PDF.GeraPDF(Me, varArquivo)
                AFuncoes.PDF_Print2(varArquivo, varImpressorPadrao)
                cmdCancelar.PerformClick()
                cmdImprimir.Enabled = True
                cmdImprimirA4.Enabled = True
                Exit Sub
            End If
            Application.DoEvents()

            Dim nomeArquivoXML As String = App_Path() & "\RelatoriosXML\OrcamentoA4.xml"
            Call Impressao.Imprime_PDF2PRN(nomeArquivoXML, 1, Me, "")
            cmdCancelar.PerformClick()
        End If
        cmdImprimirA4.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes the selected budget after the access check for the "Orcamento" module and a
    ''' confirmation, with No as the default answer.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If grdDet.Rows.Count = 0 Then Exit Sub
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then Exit Sub
        Dim ex As MsgBoxResult
        Dim pModulo As String = "Orcamento"

        If Usuario_Acesso(pModulo, 4, varSNO.S, "") = False Then
            Exit Sub
        End If

        ex = MsgBox("Confirma a exclusão deste orçamento ?" & vbNewLine, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmação")
        If ex = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim varId As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varCampos As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Cliente").FormattedValue & " Valor : " & grdDet.Rows(grdDet.CurrentRow.Index).Cells("TotalVenda").FormattedValue
        ' The log is written before the delete, with the client and value taken from the grid row.
        Call Grava_Log_M("Orcamentos", "Exclusão", varId, varCampos)

        Dim cSql As String = "Delete from OrcamentoC  Where Id = '" & varId & "'"
        Call Comando_SQL(cSql, False)

        ' The list is rerun so the deleted budget disappears and the total is recomputed.
        Call Processa_Orcamentos()
        LblStatus.Text = ""


    End Sub

    ''' <summary>
    ''' Opens the payments form in "orcamento_add" mode with this form's current total. The form is
    ''' reset through its cancel button and the cursor is put in the cash field. Any error from here
    ''' on is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub cmdPagamento_Click(sender As Object, e As EventArgs) Handles cmdPagamento.Click
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        f_Pagamentos.varTela = "orcamento_add"
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
        f_Pagamentos.cmdCancelar.PerformClick()
        f_Pagamentos.txtDinheiro.Select()
    End Sub

    ''' <summary>
    ''' The seller is looked up first, so lblCodVendedor is set before the search filters by it.
    ''' </summary>
    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Call Procura_Vendedor(cboVendedor.Text)
        Call Processa_Orcamentos()
    End Sub

    ''' <summary>
    ''' Finds a client by CPF. Every client field and varTyCliente are reset first, so a blank or
    ''' unknown CPF leaves no client selected. A non-blank CPF is formatted, its "." replaced by
    ''' ",", written back to the box, and looked up in clientes. A match puts the code in txtCliente
    ''' and runs Procura_Cliente.
    ''' </summary>
    Private Sub Procura_ClientePCPF()

        Dim cCPF As String = txtCPF.Text

        Dim novoCliente As New tyClientes
        ' A fresh tyClientes replaces the previous client before its fields are blanked.
        varTyCliente = novoCliente

        lblCliente.Text = ""
        txtCPF.Text = ""
        txtCliente.Text = ""

        varTyCliente.Nome = ""
        varTyCliente.CPF = ""
        varTyCliente.InscEst = ""
        varTyCliente.Endereco = ""
        varTyCliente.End_Numero = ""
        varTyCliente.End_Complemento = ""
        varTyCliente.End_Bairro = ""
        varTyCliente.End_Municipio = ""
        varTyCliente.End_UF = ""
        varTyCliente.End_CEP = ""
        varTyCliente.Telefone = ""
        varTyCliente.E_mail = ""
        varTyCliente.Municipio_Cod = ""

        If Trim(cCPF) = "" Then Exit Sub
        cCPF = AFuncoes.FormataCPFCNPJ(cCPF, "").Replace(".", ",")
        txtCPF.Text = cCPF

        Dim Msql As String = "Select codigo from clientes where CPF = @CPF "

        Dim rsADO As MySqlDataAdapter = New MySqlDataAdapter(Msql, ADOCom)
        rsADO.SelectCommand.Parameters.AddWithValue("@CPF", cCPF)
        Dim ADOrs As DataTable = New DataTable
        rsADO.Fill(ADOrs)
        If ADOrs.Rows.Count > 0 Then
            txtCliente.Text = ADOrs.Rows(0).Item("codigo").ToString
            Call Procura_Cliente()
        End If
    End Sub

    ''' <summary>
    ''' Both Enter and leaving the box run the lookup, so pressing Enter and then tabbing away looks
    ''' the client up twice.
    ''' </summary>
    Private Sub txtCPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCPF.KeyPress
        If e.KeyChar = Chr(13) Then
            Call Procura_ClientePCPF()
        End If

    End Sub

    Private Sub txtCPF_LostFocus(sender As Object, e As EventArgs) Handles txtCPF.LostFocus
        Call Procura_ClientePCPF()
    End Sub


    Private Sub chkFechados_CheckedChanged(sender As Object, e As EventArgs) Handles chkFechados.CheckedChanged
        Call Processa_Orcamentos()
    End Sub

    ''' <summary>
    ''' varVeltaTiaLocal is set just before the test, so the export always runs.
    ''' </summary>
    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        varVeltaTiaLocal = True
        If varVeltaTiaLocal Then


            Dim nomeArquivoHTML As String

            ' The form is first exported to HTML, then a PDF is built from the fixed model
            ' template and opened under the same name with .pdf.
            Call Af_html.ExpForm_to_HTML(Me)

            nomeArquivoHTML = App_Path() & "\Relatorios\PDF2-Modelo.html"
            Dim f_PDF As New Veltatia_PDF_Form
            f_PDF.GeraPDF(Me, nomeArquivoHTML)

            Abre_Documento(nomeArquivoHTML.Replace(".html", ".pdf"))

        End If

    End Sub

#Region "Totais, gravação e eventos da tela"

    ''' <summary>
    ''' Delegates all total calculations to f_Vendas_Add.Calcula_TotalGrade, passing this form's
    ''' grid and total labels along with both flags.
    ''' </summary>
    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        f_Vendas_Add.Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, txtDesconto, lblTotalServicos, lblFTotalBruto)
    End Sub

    ''' <summary>
    ''' Grava o orçamento com a situação varSituacao: cabeçalho em OrcamentoC (lblID recebe o
    ''' Id_Chave), itens em OrcamentoI ("VDC-" + Id_Chave) e, com a tela de pagamentos aberta, a
    ''' simulação de pagamento em orcamentopgtos ("ORC-" + Id_Chave), como Procura_Orcamento e
    ''' f_Pagamentos.Procura_Pgtos os leem. Um orçamento já gravado é regravado por inteiro.
    ''' </summary>
    Private Function Grava_Registro(ByVal varSituacao As String) As Boolean
        ' A row counts as an item only when it has both a code and a description. With none,
        ' nothing is written and the method returns False.
        Grava_Registro = False

        Dim varItens As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then varItens += 1
        Next
        If varItens = 0 Then
            MsgBox("Nenhum produto lançado.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' The random number gives a suffix to every key generated below, for the header, the items
        ' and the payments.
        Dim varT As New Random
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        Dim varID As String = ""

        ' The header is looked up by the key in lblID. An empty lblID, or a key that is not found,
        ' makes a new row with a new key, store, user, date and time.
        Dim da As New MySqlDataAdapter("Select * from OrcamentoC Where Id_Chave = @Id_Chave;", ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim ds As New DataTable
        Dim cb As New MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow
        If lblID.Text <> "" And ds.Rows.Count > 0 Then
            row = ds.Rows(0)
        Else
            row = ds.NewRow
            ds.Rows.Add(row)
            ' The key is yyMMdd, then HHmmss, then the milliseconds without padding, then a random
            ' 0–998. Milliseconds 7 and random 42 append "742". The item and payment keys pad both
            ' numbers to "007042".
            varID = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
            row("Id_Chave") = varID
            row("Cabin_Loja") = varVG_Empresa.CodigoLoja
            row("Cabin_Usu") = varUsuario
            row("Data") = Format(Date.Now, "yyyy-MM-dd")
            row("HoraTXT") = Format(Date.Now, "HH:mm:ss")
        End If
        row("CodigoCliente") = txtCliente.Text
        row("NomeCliente") = lblCliente.Text
        ' A name typed in txtNome replaces the name shown for the registered client.
        If txtNome.Text <> "" Then row("NomeCliente") = txtNome.Text
        row("CodigoVendedor") = lblCodVendedor.Text
        row("DataLimite") = Format(cmdDataValidade.Value, "yyyy-MM-dd")
        row("Observacao") = txtObservacao.Text
        ' A non-numeric discount leaves the column as it was. lblTotalFinal must hold a number,
        ' since CDbl is applied to it.
        If IsNumeric(txtDesconto.Text) Then row("Desconto") = CDbl(txtDesconto.Text)
        row("TotalVenda") = CDbl(lblTotalFinal.Text)
        row("Situacao") = varSituacao
        cb.GetUpdateCommand()
        ' The same Update call inserts a new row or updates the loaded one, according to the row's
        ' state.
        da.Update(ds)
        ' After an insert, lblID takes what BD_Id_Chave returns for the new key. If it is empty,
        ' the header stays saved but no items are written and the method returns False.
        If varID <> "" Then lblID.Text = BD_Id_Chave("OrcamentoC", varID)
        If lblID.Text = "" Then Exit Function

        ' Itens e pagamentos anteriores do orçamento saem antes de gravar os da tela.
        Dim varDel As New MySqlCommand("Delete from OrcamentoI Where Id_Referencia = @Id_Referencia", ADOCom)
        ' The delete uses the same "VDC-" reference Procura_Orcamento reads, so every earlier item
        ' of this budget is removed.
        varDel.Parameters.AddWithValue("@Id_Referencia", "VDC-" & lblID.Text)
        varDel.ExecuteNonQuery()

        Dim varItem As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then
                varItem += 1
                ' The key 'NovoNovoNovo' is used so the query returns an empty table that still
                ' carries OrcamentoI's columns. NewRow then has the table's schema, and the
                ' command builder can generate the insert.
                Dim daI As New MySqlDataAdapter("Select * from OrcamentoI Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsI As New DataTable
                Dim cbI As New MySqlCommandBuilder(daI)
                daI.Fill(dsI)
                Dim rowI As DataRow = dsI.NewRow
                dsI.Rows.Add(rowI)
                Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                rowI("Id_Chave") = varIDI
                rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowI("Cabin_Usu") = varUsuario
                rowI("Id_Referencia") = "VDC-" & lblID.Text
                ' Item numbers run 1, 2, 3 in grid order, skipping incomplete rows, and set the
                ' reload order.
                rowI("Item") = varItem
                rowI("CodigoProduto") = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                rowI("DescricaoComplemento") = grdProd.Rows(I).Cells("Complemento").FormattedValue.ToString
                ' A quantity or price that is not numeric is left unset in the row.
                If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) Then rowI("Quantidade") = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString)
                If IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then rowI("ValorUnitario") = CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString)
                rowI("Tabela") = grdProd.Rows(I).Cells("Promocao").FormattedValue.ToString
                ' PDesconto guarda o percentual simples (10 = 10%).
                Dim varPDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                If IsNumeric(varPDesconto) Then
                    ' A zero discount is not stored, so the budget reloads with a blank discount.
                    If CDbl(varPDesconto) <> 0 Then rowI("PDesconto") = CDbl(varPDesconto)
                End If
                cbI.GetUpdateCommand()
                daI.Update(dsI)
                BD_Id_Chave("OrcamentoI", varIDI)
            End If
        Next

        ' Payments are rewritten only while the payments form is open. Otherwise the earlier
        ' payments of this budget stay as they were.
        If f_Pagamentos.Visible = True Then Grava_Pgtos("ORC-" & lblID.Text)

        Grava_Log_M("Orcamentos", "Gravar", lblID.Text, lblTotalFinal.Text)
        Grava_Registro = True
    End Function

    ''' <summary>
    ''' Grava a simulação de pagamento da tela f_Pagamentos em orcamentopgtos com varIdReferencia
    ''' ("ORC-" + Id_Chave do orçamento ou da pré-venda), trocando a anterior.
    ''' </summary>
    Friend Shared Sub Grava_Pgtos(ByVal varIdReferencia As String)
        ' Being Shared, this runs without a budget form and works only from its argument and
        ' f_Pagamentos. Every payment row under the reference is deleted, then each grid row is
        ' inserted whose description is neither blank nor "Troco" and whose value is numeric.
        Dim varT As New Random
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        Dim varDel As New MySqlCommand("Delete from orcamentopgtos Where Id_Referencia = @Id_Referencia", ADOCom)
        varDel.Parameters.AddWithValue("@Id_Referencia", varIdReferencia)
        varDel.ExecuteNonQuery()
        For x As Integer = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
            Dim varDescricao As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString
            If varDescricao <> "" And varDescricao <> "Troco" And IsNumeric(f_Pagamentos.grdPgtos.Rows(x).Cells("Valor").FormattedValue.ToString) Then
                Dim daP As New MySqlDataAdapter("Select * from orcamentopgtos Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsP As New DataTable
                Dim cbP As New MySqlCommandBuilder(daP)
                daP.Fill(dsP)
                Dim rowP As DataRow = dsP.NewRow
                dsP.Rows.Add(rowP)
                Dim varIDP As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                rowP("Id_Chave") = varIDP
                rowP("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowP("Cabin_Usu") = varUsuario
                rowP("Id_Referencia") = varIdReferencia
                rowP("CodigoLoja") = varVG_Empresa.CodigoLoja
                rowP("CodigoPagamento") = f_Pagamentos.grdPgtos.Rows(x).Cells("Codigo").FormattedValue.ToString
                rowP("DescricaoPagamento") = varDescricao
                rowP("tipocd") = f_Pagamentos.grdPgtos.Rows(x).Cells("CD").FormattedValue.ToString
                rowP("Valor") = CDbl(f_Pagamentos.grdPgtos.Rows(x).Cells("Valor").FormattedValue.ToString)
                ' The interest shown on the payments form is copied into each payment row.
                If IsNumeric(f_Pagamentos.lblJuros.Text) Then rowP("Juros") = CDbl(f_Pagamentos.lblJuros.Text)
                ' A prazo: vencimentos e valores em pares "data|valor|", como Procura_Pgtos os lê.
                If rowP("CodigoPagamento").ToString = "Prz" Then
                    ' Two installment rows give a string of the form "due|value|due|value|". Rows
                    ' with no due date are left out.
                    Dim varParcelas As String = ""
                    For v As Integer = 0 To f_Pagamentos.grdVencimentos.Rows.Count - 1
                        If f_Pagamentos.grdVencimentos.Rows(v).Cells("Vencimento").FormattedValue.ToString <> "" Then
                            varParcelas &= f_Pagamentos.grdVencimentos.Rows(v).Cells("Vencimento").FormattedValue.ToString & "|" & f_Pagamentos.grdVencimentos.Rows(v).Cells("ValorPrazo").FormattedValue.ToString & "|"
                        End If
                    Next
                    rowP("Parcelas") = varParcelas
                End If
                cbP.GetUpdateCommand()
                daP.Update(dsP)
                BD_Id_Chave("orcamentopgtos", varIDP)
            End If
        Next
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' A tela é limpa só depois de gravar; com falha os dados continuam na tela.
        cmdGravar.Enabled = False
        If Grava_Registro("Aberto") Then cmdCancelar.PerformClick()
        cmdGravar.Enabled = True
    End Sub

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    ''' <summary>
    ''' Dragging the borderless window: the offset between the cursor and the window's corner is
    ''' stored on mouse down. On move it is subtracted from the cursor position, so the window
    ''' follows the cursor while drag stays true.
    ''' </summary>
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    Private Sub grdProd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing
        Dim varNomeCol As String = grdProd.Columns(grdProd.CurrentCell.ColumnIndex).Name
        Dim txt As TextBox = TryCast(e.Control, TextBox)
        ' Editors that are not text boxes get none of these key handlers.
        If txt Is Nothing Then Exit Sub

        ' A grade usa sempre a mesma caixa de edição, por isso o evento sai antes de entrar.
        RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress
        If varNomeCol = "Quantidade" Or varNomeCol = "ValorUnitario" Or varNomeCol = "Desconto" Then
            AddHandler txt.KeyPress, AddressOf txtEdit_Keypress
        End If

        ' The code columns get the "*" quantity shortcut and grdProd_KeyDown. Removing both
        ' handlers first keeps them from being attached twice to the reused box.
        RemoveHandler txt.KeyPress, AddressOf txtEventosKey_Keypress
        RemoveHandler txt.KeyDown, AddressOf grdProd_KeyDown
        If varNomeCol = "CodigoProduto" Or varNomeCol = "CodBarras" Then
            AddHandler txt.KeyPress, AddressOf txtEventosKey_Keypress
            AddHandler txt.KeyDown, AddressOf grdProd_KeyDown
        End If
    End Sub

    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)
        ' Só números, backspace, "." e ","; o "." vira ",".
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then e.KeyChar = ","
            ' Handled set to True drops the key. For example, typing "12.5" enters "12,5", and
            ' letters are ignored.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtEventosKey_Keypress(sender As Object, e As KeyPressEventArgs)
        ' "3*" num código passa a ser a quantidade da linha (texto não numérico dá 1).
        If e.KeyChar.ToString = "*" Then
            Dim varText As String = sender.text
            If Not IsNumeric(varText) Then varText = "1"
            ' The barcode cell is cleared as well, even when the quantity was typed in the code
            ' column. "*" itself never reaches the box, so typing "3*" leaves the box empty with
            ' quantity 3.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varText
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
            sender.text = ""
            e.Handled = True
        End If
    End Sub

#End Region


End Class
