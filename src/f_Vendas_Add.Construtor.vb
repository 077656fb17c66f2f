' Holds the sales form's per-instance state, its constructor and its disposal. The field
' initializers run once per form instance, before the constructor body, reading configuration
' values and user access checks.
Imports System.Data.OleDb
Imports BarcodeLib.Barcode.QRCode
Imports MessagingToolkit.QRCode.Codec.QRCodeEncoder
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Data.SqlClient.SqlDataReader
Imports MySql.Data.MySqlClient
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private varTranspEditado As Boolean = False
    Private varInternetOn As Boolean = True
    Private varTipoCaixaPDV As String = "PDV"
    Private varShow As Boolean = True

    Public varCheckOut As Boolean = False
    Private varSEFAZ_DataAutorizacao As String = ""
    ''' <summary>
    ''' These configuration reads happen when the form instance is created, before
    ''' InitializeComponent runs, and CStr turns each returned value into a String.
    ''' </summary>
    Private varPrefBalanca As String = CStr(Config_VeltaTia("BalancaPrefixo", "2", False, False, "*", ""))
    Private varTelefoneCliente As String = CStr(Config_VeltaTia("NFCe-TelefoneCliente", "0", False, False, "*", ""))
    Private varGravaMin As String = CStr(Config_VeltaTia("VendaGravaMinimo", "0", False, False, "*", ""))
    Public varProcurandoVenda As Boolean = False

    ''' <summary>
    ''' Each permission flag is evaluated once, at form creation.
    ''' </summary>
    Private varCancelaItem As Boolean = Usuario_Acesso("CO-CancelamentoItemVenda", 1, varSNO.N, "")
    Private varCancelaVenda As Boolean = Usuario_Acesso("CO-CancelamentoVenda", 1, varSNO.N, "")
    Private varAcessoProdutos As Integer = 1
    ''' <summary>
    ''' Initializers run in declaration order, so varAcessoProdutos already holds 1 here; declaring
    ''' it below this line would pass 0 instead.
    ''' </summary>
    Private varSenhaProdutos As Boolean = Usuario_Acesso("CadastroProdutos", varAcessoProdutos, varSNO.N, "")
    Private varProcurandoCliente As Boolean = False

    Public varTyCliente As tyClientes = tyClientes.Nada
    Public varTyOperacao As tyOperacao = tyOperacao.Nada
    Public varMaximizar As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs only after every field initializer above has finished.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
