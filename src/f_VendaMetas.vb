' Holds part of a Windows Forms form's declarations: designer-managed controls (a data grid with
' its text columns, labels, a tab page, two date pickers and a flat button control), plus one
' private flag and one private event.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices

Imports MySql.Data.MySqlClient
Imports System.Data.DataRowExtensions
Imports System.IO.Directory
Imports System.Drawing.Printing

Imports System.Security.Cryptography

Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Imports BarcodeLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets methods of this class attach to their events with a
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents grdDet As System.Windows.Forms.DataGridView
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDataFIMVd As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDataINIVd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PN_BotaoFlat5 As PN_BotaoFlat
    ''' <summary>
    ''' These text columns are declared separately from grdDet, so any column-to-grid assignment is
    ''' made where the columns are set up.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Variáveis e Funções Dimensionadas"
    ''' <summary>
    ''' As a Boolean field it starts False until some code in the class assigns it.
    ''' </summary>
    Private varShow As Boolean
    ''' <summary>
    ''' A Private event can only be raised with RaiseEvent from within this class, and its handlers
    ''' receive a sender and TreeViewEventArgs.
    ''' </summary>
    Private Event BeforeCheck As TreeViewEventHandler
#End Region
End Class
