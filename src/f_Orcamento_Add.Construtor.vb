' Sets up the form's construction and disposal, and holds state fixed at creation: three text
' settings read through BancoDados.Config_VeltaTia, plus public flags and customer and operation
' objects that other code can set or read.
Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim varShow As Boolean = True
    Public varCheckOut As Boolean = False
    ''' <summary>
    ''' Field initializers run before the constructor body, so these three reads happen on every
    ''' New, before InitializeComponent.
    ''' </summary>
    Dim varPrefBalanca As String = BancoDados.Config_VeltaTia("BalancaPrefixo", "2", False, False, "*", "")
    Dim varGrdEnter As String = BancoDados.Config_VeltaTia("grdProdutosEnter", "0", False, False, "*", "")
    Dim varMsgAtualizaProdutos As String = BancoDados.Config_VeltaTia("Orcamento.MsgAtualizaProdutos", "0", False, False, "*", "")

    Public varTyCliente As New tyClientes
    Public varTyOperacao As New tyOperacao

    Public varMaximizar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added none, so the check avoids a null
            ' call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is still disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
