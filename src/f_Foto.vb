''' <summary>
''' Form placed relative to f_Principal that starts transparent, fades in as Timer1 ticks, and flips
''' a header-less tab control between pages 0 and 1.
''' </summary>
Public Class f_Foto

    Private Sub f_Foto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Top = f_Principal.Top + 150
        Me.Left = f_Principal.Left + 20


        Me.Opacity = 0
        ' A 1x1 item size shrinks the tab headers, leaving cmdTab to switch pages.
        tab1.ItemSize = New Size(1, 1)


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick adds 0.02, so 50 ticks take opacity from 0 to 1.
        Me.Opacity += 0.02
        If Me.Opacity >= 1 Then
            Timer1.Enabled = False
            Me.Select()
        End If
    End Sub
    Private Sub cmdTab_Click(sender As Object, e As EventArgs) Handles cmdTab.Click
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
        Else
            tab1.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    Private Sub captureButton_Click(sender As Object, e As EventArgs) Handles captureButton.Click


    End Sub
End Class
