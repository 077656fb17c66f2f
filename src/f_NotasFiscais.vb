' Designer-marked partial form class that declares grid columns, a label and a combo box as Friend
' WithEvents fields, so other parts of the class can reach them and attach handlers with Handles
' clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    'Necessária pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The first three columns hold images; the others hold text.
    ''' </summary>
    Friend WithEvents colSite As DataGridViewImageColumn
    Friend WithEvents PDF As DataGridViewImageColumn
    Friend WithEvents XML As DataGridViewImageColumn
    Friend WithEvents Email As DataGridViewTextBoxColumn
    Friend WithEvents Situacao As DataGridViewTextBoxColumn
    Friend WithEvents SituacaoNF As DataGridViewTextBoxColumn
    Friend WithEvents RetornoSefaz As DataGridViewTextBoxColumn
    Friend WithEvents DocChave As DataGridViewTextBoxColumn
    Friend WithEvents DocProtocolo As DataGridViewTextBoxColumn
    Friend WithEvents DataRetornoSefaz As DataGridViewTextBoxColumn
    Friend WithEvents RetMensagem As DataGridViewTextBoxColumn
    Friend WithEvents DocCodigoNF As DataGridViewTextBoxColumn
    Friend WithEvents Label38 As Label
    Friend WithEvents cboCaixa As ComboBox

    ''' <summary>
    ''' Dim at class level makes these private; they start as False and 0.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

End Class
