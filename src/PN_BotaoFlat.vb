''' <summary>
''' A flat button that shows a copy of PN_ImageOn, rebuilt on every mouse move over it, and a copy
''' of PN_ImageOff once the mouse leaves. PN_ShowImage puts each copy into Image and disposes the
''' replaced image only when it is the copy it installed last, so images assigned from outside are
''' never disposed. On resize, a transparent borderless button gets a scaled copy of the off image
''' set straight into Image, outside that tracking. The button reports itself as never focused,
''' draws no focus cues and, when enabled, moves any focus it gets on to the next tab-stop control.
''' </summary>
Public Class PN_BotaoFlat
    Inherits Button

    Private vPN_ImageOff As Image
    Private vPN_ImageOn As Image
    Private vPN_ImageShown As Image

    Private Sub PN_ShowImage(ByVal vIMGNEW As Image)
        Dim vOld As Image = Image
        Image = vIMGNEW
        If vOld IsNot Nothing AndAlso vOld Is vPN_ImageShown Then vOld.Dispose()
        vPN_ImageShown = vIMGNEW
    End Sub

    Public Sub New()
        FlatStyle = FlatStyle.Flat
        AutoSize = False
    End Sub

    Public Property PN_ImageOn As Image
        Get
            Return vPN_ImageOn
        End Get
        Set(value As Image)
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

    Protected Overrides Sub OnMouseMove(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(mevent)
        If Not IsNothing(vPN_ImageOn) Then
            Dim vIMG As New Bitmap(vPN_ImageOn)
            If FlatAppearance.BorderSize = 0 Then
                ' With no border, the image is scaled to the button minus 2 pixels each way, so a
                ' 100x40 button gets a 98x38 image. With a border, it keeps the size of the image
                ' already shown, or its own size when none is shown.
                Dim vIMGNEW As New Bitmap(vIMG, Me.Size.Width - 2, Me.Size.Height - 2)
                PN_ShowImage(vIMGNEW)
            Else
                Dim vIMGNEW As New Bitmap(vIMG, If(Image Is Nothing, vIMG.Size, Image.Size))
                PN_ShowImage(vIMGNEW)
            End If
            vIMG.Dispose()
        End If
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        MyBase.OnMouseLeave(e)
        If Not IsNothing(vPN_ImageOff) Then
            Dim vIMG As New Bitmap(vPN_ImageOff)
            If FlatAppearance.BorderSize = 0 Then
                Dim vIMGNEW As New Bitmap(vIMG, Me.Size.Width - 2, Me.Size.Height - 2)
                PN_ShowImage(vIMGNEW)
            Else
                Dim vIMGNEW As New Bitmap(vIMG, If(Image Is Nothing, vIMG.Size, Image.Size))
                PN_ShowImage(vIMGNEW)
            End If
            vIMG.Dispose()
        End If
    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If Me.BackColor = Color.Transparent Then
            If FlatAppearance.BorderSize = 0 Then
                If Not IsNothing(vPN_ImageOff) Then
                    Dim vIMG As New Bitmap(vPN_ImageOff)
                    Dim vIMGNEW As New Bitmap(vIMG, Me.Width - 2, Me.Height - 2)
                    Image = vIMGNEW
                End If
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property Focused As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        With Me
            If Enabled Then
                .SelectNextControl(Me, True, True, True, True)
            End If
        End With
    End Sub

End Class
