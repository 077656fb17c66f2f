' Stand-in for the FontAwesome.Sharp library (IconButton, IconChar, FlipOrientation), which no
' package registry serves here. Only the members the program's designers and forms use.
' The icon font is not on these machines: the button draws its text and colours as a Button does,
' and the glyph is a plain mark (a dot in IconColor, IconSize wide) where the icon would stand.

Namespace FontAwesome.Sharp

    ' Code points of the icons in the Font Awesome font.
    Public Enum IconChar
        ArrowRotateLeft = &HF0E2
        Ban = &HF05E
        Bars = &HF0C9
        Boxes = &HF468
        CalendarAlt = &HF073
        CashRegister = &HF788
        ChartPie = &HF200
        Check = &HF00C
        CircleXmark = &HF057
        Coins = &HF51E
        Edit = &HF044
        EllipsisV = &HF142
        ExternalLinkAlt = &HF35D
        Filter = &HF0B0
        FolderOpen = &HF07C
        Gift = &HF06B
        Home = &HF015
        Minus = &HF068
        Plus = &HF067
        Search = &HF002
        ShoppingCart = &HF07A
        Sync = &HF021
        Times = &HF00D
        TimesCircle = &HF057
        Truck = &HF0D1
        UpRightFromSquare = &HF35D
        UserCheck = &HF4FC
        UserLock = &HF502
        WindowMaximize = &HF2D0
    End Enum

    Public Enum FlipOrientation
        Normal
        Horizontal
        Vertical
    End Enum

    Public Class IconButton
        Inherits Button

        Private _IconChar As IconChar
        Private _IconColor As Color = Color.Black
        Private _IconSize As Integer = 48

        Public Property Flip As FlipOrientation = FlipOrientation.Normal
        Public Property Rotation As Double

        Public Property IconChar As IconChar
            Get
                Return _IconChar
            End Get
            Set(value As IconChar)
                _IconChar = value
                DesenhaIcone()
            End Set
        End Property

        Public Property IconColor As Color
            Get
                Return _IconColor
            End Get
            Set(value As Color)
                _IconColor = value
                DesenhaIcone()
            End Set
        End Property

        Public Property IconSize As Integer
            Get
                Return _IconSize
            End Get
            Set(value As Integer)
                _IconSize = value
                DesenhaIcone()
            End Set
        End Property

        ' Marca simples no lugar do glifo: um círculo na cor do ícone, centrado numa imagem do tamanho do ícone.
        Private Sub DesenhaIcone()
            If _IconSize <= 0 Then Exit Sub
            Dim bmp As New Bitmap(_IconSize, _IconSize)
            Using g As Graphics = Graphics.FromImage(bmp), pincel As New SolidBrush(_IconColor)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim d As Integer = Math.Max(2, _IconSize \ 3)
                g.FillEllipse(pincel, (_IconSize - d) \ 2, (_IconSize - d) \ 2, d, d)
            End Using
            Dim antiga As Image = Me.Image
            Me.Image = bmp
            If antiga IsNot Nothing Then antiga.Dispose()
        End Sub

    End Class

End Namespace
