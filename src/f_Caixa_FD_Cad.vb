Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports FontAwesome.Sharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls of a designer-built form as WithEvents fields: labels, text boxes, two
    ''' date pickers, a combo box, a checkbox, two panels, flat buttons and nine text columns for a
    ''' data grid. Because each field is WithEvents, any method with a Handles clause naming it is
    ''' attached when the field is assigned and detached when it is reassigned. The last three
    ''' fields are plain private state rather than controls.
    ''' </summary>
    Friend WithEvents txtValorContado As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblDinheiro As Label
    Friend WithEvents txtObsQuebra As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdDetalhar As PN_BotaoFlat
    Friend WithEvents Label15 As Label
    Friend WithEvents cboOrigem As ComboBox
    Friend WithEvents cmdFechar As PN_BotaoFlat
    Friend WithEvents txtSequencia As TextBox
    ''' <summary>
    ''' chkSequencia and txtSequencia are linked only by their names; nothing in these declarations
    ''' ties the checkbox to the text box.
    ''' </summary>
    Friend WithEvents chkSequencia As CheckBox
    Friend WithEvents pnlTotais As Panel
    Friend WithEvents colData As DataGridViewTextBoxColumn
    Friend WithEvents Hora As DataGridViewTextBoxColumn
    Friend WithEvents Origem As DataGridViewTextBoxColumn
    Friend WithEvents Pagamento As DataGridViewTextBoxColumn
    Friend WithEvents DC As DataGridViewTextBoxColumn
    Friend WithEvents Complemento As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents ValorTXT As DataGridViewTextBoxColumn
    Friend WithEvents Saldo As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite the cmd prefix, these two fields are DateTimePicker controls, not buttons.
    ''' </summary>
    Friend WithEvents cmdDataFim As DateTimePicker
    Friend WithEvents cmdDataIni As DateTimePicker
    Friend WithEvents Label16 As Label
    Friend WithEvents lblUsuario As Label
    Friend WithEvents lblQuebraSobra As Label
    Friend WithEvents lblDinheiroLiq As Label
    Friend WithEvents pnlCotacoes As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents txtDolar As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtPeso As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents cmdCotacao As PN_BotaoFlat

    ''' <summary>
    ''' Dim at class level declares Private instance fields. Each new form starts with the Booleans
    ''' at False and the Integers at 0, and instances never share these values.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' The two coordinates are separate Integers rather than a Point, so each one is stored and
    ''' updated on its own.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
End Class
