' Sets up the f_VendasPI form's starting state: flags, plus values from BancoDados.Config_VeltaTia
' and AFuncoes.Usuario_Acesso that are fetched once as each instance is created, before the
' constructor runs InitializeComponent.
Imports System.Data.SqlClient
Imports Bunifu.Framework.UI
Imports System.Math

Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim varTranspEditado As Boolean = False
    Dim varInternetOn As Boolean = True
    Dim varTipoCaixaPDV As String = "PDV"

    Dim varShow As Boolean = True
    Public varCheckOut As Boolean = False
    Dim varSEFAZ_DataAutorizacao As String = ""

    Dim varPrefBalanca As String = BancoDados.Config_VeltaTia("BalancaPrefixo", "2", False, False, "*", "")
    Dim varTelefoneCliente As String = BancoDados.Config_VeltaTia("NFCe-TelefoneCliente", "0", False, False, "*", "")

    Public varProcurandoVenda As Boolean = False
    Dim varCancelaItem As Boolean = AFuncoes.Usuario_Acesso("CO-CancelamentoItemVenda", 1, AFuncoes.varSNO.N, "")
    Dim varCancelaVenda As Boolean = AFuncoes.Usuario_Acesso("CO-CancelamentoVenda", 1, AFuncoes.varSNO.N, "")

    Dim varAcessoProdutos As Integer = 1
    ''' <summary>
    ''' Field initializers run in declaration order, so varAcessoProdutos already holds 1 here; if
    ''' it were declared below this line, 0 would be passed instead.
    ''' </summary>
    Dim varSenhaProdutos As Boolean = AFuncoes.Usuario_Acesso("CadastroProdutos", varAcessoProdutos, AFuncoes.varSNO.N, "")
    Dim varProcurandoCliente As Boolean = False

    Public varMaximizar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, that is, on an explicit Dispose
            ' and not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, the base disposal still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
