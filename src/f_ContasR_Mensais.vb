Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class f_ContasR_Mensais
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in this class bind to the control held in the field.
    ''' Assigning a new object moves those handlers to it, and setting the field to Nothing detaches
    ''' them. Friend scope lets other code in the same assembly read or replace these fields.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboVencFIM and cboVencINI are ComboBox fields, so a choice is read through SelectedItem,
    ''' SelectedIndex or Text, and SelectedIndex is -1 while nothing is selected.
    ''' </summary>
    Friend WithEvents cboVencFIM As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboVencINI As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPContasF As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtPCF As System.Windows.Forms.TextBox
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' cmdExcluir shares the ZenteVio.PN_BotaoFlat type with PN_BotaoFlat1, unlike Button1, which
    ''' is a standard Windows Forms Button.
    ''' </summary>
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' Id through PlanoContas are DataGridView column objects, and the grid orders them by
    ''' DisplayIndex or by the order they are added, not by the order of these declarations.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Seleciona and GeraNFSe are check-box columns, so a cell value may be Nothing until set, and
    ''' a click is not committed to the value until the cell edit ends.
    ''' </summary>
    Friend WithEvents Seleciona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GeraNFSe As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Retido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodPC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanoContas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblIDASAAS As System.Windows.Forms.Label
    Friend WithEvents lblNomeFantasia As System.Windows.Forms.Label
    Friend WithEvents txtCelular As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblContasSelecionadas As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this field Private. Its initializer runs before the constructor
    ''' body, so it is already True while InitializeComponent runs.
    ''' </summary>
    Dim varShow As Boolean = True

    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent runs, so any code that
    ''' touches them belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
