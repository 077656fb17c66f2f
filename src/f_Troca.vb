<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Troca
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so any method in this partial class with a Handles clause on this column
    ''' is wired to it; assigning a different column object to the field moves those handlers from
    ''' the old object to the new one.
    ''' </summary>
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
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach this button directly, not only code
    ''' in this form; like every reference-type field here it holds Nothing until assigned, so
    ''' touching its members before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents cmdSelDoc As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCreditoGerar As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdVendas As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' A TextBox keeps whatever the user types as a String in Text, so any numeric or code lookup
    ''' based on it must parse or validate that text first.
    ''' </summary>
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblProduto As System.Windows.Forms.Label
    Friend WithEvents txtProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdFindProduto As ZenteVio.PN_BotaoFlat
    ''' <summary>
    ''' These column fields are only objects; a column shows in a grid once it is added to that
    ''' DataGridView's Columns collection, and one column instance can belong to at most one grid at
    ''' a time.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoVendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vendedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Field names such as this numbered one are independent of the column's Name and HeaderText
    ''' properties, so code that indexes a grid's Columns by string must use the Name value, not the
    ''' field name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoProdutoEst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantidadeEntr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subtotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Div1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estornar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDias As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents fraVendedor As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ComboBox's SelectedIndex is -1 when nothing is chosen, so reading SelectedItem then gives
    ''' Nothing and must be checked before use.
    ''' </summary>
    Friend WithEvents cboVendedor As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblDescontoItens As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox shows whatever Image it holds; replacing that Image does not dispose the
    ''' previous one.
    ''' </summary>
    Friend WithEvents picVenda As System.Windows.Forms.PictureBox
    Friend WithEvents picCliente As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' A class-level Dim is Private to this form, and a Boolean field starts as False, so any read
    ''' before the first assignment sees False.
    ''' </summary>
    Dim varShow As Boolean

End Class
