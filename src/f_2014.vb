' Holds part of the Windows Forms class f_2014, declaring its controls: flat buttons of type
' PN_BotaoFlat, labels, tab pages, a check box, two standard buttons and a date picker, plus one
' Boolean flag. Each control field is declared WithEvents, so methods with Handles clauses can
' subscribe to that control's events. The DesignerGenerated attribute marks the class as
' maintained by the Windows Forms designer.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports Bunifu
Imports HtmlAgilityPack


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one detaches its
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PN_BotaoFlat18 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat19 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat20 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat21 As PN_BotaoFlat
    ''' <summary>
    ''' A TabPage is only shown once it is added to a TabControl's TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents PN_BotaoFlat22 As PN_BotaoFlat
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat23 As PN_BotaoFlat
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat24 As PN_BotaoFlat
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents PN_BotaoFlat26 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat25 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat27 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat28 As PN_BotaoFlat
    Friend WithEvents chkTestes As System.Windows.Forms.CheckBox
    Friend WithEvents PN_BotaoFlat29 As PN_BotaoFlat
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat30 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat31 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat32 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat33 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat34 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat35 As PN_BotaoFlat
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PN_BotaoFlat36 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat37 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat38 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat39 As PN_BotaoFlat
    ''' <summary>
    ''' Its Value property is a DateTime, including a time part.
    ''' </summary>
    Friend WithEvents cmdDataEstoque As System.Windows.Forms.DateTimePicker
    Friend WithEvents PN_BotaoFlat40 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat41 As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat42 As PN_BotaoFlat

    ''' <summary>
    ''' A Dim at class level is Private, and this field starts as False until code sets it.
    ''' </summary>
    Dim varShow As Boolean

End Class
