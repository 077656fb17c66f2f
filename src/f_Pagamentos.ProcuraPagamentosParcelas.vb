' Builds the payment list (grdPgtos) of a sale or quote from cash, cheque, store credit, card,
' agreement and instalment entries, and reloads a saved one from MySQL. Procura_Pgtos reads the
' stored rows and replays each one through the same Efetua_Pagamento_* routines the user triggers
' by hand. It sets varProcurandoVenda while it does so, which lets those routines skip the
' "already finished" check. Instalments live in grdVencimentos and are summed by
' Calcula_Total_Prazo into a single "Prz" row. Every change ends in Calcula_Troco.
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Imports System.Drawing.Text

Partial Public Class f_Pagamentos
    Inherits System.Windows.Forms.Form

#Region " Botões de Navegação de Pagamentos"

    Private Sub cmdPagamentoP_Click(sender As Object, e As EventArgs) Handles cmdPagamentoP.Click

        ' Setting index 0 raises cboMoedas_SelectedIndexChanged when the index actually changes,
        ' which puts the amount due back in the first currency.
        If cboMoedas.Visible = True Then
            cboMoedas.SelectedIndex = 0
        End If

        If varTela = "vendas_add" Then
            If f_Vendas_Add.lblCliente.Text = "" Then
                MsgBox("Necessário selecionar cliente na tela de venda.", MsgBoxStyle.Information, "Aviso")
                f_Vendas_Add.DesabilitaControles(True, True)
                f_Vendas_Add.txtCliente.Select()
                Me.Close()
                Exit Sub
            Else
                lblCliente.Text = f_Vendas_Add.txtCliente.Text
                lblDisponivel.Text = f_Vendas_Add.varTyCliente.LimiteCredito
                Procura_ContasCliente()
            End If
        End If

        tabPgto.SelectedIndex = 3
        ' The instalment settings button appears only when Usuario_Acesso grants the
        ' "Configuracoes" permission to the user.
        cmdConfig.Visible = AFuncoes.Usuario_Acesso("Configuracoes", 1, AFuncoes.varSNO.N, "")
        cboFC.Select()
    End Sub

    Private Sub grdVencimentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdVencimentos.CellEndEdit
        Dim index As Integer = e.ColumnIndex

        Select Case grdVencimentos.Columns(index).Name
            Case "CodBarras"
        End Select

        Select Case grdVencimentos.Columns(index).Name
            Case "ValorPrazo"
                ' Any non-numeric entry becomes 0 before currency formatting, so FormatCurrency
                ' always receives a number. The later rows are then re-split by
                ' ReCalcula_Parcelas.
                If IsNumeric(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").FormattedValue.ToString()) = False Then
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").Value = 0
                End If
                grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").Value = FormatCurrency(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").FormattedValue)
                ReCalcula_Parcelas(grdVencimentos.CurrentRow.Index)
        End Select

        Select Case grdVencimentos.Columns(index).Name
            Case "Vencimento"
                If IsDate(AFuncoes.Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)) Then
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").Value = AFuncoes.Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)
                    ' The offer to shift every due date is made only when the first row is edited
                    ' and more than six instalments were requested.
                    If txtParcelas.Text * 1 > 6 And grdVencimentos.CurrentRow.Index = 0 Then
                        Dim mostraMSG As MsgBoxResult = MsgBox("Deseja alterar os próximos vencimentos baseado nesta altração ?", vbQuestion + vbYesNo, "Confirmação")
                        If mostraMSG = MsgBoxResult.Yes Then
                            Dim Dt_data As Date = grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue
                            Dim Dia_Mes As String = Format(DateTime.Now.Day * 1, "00")

                            ' Each row is one month after the previous one, counted from the
                            ' edited date. Every month is added to the edited date itself, so a day 31
                            ' becomes 28 or 29 only in February and returns to 31 in later months.
                            For i As Integer = 0 To grdVencimentos.RowCount - 1
                                grdVencimentos.Rows(i).Cells("Vencimento").Value = Format(Dt_data.AddMonths(i), "dd/MM/yyyy")
                            Next
                        End If
                    End If
                Else
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").Value = varVencimentoAnt
                End If
        End Select
        ' Runs after an edit to any column, so the "Prz" row in grdPgtos always matches the grid.
        Calcula_Total_Prazo()


    End Sub

    Private Sub txtParcelas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtParcelas.KeyPress

        ' Enter (character 13) regenerates the instalment grid from the current count.
        If Asc(e.KeyChar) = 13 Then
            Calcula_Parcelas()
        End If

    End Sub

    Private Sub txtParcelas_LostFocus(sender As Object, e As EventArgs) Handles txtParcelas.LostFocus


    End Sub

    Private Sub txtChequeValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChequeValor.KeyPress

        If Asc(e.KeyChar) = 13 Then
            ' The value is formatted first and then posted as a cheque. SelectAll lets the next
            ' amount overwrite the text.
            txtChequeValor.Text = FormatCurrency(txtChequeValor.Text)
            Efetua_Pagamento_Cheque()
            txtChequeValor.SelectAll()
        End If

    End Sub

    Private Sub txtChequeValor_TextChanged(sender As Object, e As EventArgs) Handles txtChequeValor.TextChanged
        ' Routes the typed text through TextBoxMoeda for currency masking.
        Dim S_Sender As TextBox = sender
        TextBoxMoeda(S_Sender)
        sender = S_Sender
    End Sub

    Private Sub cmdPagamentoC_Click() Handles cmdPagamentoC.Click
        tabPgto.SelectedIndex = 2
        txtChequeValor.Select()
        cmdConfig.Visible = False
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click

        If IsNumeric(txtAcrescimo.Text) Then
            ' The acréscimo is written before the discount is checked, so an invalid discount
            ' returns with the new acréscimo already saved.
            Config_VeltaTia("CR-Acrescmio-Faturamento", txtAcrescimo.Text, False, True, "*", "")
        Else
            MsgBox("Valor para acréscimo inválido.", vbCritical, "Aviso")
            Exit Sub
        End If

        If IsNumeric(txtDescMaxPrz.Text) Then
            Config_VeltaTia("VendaDescMaxPrz", txtDescMaxPrz.Text, False, True, "*", "")
        Else
            MsgBox("Desconto máximo inválido.", vbCritical, "Aviso")
            Exit Sub
        End If

        ' Limpa_Pagamentos clears what was entered, so the prazo tab starts over under the new
        ' settings.
        Limpa_Pagamentos()
        tabPgto.SelectedIndex = 3
        cboFC.Select()

    End Sub

    Private Sub cmdCancelConfigPrazo_Click(sender As Object, e As EventArgs) Handles cmdCancelConfigPrazo.Click
        tabPgto.SelectedIndex = 3
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click

        ' Loads the stored value of each key into its box, passing "0" as the default argument,
        ' whichever tab opens next.
        txtAcrescimo.Text = Config_VeltaTia("CR-Acrescmio-Faturamento", "0", False, False, "*", "")
        txtDescMaxDin.Text = Config_VeltaTia("VendaDescMaxDin", "0", False, False, "*", "")
        txtDescMaxPrz.Text = Config_VeltaTia("VendaDescMaxPrz", "0", False, False, "*", "")

        ' From the cash tab (0) the cash discount settings (tab 4) open. From the prazo tab (3)
        ' the acréscimo settings (tab 5) open. Other tabs only get the boxes refilled.
        If tabPgto.SelectedIndex = 0 Then
            tabPgto.SelectedIndex = 4
            txtDescMaxDin.Select()
            txtDescMaxDin.SelectAll()
            Exit Sub
        End If

        If tabPgto.SelectedIndex = 3 Then
            tabPgto.SelectedIndex = 5
            txtAcrescimo.Select()
            txtAcrescimo.SelectAll()
            Exit Sub
        End If

    End Sub

    Private Sub txtAcrescimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAcrescimo.KeyPress
        ' Enter saves through the same path as clicking cmdGravar.
        If Asc(e.KeyChar) = 13 Then
            cmdGravar.PerformClick()
        End If
    End Sub

    Private Sub cboFC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFC.KeyPress
        If Asc(e.KeyChar) = 13 Then
            txtParcelas.Select()
        End If
    End Sub

    Private Sub cmdCancelDin_Click(sender As Object, e As EventArgs) Handles cmdCancelDin.Click
        tabPgto.SelectedIndex = 0
    End Sub

    Private Sub cmdGravaDin_Click(sender As Object, e As EventArgs) Handles cmdGravaDin.Click
        If IsNumeric(txtDescMaxDin.Text) Then
            ' Only a numeric value is stored. Otherwise focus stays in the box for correction.
            Config_VeltaTia("VendaDescMaxDin", txtDescMaxDin.Text, False, True, "*", "")
        Else
            MsgBox("Valor inválido.", vbCritical, "Aviso")
            txtDescMaxDin.Select()
            Exit Sub
        End If
        tabPgto.SelectedIndex = 0
        txtDinheiro.Select()

    End Sub

    Private Sub cboBandeira_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBandeira.SelectedIndexChanged
        ' Changing the card brand re-runs the card surcharge calculation.
        Calcula_Cartao_Acrescimo()
    End Sub

    Private Sub Label1_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick
        f_PagamentoCE_Cad.Show()
        f_PagamentoCE_Cad.Select()
    End Sub

#End Region

#Region " Procura Pagamentos "

    ''' <summary>
    ''' The first three characters of varId_Referencia pick the source: "ORC" reads orcamentopgtos
    ''' and "VDC" reads pagamentos. Both queries pass the id as a parameter.
    ''' </summary>
    Public Sub Procura_Pgtos(varId_Referencia As String)

        Dim strSQL As String = ""

        ' The form is cleared and DoEvents lets the cleared controls repaint before the rows are
        ' replayed.
        Limpa_Pagamentos()
        Application.DoEvents()

        If AFuncoes.LeftPN(varId_Referencia, 3) = "ORC" Then
            strSQL = "Select * from orcamentopgtos Where Id_Referencia = @Id_Referencia"
        End If

        If AFuncoes.LeftPN(varId_Referencia, 3) = "VDC" Then
            strSQL = "Select * from pagamentos Where Id_Referencia = @Id_Referencia"
        End If

        Dim varAchouNumero As Boolean = False

        Dim ADOAdapta As New MySqlDataAdapter(strSQL, ADOCom)
        ADOAdapta.SelectCommand.Parameters.AddWithValue("@Id_Referencia", varId_Referencia)
        Dim Dt_Exec As New DataTable
        Dim Dt_ParcelasAFaturar As New DataTable

        ADOAdapta.Fill(Dt_Exec)

        varProcurandoVenda = True

        For i As Integer = 0 To Dt_Exec.Rows.Count - 1

            ' "Din" and "Outros" both replay through the cash routine with the stored value in
            ' txtDinheiro.
            If Dt_Exec.Rows(i).Item("CodigoPagamento").ToString = "Din" Then
                txtDinheiro.Text = Format(Dt_Exec.Rows(i).Item("Valor").ToString * 1, "0.00")
                Efetua_Pagamento_Dinheiro(True)
            End If

            If Dt_Exec.Rows(i).Item("CodigoPagamento").ToString = "Outros" Then
                txtDinheiro.Text = Format(Dt_Exec.Rows(i).Item("Valor").ToString * 1, "0.00")
                Efetua_Pagamento_Dinheiro(True)
            End If

            If Dt_Exec.Rows(i).Item("CodigoPagamento").ToString = "Chq" Then
                txtChequeValor.Text = Format(Dt_Exec.Rows(i).Item("Valor").ToString * 1, "0.00")
                Efetua_Pagamento_Cheque()
            End If

            If Dt_Exec.Rows(i).Item("CodigoPagamento").ToString = "VCred" Then
                txtValeCredito.Text = Format(Dt_Exec.Rows(i).Item("Valor").ToString * 1, "0.00")
                Efetua_Pagamento_ValeCredito()
            End If

            If AFuncoes.LeftPN(Dt_Exec.Rows(i).Item("CodigoPagamento").ToString, 3) = "Crt" Then
                ' A code such as "Crt.12" yields "12" from character 5 on. Efetua_Pagamento_Cartao
                ' accepts that code without the "·" separator.
                If InStr(Dt_Exec.Rows(i).Item("CodigoPagamento").ToString, ".") Then
                    Dim varBandeira As String = Mid(Dt_Exec.Rows(i).Item("CodigoPagamento").ToString, 5, 99)
                    cboBandeira.Text = varBandeira
                End If
                ' The card type is recovered from words in the stored description, since the code
                ' holds only the brand.
                If InStr(Dt_Exec.Rows(i).Item("DescricaoPagamento").ToString, "Débito") Then
                    cboTipoCD.Text = "Débito"
                End If
                If InStr(Dt_Exec.Rows(i).Item("DescricaoPagamento").ToString, "Crédito") Then
                    cboTipoCD.Text = "Crédito"
                End If
                txtCartaoValor.Text = Format(Dt_Exec.Rows(i).Item("Valor").ToString * 1, "0.00")
                Efetua_Pagamento_Cartao()
            End If

            If Dt_Exec.Rows(i).Item("CodigoPagamento").ToString = "Prz" Then

                If AFuncoes.LeftPN(varId_Referencia, 3) = "VDC" Then
                    ' For sales the instalments come from contas_rp. varAchouNumero makes that
                    ' query and the row filling run once, even if several "Prz" rows exist.
                    If varAchouNumero = False Then
                        strSQL = "Select * from contas_rp Where Id_Referencia = @Id_Referencia"
                        ADOAdapta = New MySqlDataAdapter(strSQL, ADOCom)
                        ADOAdapta.SelectCommand.Parameters.AddWithValue("@Id_Referencia", varId_Referencia)
                        ADOAdapta.Fill(Dt_ParcelasAFaturar)
                        varAchouNumero = True
                        ' Each contas_rp row becomes one grid row with the due date as dd/MM/yyyy
                        ' and ValorParcela with two decimals. The first two cells are left empty.
                        For e As Integer = 0 To Dt_ParcelasAFaturar.Rows.Count - 1
                            Dim varData As String = Format(CDate(Dt_ParcelasAFaturar.Rows(e).Item("Vencimento").ToString), "dd/MM/yyyy")
                            Dim varValor As Double = Dt_ParcelasAFaturar.Rows(e).Item("ValorParcela").ToString * 1
                            grdVencimentos.Rows.Add("", "", varData, Format(varValor, "0.00"))
                        Next
                    End If
                Else
                    Dim varData As String
                    Dim varValor As Double
                    ' For quotes the Parcelas column holds pairs of "date|value|" one after
                    ' another. For example, "d1|v1|d2|v2|" gives two rows. Each pass takes one
                    ' date and one value, and the loop stops when nothing is left after a value's
                    ' "|".
                    Dim varAux1 As String = Dt_Exec.Rows(i).Item("Parcelas").ToString

                    Do While True

                        varData = Mid(varAux1, 1, InStr(varAux1, "|") - 1)
                        varAux1 = Mid(varAux1, InStr(varAux1, "|") + 1, 999)
                        varValor = Mid(varAux1, 1, InStr(varAux1, "|") - 1)
                        varAux1 = Mid(varAux1, InStr(varAux1, "|") + 1, 999)

                        grdVencimentos.Rows.Add("", "", varData, Format(varValor, "0.00"))

                        If varAux1 = "" Then
                            Exit Do
                        End If

                    Loop

                    ' For quotes only, the stored interest text is shown as it stands.
                    lblJuros.Text = Dt_Exec.Rows(i).Item("Juros").ToString

                End If
                ' Rebuilds the single "Prz" row from the grid just filled.
                Calcula_Total_Prazo()

            End If


        Next
        varProcurandoVenda = False



    End Sub

    Private Sub cmdCreditos_Click(sender As Object, e As EventArgs) Handles cmdCreditos.Click
        ' Tab 6 is the credits tab, filled by Procura_Credito.
        tabPgto.SelectedIndex = 6
        Procura_Credito()
    End Sub

    Private Sub txtCredito_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCredito.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Same Enter pattern as the cheque box: format, post with
            ' Efetua_Pagamento_Credito(False), then select all.
            txtCredito.Text = FormatCurrency(txtCredito.Text)
            Efetua_Pagamento_Credito(False)
            txtCredito.SelectAll()
        End If
    End Sub

    Private Sub cmdCondEsp_Click(sender As Object, e As EventArgs) Handles cmdCondEsp.Click
        f_PagamentoCE_Cad.Show()
        f_PagamentoCE_Cad.Select()
        ' Shows the special-conditions form and starts its Pagar routine right away. The Label1
        ' double-click opens the same form without Pagar.
        f_PagamentoCE_Cad.Pagar()
    End Sub

    Private Sub lblCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCliente.TextChanged
        ' Any change to the client reloads their open balance and lowers lblDisponivel by it.
        Procura_ContasCliente()
    End Sub
    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click

        ' Non-numeric cash input is ignored outright, with no message.
        If Not IsNumeric(txtDinheiro.Text) Then Exit Sub
        txtDinheiro.Text = FormatCurrency(txtDinheiro.Text)
        Efetua_Pagamento_Dinheiro(False)
        txtDinheiro.SelectAll()

    End Sub

    Private Sub PN_BotaoFlat4_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat4.Click
        tabPgto.SelectedIndex = 7
    End Sub

    Public Sub Efetua_Pagamento_ValeCredito()

        ' An empty amount due means payment is complete, unless a stored payment is being
        ' replayed.
        If lblValorPagar.Text = "" And varProcurandoVenda = False Then
            MsgBox("O pagamento já foi finalizado.", vbInformation, "Aviso")
            Exit Sub
        End If

        ' The value is checked only when an amount due is shown. For example, with 50,00 due, a
        ' credit of 60,00 is refused.
        If lblValorPagar.Text <> "" AndAlso txtValeCredito.Text * 1 > lblValorPagar.Text * 1 Then
            MsgBox("Valor de crédito utilizado não pode ser superior ao valor a pagar.", vbInformation, "Aviso")
            Exit Sub
        End If

        ' The same value goes into both value columns, because store credit carries no surcharge.
        grdPgtos.Rows.Add("VCred", "Vale Crédito", txtValeCredito.Text, txtValeCredito.Text)
        Calcula_Troco()
    End Sub

    Private Sub txtValeCredito_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValeCredito.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' sender is the vale-crédito box itself, so formatting and selection act on the box
            ' that received Enter.
            sender.Text = FormatCurrency(sender.Text)
            Efetua_Pagamento_ValeCredito()
            sender.SelectAll()
        End If
    End Sub

    Private Sub PN_BotaoFlat3_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat3.Click
        Efetua_Pagamento_ValeCredito()
    End Sub

    Private Sub cmdConvenio_Click(sender As Object, e As EventArgs) Handles cmdConvenio.Click
        tabPgto.SelectedIndex = 8
        ' With exactly one agreement listed, it is chosen and the whole amount due is filled in.
        If cboConvenio.Items.Count = 1 Then
            cboConvenio.SelectedIndex = 0
            txtValorConvenio.Text = lblValorPagar.Text
        End If
    End Sub

    Private Sub txtValorConvenio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorConvenio.KeyPress

        If Asc(e.KeyChar) = 13 Then
            txtValorConvenio.Text = FormatCurrency(txtValorConvenio.Text)
            Efetua_Pagamento_CONVENIO()
            txtValorConvenio.SelectAll()
        End If

    End Sub

    Public Sub Efetua_Pagamento_Convenio()

        If lblValorPagar.Text = "" And varProcurandoVenda = False Then
            MsgBox("O pagamento já foi finalizado.", vbInformation, "Aviso")
            Exit Sub
        End If

        ' Items are expected as "name · code". Without the "·" nothing is posted.
        If InStr(cboConvenio.Text, "·") = 0 Then
            MsgBox("Selecione um convênio.", vbInformation, "Aviso")
            Exit Sub
        End If
        ' The code is up to nine characters after "·", prefixed with "Cvn.". The description is
        ' the trimmed text before "·".
        Dim varCodigo As String = "Cvn." & Mid(cboConvenio.Text, InStr(cboConvenio.Text, "·") + 1, 9)
        grdPgtos.Rows.Add(varCodigo, Trim(Trim(Mid(cboConvenio.Text, 1, InStr(cboConvenio.Text, "·") - 1))), txtValorConvenio.Text, txtValorConvenio.Text)
        Calcula_Troco()
    End Sub

    Private Sub PN_BotaoFlat5_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat5.Click
        ' The button does what Enter does in txtValorConvenio.
        txtValorConvenio.Text = FormatCurrency(txtValorConvenio.Text)
        Efetua_Pagamento_CONVENIO()
        txtValorConvenio.SelectAll()
    End Sub

#End Region

    Private Sub txtCredito_TextChanged(sender As Object, e As EventArgs) Handles txtCredito.TextChanged
        Dim S_Sender As TextBox = sender
        TextBoxMoeda(S_Sender)
        sender = S_Sender
    End Sub

    Private Sub txtValeCredito_TextChanged(sender As Object, e As EventArgs) Handles txtValeCredito.TextChanged
        Dim S_Sender As TextBox = sender
        TextBoxMoeda(S_Sender)
        sender = S_Sender
    End Sub

    Private Sub grdVencimentos_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grdVencimentos.CellLeave

    End Sub

    ''' <summary>
    ''' Applies the same value and date formatting as grdVencimentos_CellEndEdit to the current
    ''' cell, but does not re-split instalments or restore an invalid date. It only runs from the
    ''' Deactivate handler below.
    ''' </summary>
    Private Sub Formata_Vencimentos()
        Dim index As Integer = grdVencimentos.CurrentCell.ColumnIndex

        Select Case grdVencimentos.Columns(index).Name

            Case "ValorPrazo"
                If IsNumeric(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").FormattedValue.ToString()) = False Then
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").Value = 0
                End If
                grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").Value = FormatCurrency(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("ValorPrazo").FormattedValue)
        End Select

        Select Case grdVencimentos.Columns(index).Name
            Case "Vencimento"
                If IsDate(AFuncoes.Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)) Then
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").Value = AFuncoes.Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)
                End If
        End Select
        Calcula_Total_Prazo()
    End Sub

    Private Sub f_Pagamentos_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' On the prazo tab, leaving the form commits any pending grid edit. Exceptions from either
        ' step are swallowed, so deactivation always continues.
        If tabPgto.SelectedIndex = 3 Then
            Try
                Formata_Vencimentos()
            Catch ex As Exception

            End Try
            Try
                grdVencimentos.EndEdit()
            Catch ex As Exception

            End Try
        End If
    End Sub


    Private Sub grdVencimentos_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdVencimentos.CellBeginEdit

        Dim index As Integer = e.ColumnIndex
        Dim colName As String = sender.Columns(index).Name

        Select Case colName
            Case "ValorPrazo"

        End Select

        ' The cell's shown value is saved before editing, whatever the column.
        ' grdVencimentos_CellEndEdit restores it when the new date is invalid.
        varVencimentoAnt = sender.Rows(sender.CurrentRow.Index).Cells(index).FormattedValue
    End Sub

    Private Sub cboMoedas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMoedas.SelectedIndexChanged

        ' Indices 0, 1 and 2 select LblReais, LblPeso and LblDolar as the amount due. Payments
        ' already entered are cleared only when that label holds a number.
        If cboMoedas.SelectedIndex = 0 Then
            If IsNumeric(LblReais.Text) Then
                Limpa_PagamentosMoedas()
                lblValorPagar.Text = LblReais.Text
            End If
        End If

        If cboMoedas.SelectedIndex = 1 Then
            If IsNumeric(LblPeso.Text) Then
                Limpa_PagamentosMoedas()
                lblValorPagar.Text = LblPeso.Text
            End If
        End If

        If cboMoedas.SelectedIndex = 2 Then
            If IsNumeric(LblDolar.Text) Then
                Limpa_PagamentosMoedas()
                lblValorPagar.Text = LblDolar.Text
            End If
        End If



    End Sub
#Region " Pagamentos a Prazo e Cartão "

    Private Sub txtParcelas_TextChanged(sender As Object, e As EventArgs) Handles txtParcelas.TextChanged
        ' Mostra o valor aproximado de cada parcela a prazo.
        If IsNumeric(txtParcelas.Text) And IsNumeric(lblValorPagar.Text) Then
            ' The zero check avoids division by zero.
            If CDbl(txtParcelas.Text) > 0 Then lblVlrParcPrz.Text = FormatMoeda(CDbl(lblValorPagar.Text) / CDbl(txtParcelas.Text), "")
        End If
    End Sub

    Private Sub txtCartaoParc_TextChanged(sender As Object, e As EventArgs) Handles txtCartaoParc.TextChanged
        ' Mostra o valor de cada parcela do cartão.
        If IsNumeric(txtCartaoParc.Text) And IsNumeric(txtCartaoValor.Text) Then
            If CDbl(txtCartaoParc.Text) > 0 Then lblVlrParcCartao.Text = FormatMoeda(CDbl(txtCartaoValor.Text) / CDbl(txtCartaoParc.Text), "")
        End If
    End Sub

    ''' <summary>
    ''' Gera as parcelas a prazo sobre o valor que falta pagar, com o acréscimo de faturamento
    ''' configurado (CR-Acrescmio-Faturamento, em %), vencendo de mês em mês.
    ''' </summary>
    Public Sub Calcula_Parcelas()
        ' Non-numeric counts become 1, and fractional ones are rounded by CInt, so "2.6" gives 3.
        ' Values below 1 are raised to 1.
        If Not IsNumeric(txtParcelas.Text) Then txtParcelas.Text = "1"
        Dim varParcelas As Integer = CInt(CDbl(txtParcelas.Text))
        If varParcelas < 1 Then varParcelas = 1

        ' O prazo anterior sai para apurar o valor que ainda falta pagar.
        Dim varRemoveu As Boolean = False
        For i As Integer = grdPgtos.RowCount - 1 To 0 Step -1
            If grdPgtos.Rows(i).Cells("Codigo").FormattedValue.ToString = "Prz" Then
                grdPgtos.Rows.RemoveAt(i)
                varRemoveu = True
            End If
        Next
        grdVencimentos.Rows.Clear()
        lblAcrescimoTotal.Text = "0,00"
        If varRemoveu Then Calcula_Troco()
        ' Without a numeric amount due, the grid is left empty and no "Prz" row is created.
        If Not IsNumeric(lblValorPagar.Text) Then Exit Sub

        Dim varValor As Double = CDbl(lblValorPagar.Text)
        Dim varAcrescimo As Double = 0
        Dim varConfig As String = Config_VeltaTia("CR-Acrescmio-Faturamento", "0", False, False, "*", "")
        ' The surcharge is a percentage of the remaining amount, rounded to cents. For example,
        ' 1000,00 at 5 gives 50,00 and three instalments of 350,00 over 1050,00.
        If IsNumeric(varConfig) Then varAcrescimo = Math.Round(varValor * CDbl(varConfig) / 100, 2)
        lblAcrescimoTotal.Text = FormatMoeda(varAcrescimo, "")

        Gera_Parcelas(grdVencimentos, varValor + varAcrescimo, varParcelas)

        Calcula_Total_Prazo()
    End Sub

    ''' <summary>
    ''' Enche a grade de vencimentos (Parcela, Prazo em dias, Vencimento, ValorPrazo) com
    ''' varParcelas parcelas iguais de varTotal, uma por mês a partir de hoje; a última recebe a
    ''' diferença do arredondamento.
    ''' </summary>
    Friend Shared Sub Gera_Parcelas(grdVencimentos As DataGridView, ByVal varTotal As Double, ByVal varParcelas As Integer)
        grdVencimentos.Rows.Clear()
        If varParcelas < 1 Then varParcelas = 1
        ' With 100,00 in 3 parts, the first two are 33,33 and the last is 100 - 66,66 = 33,34, so
        ' the rows always add up to varTotal exactly.
        Dim varParcela As Double = Math.Round(varTotal / varParcelas, 2)
        For i As Integer = 1 To varParcelas
            ' Due dates are one, two, and so on months after today. The second column holds the
            ' day count from today to each date.
            Dim varVencimento As Date = Date.Now.AddMonths(i)
            If i = varParcelas Then varParcela = Math.Round(varTotal - Math.Round(varTotal / varParcelas, 2) * (varParcelas - 1), 2)
            grdVencimentos.Rows.Add(i, DateDiff(DateInterval.Day, Date.Today, varVencimento.Date), Format(varVencimento, "dd/MM/yyyy"), FormatMoeda(varParcela, ""))
        Next
    End Sub

    ''' <summary>
    ''' Depois de alterado o valor da parcela varLinha, as parcelas seguintes repartem o que falta
    ''' para o total a prazo.
    ''' </summary>
    Public Sub ReCalcula_Parcelas(varLinha As Integer)
        Dim varTotal As Double = 0
        ' The total to split is the Valor cell of the "Prz" row, which includes the surcharge.
        ' Without such a row nothing is recalculated.
        For i As Integer = 0 To grdPgtos.RowCount - 1
            If grdPgtos.Rows(i).Cells("Codigo").FormattedValue.ToString = "Prz" Then varTotal = CDbl(grdPgtos.Rows(i).Cells("Valor").FormattedValue.ToString)
        Next
        If varTotal = 0 Then Exit Sub

        Dim varFixo As Double = 0
        Dim varUltima As Integer = -1
        For i As Integer = 0 To grdVencimentos.RowCount - 1
            If Not grdVencimentos.Rows(i).IsNewRow Then
                ' Rows up to and including varLinha stay fixed and their values are summed.
                ' Non-numeric cells count as zero. varUltima ends on the last row that is not the
                ' new-row placeholder.
                If i <= varLinha And IsNumeric(grdVencimentos.Rows(i).Cells("ValorPrazo").FormattedValue.ToString) Then varFixo += CDbl(grdVencimentos.Rows(i).Cells("ValorPrazo").FormattedValue.ToString)
                varUltima = i
            End If
        Next
        ' Editing the last row leaves no rows after it to adjust.
        If varUltima <= varLinha Then Exit Sub

        Dim varRestantes As Integer = varUltima - varLinha
        ' For a total of 100,00 with row 0 set to 50,00 and three rows after it, each gets 16,67
        ' and the last gets 100 - 50 - 33,34 = 16,66.
        Dim varParcela As Double = Math.Round((varTotal - varFixo) / varRestantes, 2)
        For i As Integer = varLinha + 1 To varUltima
            If i = varUltima Then varParcela = Math.Round(varTotal - varFixo - varParcela * (varRestantes - 1), 2)
            grdVencimentos.Rows(i).Cells("ValorPrazo").Value = FormatMoeda(varParcela, "")
        Next
    End Sub

    ''' <summary>
    ''' Soma as parcelas a prazo e lança o total como um único pagamento "Prz". O valor original é o
    ''' total sem o acréscimo de faturamento.
    ''' </summary>
    Public Sub Calcula_Total_Prazo()
        Dim varTotal As Double = 0
        For i As Integer = 0 To grdVencimentos.RowCount - 1
            ' Only numeric ValorPrazo cells are summed, so blank or invalid rows add nothing.
            If IsNumeric(grdVencimentos.Rows(i).Cells("ValorPrazo").FormattedValue.ToString) Then varTotal += CDbl(grdVencimentos.Rows(i).Cells("ValorPrazo").FormattedValue.ToString)
        Next
        ' Every existing "Prz" row is removed, so at most one remains. Walking backwards keeps
        ' indices valid while removing.
        For i As Integer = grdPgtos.RowCount - 1 To 0 Step -1
            If grdPgtos.Rows(i).Cells("Codigo").FormattedValue.ToString = "Prz" Then grdPgtos.Rows.RemoveAt(i)
        Next
        If varTotal > 0 Then
            Dim varAcrescimo As Double = 0
            If IsNumeric(lblAcrescimoTotal.Text) Then varAcrescimo = CDbl(lblAcrescimoTotal.Text)
            ' For example, instalments adding to 1050,00 with a surcharge of 50,00 post 1050,00
            ' and 1000,00. A zero total posts no "Prz" row at all.
            grdPgtos.Rows.Add("Prz", "a Prazo", FormatMoeda(varTotal, ""), FormatMoeda(varTotal - varAcrescimo, ""))
        End If
        Calcula_Troco()
    End Sub

    ''' <summary>
    ''' Lança o pagamento em cartão ("Crt." + código da bandeira) e as parcelas a receber da
    ''' operadora em grdVencCartoes: débito no dia seguinte, crédito de 30 em 30 dias.
    ''' </summary>
    Public Sub Efetua_Pagamento_Cartao()
        If lblValorPagar.Text = "" And Not varProcurandoVenda Then
            MsgBox("O pagamento já foi finalizado.", vbOKOnly + vbInformation, "Aviso")
            Exit Sub
        End If
        If Not IsNumeric(txtCartaoValor.Text) Then Exit Sub
        Dim varValor As Double = CDbl(txtCartaoValor.Text)
        ' Non-numeric, zero or negative amounts are ignored without a message.
        If varValor <= 0 Then Exit Sub

        ' O item da bandeira termina com "·" e o código; ao reabrir um pagamento só o código vem.
        Dim varBandeira As String = Trim(cboBandeira.Text)
        If InStr(varBandeira, "·") <> 0 Then varBandeira = Trim(Mid(varBandeira, InStr(varBandeira, "·") + 1))
        Dim varCodigo As String = "Crt"
        ' For "X · 12" the code is "Crt.12". Without a brand it stays "Crt".
        If varBandeira <> "" Then varCodigo &= "." & varBandeira

        Dim varTipo As String = cboTipoCD.Text
        ' An empty type counts as debit. Only "Parcelado" uses txtCartaoParc, and at least 1
        ' instalment.
        If varTipo = "" Then varTipo = "Débito"
        Dim varParcelas As Integer = 1
        If varTipo = "Parcelado" And IsNumeric(txtCartaoParc.Text) Then varParcelas = Math.Max(1, CInt(CDbl(txtCartaoParc.Text)))
        Dim varDescricao As String = "Cartão " & varTipo
        If varTipo = "Parcelado" Then varDescricao = "Cartão Crédito " & varParcelas & "x"

        ' The fifth column is the first letter of the type: "D", "C" or "P".
        grdPgtos.Rows.Add(varCodigo, varDescricao, FormatMoeda(varValor, ""), FormatMoeda(varValor, ""), LeftPN(varTipo, 1))

        Dim varParcela As Double = Math.Round(varValor / varParcelas, 2)
        For i As Integer = 1 To varParcelas
            ' Credit receivables fall 30, 60, 90… days ahead, and debit is always tomorrow. For
            ' 100,00 in 3 instalments the rows are 33,33, 33,33 and 33,34.
            Dim varVencimento As Date = Date.Now.AddDays(30 * i)
            If varTipo = "Débito" Then varVencimento = Date.Now.AddDays(1)
            If i = varParcelas Then varParcela = Math.Round(varValor - Math.Round(varValor / varParcelas, 2) * (varParcelas - 1), 2)
            grdVencCartoes.Rows.Add(varBandeira, varDescricao, Format(varVencimento, "dd/MM/yyyy"), FormatMoeda(varParcela, ""))
        Next
        lblVlrParcCartao.Text = FormatMoeda(Math.Round(varValor / varParcelas, 2), "")

        Calcula_Troco()
    End Sub

    ''' <summary>
    ''' Soma as contas a receber em aberto do cliente (lblCliente) em lblCredUtilizado e desconta do
    ''' limite já posto em lblDisponivel.
    ''' </summary>
    Private Sub Procura_ContasCliente()
        lblCredUtilizado.Text = "0,00"
        If lblCliente.Text = "" Then Exit Sub
        ' Adds ValorParcela over the client's rows with TipoRP 'R' and Situacao '00'. The client
        ' code is passed as a parameter.
        Dim varCom As String = "select sum(ValorParcela) as Total from contas_rp where codigoparticipante = @CodigoParticipante and TipoRP = 'R' and Situacao = '00'"
        Dim varAD As New MySqlDataAdapter(varCom, ADOCom)
        varAD.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", lblCliente.Text)
        Dim varDT As New DataTable
        varAD.Fill(varDT)
        Dim varUtilizado As Double = 0
        If varDT.Rows.Count > 0 Then
            ' SUM over no rows gives a null, whose text is not numeric, so the used amount stays
            ' 0.
            If IsNumeric(varDT.Rows(0)("Total").ToString) Then varUtilizado = CDbl(varDT.Rows(0)("Total").ToString)
        End If
        lblCredUtilizado.Text = FormatMoeda(varUtilizado, "")
        ' The label is lowered on every call, so each caller must first reset it to the limit, as
        ' cmdPagamentoP_Click does.
        If IsNumeric(lblDisponivel.Text) Then lblDisponivel.Text = FormatMoeda(CDbl(lblDisponivel.Text) - varUtilizado, "")
    End Sub

#End Region


End Class
