' Declares the controls and private state of a Windows Forms form as one part of a partial class,
' so every other part of the class shares these same fields. Every control field is Friend
' WithEvents, which makes it reachable from the whole assembly and lets handler methods attach to
' its events through Handles clauses. The DesignerGenerated attribute marks the class as
' maintained by the Visual Basic forms designer. The MySQL fields at the end start as Nothing and
' hold no data until they are assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the usual designer layout, this container collects the form's non-control components so
    ''' that they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each DataGridViewTextBoxColumn field is one column object. A column shows in a grid only
    ''' after it is added to that grid's Columns collection.
    ''' </summary>
    Friend WithEvents Sequencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CodigoPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' PN_BotaoFlat and PN_Tab are project types used here as controls. Because they are declared
    ''' WithEvents, handlers can bind to them in the same way as they bind to the standard controls.
    ''' </summary>
    Friend WithEvents cmdFechDiario As PN_BotaoFlat
    Friend WithEvents tabGrafPzz As PN_Tab
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents cboQtdMeses As System.Windows.Forms.ComboBox
    Friend WithEvents DetCodGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PCDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Media06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblLinhaHorizontal As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other WithEvents fields, this grid is Nothing until it is assigned. Any Handles
    ''' clause on this field is rebound automatically whenever a new instance is assigned to it.
    ''' </summary>
    Friend WithEvents grdFechContas As System.Windows.Forms.DataGridView
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents FechPC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechPlanoContas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechPCCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechCentroCusto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblTotPesquisa As System.Windows.Forms.Label
    Friend WithEvents LblTotPatS As System.Windows.Forms.Label
    Friend WithEvents LblTotResS As System.Windows.Forms.Label
    Friend WithEvents LblTotPatE As System.Windows.Forms.Label
    Friend WithEvents LblTotResE As System.Windows.Forms.Label
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caixa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodPC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanoContas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Participante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentroCusto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlLinha As System.Windows.Forms.Panel
    Friend WithEvents LblTotPat As System.Windows.Forms.Label
    Friend WithEvents LblTotRes As System.Windows.Forms.Label
    Friend WithEvents btnCC As PN_BotaoFlat
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents dtpDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents grdCentroCusto As System.Windows.Forms.DataGridView
    Friend WithEvents btnAtualiza As PN_BotaoFlat
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The WebBrowser control displays HTML content inside the form. Content assigned to it loads
    ''' asynchronously, so code must not assume that a page is ready as soon as it is set.
    ''' </summary>
    Friend WithEvents webGrafGpzz As System.Windows.Forms.WebBrowser
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    Friend WithEvents txtCCusto2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroCusto2 As System.Windows.Forms.Label

    ''' <summary>
    ''' All three values start at their language defaults, which are False for drag and 0 for mousex
    ''' and mousey, until some code sets them.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Starts as False, the default for a Boolean field.
    ''' </summary>
    Private varShow As Boolean


    '//=============================================================================================================
    '// Variáveis Diversas
    '//=============================================================================================================
    Dim myData_Ab As System.Data.DataTable
    ''' <summary>
    ''' A MySqlDataAdapter moves rows between a database query and a DataTable. Its Fill method
    ''' loads rows into a table, and its Update method writes changed rows back.
    ''' </summary>
    Dim myDA_Ab As MySql.Data.MySqlClient.MySqlDataAdapter
    ''' <summary>
    ''' A MySqlCommandBuilder attached to the adapter derives the insert, update and delete commands
    ''' from the adapter's select command. That select must return a primary or unique key, or the
    ''' derived update and delete commands cannot be built.
    ''' </summary>
    Dim myCb_Ab As MySql.Data.MySqlClient.MySqlCommandBuilder


    '//=============================================================================================================
    '// Variáveis Diversas
    '//=============================================================================================================
    Dim varSorting As Boolean
End Class
