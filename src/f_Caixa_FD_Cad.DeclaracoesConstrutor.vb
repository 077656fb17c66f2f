Imports System.Drawing.Drawing2D
Imports FontAwesome.Sharp
Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private varShow As Boolean = True
    ''' <summary>
    ''' Read once per instance, before InitializeComponent runs; a changed setting takes effect only
    ''' in a newly created form.
    ''' </summary>
    Private varQuebraTot As Boolean = CBool(BancoDados.Config_VeltaTia("PDV-QuebraVTotal", "0", False, False, "*", ""))

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still released even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
