' Stand-in for WebKit.NET (WebKit.WebKitBrowser), a browser engine that no package registry serves
' here. It renders nothing: it keeps the address it is sent to and shows it as text, so the report
' screens open. Print() stands in for the printer and does nothing.

Imports System.Drawing.Printing

Namespace WebKit

    Public Class WebKitBrowser
        Inherits Control

        Private _Url As Uri
        Private _PageSettings As New ConfiguracaoPagina

        Public Property Url As Uri
            Get
                Return _Url
            End Get
            Set(value As Uri)
                _Url = value
                Me.Invalidate()
            End Set
        End Property

        ' Margens da página impressa (não é System.Drawing.Printing.PageSettings, que exige uma impressora instalada).
        Public ReadOnly Property PageSettings As ConfiguracaoPagina
            Get
                Return _PageSettings
            End Get
        End Property

        Public Sub Navigate(url As String)
            Dim endereco As Uri = Nothing
            If Uri.TryCreate(url, UriKind.RelativeOrAbsolute, endereco) Then Me.Url = endereco
        End Sub

        Public Sub Print()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _Url IsNot Nothing Then TextRenderer.DrawText(e.Graphics, _Url.ToString(), Me.Font, Me.ClientRectangle, Me.ForeColor, TextFormatFlags.WordBreak)
        End Sub

    End Class

    Public Class ConfiguracaoPagina
        Public Property Margins As New Margins()
    End Class

End Namespace
