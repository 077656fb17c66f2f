' Declares the fields of a Windows Forms form: filter inputs such as checkboxes, a combo box and
' two date pickers, labels for totals, and the text columns of a results grid. Each control is
' declared WithEvents, so methods of the class can handle its events with Handles clauses, and
' Friend, so code in the same assembly can reach it. The MySqlClient import lets the class use
' MySQL types without qualifying them.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_ContasP_ConsE
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdFindForn As PN_BotaoFlat
    Friend WithEvents chkTotPart As CheckBox
    ''' <summary>
    ''' cmdDataIniInc and cmdDataFimInc are DateTimePicker controls despite the cmd prefix, so they
    ''' supply DateTime values rather than button clicks.
    ''' </summary>
    Friend WithEvents cmdDataFimInc As DateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents cmdDataIniInc As DateTimePicker
    Friend WithEvents chkCartoes As CheckBox
    Friend WithEvents cboBandeira As ComboBox
    Friend WithEvents chkIgnorarCartoes As CheckBox
    Friend WithEvents chkEmpresa1 As CheckBox
    Friend WithEvents chkCliInativos As CheckBox
    Friend WithEvents LblTotalPesqAux As Label
    Friend WithEvents LblTotJuros As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents LblTotOriginal As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents LblTotPago As Label
    ''' <summary>
    ''' Each column below is a DataGridViewTextBoxColumn, so its cells show dates and amounts
    ''' through a text box, whatever type the underlying value has.
    ''' </summary>
    Friend WithEvents Id_ChavePg As DataGridViewTextBoxColumn
    Friend WithEvents Telefone As DataGridViewTextBoxColumn
    Friend WithEvents CentroCusto As DataGridViewTextBoxColumn
    Friend WithEvents CodParticipante As DataGridViewTextBoxColumn
    Friend WithEvents Participante As DataGridViewTextBoxColumn
    Friend WithEvents PartAtivo As DataGridViewTextBoxColumn
    Friend WithEvents Faturamento As DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As DataGridViewTextBoxColumn
    Friend WithEvents ValorParcela As DataGridViewTextBoxColumn
    Friend WithEvents Acrescimo As DataGridViewTextBoxColumn
    Friend WithEvents Pagamento As DataGridViewTextBoxColumn
    Friend WithEvents ValorPago As DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento As DataGridViewTextBoxColumn
    Friend WithEvents NumeroTitulo As DataGridViewTextBoxColumn
    Friend WithEvents TipoConta As DataGridViewTextBoxColumn
    Friend WithEvents HPlanoContas As DataGridViewTextBoxColumn
    Friend WithEvents Observacao As DataGridViewTextBoxColumn
    Friend WithEvents TipoOC As DataGridViewTextBoxColumn
    Friend WithEvents EmMaos As DataGridViewTextBoxColumn
    Friend WithEvents TipoCobranca As DataGridViewTextBoxColumn
    Friend WithEvents DescricaoPgto As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Private per-form state of a Boolean flag and two integer coordinates, which start as False
    ''' and 0 until code of the class sets them.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

End Class
