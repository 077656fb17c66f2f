Partial Public Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim varShow As Boolean = True
    Dim varTabela2 As String = ""
    ''' <summary>
    ''' Read once when the form is constructed, before InitializeComponent runs.
    ''' </summary>
    Dim varCalMargem As String = CStr(BancoDados.Config_VeltaTia("CalMargemSugestao", "0", False, False, "*", ""))

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is always disposed, even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
