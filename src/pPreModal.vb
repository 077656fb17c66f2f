''' <summary>
''' Fills the primary screen's working area and, on its first activation, shows varForm as a modal
''' dialog, then closes itself. Any later activation just closes it, and varForm must be set
''' beforehand.
''' </summary>
Public Class pPreModal
    Public varForm As Form
    Dim varSituacao As Integer = 0
    Private Sub pPreModal_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.Top = 0
        Me.Left = 0
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        If varSituacao = 0 Then
            varSituacao = 9
            Me.varForm.ShowDialog()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub
End Class
