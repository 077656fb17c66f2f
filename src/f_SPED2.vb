' Declares the fields of a Windows Forms dialog: the Imports bring in the OleDb, SQL Server, ODBC
' and MySQL data provider namespaces. The WithEvents fields hold grid columns, check boxes, radio
' buttons, labels, a timer and a custom button, while the plain fields hold per-form state for
' moving the window, a text file writer, a set of Long values, period strings and a start time.
' Each plain field keeps its type's default (False, 0, Nothing or DateTime.MinValue) until other
' members of the partial class assign it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.IO
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls. If one of these fields
    ''' is reassigned, Visual Basic unhooks those handlers from the old object and attaches them to
    ''' the new one, so controls should be swapped through the field itself.
    ''' </summary>
    Friend WithEvents NFeSICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeIdChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeBase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFCeICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblNFCeBase As System.Windows.Forms.Label
    Friend WithEvents chkInc0200 As System.Windows.Forms.CheckBox
    Friend WithEvents LblTempo As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update labels such
    ''' as LblTempo directly, without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkNFCeKw As System.Windows.Forms.CheckBox
    Friend WithEvents PN_BotaoFlat19 As PN_BotaoFlat
    Friend WithEvents grdCFOP As System.Windows.Forms.DataGridView
    Friend WithEvents optEntrCST As System.Windows.Forms.RadioButton
    Friend WithEvents optEntrForn As System.Windows.Forms.RadioButton
    Friend WithEvents EntrFornCFOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrFornecedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrNF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrCST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrTrib As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrCFOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntrValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkConfereXMLBD As System.Windows.Forms.CheckBox
    Friend WithEvents ecacData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ecacSituacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkCalcICMSNull As System.Windows.Forms.CheckBox
    Friend WithEvents lblNomeFantasia As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Friend access makes these column objects reachable from any code in the same assembly, so
    ''' cells can be addressed by column rather than by index.
    ''' </summary>
    Friend WithEvents SC175CFOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175ValorOperacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175CSTPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175BasePIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175PercPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175ValorPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175CSTCofins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175BaseCofins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175PercCofins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SC175ValorCofins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SContaAnalitica175 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn

    'Informação para mover o formulário
    Dim drag As Boolean
    ''' <summary>
    ''' Integer matches the X and Y values that mouse event arguments carry; both stay 0 and drag
    ''' stays False until a mouse handler sets them.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Declare binds this method to the ANSI SendMessageA export of user32, marshalling all four
    ''' arguments and the result as 32-bit integers.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
        (ByVal hwnd As Integer, ByVal wMsg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Dim varShow As Boolean
    Dim varLinha As String
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so inside this class Path resolves to this field,
    ''' and System.IO.Path must be written fully qualified.
    ''' </summary>
    Dim path As String
    ''' <summary>
    ''' The writer is Nothing until created, and it buffers output, so text only reaches the file
    ''' once it is flushed or closed.
    ''' </summary>
    Dim varArqTXT As StreamWriter

    ''' <summary>
    ''' These Long fields start at 0 with each new form instance, and nothing in this declaration
    ''' resets them between runs on the same instance.
    ''' </summary>
    Dim varT0150 As Long
    Dim varT0190 As Long
    Dim varT0200 As Long
    Dim varTC170 As Long
    Dim varTC175 As Long
    Dim varTC190 As Long
    Dim varT0999 As Long

    ''' <summary>
    ''' These are plain strings rather than Date values, so any ordering or arithmetic on the period
    ''' bounds needs an explicit conversion first.
    ''' </summary>
    Dim varSPED As String
    Dim varDataIni As String
    Dim varDataFim As String
    ''' <summary>
    ''' A start moment like this is compared against DateTime.Now to obtain elapsed time; it reads
    ''' MinValue until assigned.
    ''' </summary>
    Dim varTempoINI As DateTime

    Dim varTipoES_NFS As String

End Class
