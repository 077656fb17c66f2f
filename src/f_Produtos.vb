' Declares part of a Windows Forms window: the class inherits Form, and this part holds
' designer-created control fields plus a few private state fields. Every control field is Friend
' WithEvents, so methods in other parts of the partial class can subscribe to it with Handles
' clauses, and assigning a new instance to the field moves those subscriptions to it. The
' DataGridView column fields are declared apart from their grids, so code can reach a column by
' name rather than by index. The Dim fields at the end are private, start at False or zero, and
' last for the life of the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Produtos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdFabFind As PN_BotaoFlat
    Friend WithEvents txtFabricante As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblFabricante As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cboGrade As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents grdGrade As System.Windows.Forms.DataGridView
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents cmdCriarGrade As PN_BotaoFlat
    Friend WithEvents LblMsgGrade As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoGrade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Atributo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListItem As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only checkbox column among these fields, so its cells hold check values rather
    ''' than text.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GradeCodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gradeDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cboAtributo As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmdGrade As PN_BotaoFlat
    Friend WithEvents cmdGrade2 As PN_BotaoFlat
    Friend WithEvents LblAutoCadastro As System.Windows.Forms.Label
    Friend WithEvents LblCSTPISP As System.Windows.Forms.Label
    Friend WithEvents cmdEcommerce As PN_BotaoFlat
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtP As System.Windows.Forms.TextBox
    Friend WithEvents txtA As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtL As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtPeso As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These two are RadioButtons, so if they share a parent container, checking one clears the
    ''' other automatically.
    ''' </summary>
    Friend WithEvents optWebPVendaSC As System.Windows.Forms.RadioButton
    Friend WithEvents optWebVenda As System.Windows.Forms.RadioButton
    Friend WithEvents chkNaWeb As System.Windows.Forms.CheckBox
    Friend WithEvents grdEstoque As System.Windows.Forms.DataGridView
    Friend WithEvents picInternet As System.Windows.Forms.PictureBox
    Friend WithEvents EstLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstQtd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdEtiquetas As PN_BotaoFlat
    Friend WithEvents txtMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label

    'Move o formulário:
    Dim drag As Boolean
    ''' <summary>
    ''' Dim at class scope makes these private Integer fields, and both start at zero until
    ''' something assigns them.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    'Controle:
    Dim varShow As Boolean
    ''' <summary>
    ''' This is a private Double that starts at 0, so code that reads it before any assignment sees
    ''' zero rather than an absent value.
    ''' </summary>
    Dim varPrecoAnterior As Double

End Class
