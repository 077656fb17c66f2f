' Handles the sale form's item grid and its footer discount, and the cancel, print and voucher
' actions. Grid edits flow through grdProd_CellEndEdit, which normalises the edited cell, may look
' up the product and then calls Calcula_Total to refresh the totals. Cancelling and item deletion
' both go through f_Login, which reports success through LblOK, unless varCancelaVenda or
' varCancelaItem lets them skip it. cmdImprimir_Click checks the notice level, validates, records
' the sale and prints it, and on the MEI path it clears the form again through Cancelar.
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO.Ports
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    Private Sub grdProd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        ' Linha_Nova_Depois receives the grid, the event data and this handler's own address; when
        ' it returns True, none of the column logic below runs.
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim Coluna As Integer = e.ColumnIndex
        Dim ColunaName As String = grdProd.Columns(Coluna).Name
        Dim Calcula As Boolean = True
        If ColunaName = "CodBarras" Then
            ' A barcode entry containing "*" is taken as a quantity, not a code: "3*" sets
            ' Quantidade to 3, a non-numeric prefix falls back to 1, and the handler exits without
            ' recalculating totals. The check reads the barcode cell by name and the lookup below
            ' reads index 3, so reordering grid columns changes what the lookup reads.
            If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString, "*") Then
                Dim Qtd As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
                ' The last character is dropped, so the asterisk must come last: "12*" leaves
                ' "12", while "*3" leaves "*", which is not numeric and falls back to 1.
                Qtd = LeftPN(Qtd, Len(Qtd) - 1)
                If Not IsNumeric(Qtd) Then Qtd = "1"
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = Qtd
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                Exit Sub
            End If
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells(3).FormattedValue.ToString <> "" Then
                ' The code found for the barcode is written into CodigoProduto before
                ' Procura_Produto runs, so the barcode path and a direct code entry end in the
                ' same product lookup.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells(3).FormattedValue.ToString)
                Procura_Produto()
            Else
                ' An empty barcode cell changes nothing on the row, so the totals are not
                ' recalculated.
                Calcula = False
            End If
        End If
        If ColunaName = "CodigoProduto" Then
            Procura_Produto()
            ' If the product lookup leaves CodigoProduto empty, the row has no product and the
            ' total step at the end is skipped.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString = "" Then Calcula = False
        End If
        If ColunaName = "ValorUnitario" Then
            ' Non-numeric text is replaced with 0 first so FormatMoeda always receives a number;
            ' for example, "abc" ends as the formatted zero amount.
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue, "")
        End If
        If ColunaName = "Desconto" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = 0
            ' Multiplying the formatted text by 1 turns it into a number, which is then shown with
            ' one decimal, so 5 becomes 5,0 under the comma-decimal culture the form uses.
            ' Clearing txtDescP drops any footer percentage once an item discount is typed.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = Format(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue * 1, "0.0")
            txtDescP.Text = ""
        End If
        If ColunaName = "Quantidade" Or ColunaName = "ValorUnitario" Or ColunaName = "Desconto" Then
            ' A row with no Descricao has no product. Editing its quantity, price or discount
            ' removes the row instead of keeping a value that has no item.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                If Not (grdProd.CurrentRow.IsNewRow) Then
                    Try
                        ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                        Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                        ' The removal is posted with BeginInvoke and runs after this handler
                        ' returns. The Index >= 0 test skips a row that is no longer in the grid,
                        ' because a detached row reports -1. After the removal, the last row's
                        ' second column becomes current and the totals are recalculated.
                        BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total(True, True)))
                        ' The caret moves to the next row's barcode cell right away. If there is
                        ' no next row, the exception that raises is caught and the edit ends
                        ' without moving.
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells("CodBarras")
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

        If ColunaName = "BaseICMSValor" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").FormattedValue.ToString) Then
                ' Unlike ICMS below, a non-numeric base or tax amount is left empty rather than
                ' set to 0, so an empty cell and a zero cell stay distinct.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").Value = ""
            Else
                ' CDbl parses the text and "0.00" fixes two decimals in the current culture, so
                ' 12,5 becomes 12,50.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").FormattedValue), "0.00")
            End If
        End If
        If ColunaName = "BaseST" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").FormattedValue), "0.00")
            End If
        End If
        If ColunaName = "ValorICMSST" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").FormattedValue), "0.00")
            End If
        End If
        If ColunaName = "ICMS" Then
            ' ICMS is only forced to 0 when it is not numeric; a valid value keeps whatever number
            ' of decimals was typed.
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = 0
        End If
        If ColunaName = "ValorIPI" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").FormattedValue), "0.00")
            End If
        End If
        ' The totals are recalculated once for every column edited here, except when an earlier
        ' branch cleared Calcula or returned before this point.
        If Calcula = True Then Calcula_Total(True, True)
    End Sub

    Private Sub txtDesconto_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDesconto.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Invalid text becomes "0,00" before formatting, so Calcula_DescontoRS always reads a
            ' money value after Enter.
            If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
            txtDesconto.Text = FormatMoeda(txtDesconto.Text, "")
            Calcula_DescontoRS()
            ' The whole text is selected so the next keystroke replaces the discount instead of
            ' appending to it.
            txtDesconto.SelectAll()

        End If

    End Sub
    Private Sub txtDesconto_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDesconto.LostFocus
        ' Leaving the field recalculates the discount but does not normalise invalid text the way
        ' Enter does.
        Calcula_DescontoRS()
    End Sub

    Private Sub txtDesconto_TextChanged(sender As Object, e As EventArgs) Handles txtDesconto.TextChanged
        ' TextBoxMoeda runs on every change and receives the text box itself as sender.
        TextBoxMoeda(sender)
    End Sub

    Public Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' When varCancelaVenda is set, cancelling needs no authorisation. Otherwise f_Login is
        ' shown modally for the "CO-CancelamentoVenda" permission, and only the text "OK" in LblOK
        ' counts as approval.
        If Not varCancelaVenda Then
            f_Login.Login_Autorizar("CO-CancelamentoVenda")
            f_Login.ShowDialog()
            If f_Login.LblOK.Text <> "OK" Then
                MsgBox("Cancelamento não autorizado.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
            f_Login.Dispose()
        End If
        Cancelar()

    End Sub
    Sub Cancelar()

        ' Confirmation is asked only when the sale has a positive total, has not yet been recorded
        ' (LblGravada hidden) and the system version differs from the one excluded here; in any
        ' other case the form is cleared at once.
        If LblTotalFinal.Text * 1 > 0 And LblGravada.Visible = False And BancoDados.varSistemaVersao <> "cusco" Then
            Dim Confirma As MsgBoxResult = MsgBox("Tem certeza que deseja cancelar esta venda ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Cancelamento")
            If Confirma = MsgBoxResult.No Then Exit Sub
        End If
        tab1.SelectedIndex = 0
        tabNFe.SelectedIndex = 0
        Dim varPlaca As String
        Dim varDataSaida As Date
        Dim varHoraSaida As String
        Dim varCodigoOperacao As String
        ' Each status text paired with DoEvents repaints the label, so the stage reached stays
        ' visible while the form is cleared.
        LblStatus.Text = "Limpando tela .. 1" : Application.DoEvents()
        ' Plate, exit date and exit hour are saved before LimpaForm wipes the form, and they are
        ' restored below only when varTranspEditado is set.
        varPlaca = txtPlaca.Text
        varDataSaida = cmdDataSaida.Value
        varHoraSaida = cboHoraSaida.Text
        varCodigoOperacao = lblCodigoOperacao.Text
        DesabilitaControles(True, True)
        LblStatus.Text = "Limpando tela .. 2" : Application.DoEvents()
        ' Como em f_Condicional_Add: no Mono, limpar a grade com uma edição aberta deixa nela um índice velho.
        grdProd.CancelEdit()
        LimpaForm(Me, True, True, True, True)
        LblStatus.Text = "Limpando tela .. 3" : Application.DoEvents()
        fraEnd.Visible = False
        fraDep.Visible = False
        LblContasVencidas.Visible = False
        LblCredSusp.Visible = False
        LblCredSusp.ForeColor = Color.Yellow
        cboReferente.Enabled = True
        ' Procura_Cliente(1) reloads the customer after the clearing, as it does when the customer
        ' field is confirmed.
        Procura_Cliente(1)
        LblStatus.Text = "Limpando tela .. 4" : Application.DoEvents()
        ' The product-registration permission is read again into varAcessoProdutos for the next
        ' sale.
        Usuario_Acesso("CadastroProdutos", varAcessoProdutos, varSNO.N, "")
        If varTranspEditado = True Then
            txtPlaca.Text = varPlaca
            cmdDataSaida.Value = varDataSaida
            cboHoraSaida.Text = varHoraSaida
        End If
        lblID.Text = ""
        lblIDFiscalC.Text = ""
        LblPreVenda.Visible = False
        LblDescAuto.Visible = False
        varProcurandoVenda = False
        Label50.Visible = False
        lblFTotalBruto.Visible = False
        txtDesconto.Text = "0,00"
        txtDescP.Text = ""
        lblTotalFinal.Text = "0,00"
        lblTotalServicos.Text = "0,00"
        LblStatus.Text = "Limpando tela .. 5" : Application.DoEvents()
        Try
            grdProd.Select()
        Catch ex As Exception
            LblStatus.Text = ex.Message
            Application.DoEvents()
            ' A failure is shown in the status label and held for five seconds before clearing
            ' continues; the 7- and 6- prefixes below mark which step failed.
            TempoMilisec(5000, True)
        End Try

        Try
            grdProd.CurrentCell = grdProd.Rows(0).Cells("CodBarras")
        Catch ex As Exception
            LblStatus.Text = "7-" & ex.Message
            Application.DoEvents()
            TempoMilisec(5000, True)
        End Try
        ' The operation code is read from configuration with "001" as the default, and
        ' Procura_Operacao then loads that operation.
        lblCodigoOperacao.Text = Config_VeltaTia("VendaOperacaoPadrao", "001", True, False, "*", "")
        Procura_Operacao()
        txtOperacao.Visible = False
        ' The NFC-e series is taken from the cashier number shown in LblCaixa.
        BancoDados.varGSerieNFCe = LblCaixa.Text * 1
        ' When the salesperson frame is hidden, the logged-in user is set as the salesperson.
        If fraVendedor.Visible = False Then lblVendedor.Text = f_Principal.lblUsuarioNome.Text
        LblStatus.Text = "Limpando tela .. 6" : Application.DoEvents()
        Dim varPadraoBD As String = f_Sobre.lblPadraoBD.Text
        Try
            f_Pagamentos.Close()
        Catch ex As Exception
            LblStatus.Text = "6-" & ex.Message
            Application.DoEvents()
            TempoMilisec(5000, True)
        End Try
        LblStatus.Text = "Limpando tela .. 7a" : Application.DoEvents()
        Application.DoEvents()
        LblStatus.Text = "Limpando tela .. 8" : Application.DoEvents()
        LblGravada.Visible = False
        cmdContigencia.Visible = False
        cmdImprimir.Enabled = True
        txtObservacao.Enabled = True
        txtDesconto.Enabled = True
        txtDescP.Enabled = True
        grdProd.Enabled = True
        cmdGravar.Enabled = True
        cboVendedor.Enabled = True
        cboPagamento.SelectedIndex = 0
        cboFrete.SelectedIndex = 3
        LblStatus.Text = "Limpando tela .. 8.1" : Application.DoEvents()
        ' The document type comes from configuration for this store, with the type currently shown
        ' as the fallback.
        cboTipoNF.Text = Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, False, varVG_Empresa.CodigoLoja, "")
        cboTipoNF.Enabled = True
        LblStatus.Text = "Limpando tela .. 9" : Application.DoEvents()
        ' The next NF-e and NFC-e numbers are read again so the new sale shows current numbers.
        NumeroNFe()
        NumeroNFCe()

        LblStatus.Text = "Limpando tela .. 10" : Application.DoEvents()
        LblNumeroDoc.Text = "-"
        cboReferente.SelectedIndex = 0
        LblNFeEmitida.Text = "-"
        LblStatus.Text = ""
        lblChave.Text = ""
        ' The SEFAZ variables of the previous document are cleared so none of that result carries
        ' into the next sale.
        varSEFAZ_TipoDoc = ""
        varSEFAZ_Retorno = ""
        varSEFAZ_Situacao = ""
        varSEFAZ_Mensagem = ""
        varSEFAZ_DataAutorizacao = ""
        varSEFAZ_NProtocolo = ""
        cboTabela.SelectedIndex = 0
        ' The tax columns are hidden again; grdProd_KeyDown reads the visibility of ValorIPI to
        ' decide whether a recorded sale may lose items.
        grdProd.Columns("BaseICMSValor").Visible = False
        grdProd.Columns("ICMS").Visible = False
        grdProd.Columns("BaseST").Visible = False
        grdProd.Columns("ValorICMSST").Visible = False
        grdProd.Columns("ValorIPI").Visible = False
        If cboVendedor.Visible Then cboVendedor.Select()
        LblStatus.Text = "OK.."

    End Sub
    Private Sub Foca_grdProdutos()
        Try
            ' The last row's barcode cell becomes current; any failure is ignored and focus stays
            ' where it was.
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells("CodBarras")
            grdProd.Select()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtCliente_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter and leaving the field both run the same customer lookup.
            Procura_Cliente(1)
            txtCliente.SelectAll()
        End If

    End Sub
    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente(1)
    End Sub
    Private Sub grdProd_KeyDown(sender As Object, e As KeyEventArgs) Handles grdProd.KeyDown
        'Grade de produtos ==================
        If e.KeyCode = Keys.Delete Then
            ' Once the sale is recorded, Delete is blocked unless the ValorIPI column is visible.
            If LblGravada.Visible = True And grdProd.Columns("ValorIPI").Visible = False Then
                Exit Sub
            Else
                ' varCancelaItem allows removal without authorisation; otherwise f_Login must
                ' return "OK" for "CO-CancelamentoItemVenda". The new-row placeholder is never
                ' removed, and each removal recalculates the totals.
                If varCancelaItem = True Then
                    'Exclui direto sem autorização
                    If Not (grdProd.CurrentRow.IsNewRow) Then
                        grdProd.Rows.Remove(grdProd.CurrentRow)
                        Calcula_Total(True, True)
                    End If
                Else
                    f_Login.Login_Autorizar("CO-CancelamentoItemVenda")
                    f_Login.ShowDialog()
                    If f_Login.LblOK.Text <> "OK" Then
                        MsgBox("Cancelamento não autorizado.", MsgBoxStyle.Information, "Aviso")
                        Exit Sub
                    End If
                    f_Login.Dispose()
                    If Not (grdProd.CurrentRow.IsNewRow) Then
                        grdProd.Rows.Remove(grdProd.CurrentRow)
                        Calcula_Total(True, True)
                    End If
                End If

            End If

        End If

        ' The keys below act on whatever cell is current, including after a Delete has just
        ' removed a row.
        Dim Coluna As Integer = grdProd.CurrentCell.ColumnIndex
        Dim ColunaName As String = grdProd.Columns(Coluna).Name

        If ColunaName = "ValorUnitario" Then
            If e.KeyCode = Keys.V Then
                ' V restores the price from the ValorCadastro cell, recalculates the totals and
                ' moves to Descricao.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCadastro").FormattedValue
                Calcula_Total(True, True)
                grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao")
            End If
            If e.KeyCode = Keys.P Then
                ' P reruns the product lookup only when the price cell has this exact highlight
                ' colour; in either case the caret then moves to Descricao.
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = Color.FromArgb(250, 215, 100) Then
                    Procura_Produto()
                End If
                grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao")
            End If
        End If

        If ColunaName = "Presente" Then
            ' S, numpad 1 or X marks the item as a gift with "[X]"; N, numpad 0 or Space clears
            ' it.
            If e.KeyCode = Keys.S Or e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.X Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Presente").Value = "[X]"
            If e.KeyCode = Keys.N Or e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.Space Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Presente").Value = ""
        End If
        ' F12 opens the cash drawer from any cell, after showing the status.
        If e.KeyCode = Keys.F12 Then
            LblStatus.Text = "Abrir gaveta.." : Application.DoEvents()
            Fiscal_NFe.ECF_Abre_Gaveta()
        End If
    End Sub
    Public Sub cmdImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        Me_Verifica_Internet()
        'Grava registro e manda cupom para impressora
        If txtObservacao.Text = "p" Then varVeltaTiaLocal = False
        ' "N" means no notice. A2 and B1 show a notice and let printing continue, while B2 and B3
        ' show one and stop. Any other value goes on without a message.
        If varVG_RegistroTAviso <> "N" Then
            If varVG_RegistroTAviso = "A2" Then
                MsgBox(varVGAviso2, MsgBoxStyle.Critical, "Aviso")
            End If
            If varVG_RegistroTAviso = "B1" Then
                MsgBox(varVGAviso2, MsgBoxStyle.Critical, "Aviso")
            End If
            If varVG_RegistroTAviso = "B2" Then
                MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
                Exit Sub
            End If
            If varVG_RegistroTAviso = "B3" Then
                MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
                Exit Sub
            End If
        End If
        If varVeltaTiaLocal = True Then
            If f_Sobre.LblModo.Text <> "Testes" And cWinInfo.GetNomeComputador() <> "PC-DEV01" Then
            End If
        End If

        ' Under the MEI regime the sale is validated with "G", recorded and printed as a
        ' non-fiscal document, and the form is then cleared for the next sale.
        If varVG_Empresa.RegimeApuracao = "MEI" Then

            If Confere_Dados("G") = False Then Exit Sub
            If Grava_Registro("") = True Then
                Imprime_Doc_N_Fiscal_MEI()
                Cancelar()
            End If
            Exit Sub

        End If
        ' Businesses in SC may only issue the "Nota Fiscal" type here; any other type stops before
        ' validation.
        If varVG_Empresa.UF = "SC" Then
            If cboTipoNF.Text <> "Nota Fiscal" Then
                MsgBox("Operação " & cboTipoNF.Text & " com rejeição para o estado de SC.", MsgBoxStyle.Critical, "Aviso de rejeição")
                Exit Sub
            End If
        End If

        If Confere_Dados("NF") = True Then
            If Grava_Registro("") = True Then
                ImprimeDocumento()
            Else
                ' A failed recording is logged both locally and remotely with the document number,
                ' series and total.
                Grava_Log_M("Vendas", "GravarErro", LblNumeroDoc.Text & varGSerieNFCe, lblTotalFinal.Text)
                Grava_Log_Net("Vendas", "Erro ao gravar Venda", lblID.Text, LblNumeroDoc.Text & "." & varGSerieNFCe & " - " & lblTotalFinal.Text)
            End If
        End If
        Try
            ' Whatever the result, the form is shown again and the caret goes back to the first
            ' row's barcode cell.
            Me.Show()
            Application.DoEvents()
            grdProd.CurrentCell = grdProd.Rows(0).Cells("CodBarras")
            grdProd.Select()
        Catch ex As Exception

        End Try

    End Sub
    Public Sub Imprime_ValeCredito()
        ' With "SPD-Ativo" at "1", which is also its default, the voucher is offered only for the
        ' "Nota Fiscal" type.
        If Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "") = "1" Then
            If cboTipoNF.Text <> "Nota Fiscal" Then Exit Sub
        End If
        Dim Confirma As MsgBoxResult = MsgBox("Deseja imprimir o Vale Crédito ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação de impressão")
        If Confirma = MsgBoxResult.No Then Exit Sub
        Dim ImpVarPadrao As String = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        Dim NomeHTML As String = App_Path() + "\Relatorios\Caixa\PDF2-ValeCredito.html"
        ' If the PDF template exists, the voucher is made and printed as a PDF on the configured
        ' printer. Otherwise it is built from an HTML template and printed through WebPrint.
        If File.Exists(Path_Local(NomeHTML)) Then
            Dim AFPDF As New Veltatia_PDF_Form
            AFPDF.GeraPDF(Me, NomeHTML)
            AFPDF.PDF_Open(NomeHTML)
            AFPDF.PDF_Print(NomeHTML, ImpVarPadrao)
        Else
            ' The configured printer becomes the default first, followed by a short pause before
            ' the page is built.
            If ImpVarPadrao <> "" Then DefineImpressoraPadrao(ImpVarPadrao)
            Application.DoEvents()
            TempoMilisec(500, True)
            Dim Arq As String = App_Path() & "\Relatorios\Caixa\" & "Rel-ValeCredito.html"
            ' Form_to_HTML fills the template from the form into Arq, and the placeholders are
            ' then replaced in the text that is read back.
            Form_to_HTML(Me, App_Path() & "\Relatorios\Caixa\" & "ValeCredito.html", Arq, "", "")
            Dim ConteudoHTML As String = File.ReadAllText(Arq, System.Text.Encoding.Default)
            Dim VarHoraAtual As String = Format(Date.Now, "dd/MM/yy") & " " & Format(Date.Now, "HH:mm")
            ConteudoHTML = HTMLSetValue(ConteudoHTML, "#DataEmissao", VarHoraAtual)
            ConteudoHTML = HTMLSetValue(ConteudoHTML, "#TotalFinal", lblTotalFinal.Text)
            ConteudoHTML = HTMLSetValue(ConteudoHTML, "#NFe", LblProximaNFe.Text)
            ConteudoHTML = HTMLSetValue(ConteudoHTML, "#DataNFe", Format(Date.Now, "dd/MM/yyyy"))
            ' The authentication code joins the current time down to milliseconds, the user code
            ' and the cashier number, and ends with a random four-digit part.
            ConteudoHTML = HTMLSetValue(ConteudoHTML, "#Autenticacao", Format(Date.Now, "yyyyMMddHHmmss") & Format(Date.Now.Millisecond, "000") & "." & f_Principal.lblUsuarioCod.Text & LblCaixa.Text & "." & Format(Randomize(1, 9999), "0000"))
            Try
                ' The old file is deleted and rewritten with the replaced text; a write error is
                ' shown and printing still goes ahead.
                If IO.File.Exists(Path_Local(Arq)) Then Kill(Path_Local(Arq))
                IO.File.WriteAllText(Arq, ConteudoHTML, System.Text.Encoding.Default)
            Catch ex As Exception
                MsgBox("Erro : " & ex.Message)
            End Try
            WebPrint(Me, Arq)

        End If
    End Sub
    Public Sub Imprime_ContraVale()
        ' The PDF is generated from the HTML template and then printed from the file with the same
        ' base name and a .PDF extension.
        GeraPDF(Me, App_Path() + "\Relatorios\Caixa\PDF-ContraVale.html", False)
        PDF_Print2(App_Path() + "\Relatorios\Caixa\PDF-ContraVale.PDF", "")
    End Sub
End Class
