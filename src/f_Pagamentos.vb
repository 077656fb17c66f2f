' Declares the payment screen as a designer-generated partial Windows Forms class, with tabs for
' cash (with a change label), credits, vouchers, agreements and PIX payments, plus grids, buttons
' and labels that other partial parts of the class wire up. The controls are declared as Friend
' WithEvents fields, so handler methods with Handles clauses bind to them, and code elsewhere in
' the assembly can reach them. The four private-region fields carry screen state between those
' handlers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Pagamentos
    Inherits System.Windows.Forms.Form

    'Objetivo desta classe é instanciar e atender a tela de pagamentos

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, assigning a new object to it moves every
    ''' Handles-bound handler to that new object, so these fields should only be reassigned by
    ''' designer code.
    ''' </summary>
    Friend WithEvents Label2 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents txtDinheiro As TextBox
    Friend WithEvents lblTroco As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tabPgto As PN_Tab
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents Creditos As TabPage
    Friend WithEvents txtCredito As TextBox
    Friend WithEvents lblCredito As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents cmdCreditos As PN_BotaoFlat
    Friend WithEvents lblCliente As Label
    Friend WithEvents cmdCondEsp As PN_BotaoFlat
    Friend WithEvents lblDisponivel As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents lblCredUtilizado As Label
    Friend WithEvents cmdConfirma As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents lblDocumento As Label
    Friend WithEvents lblVlrParcCartao As Label
    Friend WithEvents lblVlrParcPrz As Label
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents PN_BotaoFlat3 As PN_BotaoFlat
    Friend WithEvents txtValeCredito As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents PN_BotaoFlat4 As PN_BotaoFlat
    Friend WithEvents LblValorPago As Label
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    Friend WithEvents txtValorConvenio As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents cboConvenio As ComboBox
    Friend WithEvents cmdConvenio As PN_BotaoFlat
    Friend WithEvents txtObservacao As TextBox
    ''' <summary>
    ''' The four columns declared just below are reachable as fields, so code can index cells by
    ''' column object instead of by position or name string.
    ''' </summary>
    Friend WithEvents grdVencCartoes As DataGridView
    Friend WithEvents crtCodigo As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents CrtVencimento As DataGridViewTextBoxColumn
    Friend WithEvents CrtValorPrazo As DataGridViewTextBoxColumn
    Friend WithEvents lblCentroCusto As Label
    Friend WithEvents cboMoedas As ComboBox
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents ValorOriginal As DataGridViewTextBoxColumn
    Friend WithEvents CD As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These three labels sit next to cboMoedas, giving one label for each of three currencies.
    ''' </summary>
    Friend WithEvents LblDolar As Label
    Friend WithEvents LblPeso As Label
    Friend WithEvents LblReais As Label
    Friend WithEvents cmdPIX As PN_BotaoFlat
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents cmdPgtoPIX As PN_BotaoFlat
    Friend WithEvents txtPIX As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents picPIX As PictureBox

#Region "Variáveis e Propriedades"
    ''' <summary>
    ''' This field is Public, so callers can set it before showing the form, unlike the three
    ''' Private fields below, which only this class's code can change.
    ''' </summary>
    Public varTela As String    'Destino da Tela (Pagamento ou Recebimento)
    Private varShow As Boolean 'Se a tela foi ou mostrada (Para Carregar opções conforme o tipo!!!)
    Private varVencimentoAnt As String 'Usada na Tela de pgtos à Prazo
    Private varProcurandoVenda As Boolean 'Se alguma outra tela foi chamada para procurar venda...
#End Region

End Class
