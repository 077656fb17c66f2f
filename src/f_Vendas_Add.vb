' Declares part of a Windows Forms form class that holds five per-form string fields and two
' Double fields, which each instance keeps between calls.
Imports System.IO.Ports
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports MySql.Data.MySqlClient
Imports PN_Module.PN_Module
Imports System.Drawing.Printing
Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These strings have no initializer, so each is Nothing until assigned.
    ''' </summary>
    Dim varSEFAZ_TipoDoc As String
    Dim varSEFAZ_Retorno As String
    Dim varSEFAZ_NProtocolo As String
    Dim varSEFAZ_Situacao As String
    Dim varSEFAZ_Mensagem As String
    ''' <summary>
    ''' Both Doubles start at zero, so dividing by one before it is assigned gives Infinity or NaN
    ''' rather than an exception.
    ''' </summary>
    Dim varCotacaoPeso As Double
    Dim varCotacaoDolar As Double

End Class
