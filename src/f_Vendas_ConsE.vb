' Declares the fields of a Windows Forms form class: grid columns, check boxes, radio buttons, a
' combo box, a chart, labels, text boxes, a panel, tab pages and buttons of type PN_BotaoFlat,
' plus a few private state fields. Because the class is Partial, the compiler merges these
' declarations with the form's other partial declarations into one class, so any of them can use
' these fields directly. No methods appear here; the file only sets up the state and event-capable
' references that the rest of the class works with.
Imports System.Data.Odbc
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ComboBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Vendas_ConsE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any method in the class can handle their events through
    ''' a Handles clause, and assigning a new object to a field moves that wiring to the new object.
    ''' Friend lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents TotalPgto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkNFeAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chkNFCeAuto As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents grdVendedor As System.Windows.Forms.DataGridView
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblTotVendedores As System.Windows.Forms.Label
    ''' <summary>
    ''' The Chart type comes from System.Windows.Forms.DataVisualization.Charting, so that assembly
    ''' must stay referenced by the project.
    ''' </summary>
    Friend WithEvents ChartVd As System.Windows.Forms.DataVisualization.Charting.Chart
    ''' <summary>
    ''' PN_BotaoFlat is written without a namespace, so it must resolve through the project's root
    ''' namespace or an Imports statement.
    ''' </summary>
    Friend WithEvents cmdVendedores As PN_BotaoFlat
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblTotLucro As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblTotCusto As System.Windows.Forms.Label
    Friend WithEvents cmdConfigProd As PN_BotaoFlat
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkUCusto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdConfirmaConfig As PN_BotaoFlat
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoBarras2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subtotal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Custo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustoMed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lucro As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' When these two RadioButtons share a parent container, checking one unchecks the other
    ''' automatically.
    ''' </summary>
    Friend WithEvents optTipoCM As System.Windows.Forms.RadioButton
    Friend WithEvents optTipoUC As System.Windows.Forms.RadioButton
    Friend WithEvents cboPgtos As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkNaoContigencia As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFindForn As PN_BotaoFlat
    Friend WithEvents txtFornecedor As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblFornecedor As System.Windows.Forms.Label
    Friend WithEvents CodigoVdx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vdVendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vdValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fraCC As System.Windows.Forms.Panel
    Friend WithEvents LblTitCentroCusto As System.Windows.Forms.Label
    Friend WithEvents cmdCCFind As PN_BotaoFlat
    Friend WithEvents txtCCusto As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroCusto As System.Windows.Forms.Label
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Seleciona is the only check-box column declared here, so its cells hold check states rather
    ''' than text.
    ''' </summary>
    Friend WithEvents Seleciona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoVendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChaveNFCe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SituacaoNF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caixa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Operacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotivoCancelamento As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These plain Private fields are not WithEvents and start at their defaults, False and 0,
    ''' until something assigns them. varSQL_Inner starts as Nothing, so code that reads it before
    ''' it is assigned gets Nothing.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private varShow As Boolean
    Private varSQL_Inner As String
End Class
