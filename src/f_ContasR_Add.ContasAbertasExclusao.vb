' Handles the open-accounts grid and the delete button of the receivables form. Double-clicking
' certain columns opens lookup or customer forms, and finishing a cell edit validates dates and
' amounts and logs document changes. Any cell value change recalculates the total. Deleting on the
' open tab marks the checked rows with situation '80'. On the other tab it removes the current
' paid record and its linked cash-statement rows. Both paths then reload their grid. All commands
' run on the shared ADOCom connection.
Imports MySql.Data.MySqlClient

Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

#Region " Variáveis "

#End Region

#Region "GRID ABERTAS"

    Private Sub grdAbertas_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAbertas.CellDoubleClick
        ' A negative column index means the row header was double-clicked, so nothing opens.
        If e.ColumnIndex < 0 Then Exit Sub
        Dim varColuna As Integer = e.ColumnIndex
        Dim varColunaAb As String = sender.Columns(varColuna).Name
        If sender.Rows.Count = 0 Then Exit Sub
        If varColunaAb = "PlanoContas" Then
            ' The lookup form is given its caller tag and the "004" label before it is shown.
            f_Caixa_PC_Find.varTela = "ContasRecGrdAb"
            f_Caixa_PC_Find.lblGrupoContas.Text = "004"
            f_Caixa_PC_Find.Show()
            f_Caixa_PC_Find.Select()
        End If
        If varColunaAb = "CentroCusto" Then
            f_Caixa_CC_Find.Show()
            f_Caixa_CC_Find.varTela = "ContasRecGrdAb"
            f_Caixa_CC_Find.Select()
        End If

        If varColunaAb = "Fornecedor" Then
            f_Clientes_Cad.Show()
            f_Clientes_Cad.Select()
            ' Fills the CPF box with the current row's participant code and then runs the customer
            ' search.
            f_Clientes_Cad.txtCPF.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodParticipanteAb").FormattedValue.ToString
            f_Clientes_Cad.Procura_Registro()
        End If
    End Sub
#End Region

#Region "GRID VALIDAR CELULA"
    Private Sub grdAbertas_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAbertas.CellEndEdit
        Dim varColuna As Integer = e.ColumnIndex
        Dim varColunaAb As String = sender.Columns(varColuna).Name
        If varColunaAb = "VencimentoAb" Then
            ' Any text that is not a date is replaced by the current date and time.
            If Not IsDate(sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).FormattedValue.ToString) Then
                sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).Value = Date.Now
            End If
        End If


        If varColunaAb = "Desconto" Or varColunaAb = "Acrescimo" Then ' Tratamento padrão de numeros para Contas Pagar / Receber
            ' Non-numeric input is cleared, and numeric input is rewritten as currency. The -1
            ' argument uses the regional default for decimal places.
            If IsNumeric(sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).FormattedValue.ToString) = False Then
                sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).Value = ""
            Else
                sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).Value = FormatCurrency(sender.Rows(sender.CurrentRow.Index).Cells(varColunaAb).FormattedValue, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
        End If

        If varColunaAb = "DocumentoAB" Then
            ' Only the first 15 characters of the customer label go into the log text.
            Dim varFornecedor As String = Mid(lblCliente.Text, 1, 15)
            ' The log records the earlier value kept in varDocumentoAnt next to the new cell
            ' value.
            Grava_Log_M("CR", "AlteracaoDocumento", "", "Alterando documento da conta (CR) : " + varFornecedor + "  de : " + varDocumentoAnt + " para : " & sender.CurrentCell.Value)
            ' Moving to VencimentoAb and straight back leaves the focus on the document cell.
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
        End If

    End Sub


    Private Sub grdAbertas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellValueChanged
        ' This also runs when values are set in code, such as the corrections made in CellEndEdit.
        Calcula_Total_Pagar()
    End Sub
#End Region


#Region " Excluir conta "
    Private Sub cmdExcluir_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcluir.Click

        ' Without permission the click ends silently.
        If Usuario_Acesso("ContasReceber", 4, varSNO.S, "") = False Then Exit Sub
        ' Tab index 1 is the open-accounts tab; any other tab works on the paid grid.
        If tab1.SelectedIndex = 1 Then
            Dim Msg As MsgBoxResult

            Msg = MsgBox("Confirma a exclusão das contas selecionadas ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação de Exclusão")
            If Msg = MsgBoxResult.No Then Exit Sub

            For i As Integer = 0 To grdAbertas.RowCount - 1
                ' Only rows whose "Baixar" checkbox is ticked are logged and marked.
                If grdAbertas.Rows(i).Cells("Baixar").FormattedValue.ToString = True Then
                    Dim varFornecedor As String = Mid(grdAbertas.Rows(i).Cells("Fornecedor").FormattedValue, 1, 15)
                    Dim varDocumento As String = grdAbertas.Rows(i).Cells("DocumentoAB").FormattedValue
                    Dim varValor As String = grdAbertas.Rows(i).Cells("ValorParcela").FormattedValue
                    Grava_Log_M("CR", "ExclusaoAb", "", "Exc. conta (CR) em aberto : " + varFornecedor + "  de : " + varDocumento + " R$ " + varValor)
                    Dim varId As String = grdAbertas.Rows(i).Cells("Id_Chave").FormattedValue.ToString
                    ' The row stays in Contas_RP; only its situation and observation change.
                    Dim CMD_Upd As New MySqlCommand("Update Contas_RP Set Situacao = '80', Observacao = 'Excluida pela tela Contas Receber'  Where Id_Chave = @Id_Chave", ADOCom)
                    CMD_Upd.Parameters.AddWithValue("@Id_Chave", varId)
                    CMD_Upd.ExecuteNonQuery()
                End If
            Next
            ' Reloads the open-accounts grid after all checked rows are processed.
            Processa_ContasAberto()
        Else
            Dim Msg As MsgBoxResult

            Msg = MsgBox("Confirma a exclusão da conta selecionada ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação de Exclusão")
            If Msg = MsgBoxResult.No Then Exit Sub
            ' Only the paid grid's current row is deleted, not any checked rows.
            Dim varIdRecebimento As String = grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Id_ChavePg").FormattedValue.ToString
            Dim CMD_Upd2 As New MySqlCommand("Delete from Contas_RP Where Id_Chave = @Id_Chave", ADOCom)
            CMD_Upd2.Parameters.AddWithValue("@Id_Chave", varIdRecebimento)
            CMD_Upd2.ExecuteNonQuery()
            ' Cash-statement entries point to the record as "CRc-" plus its id, so id 57 removes
            ' rows with "CRc-57".
            Dim CMD_Del As New MySqlCommand("Delete from Caixa_Demonstrativo Where Id_Referencia = @Id_Referencia", ADOCom)
            CMD_Del.Parameters.AddWithValue("@Id_Referencia", "CRc-" + varIdRecebimento)
            CMD_Del.ExecuteNonQuery()
            Processa_ContasPagas()

        End If
    End Sub
#End Region

End Class
