<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitulo As Label
    Friend WithEvents barTitulo As Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents LblProcessando As Label
    Friend WithEvents picIcone As PictureBox
    Friend WithEvents barRodape As Panel
    Friend WithEvents txtCPF As MaskedTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents lblCliente As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents cmdAtualizar As PN_BotaoFlat
    Friend WithEvents grdProd As DataGridView
    Friend WithEvents cmdClientesFind As PN_BotaoFlat
    Friend WithEvents grdProdG As DataGridView
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents Seleciona As DataGridViewCheckBoxColumn
    Friend WithEvents GCodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents GDescricao As DataGridViewTextBoxColumn
    Friend WithEvents GCodGrupo As DataGridViewTextBoxColumn
    Friend WithEvents GGrupo As DataGridViewTextBoxColumn
    Friend WithEvents chkTodas As CheckBox
    Friend WithEvents tabTPesq As PN_Tab
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents cmdGrupoEdit As PN_BotaoFlat
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents txtProcurar As TextBox
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents cmdProdEdit As PN_BotaoFlat
    Friend WithEvents Label7 As Label
    Friend WithEvents cmdGrupoFind As PN_BotaoFlat
    Friend WithEvents txtGrupoInterno As TextBox
    Friend WithEvents lblGrupo As Label
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
    Friend WithEvents LblStatus As Label
    Friend WithEvents chkZerados As CheckBox
    Friend WithEvents chkPositivos As CheckBox
    Friend WithEvents chkNegativos As CheckBox
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents grdCompras As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents Label6 As Label
    Friend WithEvents grdVendas As DataGridView
    Friend WithEvents Label8 As Label
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents Label9 As Label
    Friend WithEvents lblCodigo As Label
    Friend WithEvents DataVd As DataGridViewTextBoxColumn
    Friend WithEvents QtdVenda As DataGridViewTextBoxColumn
    Friend WithEvents ValorVd As DataGridViewTextBoxColumn
    Friend WithEvents tabVendas As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents optTipoPeriodo As RadioButton
    Friend WithEvents optTipoUD As RadioButton
    Friend WithEvents Label17 As Label
    Friend WithEvents txtDiasVd As TextBox
    Friend WithEvents cmdFiltroVd As PN_BotaoFlat
    Friend WithEvents cmdDataFim As DateTimePicker
    Friend WithEvents cmdDataIni As DateTimePicker
    Friend WithEvents LblQtdVd As Label
    Friend WithEvents LblTAnulados As Label
    Friend WithEvents LblValorVd As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CodigoParticipante As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents NumeroNFe As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents cmdDesvincular As PN_BotaoFlat
    Friend WithEvents chkVendidos As CheckBox
    Friend WithEvents cmdFindGInt As PN_BotaoFlat
    Friend WithEvents txtGrupoInt As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblGrupoInt As Label
    Friend WithEvents cmdExcel As PN_BotaoFlat
    Friend WithEvents Id_PF As DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As DataGridViewTextBoxColumn
    Friend WithEvents CodigoFornecedor As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents Estoque As DataGridViewTextBoxColumn
    Friend WithEvents Unidade As DataGridViewTextBoxColumn
    Friend WithEvents Custo As DataGridViewTextBoxColumn
    Friend WithEvents Venda As DataGridViewTextBoxColumn
    Friend WithEvents PQtdVenda As DataGridViewTextBoxColumn
    Friend WithEvents PMV As DataGridViewTextBoxColumn
    Friend WithEvents TotalVendaRS As DataGridViewTextBoxColumn
    Friend WithEvents Divisor1 As DataGridViewTextBoxColumn
    Friend WithEvents Entrada As DataGridViewTextBoxColumn
    Friend WithEvents DataCompra As DataGridViewTextBoxColumn
    Friend WithEvents NotaFiscal As DataGridViewTextBoxColumn
    Friend WithEvents QuantidadeCompra As DataGridViewTextBoxColumn
    Friend WithEvents v2 As DataGridViewTextBoxColumn
    Friend WithEvents chkVendasM As CheckBox

    Private varShow As Boolean
    Private ax As Single
    Private ay As Single
End Class
