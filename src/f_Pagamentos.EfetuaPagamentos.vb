' Records the payments for one sale or cash operation: cash (optionally in a foreign currency),
' card, cheque and customer credit. Each payment adds a row to grdPgtos. Calcula_Troco then totals
' the rows against the total plus surcharge and updates the remaining amount and the change. Once
' the amount due is covered, Executa_Comando hands control back to the calling screen, chosen by
' varTela and LblComando, to save, print or confirm. The Limpa_ routines reset the grid and
' fields, keeping or zeroing the total, the command and the document.
Imports MySql.Data.MySqlClient

Partial Public Class f_Pagamentos
    Inherits Form


    Private Sub txtDinheiro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDinheiro.KeyPress

        ' Letter shortcuts in the cash box switch payment type. "c" or "C" opens the card tab and
        ' "q" or "Q" runs cmdPagamentoC_Click.
        If (e.KeyChar = "c" Or e.KeyChar = "C") Then
            cmdPagamentoT_Click()
        End If
        If (e.KeyChar = "q" Or e.KeyChar = "Q") Then
            cmdPagamentoC_Click()
        End If
        ' Enter with an empty box while the command is "Gravar" saves directly. The empty text
        ' then fails IsNumeric and leaves, so no cash row is added. A numeric amount is formatted,
        ' posted and reselected so the next entry replaces it.
        If e.KeyChar = Chr(13) Then
            If txtDinheiro.Text = "" And LblComando.Text = "Gravar" Then
                Executa_Comando()
            End If
            If Not IsNumeric(txtDinheiro.Text) Then Exit Sub
            txtDinheiro.Text = FormatCurrency(txtDinheiro.Text)
            Efetua_Pagamento_Dinheiro()
            txtDinheiro.SelectAll()
        End If
    End Sub


    Private Sub txtDinheiro_TextChanged(sender As Object, e As EventArgs) Handles txtDinheiro.TextChanged
        TextBoxMoeda(sender)
    End Sub

    ''' <summary>
    ''' Fills the card-brand combo from cartoes, taking rows whose Ativo is 1 or null. Each item is
    ''' the description, a long run of spaces with a middle dot, then CodigoBandeira, so the code
    ''' stays at the end of the item text.
    ''' </summary>
    Private Sub Carrega_Cartoes()
        Dim intCont As Integer
        Dim tEspaco As String = "                                            ·"
        Dim strSql = "Select * from cartoes Where Ativo = 1 or ativo is null"
        Dim MyADODataAdapter = New MySqlDataAdapter(strSql, ADOCom)
        Dim MyADODataset As New DataTable
        MyADODataAdapter.Fill(MyADODataset)
        cboBandeira.Items.Clear()
        For intCont = 0 To MyADODataset.Rows.Count - 1
            cboBandeira.Items.Add(MyADODataset.Rows(intCont)("Descricao").ToString & tEspaco & MyADODataset.Rows(intCont)("CodigoBandeira").ToString())
        Next

    End Sub

    ''' <summary>
    ''' Recomputes received, remaining and change from the grid and triggers the final command when
    ''' the sale is covered. Example: total 100,00, surcharge 0 and cash rows of 120,00 give change
    ''' 20,00, an empty remaining amount and a change row of -20.00. Rows of 80,00 give remaining
    ''' 20,00, which is copied into the cash and card boxes as the suggested next amount.
    ''' </summary>
    Sub Calcula_Troco(Optional varTrocoMoeda As String = "")
        Dim valor_recebido As Double = 0
        Dim varValorPagar As Double
        Dim intTroco As Integer

        '-------- Somando os valores Recebidos por todos os pagamentos
        For intCont As Integer = 0 To grdPgtos.Rows.Count - 1
            ' Only ValorOriginal is summed, and non-numeric cells are skipped. The change row is
            ' added with three values and the cash, cheque and credit rows with four, so its
            ' negative amount does not reduce the received total on later recalculations.
            If IsNumeric(grdPgtos.Rows(intCont).Cells("ValorOriginal").FormattedValue.ToString) Then
                valor_recebido += CDbl(grdPgtos.Rows(intCont).Cells("ValorOriginal").FormattedValue.ToString) * 1
            End If
        Next
        '---------
        If grdPgtos.Rows.Count > 0 Then
            grdPgtos.CurrentCell = grdPgtos.Rows(grdPgtos.Rows.Count - 1).Cells(1)
        End If
        ' Blank or invalid labels become zero so the CDbl conversions below cannot fail.
        If Not IsNumeric(lblJuros.Text) Then lblJuros.Text = "0"
        If Not IsNumeric(lblValorTotal.Text) Then lblValorTotal.Text = "0,00"


        varValorPagar = CDbl(lblValorTotal.Text)
        ' The amount due includes the card surcharge placed in lblJuros by
        ' Calcula_Cartao_Acrescimo.
        varValorPagar = (CDbl(lblValorTotal.Text) * 1) + (CDbl(lblJuros.Text) * 1)

        If valor_recebido >= varValorPagar * 1 Then
            lblTroco.Text = FormatMoeda(valor_recebido - varValorPagar, "")
            lblValorPagar.Text = ""
        Else
            lblValorPagar.Text = FormatMoeda(varValorPagar - valor_recebido, "")
            lblTroco.Text = ""
            txtDinheiro.Text = lblValorPagar.Text
            txtCartaoValor.Text = lblValorPagar.Text
        End If
        lblTrocoCheque.Text = lblTroco.Text

        ' Only one change row is kept. An existing "Troco" row is updated in place and otherwise a
        ' new one is appended, and intTroco ends up pointing at it.
        intTroco = -1
        If IsNumeric(lblTroco.Text) Then
            If CDbl(lblTroco.Text) * 1 > 0 Then
                Dim varTroco As String = Format(CDbl(lblTroco.Text) * -1, "0.00")
                For intCont As Integer = 0 To grdPgtos.RowCount - 1
                    If grdPgtos.Rows(intCont).Cells("Descricao").FormattedValue.ToString = "Troco" Then
                        intTroco = intCont
                        Exit For
                    End If
                Next
                If intTroco = -1 Then
                    grdPgtos.Rows.Add("Din", "Troco", varTroco)
                    intTroco = grdPgtos.Rows.Count - 1
                Else
                    grdPgtos.Rows(intTroco).Cells("Valor").Value = varTroco
                End If
                grdPgtos.Refresh()
            End If
        End If

        '-------------------------------------------------------------------------------------
        '------------------------------------Conta Vale---------------------------------------
        For intCont As Integer = 0 To grdPgtos.Rows.Count - 1
            ' When any row's code starts with "Cvn", the change row is recoded as a contra-vale.
            ' This happens only if a change row was found or created in this call.
            If LeftPN(grdPgtos.Rows(intCont).Cells("Codigo").FormattedValue.ToString, 3) = "Cvn" Then
                If intTroco <> -1 Then
                    grdPgtos.Rows(intTroco).Cells("Codigo").Value = "ContraVale"
                    grdPgtos.Rows(intTroco).Cells("Descricao").Value = "Contra-vale"
                End If
            End If
        Next
        '-------------------------------------------------------------------------------------

        LblValorPago.Text = valor_recebido
        ' A foreign-currency payment passes its change in that currency, shown and used by the
        ' save or print below; the change row above stays in reais.
        If varTrocoMoeda <> "" Then lblTroco.Text = varTrocoMoeda
        ' A fully covered payment immediately triggers the save, print or confirm step.
        If valor_recebido >= varValorPagar * 1 Then Executa_Comando()
    End Sub

    ''' <summary>
    ''' Runs the caller's final action. For vendas_add the button click is deferred with BeginInvoke
    ''' so it runs after the current handler returns. The form stays disabled until then to block
    ''' repeated Enter presses. For caixa_fd the confirm runs synchronously and this screen closes.
    ''' </summary>
    Sub Executa_Comando()
        If varTela = "vendas_add" Then
            If LblComando.Text = "Imprimir" Then
                Me.Enabled = False
                ' A impressão roda depois que este tratador voltou: ela termina em Cancelar, que fecha esta tela.
                BeginInvoke(New MethodInvoker(Sub()
                                               f_Vendas_Add.cmdImprimir.PerformClick()
                                               If Not Me.IsDisposed Then Me.Enabled = True
                                           End Sub))
            End If
            If LblComando.Text = "Gravar" Then
                ' The change is announced before saving, but only when it is numeric and non-zero.
                If IsNumeric(lblTroco.Text) Then
                    If CDbl(lblTroco.Text) * 1 = 0 Then
                    Else
                        MsgBox("TROCO : " & lblTroco.Text, vbInformation + vbOKOnly, "Gravando")
                    End If
                End If
                Me.Enabled = False
                BeginInvoke(New MethodInvoker(Sub()
                                               f_Vendas_Add.cmdGravar.PerformClick()
                                               If Not Me.IsDisposed Then Me.Enabled = True
                                           End Sub))
            End If
        End If

        If varTela = "caixa_fd" Then
            f_Caixa_FD_Cad.cmdConfirma.PerformClick()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds a cash payment after two checks. A foreign-currency amount must cover the remaining
    ''' amount, and in a sale any product discount above the cash limit needs an authorization.
    ''' varDescAutorizado lets a caller skip the discount check.
    ''' </summary>
    Sub Efetua_Pagamento_Dinheiro(Optional varDescAutorizado As Boolean = False)
        Dim strCod As String = "DescontoVenda"

        If cboMoedas.Visible Then
            If cboMoedas.SelectedIndex > 0 Then
                ' The typed foreign amount is compared directly with the remaining amount label.
                ' For example, remaining 50,00 with 40 typed is rejected.
                If IsNumeric(lblValorPagar.Text) AndAlso CDbl(txtDinheiro.Text) * 1 < CDbl(lblValorPagar.Text) * 1 Then
                    MsgBox("Valor em moeda estrangeira deve ser igual ou maior que o valor total compra.", vbOKOnly + vbInformation, "Aviso")
                    Exit Sub
                End If
            End If
        End If

        If varTela = "vendas_add" And Not varDescAutorizado Then
            ' Users with access to Configuracoes skip the limit. Otherwise each product's
            ' discount, with any "%" removed, is compared with VendaDescMaxDin.
            Dim varVlMax As Object = Config_VeltaTia("VendaDescMaxDin", 0, False, False, "*", "")
            If Not AFuncoes.Usuario_Acesso("Configuracoes", 1, AFuncoes.varSNO.N, "") Then
                For intCont As Integer = 0 To f_Vendas_Add.grdProd.Rows.Count - 1
                    Dim SValor As Object = f_Vendas_Add.grdProd.Rows(intCont).Cells("Desconto").FormattedValue
                    SValor = Replace(SValor, "%", "")
                    If IsNumeric(SValor) Then
                        If SValor * 1 > varVlMax Then
                            Dim varRes As MsgBoxResult = MsgBox("Desconto acima do permitido para esta forma de pagamento." & vbNewLine & "Deseja autorizar este desconto ?", vbQuestion + vbYesNo, "Confirmação")

                            If varRes = MsgBoxResult.No Then
                                Exit Sub
                            End If

                            f_Login.Login_Autorizar(strCod)
                            f_Login.ShowDialog()
                            If f_Login.LblOK.Text <> "OK" Then
                                MsgBox("Desconto não autorizado.", MsgBoxStyle.Information, "Aviso")
                                Exit Sub
                            Else
                                f_Login.Dispose()
                            End If
                            ' One successful authorization covers the whole sale, so the scan
                            ' stops at the first product over the limit. A refusal or failed login
                            ' leaves without adding the payment.
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        ' An empty remaining amount means the sale is already covered, unless varProcurandoVenda
        ' is set. In that case the final command is re-run instead of adding a row.
        If lblValorPagar.Text = "" And Not varProcurandoVenda Then
            MsgBox("O pagamento já foi finalizado.", vbOKOnly + vbInformation, "Aviso")
            Executa_Comando()
            Me.Show()
            Me.Select()
            Application.DoEvents()

        Else
            If cboMoedas.Visible And cboMoedas.SelectedIndex > 0 Then
                ' In a foreign currency, the grid row records LblReais, the converted value in
                ' reais, not the typed amount.
                grdPgtos.Rows.Add("Din", "Dinheiro", LblReais.Text, LblReais.Text)
                ' The change is the typed amount minus the remaining amount in the currency, and
                ' Calcula_Troco takes it before it saves or prints.
                Dim varValorPagar As String = lblValorPagar.Text
                Calcula_Troco(FormatMoeda(CDbl(txtDinheiro.Text) * 1 - CDbl(varValorPagar), ""))

            Else
                grdPgtos.Rows.Add("Din", "Dinheiro", txtDinheiro.Text, txtDinheiro.Text)

                Calcula_Troco()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the cheque amount as a payment row and a due-date row dated today, then selects
    ''' "Cheque" in cboFC and recalculates. A second cheque needs confirmation, asked once with "No"
    ''' as the default.
    ''' </summary>
    Sub Efetua_Pagamento_Cheque()
        If lblValorPagar.Text = "" And Not varProcurandoVenda Then
            MsgBox("O pagamento já foi finalizado.", vbOKOnly + vbInformation, "Aviso")
            Exit Sub
        End If

        Dim varRes As MsgBoxResult
        For intCont = 0 To grdPgtos.Rows.Count - 1
            If LeftPN(grdPgtos.Rows(intCont).Cells("Codigo").FormattedValue.ToString, 3) = "Chq" Then
                varRes = MsgBox("Já existe um pagamento em cheque, confirma novo lançamento ?", vbQuestion + vbDefaultButton2 + vbYesNo, "Confirmação de pagamento")
                If varRes = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next

        grdPgtos.Rows.Add("Chq", "Cheque", txtChequeValor.Text, txtChequeValor.Text)
        grdVencimentos.Rows.Add("", "", Format(Date.Now, "dd/MM/yyyy"), txtChequeValor.Text)
        mForms.cCombobox.SetIndex(cboFC, "Cheque", -1)
        Calcula_Troco()

    End Sub

    ''' <summary>
    ''' Pays with the customer's stored credit. It first refreshes the available balance, then
    ''' applies the same discount authorization rule as cash.
    ''' </summary>
    Sub Efetua_Pagamento_Credito(Optional varDescAutorizado As Boolean = False)
        Dim strCod As String = "DescontoVenda"

        Procura_Credito()

        If varTela = "vendas_add" And Not varDescAutorizado Then
            Dim varVlMax As Object = Config_VeltaTia("VendaDescMaxDin", 0, False, False, "*", "")
            If Not AFuncoes.Usuario_Acesso("Configuracoes", 1, AFuncoes.varSNO.N, "") Then
                For intCont As Integer = 0 To f_Vendas_Add.grdProd.Rows.Count - 1
                    Dim SValor As Object = f_Vendas_Add.grdProd.Rows(intCont).Cells("Desconto").FormattedValue
                    SValor = Replace(SValor, "%", "")
                    If IsNumeric(SValor) Then
                        If SValor * 1 > varVlMax Then
                            Dim varRes As MsgBoxResult = MsgBox("Desconto acima do permitido para esta forma de pagamento." & vbNewLine & "Deseja autorizar este desconto ?", vbQuestion + vbYesNo, "Confirmação")

                            If varRes = MsgBoxResult.No Then
                                Exit Sub
                            End If

                            f_Login.Login_Autorizar(strCod)
                            f_Login.ShowDialog()
                            If f_Login.LblOK.Text <> "OK" Then
                                MsgBox("Desconto não autorizado.", MsgBoxStyle.Information, "Aviso")
                                Exit Sub
                            Else
                                f_Login.Dispose()
                            End If
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        If lblValorPagar.Text = "" And Not varProcurandoVenda Then
            MsgBox("O pagamento já foi finalizado.", vbOKOnly + vbInformation, "Aviso")
            Executa_Comando()
            Exit Sub
        End If

        ' The credit used may not exceed the available balance nor the remaining amount. With
        ' 30,00 available and 50,00 remaining, 40,00 is rejected by the first check.
        If CDbl(txtCredito.Text) * 1 > CDbl(lblCredito.Text) * 1 Then
            MsgBox("Valor de crédito utilizado está acima do disponível.", vbOKOnly + vbInformation, "Aviso")
            Exit Sub
        End If

        If CDbl(txtCredito.Text) * 1 > CDbl(lblValorPagar.Text) * 1 Then
            MsgBox("Valor de crédito utilizado não pode ser superior ao valor a pagar.", vbOKOnly + vbInformation, "Aviso")
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------
        For intCont As Integer = grdPgtos.RowCount - 1 To 0 Step -1
            If grdPgtos.Rows(intCont).Cells("Descricao").FormattedValue.ToString = "Créditos" Then
                grdPgtos.Rows.RemoveAt(intCont)
            End If
        Next
        grdPgtos.Rows.Add("Cre", "Créditos", txtCredito.Text, txtCredito.Text)
        Calcula_Troco()

    End Sub
    ''' <summary>
    ''' The special-conditions button is shown when pagamentos_cesp has any row with type 'CE' or no
    ''' type. The button is never hidden here.
    ''' </summary>
    Private Sub Procura_CE()
        Dim strSql = "Select id from pagamentos_cesp where TipoCECvn = 'CE' or TipoCECvn is null"
        Dim MyADODataAdapter = New MySqlDataAdapter(strSql, ADOCom)
        Dim MyADODataset As New DataTable
        MyADODataAdapter.Fill(MyADODataset)
        If MyADODataset.Rows.Count > 0 Then
            cmdCondEsp.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the agreement button if any 'CV' rows exist and lists them as description, padding and
    ''' CodigoCE, in the same format as the card combo.
    ''' </summary>
    Private Sub Procura_Convenios()
        Dim tEspaco As String = "                                            ·"
        Dim strSql = "Select * from pagamentos_cesp where TipoCECvn = 'CV'"
        Dim MyADODataAdapter = New MySqlDataAdapter(strSql, ADOCom)
        Dim MyADODataset As New DataTable
        MyADODataAdapter.Fill(MyADODataset)
        If MyADODataset.Rows.Count > 0 Then
            cmdConvenio.Visible = True
        End If
        cboConvenio.Items.Clear()
        For intCont = 0 To MyADODataset.Rows.Count - 1
            cboConvenio.Items.Add(MyADODataset.Rows(intCont)("Descricao").ToString & tEspaco & MyADODataset.Rows(intCont)("CodigoCE").ToString())
        Next
    End Sub

    ''' <summary>
    ''' Sums the customer's open records in Contas_RP, filtered by the status and type codes in the
    ''' query, into lblCredito. The customer comes from the calling screen's field when varTela
    ''' names one, otherwise from lblCliente. No matching rows leaves 0,00.
    ''' </summary>
    Public Sub Procura_Credito()
        Dim varGenti As String = lblCliente.Text
        If varTela = "vendas_add" Then
            varGenti = f_Vendas_Add.txtCliente.Text
        End If
        If varTela = "troca_add" Then
            varGenti = f_Troca.txtCliente.Text
        End If
        Dim strSql = "Select sum(valorparcela) as Total from Contas_RP Where Situacao = '00' and TipoOC = 'C' and TipoRP = 'P' and CodigoParticipante = @CodigoParticipante Group by CodigoParticipante;"
        Dim MyADODataAdapter = New MySqlDataAdapter(strSql, ADOCom)
        MyADODataAdapter.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", varGenti)
        Dim MyADODataset As New DataTable
        MyADODataAdapter.Fill(MyADODataset)
        lblCredito.Text = "0,00"
        If MyADODataset.Rows.Count > 0 Then
            lblCredito.Text = Format(CDbl(MyADODataset.Rows(0)("Total").ToString) * 1, "#,##0.00")
        End If
    End Sub


    Public Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Pagamentos()
    End Sub

    ''' <summary>
    ''' Resets the payments after a currency change. It clears both grids and recalculates without
    ''' calling LimpaForm, so the currency combo and other fields keep their values. The total,
    ''' command and document are read first and written back.
    ''' </summary>
    Public Sub Limpa_PagamentosMoedas()
        Dim varValorTotal = lblValorTotal.Text
        Dim varComando = LblComando.Text
        Dim varDocumento = lblDocumento.Text

        lblValorTotal.Text = varValorTotal
        lblValorPagar.Text = varValorTotal
        lblDocumento.Text = varDocumento
        lblAcrescimoTotal.Text = "0,00"

        grdPgtos.Rows.Clear()

        grdVencCartoes.Rows.Clear()
        ' With the grid empty, Calcula_Troco sets the remaining amount back to the total plus
        ' surcharge. The cash and card boxes it fills are blanked afterwards.
        Calcula_Troco()

        LblComando.Text = varComando
        txtDinheiro.Text = ""
        txtCartaoValor.Text = ""

        tabPgto.SelectedIndex = 0
        ' From here any error is ignored, so a failed focus change does not stop the reset.
        On Error Resume Next
        txtDinheiro.Select()
    End Sub

    Public Sub Limpa_Pagamentos()
        Dim varValorTotal = lblValorTotal.Text
        Dim varComando = LblComando.Text
        Dim varDocumento = lblDocumento.Text

        ' LimpaForm clears the whole form, so the total, command and document captured above are
        ' restored after it. The currency returns to its first entry.
        FuncoesForm.LimpaForm(Me, True, True, True, True)

        lblValorTotal.Text = varValorTotal
        lblValorPagar.Text = varValorTotal
        lblDocumento.Text = varDocumento
        lblAcrescimoTotal.Text = "0,00"

        grdVencCartoes.Rows.Clear()
        cboMoedas.SelectedIndex = 0

        LblComando.Text = varComando
        txtDinheiro.Text = ""
        txtCartaoValor.Text = ""

        tabPgto.SelectedIndex = 0
        On Error Resume Next
        txtDinheiro.Select()
    End Sub

    ''' <summary>
    ''' Full reset for a new operation. Nothing is preserved, and the command becomes "---".
    ''' </summary>
    Public Sub Limpa_Zerando()

        FuncoesForm.LimpaForm(Me, True, True, True, True)

        lblValorTotal.Text = "0,00"
        lblAcrescimoTotal.Text = "0,00"
        LblComando.Text = "---"
    End Sub

    Private Sub cmdPagamentoD_Click(sender As Object, e As EventArgs) Handles cmdPagamentoD.Click

        tabPgto.SelectedIndex = 0
        ' The configuration button is shown on the cash tab only to users with access to
        ' Configuracoes. The card tab hides it.
        cmdConfig.Visible = AFuncoes.Usuario_Acesso("Configuracoes", 1, AFuncoes.varSNO.N, "")

    End Sub

    ''' <summary>
    ''' Also called directly by the "c" shortcut, which is why it takes no parameters. It returns
    ''' the currency to the first entry before opening the card tab.
    ''' </summary>
    Private Sub cmdPagamentoT_Click() Handles cmdPagamentoT.Click
        If cboMoedas.Visible Then
            cboMoedas.SelectedIndex = 0
        End If

        tabPgto.SelectedIndex = 1
        cboTipoCD.Select()
        cmdConfig.Visible = False
    End Sub


    Private Sub cboTipoCD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboTipoCD.KeyPress
        If e.KeyChar = Chr(13) Then
            cboBandeira.Select()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only "Parcelado" allows editing the installment count. Every other type fixes it at 1.
    ''' Either way the surcharge is recalculated for the new type.
    ''' </summary>
    Private Sub cboTipoCD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoCD.SelectedIndexChanged
        If cboTipoCD.SelectedIndex > -1 Then
            If cboTipoCD.SelectedItem.ToString = "Parcelado" Then
                txtCartaoParc.Enabled = True
                txtCartaoParc.Text = "1"
                txtCartaoParc.Select()
                txtCartaoParc.SelectAll()
            Else
                txtCartaoParc.Enabled = False
                txtCartaoParc.Text = "1"
            End If
            Calcula_Cartao_Acrescimo()
        End If
    End Sub

    Private Sub txtCartaoValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCartaoValor.KeyPress
        If e.KeyChar = Chr(13) And IsNumeric(txtCartaoValor.Text) Then
            txtCartaoValor.Text = FormatCurrency(txtCartaoValor.Text)
            Efetua_Pagamento_Cartao()
            txtCartaoValor.SelectAll()
        End If
    End Sub

    Private Sub txtCartaoValor_TextChanged(sender As Object, e As EventArgs) Handles txtCartaoValor.TextChanged
        TextBoxMoeda(sender)
    End Sub

    ''' <summary>
    ''' Looks up the surcharge rate for the card and applies it to the card amount. The payment code
    ''' is "Crt", or "Crt." followed by the brand combo text. The first letter of the type picks the
    ''' debit or credit rate, and an empty type defaults to debit.
    ''' </summary>
    Private Function Calcula_Cartao_Acrescimo()
        lblJuros.Text = "0,00"
        Dim strCod As String = "Crt"
        If cboBandeira.Text <> "" Then strCod &= "." & cboBandeira.Text

        Dim varTipoCD As String = LeftPN(cboTipoCD.Text, 1)
        If varTipoCD = "" Then varTipoCD = "D"
        Dim varJur As Double = 0
        Dim strSql = "Select * from pagamentos_formas Where CodigoPagamento = @CodigoPagamento;"
        Dim MyADODataAdapter = New MySqlDataAdapter(strSql, ADOCom)
        MyADODataAdapter.SelectCommand.Parameters.AddWithValue("@CodigoPagamento", strCod)
        Dim MyADODataset As New DataTable
        MyADODataAdapter.Fill(MyADODataset)

        If MyADODataset.Rows.Count > 0 Then
            If varTipoCD = "D" And IsNumeric(MyADODataset.Rows(0)("DebitoAcrescimo").ToString) Then varJur = CDbl(MyADODataset.Rows(0)("DebitoAcrescimo").ToString)
            If varTipoCD = "C" And IsNumeric(MyADODataset.Rows(0)("CreditoAcrescimo").ToString) Then varJur = CDbl(MyADODataset.Rows(0)("CreditoAcrescimo").ToString)
        End If


        If Not IsNumeric(txtCartaoValor.Text) Then txtCartaoValor.Text = "0"

        ' The surcharge is a percentage of the typed card amount. For example, 200,00 at 2.5 gives
        ' 5. Calcula_Troco then adds it to the amount due, and the resulting remaining amount
        ' replaces the card amount.
        lblJuros.Text = CDbl(txtCartaoValor.Text) * varJur / 100
        Calcula_Troco()
        If IsNumeric(lblValorPagar.Text) Then
            lblValorPagar.Text = Format(CDbl(lblValorPagar.Text) * 1, "0.00")
        End If
        txtCartaoValor.Text = lblValorPagar.Text

    End Function

    ''' <summary>
    ''' Before closing, a sale screen gets its controls re-enabled and focus on the product grid. A
    ''' failure to focus is ignored.
    ''' </summary>
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        If varTela = "vendas_add" Then
            f_Vendas_Add.DesabilitaControles(True, True)
            Try
                f_Vendas_Add.grdProd.Select()
            Catch ex As Exception

            End Try
        End If

        Me.Close()
    End Sub

    Private Sub cmdConfirmaCartao_Click(sender As Object, e As EventArgs) Handles cmdConfirmaCartao.Click
        ' The button stays disabled while the card payment runs, so a double click cannot post it
        ' twice.
        sender.enabled = False
        Efetua_Pagamento_Cartao()
        sender.enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            ' When the cash box holds exactly the remaining amount, it is kept selected so typing
            ' replaces it. Text that FormatCurrency cannot convert throws, and the exception is
            ' swallowed.
            If FormatCurrency(txtDinheiro.Text) = lblValorPagar.Text Then txtDinheiro.SelectAll()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves from the brand to the card amount, mirroring the type-to-brand step above, and
    ''' is marked handled so the combo ignores it.
    ''' </summary>
    Private Sub cboBandeira_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboBandeira.KeyPress
        If e.KeyChar = Chr(13) Then
            txtCartaoValor.Select()
            e.Handled = True
        End If
    End Sub
End Class
