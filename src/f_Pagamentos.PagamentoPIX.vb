' Records PIX payments on the payment form. The PIX button and the Enter key in the PIX box both
' check that the amount is numeric, format it, and pass it to Efetua_Pagamento_PIX. That routine
' adds a "Pix" row to grdPgtos and then calls Calcula_Troco. A second PIX row is added only after
' the user confirms it.
Partial Public Class f_Pagamentos
    Inherits System.Windows.Forms.Form

#Region "Pagamento em PIX"

    Private Sub cmdPgtoPIX_Click(sender As Object, e As EventArgs) Handles cmdPgtoPIX.Click

        ' Empty or non-numeric input is ignored without a message.
        If Not IsNumeric(txtPIX.Text) Then Exit Sub

        txtPIX.Text = FormatMoeda(txtPIX.Text, "")

        Efetua_Pagamento_PIX()

        txtPIX.SelectAll()

    End Sub

    Sub Efetua_Pagamento_PIX()

        ' An empty amount-due label means the sale is settled, unless a sale lookup is in
        ' progress.
        If lblValorPagar.Text = "" And Not varProcurandoVenda Then
            MsgBox("O pagamento já foi finalizado.", vbInformation, "Aviso")
            Exit Sub
        End If

        'Verifica se ja existe pagamento feito em PIX
        '--------------------------------------------------------------
        Dim linha As Integer = grdPgtos.Rows.Count - 1
        Dim bytExiste As Integer = vbNo

        For i As Integer = 0 To linha
            ' Earlier PIX rows are found by the first three characters of the Codigo cell. The
            ' loop stops at the first match, so the user is asked at most once.
            If AFuncoes.LeftPN(grdPgtos.Rows(i).Cells("Codigo").FormattedValue.ToString(), 3) = "Pix" Then
                bytExiste = MsgBox("Já existe um pagamento em PIX, confirma novo lançamento ?", vbQuestion + vbYesNo + vbDefaultButton2, "Confirmação de pagamento")
                If bytExiste = vbNo Then Exit Sub
                Exit For
            End If
        Next

        grdPgtos.Rows.Add("Pix", "PIX", txtPIX.Text, txtPIX.Text)

        Call Calcula_Troco()

    End Sub

    Private Sub cmdPIX_Click(sender As Object, e As EventArgs) Handles cmdPIX.Click
        tabPgto.SelectedIndex = 9
        txtPIX.Select()
    End Sub

    Private Sub txtPIX_TextChanged(sender As Object, e As EventArgs) Handles txtPIX.TextChanged
        AFuncoes.TextBoxMoeda(sender)
    End Sub

    Private Sub txtPIX_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPIX.KeyPress

        If e.KeyChar = Chr(13) Then

            ' On an empty box, this command runs first. The numeric check below then ends the
            ' handler.
            If txtPIX.Text = "" And LblComando.Text = "Gravar" Then Call Executa_Comando()

            If Not IsNumeric(txtPIX.Text) Then Exit Sub

            txtPIX.Text = FormatCurrency(txtPIX.Text)

            Efetua_Pagamento_PIX()

            txtPIX.SelectAll()

        End If

    End Sub

#End Region

End Class
