''' <summary>
''' TextBox que, com o foco, troca o fundo para PN_BackColorText e contorna a caixa com
''' PN_BorderColorOn. Password oculta o texto e MultiLineScroll faz a caixa multilinha com rolagem.
''' </summary>
Public Class PN_Text
    Inherits TextBox

    ''' <summary>
    ''' Formato do conteúdo. PString aceita qualquer texto.
    ''' </summary>
    Public Enum TextFormato
        PString
    End Enum

    Private vPN_BackColorText As Color = SystemColors.Window
    Private vPN_BorderColorOn As Color = Color.Empty
    Private vPNFormato As TextFormato = TextFormato.PString
    Private vMultiLineScroll As Boolean = False
    Private vBackColorOff As Color = Color.Empty

    Public Property PN_BackColorText As Color
        Get
            Return vPN_BackColorText
        End Get
        Set(value As Color)
            vPN_BackColorText = value
        End Set
    End Property

    Public Property PN_BorderColorOn As Color
        Get
            Return vPN_BorderColorOn
        End Get
        Set(value As Color)
            vPN_BorderColorOn = value
        End Set
    End Property

    Public Property PNFormato As TextFormato
        Get
            Return vPNFormato
        End Get
        Set(value As TextFormato)
            vPNFormato = value
        End Set
    End Property

    Public Property Password As Boolean
        Get
            Return UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            UseSystemPasswordChar = value
        End Set
    End Property

    Public Property MultiLineScroll As Boolean
        Get
            Return vMultiLineScroll
        End Get
        Set(value As Boolean)
            vMultiLineScroll = value
            Multiline = value
            ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.None)
        End Set
    End Property

    Protected Overrides Sub OnEnter(e As EventArgs)
        'Fundo de edição enquanto tem o foco
        vBackColorOff = BackColor
        If vPN_BackColorText <> Color.Empty Then BackColor = vPN_BackColorText
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        If vBackColorOff <> Color.Empty Then BackColor = vBackColorOff
        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        'WM_PAINT: contorno colorido com o foco
        If m.Msg = &HF AndAlso Focused AndAlso vPN_BorderColorOn <> Color.Empty Then
            Using g As Graphics = Graphics.FromHwnd(Handle)
                Using vPen As New Pen(vPN_BorderColorOn)
                    g.DrawRectangle(vPen, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End Using
            End Using
        End If
    End Sub

End Class
