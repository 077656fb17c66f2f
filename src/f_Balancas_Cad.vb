' Declares the controls of a designer-generated partial form as WithEvents fields, which lets
' methods elsewhere in the class attach to their events through Handles clauses. It also holds
' three private state fields, a Boolean and two Integers, that start at False and zero.
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Windows
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Balancas_Cad
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches its Handles
    ''' methods from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents cmdKWVendas As PN_BotaoFlat
    Friend WithEvents lblTotBaseICMSN As System.Windows.Forms.Label
    Friend WithEvents lblTotICMSN As System.Windows.Forms.Label
    Friend WithEvents cmdSite As PN_BotaoFlat
    Friend WithEvents lblValorPrazo As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents picUpload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatusBridge As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblBDRepair As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents grdVendas As System.Windows.Forms.DataGridView
    Friend WithEvents cmdStatus As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column is its own field, so code can refer to a column directly instead of looking
    ''' it up by name or index.
    ''' </summary>
    Friend WithEvents Sistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewLinkColumn draws its cells as links, and clicking one raises the grid's
    ''' CellContentClick event.
    ''' </summary>
    Friend WithEvents Link As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Both Integer fields are declared on one line and each starts at zero.
    ''' </summary>
    Private drag As Boolean
    Private mousex, mousey As Integer
    ''' <summary>
    ''' A Dim at class level has Private access, the same as the fields above it.
    ''' </summary>
    Dim varShow As Boolean

End Class
