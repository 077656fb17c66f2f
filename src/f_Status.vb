' On load, styles the form by calling FuncoesForm's Skin_Form, then Efect_Form.
Option Explicit On
Public Class f_Status
    Private Sub f_Status_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FuncoesForm.Skin_Form(Me, 8)
        FuncoesForm.Efect_Form(Me, "OpacyON", "D")
    End Sub
End Class
