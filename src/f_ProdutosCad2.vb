''' <summary>
''' Form whose only working code, Desenha, draws a red diagonal straight onto its surface.
''' </summary>
Public Class f_ProdutosCad2
    Private Sub f_ProdutosCad2_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub IconButton2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click

    End Sub

    Private Sub Desenha(ByVal vartes As String)

        Dim canetaVermelha As New Pen(Color.Red)
        Dim botaoGrafx As Graphics = Me.CreateGraphics()

        ' Runs from the top-left client corner to pixel (200, 200), a 45-degree line.
        botaoGrafx.DrawLine(canetaVermelha, 0, 0, 200, 200)
        ' Pen and Graphics both hold GDI resources, released once drawn.
        canetaVermelha.Dispose()
        botaoGrafx.Dispose()

    End Sub

    Private Sub btnAtualizar_Paint(sender As Object, e As PaintEventArgs)

    End Sub
End Class
