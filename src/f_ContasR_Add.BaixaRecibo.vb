' Settles the receivable installments ticked in the open-accounts grid, records each one in the
' cash records and prints a receipt for them. The click handler checks the notice status, the
' server time and whether payment is complete. For each ticked row it computes the amount, marks
' the Contas_RP row with situation 90, and posts a cash entry whose kind depends on the register
' description. After the loop it saves payment forms, prints the receipt and reloads the grid.
' Printing tries three HTML-to-PDF templates in order and falls back to filling an Excel worksheet
' template, while the remaining handlers reload grids on date change, save open-grid edits and
' repair rejected cell edits.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO

Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

    Private Sub cmdBaixar_Click(sender As Object, e As EventArgs) Handles cmdBaixar.Click
        ' Any notice code other than "N" is logged; A2, B1 and B2 show a message but let the
        ' settlement continue, while B3 shows the message and stops.
        If varVG_RegistroTAviso <> "N" Then
            Grava_Log_M("PNAviso", "cmdBaixar", varVG_RegistroTAviso, "")
            If varVG_RegistroTAviso = "A2" Then
                MsgBox(varVGAviso2, MsgBoxStyle.Critical, "Aviso")
            End If
            If varVG_RegistroTAviso = "B1" Then
                MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
            End If
            If varVG_RegistroTAviso = "B2" Then
                MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
            End If
            If varVG_RegistroTAviso = "B3" Then
                MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
                Exit Sub
            End If
        End If

        Dim result As Boolean
        Dim Valor_Pagar As Double
        Dim key, keyDiario As String

        keyDiario = ""
        ' If the server and terminal clocks disagree, settlement stops before any row is written.
        If Confere_Hora_Servidor(keyDiario, True) = False Then
            MsgBox("A data/hora do servidor está diferente deste terminal.", MsgBoxStyle.Critical, "Aviso")
            Exit Sub
        End If

        If f_Pagamentos.Visible Then
            ' When the payment-forms window is open, the paid total must reach the amount due;
            ' both labels are coerced to numbers by multiplying by 1, so 80.00 paid against 100.00
            ' due blocks the settlement.
            If f_Pagamentos.LblValorPago.Text * 1 < Me.lblTotalPagar.Text * 1 Then
                MsgBox("Pagamento não finalizado, você precisa confirmar as formas de pagamento.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        End If

        ' The button stays disabled through the loop and printing, blocking a second click while
        ' rows are being settled, and is enabled again at the end.
        cmdBaixar.Enabled = False
        ' With no register chosen, the configured PDV register code (default "001") is loaded and
        ' Procura_Caixa fills its description, which decides below which cash routine is used.
        If Me.lblCaixaDescricao.Text = "" Then
            Me.lblCaixaCod.Text = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
            Procura_Caixa()
        End If

        Dim FrmCount, Qtde_GrdPgtos As Integer
        Dim Fornecedor, CodPart, bsql, Documento, CodPlanoContas, CodCCusto As String
        result = False
        ' The payment-forms row count is read once; in the PDV branch a count above zero
        ' suppresses per-row daily cash entries, and after the loop Grava_Pgtos saves the forms
        ' instead.
        Qtde_GrdPgtos = f_Pagamentos.grdPgtos.Rows.Count
        Fornecedor = ""
        For FrmCount = 0 To grdAbertas.RowCount - 1
            ' result becomes True as soon as one row is ticked, which later enables printing and
            ' reloading.
            If CBool(grdAbertas.Rows(FrmCount).Cells("Baixar").FormattedValue.ToString) Then
                result = True
                key = grdAbertas.Rows(FrmCount).Cells("Id_Chave").FormattedValue.ToString

                ' Amount is installment minus discount plus surcharge, e.g. 100.00 - 5.00 + 2.50 =
                ' 97.50; empty discount or surcharge cells are skipped and the rest rely on
                ' implicit string-to-Double conversion.
                Valor_Pagar = grdAbertas.Rows(FrmCount).Cells("ValorParcela").FormattedValue.ToString
                If grdAbertas.Rows(FrmCount).Cells("Desconto").FormattedValue.ToString <> "" Then
                    Valor_Pagar = Valor_Pagar - grdAbertas.Rows(FrmCount).Cells("Desconto").FormattedValue.ToString
                End If
                If grdAbertas.Rows(FrmCount).Cells("Acrescimo").FormattedValue.ToString <> "" Then
                    Valor_Pagar = Valor_Pagar + grdAbertas.Rows(FrmCount).Cells("Acrescimo").FormattedValue.ToString
                End If

                ' Rows are located by Id_Chave, falling back to BigKey when the key is empty; both
                ' values are escaped, and the same WHERE clause serves the SELECT and the UPDATE.
                bsql = " Where Id_Chave = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(key) & "'"
                If key = "" Then bsql = " Where BigKey = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(grdAbertas.Rows(FrmCount).Cells("BigKey").FormattedValue.ToString) & "'"

                Dim dLinha As DataRow
                Dim SQL As String
                SQL = "Select * from Contas_RP " & bsql
                dLinha = vgADOComLoc.FindRow(SQL)
                ' The already-settled check applies only when vIDNew is False after FindRow; a row
                ' with situation 90 is reported and skipped with no update and no cash entry.
                If vgADOComLoc.vIDNew = False Then
                    If dLinha("Situacao") = "90" Then
                        MsgBox("Conta já foi baixada.", MsgBoxStyle.Information, "Aviso")
                        Continue For
                    End If
                End If

                Dim Cmd_Baixar As MySql.Data.MySqlClient.MySqlCommand
                ' The register code, situation 90, the chosen payment date as yyyy-MM-dd and the
                ' amount are written; the comma is replaced by a dot so 97,50 under a
                ' comma-decimal culture is stored as 97.50.
                Cmd_Baixar = New MySql.Data.MySqlClient.MySqlCommand("Update Contas_RP set Caixa = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Me.lblCaixaCod.Text) & "', Situacao = '90', DataPagamento = '" & Format(Me.cmdDataPgto.Value, "yyyy-MM-dd") & "', ValorRecebido = '" & Replace(Valor_Pagar, ",", ".") & "' " & bsql, ADOCom)
                Cmd_Baixar.ExecuteNonQuery()

                Fornecedor = grdAbertas.Rows(FrmCount).Cells("Fornecedor").FormattedValue
                ' Registers whose description contains "(PDV - Atendimento)" post to the daily
                ' cash as entry "E" referenced "CRc-" plus the key; all other registers post a
                ' statement entry with participant, document, chart of accounts and cost centre.
                If InStr(Me.lblCaixaDescricao.Text, "(PDV - Atendimento)") <> 0 Then
                    If Qtde_GrdPgtos = 0 Then
                        ' Rows of type "Depósito Banc." are posted with code "Cvn.001" and a
                        ' description; every other row uses "Din".
                        If grdAbertas.Rows(FrmCount).Cells("TipoConta").FormattedValue = "Depósito Banc." Then
                            Caixa_Diario("CRc-" & key, Me.lblCaixaCod.Text, "E", "Cvn.001", "", Fornecedor, Format(Valor_Pagar, "0.00"), "", "Depósito Bancário", "", Nothing, "")
                        Else
                            Caixa_Diario("CRc-" & key, Me.lblCaixaCod.Text, "E", "Din", "", Fornecedor, Format(Valor_Pagar, "0.00"), "", "", "", Nothing, "")
                        End If
                    End If
                Else
                    CodPart = grdAbertas.Rows(FrmCount).Cells("CodParticipanteAb").FormattedValue.ToString
                    Fornecedor = grdAbertas.Rows(FrmCount).Cells("Fornecedor").FormattedValue.ToString
                    Documento = grdAbertas.Rows(FrmCount).Cells("DocumentoAB").FormattedValue.ToString
                    CodPlanoContas = grdAbertas.Rows(FrmCount).Cells("CPlanoContas").FormattedValue.ToString
                    CodCCusto = grdAbertas.Rows(FrmCount).Cells("CCentroCusto").FormattedValue.ToString
                    Caixa_Demonstrativo("CRc-" & key, Me.cmdDataPgto.Value, Me.lblCaixaCod.Text, "E", CodPart, Fornecedor, Documento, "Pgto de conta a receber", Valor_Pagar, CodPlanoContas, CodCCusto, "")
                End If

            End If
        Next

        ' Grava_Pgtos receives the key of the last row handled in the loop, then the payment-forms
        ' window is cleared.
        If Qtde_GrdPgtos > 0 Then
            'Grava as formas de pagamento.
            Grava_Pgtos(key)
            f_Pagamentos.Limpa_Zerando()
        End If

        If result = True Then
            ' The receipt is printed before Processa_ContasAberto reloads the grid, because
            ' printing reads the ticked rows.
            Me.Imprime_Recibo()
            Me.Processa_ContasAberto()

            ' When payment forms were used, the reloaded row whose Id_referencia is "CR-" plus the
            ' last key is selected and ticked, and its value is shown as the total; a debt
            ' confirmation is then printed for the first match only.
            If Qtde_GrdPgtos > 0 Then
                For i = 0 To grdAbertas.RowCount - 1
                    If grdAbertas.Rows(i).Cells("Id_referencia").FormattedValue.ToString = "CR-" & key Then
                        grdAbertas.CurrentCell = grdAbertas.Rows(i).Cells("DocumentoAB")
                        grdAbertas.Rows(i).Cells("Baixar").Value = True
                        Me.lblTotalPagar.Text = FormatCurrency(grdAbertas.Rows(i).Cells("ValorParcela").FormattedValue.ToString)
                        Me.Imprime_ConfDivida()
                        Exit For
                    End If
                Next
            End If
        End If
        cmdBaixar.Enabled = True

    End Sub

    Private Sub Imprime_Recibo()

        Dim ImprtPadrao, Nome, CNPJ, Inscricao As String
        Dim endereco As String
        Dim DataPDV As String
        Dim ValorParcela As Double
        Dim LinhaCr As Integer
        Dim NumeroVias As Integer
        Dim objVendaTemp As Excel.Workbook
        Dim objxApp As Excel.Application

        Dim Msgbt As MsgBoxResult
        ' On tab index 2 no confirmation is asked; on other tabs answering No skips printing
        ' entirely.
        If tab1.SelectedIndex <> 2 Then
            Msgbt = MsgBox("Deseja imprimir recibo de pagamento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
            If Msgbt = MsgBoxResult.No Then Exit Sub
        End If

        'Colocando a impressora configurada como impressora padrão
        ImprtPadrao = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        ' The configured printer becomes the default before any printing; an empty setting leaves
        ' the current default.
        If ImprtPadrao <> "" Then
            AFuncoes.DefineImpressoraPadrao(ImprtPadrao)
        End If

        ' DoEvents around the status update lets the label repaint before the slow printing
        ' starts.
        Application.DoEvents()
        Me.LblStatus.Text = "imprimindo recibo de pagamento ... 1"
        Application.DoEvents()

        ' Templates are tried in fixed order: on tab 2 only Recibo2v, then the per-installment
        ' template, then the combined one; if Recibo2v is missing on tab 2 the later ones are
        ' still tried, and Excel is used only when none exists.
        If tab1.SelectedIndex = 2 Then
            If File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-Recibo2v.html")) Then
                GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-Recibo2v.html", True)
                TempoMilisec(2000, True)
                PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-Recibo2v.PDF", "")
                Exit Sub
            End If
        End If

        If File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-ReciboInd.html")) Then
            For FrmCount = 0 To grdAbertas.Rows.Count - 1
                If CBool(grdAbertas.Rows(FrmCount).Cells("Baixar").FormattedValue.ToString) Then
                    If IsNumeric(grdAbertas.Rows(FrmCount).Cells("ValorParcela").FormattedValue.ToString) Then
                        ' The current cell is moved to this row before GeraPDF is called with the
                        ' form, so each PDF is generated while that row is current; rows with a
                        ' non-numeric value are skipped.
                        grdAbertas.CurrentCell = grdAbertas.Rows(FrmCount).Cells("VencimentoAb")
                        GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-ReciboInd.html", False)
                        ' Copies come from configuration with default 1, each followed by an
                        ' 8-second wait; 3 copies for 2 ticked rows wait 48 seconds in all.
                        NumeroVias = Config_VeltaTia("ReciboCarne-NumeroVias", "1", False, False, "*", "")
                        For i = 1 To NumeroVias
                            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ReciboInd.PDF", "")
                            TempoMilisec(8000, True)
                        Next
                    End If
                End If
            Next
            Exit Sub
        End If

        If File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-Recibo.html")) Then
            GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-Recibo.html", False)
            TempoMilisec(2000, True)
            NumeroVias = Config_VeltaTia("ReciboCarne-NumeroVias", "1", False, False, "*", "")
            For i = 1 To NumeroVias
                PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-Recibo.PDF", "")
                TempoMilisec(5000, True)
            Next
            Exit Sub
        End If

        ' A hidden Excel instance opens Recibo48.xlsx read-only; the Finally block closes it
        ' without saving, quits Excel and releases the COM objects.
        objxApp = New Excel.Application
        Dim objPlanV As Excel.Worksheet = Nothing
        Try
        objxApp.Visible = False
        objVendaTemp = objxApp.Workbooks.Open(App_Path() & "\docs\Recibo48.xlsx", ReadOnly:=True)
        objPlanV = objVendaTemp.Worksheets("sheet1")

        'logo NFCe
        If File.Exists(Path_Local(App_Path() & "\docs\Logo_NFCe.jpg")) Then
            ' The logo is placed at the top-left at 220 by 55 and row 9 is heightened to 40;
            ' without the file, NomeFantasia goes into B4 instead.
            objPlanV.Shapes.AddPicture(App_Path() & "\docs\Logo_NFCe.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 0, 0, 220, 55)
            objPlanV.Rows(9).RowHeight = 40
        Else
            objPlanV.Cells(4, 2) = varVG_Empresa.NomeFantasia
        End If

        'Obtem Nome da empresa
        Nome = varVG_Empresa.Nome
        ' The leading apostrophe makes Excel keep the value as text rather than converting it.
        objPlanV.Cells(5, 2) = "'" & Nome

        'Obtem CNPJ e Inscricao Estadual
        Inscricao = varVG_Empresa.InscricaoEstadual
        CNPJ = varVG_Empresa.CNPJ
        objPlanV.Cells(6, 2) = "CNPJ : " & CNPJ & "  " & Chr(160) & "IE : " & Inscricao

        'Dados da empresa.
        endereco = varVG_Empresa.End_Rua
        endereco = endereco & ", " & varVG_Empresa.End_Numero & " - Fone : " & LeftPN(varVG_Empresa.Telefone, 15)

        objPlanV.Cells(7, 2) = "'" & endereco

        'Imprime data e código do Caixa
        DataPDV = Format(Now, "dd/MM/yyyy")

        objPlanV.Cells(19, 4) = Chr(160) & "'" & DataPDV
        ' D20 holds a timestamp in yyyyMMddHHmmss form joined by a dot to the configured register
        ' code; Chr(160) is a non-breaking space.
        objPlanV.Cells(20, 4) = Chr(160) & Format(Now, "yyyyMMddHHmmss") & "." & Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")

        objPlanV.Cells(14, 4) = lblTotalPagar.Text

        ' Lines are inserted at LinhaCr and written into the row above; two ticked rows fill rows
        ' 17 and 18 and leave LinhaCr at 20.
        LinhaCr = 18
        If tab1.SelectedIndex = 1 Then
            For FrmCount = 0 To (grdAbertas.RowCount - 1)
                If CBool(grdAbertas.Rows(FrmCount).Cells("Baixar").FormattedValue.ToString) Then
                    objPlanV.Cells(13, 2) = grdAbertas.Rows(FrmCount).Cells("Fornecedor").FormattedValue.ToString
                    ValorParcela = grdAbertas.Rows(FrmCount).Cells("ValorParcela").FormattedValue.ToString
                    If grdAbertas.Rows(FrmCount).Cells("Desconto").FormattedValue.ToString <> "" Then
                        ValorParcela = ValorParcela - grdAbertas.Rows(FrmCount).Cells("Desconto").FormattedValue.ToString
                    End If
                    If grdAbertas.Rows(FrmCount).Cells("Acrescimo").FormattedValue.ToString <> "" Then
                        ValorParcela = ValorParcela + grdAbertas.Rows(FrmCount).Cells("Acrescimo").FormattedValue.ToString
                    End If

                    objPlanV.Rows(LinhaCr).Insert()
                    objPlanV.Cells(LinhaCr - 1, 2) = Chr(160) & grdAbertas.Rows(FrmCount).Cells("ParcelaAb").FormattedValue
                    objPlanV.Cells(LinhaCr - 1, 3) = Chr(160) & "'" & grdAbertas.Rows(FrmCount).Cells("VencimentoAb").FormattedValue
                    objPlanV.Cells(LinhaCr - 1, 4) = "'" & Format(ValorParcela, "0.00")

                    LinhaCr = LinhaCr + 1
                End If
            Next
        Else
            ' On other tabs only the current row of the paid grid is printed, and its paid value
            ' overwrites the total in D14.
            Dim FrmCount As Integer
            FrmCount = Me.grdPagas.CurrentRow.Index
            objPlanV.Cells(13, 2) = grdPagas.Rows(FrmCount).Cells("ParticipanteH").FormattedValue.ToString
            ValorParcela = grdPagas.Rows(FrmCount).Cells("ValorPagoH").FormattedValue.ToString
            objPlanV.Cells(14, 4) = ValorParcela

            objPlanV.Rows(LinhaCr).Insert()
            objPlanV.Cells(LinhaCr - 1, 3) = Chr(160) & "'" & grdPagas.Rows(FrmCount).Cells("VencimentoH").FormattedValue
            objPlanV.Cells(LinhaCr - 1, 4) = "'" & Format(ValorParcela, "0.00")
            LinhaCr = LinhaCr + 1
        End If

        ' The row after the last written line gets filler text and zero height, so it does not
        ' show in print.
        objPlanV.Cells(LinhaCr - 1, 2) = "AAAAAAAAAAA"
        objPlanV.Rows(LinhaCr - 1).RowHeight = 0

        LinhaCr = LinhaCr + 5

        TempoMilisec(500, True)

        NumeroVias = Config_VeltaTia("ReciboCarne-NumeroVias", "1", False, False, "*", "")
        For i = 1 To NumeroVias
            Me.LblStatus.Text = "impressão xml ... " & i
            Application.DoEvents()
            ' PrintOut goes to the default printer, which may have been changed above.
            objPlanV.PrintOut()
        Next

        Me.LblStatus.Text = "impressão xml ... 4"
        Application.DoEvents()
        Finally
        If Not IsNothing(objVendaTemp) Then objVendaTemp.Close(False)
        objxApp.Quit()

        releaseObject(objxApp)
        If Not IsNothing(objVendaTemp) Then releaseObject(objVendaTemp)
        If Not IsNothing(objPlanV) Then releaseObject(objPlanV)
        End Try

        Me.LblStatus.Text = "---"

    End Sub

    ''' <summary>
    ''' Both date pickers reload the list of the visible tab; tabs other than 1 and 2 trigger
    ''' nothing.
    ''' </summary>
    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged, cmdDate.ValueChanged
        If tab1.SelectedIndex = 1 Then
            Processa_ContasAberto()
        End If

        If tab1.SelectedIndex = 2 Then
            Processa_ContasPagas()
        End If

    End Sub

    Private Sub Grava_ContaAberta()
        'Grava alterações das contas em aberto (nada a gravar se a aba "Em aberto" nunca foi carregada)
        If IsNothing(myData_Ab) Then Exit Sub
        ' GetChanges returns Nothing when nothing was edited, so no update runs; AcceptChanges
        ' after the write clears the change state so the same edits are not sent again.
        Dim changes As DataTable = myData_Ab.GetChanges()
        If Not IsNothing(changes) Then
            BD_TableUpdate("Contas_RP", changes, "Id_Chave")
            myData_Ab.AcceptChanges()
        End If

    End Sub

    Private Sub grdAbertas_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdAbertas.DataError
        ' The raw text is read from the editor before CancelEdit discards it, then reapplied by
        ' hand according to the column.
        Dim value As String = sender.EditingControl.Text
        sender.CancelEdit()
        Dim ic As Integer
        ic = e.ColumnIndex
        Dim NomeColuna As String = sender.Columns(ic).Name
        Select Case NomeColuna
            Case "VencimentoAb"
                ' Only text that Converte_Data turns into a valid date is stored, and the change
                ' is logged with the first 15 characters of the client label and the old due date.
                If IsDate(Converte_Data(value, 9999, False)) Then
                    sender.CurrentCell.Value = CDate(Converte_Data(value, 9999, False))
                    Dim Cliente As String
                    Cliente = Mid(lblCliente.Text, 1, 15)
                    Grava_Log_M("CR", "AlteracaoVencimento", "", "Alterando vencimento da conta (CR) : " & Cliente & "  de : " & varVencimentoAnt & " para : " & sender.CurrentCell.Value)

                End If
                ' Moving to another cell and back ends editing and leaves the cursor on the edited
                ' cell.
                sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
                sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
            Case "DocumentoAB"
                Dim Cliente As String
                Cliente = Mid(lblCliente.Text, 1, 15)
                ' Document text is stored as typed with no validation and logged with the previous
                ' value held in varDocumentoAnt.
                sender.CurrentCell.Value = value
                Grava_Log_M("CR", "AlteracaoDocumento", "", "Alterando documento da conta (CR) : " & Cliente & "  de : " & varDocumentoAnt & " para : " & value)

                sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
                sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
        End Select

    End Sub

End Class
