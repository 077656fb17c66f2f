' Declares grid columns and form-level fields for a Windows Forms form: a drag flag with mouse X/Y
' values, MySQL adapter, command builder and table fields, and an ID string with a date and
' document value.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_ContasP_Add
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CodCentroCusto As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentroCusto As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmMaos As Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Empresa As DataGridViewTextBoxColumn
    Friend WithEvents AbObservacao As DataGridViewTextBoxColumn
    Friend WithEvents TipoOR As DataGridViewTextBoxColumn
    Friend WithEvents BigKey As DataGridViewTextBoxColumn

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim varShow As Boolean
    Dim myData_Ab As DataTable
    ''' <summary>
    ''' When a MySqlCommandBuilder is attached to an adapter, it generates the insert, update and
    ''' delete commands that let the adapter's Update write DataTable changes back.
    ''' </summary>
    Dim myDA_Ab As MySqlDataAdapter
    Dim myCb_Ab As MySqlCommandBuilder
    Dim varIDConta As String
    Dim varVencimentoAnt As Date
    Dim varDocumentoAnt As String
End Class
