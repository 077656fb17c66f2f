Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        tab1.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Conferência sistema x e-CAC: lê o extrato do e-CAC e compara com as vendas.
    ''' </summary>
    Private Sub cmdVerificaEcac_Click(sender As Object, e As EventArgs) Handles cmdVerificaEcac.Click
        ValidaEcac()
    End Sub

    Private Sub cmdFindFolder_Click(sender As Object, e As EventArgs) Handles cmdFindFolder.Click
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then LblCaminhoNFe.Text = fbd.SelectedPath
    End Sub

    ' Botões sobre as páginas do resumo da leitura dos XML's: Resumo, Compras, NFC-e, NF-e Saídas e NF-e Entradas.
    Private Sub PN_BotaoFlat8_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat8.Click
        tabConsDocs.SelectedIndex = 0
    End Sub

    Private Sub PN_BotaoFlat9_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat9.Click
        tabConsDocs.SelectedIndex = 1
    End Sub

    Private Sub PN_BotaoFlat10_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat10.Click
        tabConsDocs.SelectedIndex = 2
    End Sub

    Private Sub PN_BotaoFlat11_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat11.Click
        tabConsDocs.SelectedIndex = 3
    End Sub

    Private Sub PN_BotaoFlat12_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat12.Click
        tabConsDocs.SelectedIndex = 4
    End Sub

End Class
