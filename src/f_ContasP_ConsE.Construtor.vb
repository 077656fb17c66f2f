' Declares the form's constructor and disposal, plus per-instance numeric settings read from
' configuration each time the form is created.
Imports MessagingToolkit.QRCode.Codec
Imports System.ComponentModel

Partial Public Class f_ContasP_ConsE
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim varShow As Boolean = True
    Public varTipoRP As String = ""

    ''' <summary>
    ''' These initializers run on every construction, before InitializeComponent in New; CDbl parses
    ''' with the current culture and throws on non-numeric text, which aborts creating the form.
    ''' </summary>
    Dim varToleranciaD As Double = CDbl(Config_VeltaTia("CR-Tolerancia-D", "0", False, False, "*", ""))
    Dim varMultaPerc As Double = CDbl(Config_VeltaTia("CR-Multa-D", "0", False, False, "*", ""))
    Dim varJurosPerc As Double = CDbl(Config_VeltaTia("CR-Juros-Mes", "0", False, False, "*", ""))

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
