' Declares the controls and form-level state of the f_SPED window: flat buttons and labels, a
' fiscal-group text box with its search button, and a check box named chkZerarEstoque. It also
' holds private fields that the form's other partial code can share. These fields include a
' StreamWriter for text output, Long values named after register codes, and period and type
' strings. Because they live at class level, each value persists between method calls.
Imports ZenteVio.cGlobal
Imports ZenteVio.cFuncao
Imports ZenteVio.cSQL
Imports System.IO
Imports ZenteVio.cPDF
Imports ZenteVio.cConexao
Imports ZenteVio.cNFeConexao


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat6 As PN_BotaoFlat
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat7 As PN_BotaoFlat
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat8 As PN_BotaoFlat
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat9 As PN_BotaoFlat
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblGrupoFiscal As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtGrupoFiscal As System.Windows.Forms.TextBox
    Friend WithEvents cmdFindGF As PN_BotaoFlat
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmdExcel As PN_BotaoFlat
    Friend WithEvents chkZerarEstoque As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Kept as fields rather than locals, so these values survive across separate event-handler
    ''' calls.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private varShow As Boolean
    Private varLinha As String
    Private path As String
    ''' <summary>
    ''' A StreamWriter buffers its writes, so text reaches the file only after a flush or close.
    ''' </summary>
    Private varArqTXT As System.IO.StreamWriter
    ''' <summary>
    ''' These Long fields start at 0 by default.
    ''' </summary>
    Private varT0150 As Long
    Private varT0190 As Long
    Private varT0200 As Long
    Private varTC170 As Long
    Private varTC175 As Long
    Private varTC190 As Long
    Private varT0999 As Long
    ''' <summary>
    ''' These String fields stay Nothing until assigned; the dates are kept as text, not as Date
    ''' values.
    ''' </summary>
    Private varSPED As String
    Private varDataIni As String
    Private varDataFim As String
    Private varTipoES_NFS As String
    ''' <summary>
    ''' Totais de base e ICMS das NF-e de saída e a opção do campo final do 0200 (marcada), que a
    ''' pesquisa de NF-e e Grava_0200 usam e que esta tela não mostra.
    ''' </summary>
    Friend LblTotBaseNFeS As New System.Windows.Forms.Label
    ''' <summary>
    ''' These initializers create the objects with each form instance, independent of the
    ''' designer-built controls above.
    ''' </summary>
    Friend LblTotICMSNFeS As New System.Windows.Forms.Label
    Friend chkInc0200 As New System.Windows.Forms.CheckBox With {.Checked = True}

End Class
