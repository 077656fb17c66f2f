' Builds the f_NotasFiscais form and disposes of it, and declares its form-level fields: string
' fields that start as empty strings and two Boolean flags.
Imports System.ComponentModel
Imports System.Web
Imports System.Data.Odbc
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports HtmlAgilityPack
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports ZenteVio.clsArquivos

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim varShow As Boolean = True

    ''' <summary>
    ''' These start as empty strings rather than Nothing, so string operations on them do not raise
    ''' a null reference before they are first assigned.
    ''' </summary>
    Dim varSEFAZ_TipoDoc As String = ""
    Dim varSEFAZ_Retorno As String = ""
    Dim varSEFAZ_Situacao As String = ""
    Dim varSEFAZ_Mensagem As String = ""
    Dim varSEFAZ_DataAutorizacao As String = ""
    Dim varSEFAZ_cNF As String = ""
    Dim varSEFAZ_chaveDFe As String = ""

    Dim varInterromperZ As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer-built controls exist before the form is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on explicit disposal, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
