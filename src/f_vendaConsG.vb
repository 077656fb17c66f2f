' Declares the form's designer-managed members: six text columns for a data grid, a PN_BotaoFlat
' button and a label, all declared WithEvents so handlers can attach to them with Handles clauses,
' plus a private Boolean flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_vendaConsG
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Unidade2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subtotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProdCusto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LucroP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    Friend WithEvents lblTotalCustoGrupos As System.Windows.Forms.Label

    Private varShow As Boolean

End Class
