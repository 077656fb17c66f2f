' Loads an HTML file into a WebKit browser control and prints it, or only shows it when a preview
' is asked for. Callers set varArquivo to the file path before calling Imprimir; cmdCancelar
' reloads the same path and cmdContigencia prints it again. The form can be dragged with the
' mouse.
Imports System.IO

Public Class f_WebKit
    Public varArquivo As String
    Public varPaginado As Boolean = True

    Public Sub Imprimir(Optional varMostrarImpressao As Boolean = False)
        ' A preview enlarges the form so the page can be read.
        If varMostrarImpressao = True Then Me.Size = New Size(855, 650)
        Dim strArq As String
        strArq = varArquivo
        Dim cONTEUDO As String = File.ReadAllText(strArq, System.Text.Encoding.Default)

        ' Zero margins so the printout uses the whole page.
        Me.WebKitBrowser1.PageSettings.Margins.Top = 0
        Me.WebKitBrowser1.PageSettings.Margins.Left = 0
        Me.WebKitBrowser1.PageSettings.Margins.Right = 0
        Me.WebKitBrowser1.PageSettings.Margins.Bottom = 0

        Me.WebKitBrowser1.Navigate("file:///" & strArq.Replace("\", "/").Replace(" ", "%20"))

        Me.WebKitBrowser1.Refresh()
        Application.DoEvents()
        ' Navigate returns before the page is loaded: the 2000 ms pause, taken in both cases, lets it
        ' load. The page is then printed only when no preview was asked for.
        TempoMilisec(2000, True)
        If varMostrarImpressao = False Then
            Me.WebKitBrowser1.Print()
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    Private Sub cmdContigencia_Click(sender As Object, e As EventArgs) Handles cmdContigencia.Click
        Call Imprimir()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Dim strArq As String
        strArq = varArquivo
        Me.WebKitBrowser1.Navigate("file:///" & strArq.Replace("\", "/").Replace(" ", "%20"))

        Me.WebKitBrowser1.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Drags the form: the pointer position is stored while no button is down, and the form moves
    ''' by the difference while one is.
    ''' </summary>
    Private Sub f_WebKit_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Static OldX As Single
        Static OldY As Single
        If e.Button = Windows.Forms.MouseButtons.None Then  '' The mouse button isn't down
            OldX = e.X
            OldY = e.Y
        Else
            Me.Left = Me.Left + (e.X - OldX)
            Me.Top = Me.Top + (e.Y - OldY)
        End If
    End Sub

    Private Sub f_WebKit_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
