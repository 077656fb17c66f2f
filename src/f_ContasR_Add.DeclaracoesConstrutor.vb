' Declares the form's constructor, its disposal and four fields, three of which load numeric
' settings whenever the form is created.
#Region "Declaração de Pacotes"
Imports ZenteVio.BancoDados
Imports ZenteVio.FuncoesGlobais
#End Region


Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

#Region "Declarações"
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Field initializers run before the constructor body, so these lookups happen before
    ''' InitializeComponent, and CDbl throws if a returned value isn't numeric.
    ''' </summary>
    Dim varToleranciaD As Double = CDbl(BancoDados.Config_VeltaTia("CR-Tolerancia-D", "0", False, False, "*", ""))
    Dim varMultaPerc As Double = CDbl(BancoDados.Config_VeltaTia("CR-Multa-D", "0", False, False, "*", ""))
    Dim varJurosPerc As Double = CDbl(BancoDados.Config_VeltaTia("CR-Juros-Mes", "0", False, False, "*", ""))
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
