Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Undoes a recorded receipt. It checks access, confirms with the user and logs the undo, then
    ''' reopens the bill, deletes its linked cash and payment rows and reloads the grid.
    ''' </summary>
    Private Sub cmdDesfazerPago_Click(sender As Object, e As EventArgs) Handles cmdDesfazerPago.Click

        Dim varSQL As String = "CRDesfazer"

        If Usuario_Acesso(varSQL, 1, varSNO.S, "") = False Then Exit Sub
        Dim varChave As String

        If grdPagas.CurrentRow Is Nothing Then Exit Sub
        ' The key comes from the hidden Id_ChavePg column, and a blank key stops here before
        ' anything is logged or changed.
        varChave = grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Id_ChavePg").FormattedValue.ToString    'Chave do RP
        If varChave = "" Then Exit Sub

        Dim xReply As MsgBoxResult = MsgBox("Confirma desfazer este pagamento ?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação")
        If xReply = MsgBoxResult.No Then Exit Sub


        Dim varMsg As String

        ' The log text is read from the grid row now, because the grid is reloaded at the end.
        varMsg = " Pgto. " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Pagamento").FormattedValue.ToString
        varMsg = varMsg & " " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("ValorPagoH").FormattedValue.ToString
        varMsg = varMsg & " -> " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("ParticipanteH").FormattedValue.ToString

        Call Grava_Log_M("ContasReceber", "DesfazerPago", varChave, "CR - Desfazer pagamento : " & varMsg)

        ' Situacao '00' with no payment date or received value puts the bill back to open.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("Update Contas_RP set Situacao = '00', DataPagamento = Null, ValorRecebido = Null Where Id_Chave = @Id_Chave", ADOCom)
        cmd.Parameters.AddWithValue("@Id_Chave", varChave)
        cmd.ExecuteNonQuery()

        ' Cash and payment rows point back to the bill as 'CRc-' plus its key. The key is escaped
        ' because it is joined into the SQL text.
        Call Comando_SQL("Delete from Caixa_Demonstrativo Where Id_Referencia = 'CRc-" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varChave) & "' ", False)
        Call Comando_SQL("Delete from Pagamentos Where Id_Referencia = 'CRc-" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varChave) & "' ", False)

        Call Processa_ContasPagas()

    End Sub

    Private Sub lblTotalPagar_TextChanged(sender As Object, e As EventArgs) Handles lblTotalPagar.TextChanged
        If lblTotalPagar.Visible = True Then
            ' Any error from closing f_Pagamentos is ignored.
            Try
                f_Pagamentos.Close()
            Catch ex As Exception

            End Try

        End If
    End Sub

End Class
