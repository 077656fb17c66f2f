' Stand-in for the Bunifu UI library (Bunifu.Framework.UI.BunifuFlatButton and BunifuCards), which no
' package registry serves here. Only the members f_vendaConsPg.Designer sets; the button draws its
' ButtonText in Normalcolor/OnHovercolor/Textcolor, the card draws its top strip in color.

Namespace Bunifu.Framework.UI

    Public Class BunifuFlatButton
        Inherits Control

        Private _Hover As Boolean

        ''' <summary>
        ''' The icon properties, BorderRadius and IsTab are only stored, and OnPaint never reads
        ''' them. So this button shows no icon and keeps square corners, while the Bunifu button
        ''' draws its icon image and rounds its corners by BorderRadius.
        ''' </summary>
        Public Property Activecolor As Color
        Public Property BorderRadius As Integer
        Public Property DisabledColor As Color = Color.Gray
        Public Property Iconcolor As Color
        Public Property Iconimage As Image
        Public Property Iconimage_right As Image
        Public Property Iconimage_right_Selected As Image
        Public Property Iconimage_Selected As Image
        Public Property IconMarginLeft As Integer
        Public Property IconMarginRight As Integer
        Public Property IconRightVisible As Boolean
        Public Property IconRightZoom As Double
        Public Property IconVisible As Boolean
        Public Property IconZoom As Double
        Public Property IsTab As Boolean
        Public Property Normalcolor As Color
        Public Property OnHovercolor As Color
        Public Property OnHoverTextColor As Color = Color.White
        Public Property selected As Boolean
        Public Property Textcolor As Color = Color.White
        Public Property TextFont As Font = New Font("Microsoft Sans Serif", 9.75!)
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleLeft

        Public Property ButtonText As String
            Get
                Return Me.Text
            End Get
            Set(value As String)
                Me.Text = value
                Me.Invalidate()
            End Set
        End Property

        Public Sub New()
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _Hover = True
            Me.Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _Hover = False
            Me.Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim fundo As Color = Normalcolor
            Dim texto As Color = Textcolor
            If Not Me.Enabled Then
                fundo = DisabledColor
            ElseIf _Hover Then
                fundo = OnHovercolor
                texto = OnHoverTextColor
            ElseIf selected Then
                fundo = Activecolor
            End If
            e.Graphics.Clear(fundo)

            Dim fmt As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            Select Case TextAlign
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                    fmt = fmt Or TextFormatFlags.Top
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    fmt = fmt Or TextFormatFlags.Bottom
                Case Else
                    fmt = fmt Or TextFormatFlags.VerticalCenter
            End Select
            Select Case TextAlign
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    fmt = fmt Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    fmt = fmt Or TextFormatFlags.Right
            End Select
            TextRenderer.DrawText(e.Graphics, Me.Text, TextFont, Me.ClientRectangle, texto, fmt)
        End Sub

    End Class

    Public Class BunifuCards
        Inherits Panel

        ''' <summary>
        ''' BorderRadius and ShadowDepth are only stored. The card painted below keeps square
        ''' corners, unlike the Bunifu card, whose corners follow BorderRadius.
        ''' </summary>
        Public Property BorderRadius As Integer
        Public Property BottomSahddow As Boolean
        Public Property LeftSahddow As Boolean
        Public Property RightSahddow As Boolean
        Public Property ShadowDepth As Integer
        Public Property color As Color = Color.Tomato

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Faixa superior na cor do cartão; as sombras ligadas são uma linha cinza no lado.
            Using faixa As New SolidBrush(color)
                e.Graphics.FillRectangle(faixa, 0, 0, Me.Width, 5)
            End Using
            If LeftSahddow Then e.Graphics.DrawLine(Pens.LightGray, 0, 0, 0, Me.Height - 1)
            If RightSahddow Then e.Graphics.DrawLine(Pens.LightGray, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
            If BottomSahddow Then e.Graphics.DrawLine(Pens.LightGray, 0, Me.Height - 1, Me.Width - 1, Me.Height - 1)
        End Sub

    End Class

End Namespace
