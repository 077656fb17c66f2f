''' <summary>
''' Shows an about window that fades in when activated, reasserts its control stacking order, closes
''' by hiding, and opens websites from its link labels.
''' </summary>
Public Class f_Sobre
    
    ''' <summary>
    ''' Starts True so the first activation runs the fade-in, and the stacking pass is cleared
    ''' afterwards.
    ''' </summary>
    Dim varShow As Boolean = True


    Private Sub f_Sobre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' The effect also reruns whenever the height differs from 505.
        If varShow = True Or Me.Height <> 505 Then


            Call FuncoesForm.Efect_Form(Me, "OpacyON", "D")
            ' No Mono a figura de fundo vinha por cima dos textos: refaz a ordem das camadas da tela
            For Each varControle As Control In Controls.Cast(Of Control).Reverse.ToArray
                varControle.BringToFront()
            Next

            varShow = False


        End If

    End Sub


    Private Sub f_Sobre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click

        ' Hiding keeps this instance, so varShow stays False when the window is shown again.
        Me.Hide()

    End Sub


    Private Sub Lblwww_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)


        Dim sTarget As String

        sTarget = "http://www.exemplo-rs.example"

        System.Diagnostics.Process.Start(sTarget)


    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        System.Diagnostics.Process.Start("Http://www.sistemas-exemplo.example")

    End Sub

End Class
