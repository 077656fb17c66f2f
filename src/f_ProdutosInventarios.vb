' Declares the fields of a Windows Forms form: WithEvents references to labels, text boxes, flat
' buttons, a check box and two runs of DataGridView text columns, followed by private state for
' mouse position and a MySQL table, adapter and command builder. Declaring the controls WithEvents
' lets handlers attach to them through Handles clauses. The three MySQL fields are Nothing until
' assigned, so any code that reads them must run after they are set.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports System.Data
Imports System.Math
Imports System.Security.AccessControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be assigned to it,
    ''' and it stays Nothing until one is.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblLocalO As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtQtdLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmdGravaLoc As ZenteVio.PN_BotaoFlat
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqCodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqCodigoBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Referencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqUnidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqPrecoVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqPromocao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqQuantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EtqObservacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdFabPAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustoOriginal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Custo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustoMedio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCustoMedio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Venda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ICodGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDescGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PPromocao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PDataIni As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PDataFim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtQtdAleatoria As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkAleatorios As System.Windows.Forms.CheckBox

    'VARIAVEIS LOCAIS
    'Classes
    Private drag As Boolean
    ''' <summary>
    ''' Integer fields default to 0 and the Boolean drag flag defaults to False, so this position
    ''' state starts out cleared.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    Private varShow As Boolean

    'Tabelas
    Private myData_Ab As DataTable
    ''' <summary>
    ''' A MySqlDataAdapter moves rows between the database and a DataTable: Fill loads rows into the
    ''' table, and Update writes the table's added, changed and deleted rows back.
    ''' </summary>
    Private myDA_Ab As MySqlDataAdapter
    ''' <summary>
    ''' A MySqlCommandBuilder attached to an adapter generates that adapter's insert, update and
    ''' delete commands from its select command; generating update and delete needs the select to
    ''' return a primary key or unique column.
    ''' </summary>
    Private myCb_Ab As MySqlCommandBuilder

End Class
