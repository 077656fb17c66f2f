' Declares the controls of a Windows Forms form as Friend WithEvents fields, each typed as a
' standard WinForms control or as a ZenteVio button or tab type, together with three private
' fields that hold a Boolean flag and two integers. WithEvents lets methods attach to these
' controls' events through Handles clauses. Assigning a new instance to one of these fields moves
' those handlers from the old control to the new one. The DesignerGenerated attribute marks the
' class as owned by the Windows Forms designer, so edits to these declarations are kept in step
' with the designer's InitializeComponent.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography

Imports VeltaTiaWS.Criptografia
Imports Soap_Estrangeiro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access makes these controls reachable from any code in the same assembly, not only
    ''' from the form. Renaming a field means also renaming every Handles clause and every outside
    ''' reference that uses it.
    ''' </summary>
    Friend WithEvents picUsuarioFoto As System.Windows.Forms.PictureBox
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents txtNomeFantasia As System.Windows.Forms.TextBox
    Friend WithEvents LblNFantasia As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    ''' <summary>
    ''' These buttons are of the ZenteVio.PN_BotaoFlat type rather than System.Windows.Forms.Button.
    ''' Any event a handler subscribes to must exist on that type.
    ''' </summary>
    Friend WithEvents cmdExcluir As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdCancelar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGravar As ZenteVio.PN_BotaoFlat
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat5 As ZenteVio.PN_BotaoFlat
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimizar As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdNew As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdTassociada As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive in WinForms. Checking
    ''' one unchecks the other only while both stay in the same container.
    ''' </summary>
    Friend WithEvents optFisico As System.Windows.Forms.RadioButton
    Friend WithEvents optJuridico As System.Windows.Forms.RadioButton
    Friend WithEvents cmdReferencias As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' The ZenteVio.PN_Tab field is declared separately from the TabPage fields placed in it.
    ''' Removing a page field does not take the page off the tab control's collection by itself.
    ''' </summary>
    Friend WithEvents tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtInscEstadual As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid's columns are separate fields, so code can refer to a column directly instead of
    ''' looking it up by name or index. Tipo is a combo box column, so its cells only offer the
    ''' items set on that column.
    ''' </summary>
    Friend WithEvents grdTelefone As System.Windows.Forms.DataGridView
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents txtIdentidade As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox returns Text according to its TextMaskFormat setting, which decides whether
    ''' the mask's literal and prompt characters appear. Code that stores or compares this value
    ''' depends on that setting.
    ''' </summary>
    Friend WithEvents txtCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblTitCPF As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two combo boxes are declared next to each other here. Their item lists and selections are
    ''' independent unless code links them through their change events.
    ''' </summary>
    Friend WithEvents cboMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents cboUF As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This is a masked field like txtCPF, so the same TextMaskFormat rule decides what its Text
    ''' holds.
    ''' </summary>
    Friend WithEvents txtCEP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdRefP As System.Windows.Forms.DataGridView
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtComplemento3 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents fraEnds As System.Windows.Forms.Panel
    Friend WithEvents LblEnd1 As System.Windows.Forms.Label
    Friend WithEvents LblEnd3 As System.Windows.Forms.Label
    Friend WithEvents LblEnd2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component can serve many controls, each with its own text given through
    ''' SetToolTip, so a second ToolTip is not needed for new controls.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSubstitutoTrib As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEstrangeiro As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' This is a second ZenteVio.PN_Tab, separate from tab1, holding its own pages TabPage7 and
    ''' TabPage8.
    ''' </summary>
    Friend WithEvents tabDoc As ZenteVio.PN_Tab
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtDocEstrangeiro As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtTipoDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboPais As System.Windows.Forms.ComboBox
    Friend WithEvents lblCredUtilizado As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lblDisponivel As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents chkBloquearCredito As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipoCF As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents grdDep As System.Windows.Forms.DataGridView
    Friend WithEvents cmdFindDep As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' These grid column fields are declared in one block, apart from the grids. Which grid holds
    ''' each column is set when columns are added to that grid, not by where the field sits here.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depRelacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depTelefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents depObservacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rpCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rpNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rpRelacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rpTelefone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rpObservacao As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A TextBox exposes only a String Text, so any numeric use of this value has to parse it, and
    ''' empty or non-numeric text must be handled at that point.
    ''' </summary>
    Friend WithEvents txtLimite As System.Windows.Forms.TextBox
    Friend WithEvents chkSPC As System.Windows.Forms.CheckBox
    Friend WithEvents LblSPCInc As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is always a DateTime. An absent date cannot be expressed through
    ''' Value alone, so it has to be signalled some other way.
    ''' </summary>
    Friend WithEvents dtpDataSPCInc As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSPC As System.Windows.Forms.Label
    Friend WithEvents picInternet As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGrupoPAdd As ZenteVio.PN_BotaoFlat
    Friend WithEvents cmdGrupoFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtGrupoInterno As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtDescEspecial As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents chkPrecoCusto As System.Windows.Forms.CheckBox
    Friend WithEvents LblModal As System.Windows.Forms.Label
    Friend WithEvents chkContribuinteICMS As System.Windows.Forms.CheckBox
    Friend WithEvents LblStatus As System.Windows.Forms.Label

    ''' <summary>
    ''' These private fields are not WithEvents and are not set here. They start at their defaults
    ''' of False and 0 until code assigns them.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

End Class
