' Declares part of a Windows Forms form class: DataGridView text columns named for per-item tax
' figures and CFOP, a checkbox, a PN_Picture control, and private fields holding a boolean, two
' integer coordinates, another boolean and a string.
Imports System.Data.Odbc
Imports System.Math
Imports System.Convert
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Xml.XPath
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Compras_Add
    Inherits System.Windows.Forms.Form

    'Necessário pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each column is declared WithEvents, so methods in this class can attach to its events with a
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents CST_ICMS As DataGridViewTextBoxColumn
    Friend WithEvents CSTICMSDesc As DataGridViewTextBoxColumn
    Friend WithEvents BaseICMSNormal As DataGridViewTextBoxColumn
    Friend WithEvents PercICMSNormal As DataGridViewTextBoxColumn
    Friend WithEvents ValorICMSNormal As DataGridViewTextBoxColumn
    Friend WithEvents DiferencaICMS As DataGridViewTextBoxColumn
    Friend WithEvents BaseICMSST As DataGridViewTextBoxColumn
    Friend WithEvents PercICMSST As DataGridViewTextBoxColumn
    Friend WithEvents ValorICMSST As DataGridViewTextBoxColumn
    Friend WithEvents PercIPI As DataGridViewTextBoxColumn
    Friend WithEvents ValorIPI As DataGridViewTextBoxColumn
    Friend WithEvents CST_PIS As DataGridViewTextBoxColumn
    Friend WithEvents PISCofins As DataGridViewTextBoxColumn
    Friend WithEvents ValorPIS As DataGridViewTextBoxColumn
    Friend WithEvents ValorCofins As DataGridViewTextBoxColumn
    Friend WithEvents CFOP As DataGridViewTextBoxColumn
    Friend WithEvents Operacao As DataGridViewTextBoxColumn
    Friend WithEvents chkDifEstatual As CheckBox
    Friend WithEvents btnMeuXML As PN_Picture

    ''' <summary>
    ''' Until assigned, drag is False and mousex and mousey are 0.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Until assigned, varShow is False and varIdRef is Nothing rather than an empty string.
    ''' </summary>
    Private varShow As Boolean
    Private varIdRef As String
End Class
