' A tab control that, on Windows, replaces the page rectangle the native control is asked to
' adjust, and elsewhere gives its pages the whole client area.
Imports System.ComponentModel.Design

Partial Public Class PN_Tab
    Inherits TabControl

    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Private Const TCM_ADJUSTRECT As Integer = &H1328
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Before the native control handles the message, the rectangle LParam points to is
        ' replaced by the control's own bounds in its parent, widened by Margin plus 1 pixel at
        ' each side, 5 at the top and 2 at the bottom; with Left 10 and Margin.Left 3, rc.Left
        ' becomes 6.
        If m.Msg = TCM_ADJUSTRECT Then
            Dim rc As RECT = CType(m.GetLParam(GetType(RECT)), RECT)
            rc.Left = Left - Margin.Left - 1
            rc.Right = Right + Margin.Right + 1
            rc.Top = Top - Margin.Top - 5
            rc.Bottom = Bottom + Margin.Bottom + 2
            System.Runtime.InteropServices.Marshal.StructureToPtr(rc, m.LParam, True)
        End If
        MyBase.WndProc(m)
    End Sub

    ' Mono sends no TCM_ADJUSTRECT, so there the pages take the whole control, without the tab strip, as on Windows.
    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
        Get
            If IO.Path.DirectorySeparatorChar = "\"c Then Return MyBase.DisplayRectangle
            Return ClientRectangle
        End Get
    End Property

End Class
