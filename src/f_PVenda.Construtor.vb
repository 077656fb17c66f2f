' Keeps the form's state flags and the BalancaPrefixo configuration value, builds the designer
' controls when constructed, and frees the designer component container when disposed.
Imports WebKitBrowser
Partial Public Class f_PVenda
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region " Variaveis "

    Private varShow As Boolean = True
    Public varCheckOut As Boolean = False
    ''' <summary>
    ''' Read once for each form instance, before the constructor body runs.
    ''' </summary>
    Private varPrefBalanca As String = CStr(BancoDados.Config_VeltaTia("BalancaPrefixo", "2", False, False, "*", ""))

    Public varMaximizar As Boolean = False

#End Region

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
            ' Placed in Finally so base disposal still happens if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
