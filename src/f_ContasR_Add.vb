' Declares the state shared by this partial form: a drag flag and mouse coordinates for moving the
' form with the mouse, a DataTable paired with a MySQL data adapter and command builder, and the
' earlier due date and document values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '############################################################################################################################################
    'Para arrastar o form com o Mouse
    Private drag As Boolean
    ''' <summary>
    ''' Horizontal mouse coordinate for dragging the form, paired with mousey below; both are
    ''' Integer, so they hold whole pixel positions.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    '############################################################################################################################################
    'Controle de Exibição do Form
    '############################################################################################################################################
    'Declaração Data
    Private myData_Ab As DataTable
    '############################################################################################################################################
    'Declaração Adapters do MySQL
    Private myDA_Ab As MySql.Data.MySqlClient.MySqlDataAdapter
    '############################################################################################################################################
    'Declaração Command Builder do MySQL
    Private myCb_Ab As MySql.Data.MySqlClient.MySqlCommandBuilder
    ''' <summary>
    ''' Holds the earlier due date and document, and until assigned the date defaults to
    ''' Date.MinValue and the string to Nothing.
    ''' </summary>
    Private varVencimentoAnt As Date, varDocumentoAnt As String
    '############################################################################################################################################
End Class
