' Builds the client form's designer controls, reads a configuration flag at creation, and releases
' the component container on disposal.
Imports PdfSharp
Imports MessagingToolkit.QRCode.Codec
Imports System.Management
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private varClienteID As Boolean = CBool(BancoDados.Config_VeltaTia("ClienteIDCodigo", "0", False, False, "*", ""))
    Private varShow As Boolean = True

    ''' <summary>
    ''' Field initializers, including varClienteID's configuration read, run before
    ''' InitializeComponent.
    ''' </summary>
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
            ' In Finally, base disposal runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
