' Declares the controls and a few state fields of a Windows Forms form, with no logic of its own;
' the DesignerGenerated attribute marks this part as the one maintained by the Visual Studio forms
' designer. Labels, text boxes, a date picker, a check box, a combo box, grid columns and buttons
' are held as WithEvents fields, so other partial parts of the same class can handle their events
' with Handles clauses. Edits here can be overwritten when the designer regenerates the file, so
' hand-written code belongs in another partial part.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared as the container type but never assigned in this part, so it stays Nothing until
    ''' code elsewhere in the class sets it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one detaches every
    ''' Handles-clause handler from the old control and attaches it to the new one. Setting a field
    ''' to Nothing leaves those handlers with no control to serve.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdDataValidade As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblGravada As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
    Friend WithEvents chkFechados As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The grid columns are fields so code can reach them by name rather than by index or string
    ''' key. Friend access lets any code in the same assembly reach them, not only this form.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoVendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents cboTabela As System.Windows.Forms.ComboBox
    Friend WithEvents lblBairro As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents lblFTotalBruto As System.Windows.Forms.Label
    ''' <summary>
    ''' Three buttons use types from outside System.Windows.Forms, so this form needs references to
    ''' those libraries to compile and run.
    ''' </summary>
    Friend WithEvents cmdExcel As ZenteVio.PN_BotaoFlat
    Friend WithEvents btnAtualizar As FontAwesome.Sharp.IconButton
    Friend WithEvents IDChave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estoque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoFiscal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Promocao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValorAtual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMunicipio As System.Windows.Forms.Label
    Friend WithEvents cmdConfig As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtDias As System.Windows.Forms.TextBox
    Friend WithEvents PN_BotaoFlat1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblContasVencidas As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields start as False and 0 until code assigns them, so any read made before an
    ''' assignment sees those defaults.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    'Oque_pode ser escolhido
    ''' <summary>
    ''' A class-level Dim is Private, so these fields are visible only inside this form's partial
    ''' parts. The strings start as Nothing, not as an empty string, until code assigns them, so a
    ''' read before that must allow for Nothing.
    ''' </summary>
    Dim varOrigemGravando As String

    'Mensagem Atualização de Produtos

End Class
