' Declares the controls of a sales form as WithEvents fields, so that Handles clauses elsewhere in
' the partial class can attach to their events. It also holds state shared across that class: five
' strings for a SEFAZ document's type, return, protocol number, situation and message, plus a
' publicly exposed client and operation. The grid columns cover per-item tax figures (MVA, ST
' base, ICMS ST, IPI percent and value, PIS CST) alongside complement, order and average taxation.
' Title, window and action buttons round out the layout.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are Friend WithEvents, so any code in the same assembly can reach them, and
    ''' handlers can bind to them with Handles. Assigning a new instance to one of these fields
    ''' moves those handlers onto the new object.
    ''' </summary>
    Friend WithEvents MVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ICMSST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorICMSST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PercIPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorIPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CST_PIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TributacaoMedia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdProdutosAdd As PN_BotaoFlat
    Friend WithEvents cmdProdutosFind As PN_BotaoFlat
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalFinal As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdClientesAdd As PN_BotaoFlat
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents pnlTitulo As System.Windows.Forms.Panel
    Friend WithEvents btnMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnFlutuar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMin As FontAwesome.Sharp.IconButton
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents picIcon As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMax As FontAwesome.Sharp.IconButton
    Friend WithEvents btnFechar As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents IconButton18 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton19 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton20 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton21 As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cmdFindVendas As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton23 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton24 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton25 As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton26 As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCancelar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnGravar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCupomFiscal As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPagamento As FontAwesome.Sharp.IconButton

#Region "Variaveis"

    ''' <summary>
    ''' These strings are Private, so only members of this partial class read or set them. Like any
    ''' String field, each stays Nothing until it is assigned.
    ''' </summary>
    Private varSEFAZ_TipoDoc As String
    Private varSEFAZ_Retorno As String
    Private varSEFAZ_NProtocolo As String
    Private varSEFAZ_Situacao As String
    Private varSEFAZ_Mensagem As String

    ''' <summary>
    ''' These are Public rather than Friend, so code outside the assembly that holds a form
    ''' reference can set or read the client and operation. Their default value depends on whether
    ''' tyClientes and tyOperacao are classes or structures.
    ''' </summary>
    Public varTyCliente As tyClientes
    Public varTyOperacao As tyOperacao

#End Region

End Class
