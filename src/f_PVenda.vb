' Declares the controls and state of a partial, designer-generated Windows Forms form for sales
' orders. The members fall into header inputs (validity date, order number, status and price
' table), an A4 print button, a check box for closed orders, and two groups of grid columns: one
' for order records and one for order line items. Below the controls sit plain fields for moving
' the window with the mouse, a private string, and two public settings that code outside the form
' can assign.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb

Imports System.Windows.Forms

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports BarcodeLib
Imports MySql.Data.MySqlClient
Imports System.Management

''' <summary>
'''  Cadastro de Pedido de Venda
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_PVenda

    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdDataValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimirA4 As PN_BotaoFlat
    ''' <summary>
    ''' Columns Id through Observacao describe one order per row: document number, date and time,
    ''' customer code and name, sale total, seller code and name, status and notes.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoVendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNumeroPV As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblSituacao As System.Windows.Forms.Label
    Friend WithEvents cboTabela As System.Windows.Forms.ComboBox
    Friend WithEvents LblTabela As System.Windows.Forms.Label
    Friend WithEvents chkFechados As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Columns IDChave through NCM describe one line item per row, including current stock,
    ''' quantity and unit. The list price (ValorUnitario) and the discounted unit price are kept
    ''' side by side with the discount and the line total.
    ''' </summary>
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitDescontado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoFiscal As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CST, BaseICMS, ICMS and NCM hold Brazilian tax data for each item: the tax situation code,
    ''' the ICMS calculation base, the state sales tax, and the Mercosur goods classification code.
    ''' </summary>
    Friend WithEvents CST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblDescAuto As System.Windows.Forms.Label
    Friend WithEvents LblGravada As System.Windows.Forms.Label

    'Mover o Formulário
    Dim drag As Boolean
    ''' <summary>
    ''' Together with the drag flag above, these two Integer values hold the state used while moving
    ''' the window.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' This field is private and has no initializer, so it is Nothing until something assigns it.
    ''' </summary>
    Private varOrigemGravando As String

    'Preferências do PV

    'Define se o Cadastro será de Cliente ou Fornecedor
    Public varTyCliente As tyClientes

    'Define se será com ou sem Estoque 27/07/2016
    Public varTyOperacao As tyOperacao

    'Log do Maximiza/Minimizar

End Class
