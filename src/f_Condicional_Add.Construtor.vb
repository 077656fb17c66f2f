Imports System.ComponentModel
Partial Public Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

#Region "Variables"

    Dim varShow As Boolean = True
    Public varCheckOut As Boolean = False
    Public varMaximizar As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped when disposing is False, as on finalization, where managed components must
            ' not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is released even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
