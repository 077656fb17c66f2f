' Declares the fields for a Windows Forms form: grids with their columns, text boxes, labels, flat
' buttons, a date picker, a combo box and panels. Plain fields hold per-instance state. They
' include a drag flag with two mouse coordinates, a string, and two public fields typed tyClientes
' and tyOperacao that code outside the form can reach. Each control field is declared WithEvents,
' so any method with a matching Handles clause is wired to that control's events whenever the
' field is assigned.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.IO.Ports
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Imports System.ComponentModel
Imports accbe.nfe.nfeproc.Servico
Imports accbe.nfe.nfeproc.Transmitir
Imports accbe.nfe.nfeproc.Formularios
Imports Bunifu
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports accbe.nfe.nfeproc.Certificado
Imports System.Security


Imports accbe.nfe.nfeproc.Servico.Classes.CNPJcpf
Imports accbe.nfe.nfeproc.Servico.Classes.CPF
Imports accbe.nfe.nfeproc.Servico.Classes.NFe
Imports accbe.nfe.nfeproc.Servico.Classes.Reproc
Imports System.Threading.Thread
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard designer container for non-visual components; the form and its designer code share
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Reassigning any WithEvents field moves its Handles subscriptions to the new instance and
    ''' drops them from the old one.
    ''' </summary>
    Friend WithEvents grdVencimentos As DataGridView
    Friend WithEvents cmdFaturas As PN_BotaoFlat
    Friend WithEvents cmdTransportadora As PN_BotaoFlat
    Friend WithEvents Parcela As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents fraBtX As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents txtRNTC As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtReboque As TextBox
    Friend WithEvents lblTranspUF As Label
    Friend WithEvents lblTranspMunicipio As Label
    Friend WithEvents lblTranspEndereco As Label
    Friend WithEvents cmdTXT As PN_BotaoFlat
    Friend WithEvents Label12 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents txtPesoBruto As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents txtPesoLiquido As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtEspecie As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtVolumes As TextBox
    Friend WithEvents grdProd As DataGridView
    Friend WithEvents LblVencidas As Label
    Friend WithEvents cmdDataPrev As DateTimePicker
    Friend WithEvents cmdVender As PN_BotaoFlat
    Friend WithEvents lblQtdProdutos As Label
    Friend WithEvents fraVendedor As Panel
    Friend WithEvents cboVendedor As ComboBox
    Friend WithEvents lblCodVendedor As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents fraCC As Panel
    Friend WithEvents LblTitCentroCusto As Label
    Friend WithEvents cmdCCFind As PN_BotaoFlat
    Friend WithEvents txtCCusto As TextBox
    Friend WithEvents lblCentroCusto As Label
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields stand apart from their grid; which grid holds them,
    ''' and in what order, depends on where they are added.
    ''' </summary>
    Friend WithEvents IDChave As DataGridViewTextBoxColumn
    Friend WithEvents CodigoProduto As DataGridViewTextBoxColumn
    Friend WithEvents CodBarras As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As DataGridViewTextBoxColumn
    Friend WithEvents Desconto As DataGridViewTextBoxColumn
    Friend WithEvents Estoque As DataGridViewTextBoxColumn
    Friend WithEvents Entregue As DataGridViewTextBoxColumn
    Friend WithEvents Unidade As DataGridViewTextBoxColumn
    Friend WithEvents Total As DataGridViewTextBoxColumn
    Friend WithEvents Devolvido As DataGridViewTextBoxColumn
    Friend WithEvents Quantidade As DataGridViewTextBoxColumn
    Friend WithEvents LblContasVencidas As Label

    ''' <summary>
    ''' A class-level Dim is Private, so drag starts False and mousex and mousey start at 0 until
    ''' some code assigns them.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer


    ''' <summary>
    ''' An unassigned String field holds Nothing rather than an empty string, so string comparisons
    ''' should allow for that.
    ''' </summary>
    Dim varOrigemGravando As String

    ''' <summary>
    ''' Public fields with no property wrapper, so any caller can replace them at any time without
    ''' the form being notified.
    ''' </summary>
    Public varTyCliente As tyClientes
    Public varTyOperacao As tyOperacao

End Class
