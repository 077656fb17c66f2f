' Runs the form's startup and input handling: Load applies the skin, fills the card and two other
' lists and picks the first currency, Activated runs a one-time entry step and restarts Timer1,
' and Escape is routed to the cancel button.
Imports MessagingToolkit.QRCode.Codec

Partial Public Class f_Pagamentos
    Inherits System.Windows.Forms.Form

    Private Sub f_Pagamentos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' varShow is cleared afterwards, so the entry step runs once until varShow is set again,
        ' while Timer1 is re-enabled on every activation.
        If varShow Then
            If varSistemaVersao <> "cusco" Then
                Call Efect_Form(Me, "Down", "D")
            Else
                ' With varSistemaVersao "cusco", the form is instead shrunk to 10x10 at the screen
                ' origin.
                Me.Size = New System.Drawing.Size(10, 10)
                Me.Location = New System.Drawing.Point(0, 0)
            End If
            varShow = False
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub f_Pagamentos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            ' Escape reuses the cancel button's handler, so both paths behave alike.
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub f_Pagamentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call Skin_Form(Me, 7)
        ' Shrinking the tab items to 1x1 hides tabPgto's headers.
        tabPgto.ItemSize = New Size(1, 1)
        If f_Sobre.LblModo.Text = "Testes" Then
            cmdCreditos.Visible = True
        End If

        Call Carrega_Cartoes()
        ' A failure in either loader is reported and the form still opens; each loader runs
        ' even if the other one throws.
        Try
            Call Procura_CE()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Try
            Call Procura_Convenios()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' cboMoedas must already hold an item, since index 0 on an empty list throws.
        cboMoedas.SelectedIndex = 0

    End Sub

    Private Sub txtDinheiro_GotFocus(sender As Object, e As EventArgs) Handles txtDinheiro.GotFocus
        ' Selecting all on focus lets typing replace the previous value.
        txtDinheiro.SelectAll()
    End Sub


End Class
