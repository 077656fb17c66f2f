''' <summary>
''' PictureBox usado como botão: mostra PN_ImageOn com o mouse em cima e PN_ImageOff quando o mouse
''' sai, e escreve PN_Text centralizado sobre a imagem.
''' </summary>
Public Class PN_Picture
    Inherits PictureBox

    ''' <summary>
    ''' Nothing leaves Image unchanged on mouse leave, so the PN_ImageOn picture stays shown after
    ''' the mouse goes.
    ''' </summary>
    Private vPN_ImageOff As Image
    Private vPN_ImageOn As Image
    Private vPN_Text As String

    Public Property PN_ImageOn As Image
        Get
            Return vPN_ImageOn
        End Get
        Set(value As Image)
            ' No Invalidate here: the new image appears only on the next mouse enter.
            vPN_ImageOn = value
        End Set
    End Property

    Public Property PN_ImageOff As Image
        Get
            Return vPN_ImageOff
        End Get
        Set(value As Image)
            vPN_ImageOff = value
        End Set
    End Property

    Public Property PN_Text As String
        Get
            Return vPN_Text
        End Get
        Set(value As String)
            vPN_Text = value
            ' Repaint, because the text exists only as drawing in OnPaint.
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        If Not IsNothing(vPN_ImageOn) Then Image = vPN_ImageOn
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        If Not IsNothing(vPN_ImageOff) Then Image = vPN_ImageOff
    End Sub

    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        ' Runs first so the text is drawn on top of the image.
        MyBase.OnPaint(pe)
        'Texto do botão
        If String.IsNullOrEmpty(vPN_Text) Then Exit Sub
        TextRenderer.DrawText(pe.Graphics, vPN_Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
    End Sub

End Class
