''' <summary>
''' IconButton com borda arredondada, cor do ícone ao passar o mouse e modo "check" (PN_IsCheck):
''' cada clique alterna PN_Checked, e marcado o fundo usa PN_ColorChecked (PN_ColorCheckedHover com o
''' mouse em cima).
''' </summary>
Public Class PN_BtnFA
    Inherits FontAwesome.Sharp.IconButton

    ''' <summary>
    ''' Drawn by GBordaArredondada in OnPaint. Changing it, PN_BorderRadius or PN_BorderSize calls
    ''' Invalidate, so the border is redrawn at once.
    ''' </summary>
    Private vPN_BorderBackColor As Color = Color.Transparent
    Private vPN_BorderRadius As Integer = 0
    Private vPN_BorderSize As Integer = 0
    Private vPN_Checked As Boolean = False
    ''' <summary>
    ''' Color.Empty means not set. While the button is checked, Cor_Fundo then leaves BackColor as
    ''' it is.
    ''' </summary>
    Private vPN_ColorChecked As Color = Color.Empty
    ''' <summary>
    ''' Color.Empty makes the hovered, checked button fall back to PN_ColorChecked.
    ''' </summary>
    Private vPN_ColorCheckedHover As Color = Color.Empty
    ''' <summary>
    ''' Color.Empty keeps the current IconColor while the mouse is over the button.
    ''' </summary>
    Private vPN_IconColorHover As Color = Color.Empty
    Private vPN_IsCheck As Boolean = False

    'Cores guardadas enquanto o mouse está sobre o botão
    Private vIconColorOff As Color = Color.Empty
    ''' <summary>
    ''' Holds the unchecked BackColor while the button is checked, and Color.Empty when nothing is
    ''' saved. Cor_Fundo captures it only when it is still Empty, so later calls while checked don't
    ''' overwrite it with the checked color.
    ''' </summary>
    Private vBackColorOff As Color = Color.Empty
    ''' <summary>
    ''' OnMouseEnter saves IconColor only when this is False. A repeated enter therefore can't store
    ''' the hover color as the color to restore on leave.
    ''' </summary>
    Private vHover As Boolean = False

    Public Property PN_BorderBackColor As Color
        Get
            Return vPN_BorderBackColor
        End Get
        Set(value As Color)
            vPN_BorderBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property PN_BorderRadius As Integer
        Get
            Return vPN_BorderRadius
        End Get
        Set(value As Integer)
            vPN_BorderRadius = value
            Invalidate()
        End Set
    End Property

    Public Property PN_BorderSize As Integer
        Get
            Return vPN_BorderSize
        End Get
        Set(value As Integer)
            vPN_BorderSize = value
            Invalidate()
        End Set
    End Property

    Public Property PN_Checked As Boolean
        Get
            Return vPN_Checked
        End Get
        Set(value As Boolean)
            vPN_Checked = value
            ' Unlike the color setters, this setter repaints the background right away. A new
            ' PN_ColorChecked shows only on the next Cor_Fundo call (mouse enter or leave, or a
            ' toggle).
            Cor_Fundo()
        End Set
    End Property

    Public Property PN_ColorChecked As Color
        Get
            Return vPN_ColorChecked
        End Get
        Set(value As Color)
            vPN_ColorChecked = value
        End Set
    End Property

    Public Property PN_ColorCheckedHover As Color
        Get
            Return vPN_ColorCheckedHover
        End Get
        Set(value As Color)
            vPN_ColorCheckedHover = value
        End Set
    End Property

    Public Property PN_IconColorHover As Color
        Get
            Return vPN_IconColorHover
        End Get
        Set(value As Color)
            vPN_IconColorHover = value
        End Set
    End Property

    Public Property PN_IsCheck As Boolean
        Get
            Return vPN_IsCheck
        End Get
        Set(value As Boolean)
            vPN_IsCheck = value
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        If Not vHover Then
            vHover = True
            vIconColorOff = IconColor
            If vPN_IconColorHover <> Color.Empty Then IconColor = vPN_IconColorHover
        End If
        MyBase.OnMouseEnter(e)
        ' Runs after vHover is set, so a checked button switches to PN_ColorCheckedHover when that
        ' color is set.
        Cor_Fundo()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        If vHover Then
            vHover = False
            IconColor = vIconColorOff
        End If
        MyBase.OnMouseLeave(e)
        ' vHover is now False, so a checked button goes back to PN_ColorChecked.
        Cor_Fundo()
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        'Botão tipo check alterna a marcação a cada clique
        If vPN_IsCheck Then PN_Checked = Not vPN_Checked
        MyBase.OnClick(e)
    End Sub

    Private Sub Cor_Fundo()
        'Fundo de botão marcado; desmarcado volta ao fundo original
        If vPN_Checked Then
            If vBackColorOff = Color.Empty Then vBackColorOff = BackColor
            ' Example: checked and hovered with PN_ColorCheckedHover Empty gives PN_ColorChecked.
            ' If both colors are Empty, vCor is Empty and BackColor stays unchanged.
            Dim vCor As Color = If(vHover And vPN_ColorCheckedHover <> Color.Empty, vPN_ColorCheckedHover, vPN_ColorChecked)
            If vCor <> Color.Empty Then BackColor = vCor
        ElseIf vBackColorOff <> Color.Empty Then
            BackColor = vBackColorOff
            ' Cleared so that the next check captures the BackColor current at that time.
            vBackColorOff = Color.Empty
        End If
    End Sub

    Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
        MyBase.OnPaint(pevent)
        'Borda na cor do FlatAppearance e cantos arredondados pintados com PN_BorderBackColor
        GBordaArredondada(Me, pevent, vPN_BorderBackColor, FlatAppearance.BorderColor, vPN_BorderSize, vPN_BorderRadius)
    End Sub

End Class
