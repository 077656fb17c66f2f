' Wraps the unrar.dll library for extracting RAR archives: the constants and structures mirror
' what its exported functions read and fill, and RAR_Descompacta calls them in order. It opens the
' archive in extract mode, then alternates RARReadHeader and RARProcessFile for each entry until
' header reading returns nonzero, and finally closes the handle the open call returned. Structures
' are passed by reference so the library can write results such as OpenResult back into them.
Imports System.Runtime.InteropServices
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient


Module zipwinrar
    Public Enum RarOperations
        OP_EXTRACT = 0
        OP_TEST = 1
        OP_LIST = 2
    End Enum

    ''' <summary>
    ''' Result codes returned by the library calls; ERAR_END_ARCHIVE is the nonzero value
    ''' RARReadHeader gives after the last entry, which ends the header loop.
    ''' </summary>
    Public Const ERAR_END_ARCHIVE As Integer = 10
    Public Const ERAR_NO_MEMORY As Integer = 11
    Public Const ERAR_BAD_DATA As Integer = 12
    Public Const ERAR_BAD_ARCHIVE As Integer = 13
    Public Const ERAR_UNKNOWN_FORMAT As Integer = 14
    Public Const ERAR_EOPEN As Integer = 15
    Public Const ERAR_ECREATE As Integer = 16
    Public Const ERAR_ECLOSE As Integer = 17
    Public Const ERAR_EREAD As Integer = 18
    Public Const ERAR_EWRITE As Integer = 19
    Public Const ERAR_SMALL_BUF As Integer = 20
    ''' <summary>
    ''' Open modes for RAROpenArchive and operations for RARProcessFile; RAR_Descompacta uses open
    ''' mode 1 and RAR_EXTRACT.
    ''' </summary>
    Public Const RAR_OM_LIST As Integer = 0
    Public Const RAR_OM_EXTRACT As Integer = 1
    Public Const RAR_SKIP As Integer = 0
    Public Const RAR_TEST As Integer = 1
    Public Const RAR_EXTRACT As Integer = 2
    Public Const RAR_VOL_ASK As Integer = 0
    Public Const RAR_VOL_NOTIFY As Integer = 1

    Public Structure RAROpenArchiveData
        Dim ArcName As String
        Dim OpenMode As UInteger
        Dim OpenResult As UInteger
        Dim CmtBuf As String
        Dim CmtBufSize As UInteger
        Dim CmtSize As UInteger
        Dim CmtState As UInteger
    End Structure
    Public Structure RAROpenArchiveDataEx
        Dim ArcName As String
        Dim ArcNameW As String
        Dim OpenMode As UInteger
        Dim OpenResult As UInteger
        Dim CmtBuf As String
        Dim CmtBufSize As UInteger
        Dim CmtSize As UInteger
        Dim CmtState As UInteger
        Dim Flags As UInteger
        Dim Reserved As UInteger
    End Structure
    Public Structure RARHeaderData
        ''' <summary>
        ''' Names are marshalled as fixed 260-character inline buffers, so the native side can write
        ''' them straight into the structure.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public ArcName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public FileName As String
        Dim Flags As Integer
        Dim PackSize As Integer
        Dim UnpSize As Integer
        Dim HostOS As Integer
        Dim FileCRC As Integer
        Dim FileTime As Integer
        Dim UnpVer As Integer
        Dim Method As Integer
        Dim FileAttr As Integer
        Dim CmtBuf As String
        Dim CmtBufSize As Integer
        Dim CmtSize As Integer
        Dim CmtState As Integer
    End Structure
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RAROpenArchive")> _
    Public Function RAROpenArchive(ByRef ArchiveData As RAROpenArchiveData) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RARCloseArchive")> _
    Public Function RARCloseArchive(ByVal hArcData As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RARReadHeader")> _
    Public Function RARReadHeader(ByVal hArcData As IntPtr, ByRef HeaderData As RARHeaderData) As Integer
    End Function
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RAROpenArchiveEx")> _
    Public Function RAROpenArchiveEx(ByRef ArchiveData As RAROpenArchiveDataEx) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RARProcessFile")> _
    Public Function RARProcessFile(ByVal hArcData As IntPtr, ByVal Operation As Integer, ByVal DestPath As String, ByVal DestName As String) As Integer
    End Function
    <Runtime.InteropServices.DllImport("unrar.dll", EntryPoint:="RARGetDllVersion")> _
    Public Function RARGetDllVersion() As Integer
    End Function
    Declare Function CharToOem Lib "user32" Alias "CharToOemA" (ByVal lpszSrc As String, ByVal lpszDst As String) As Integer


    ''' <summary>
    ''' Extracts the entries the library reports from strFileName into varDestino, which defaults to
    ''' the root of drive C; problems are reported with message boxes instead of exceptions.
    ''' </summary>
    Sub RAR_Descompacta(strFileName As String, Optional varDestino As String = "C:\")
        Dim RAR As Long
        Dim lngReturn As Integer
        Dim i As Integer

        ' Appends a backslash so the destination is a folder path, e.g. "D:\dados" becomes
        ' "D:\dados\".
        If Right(varDestino, 1) <> "\" Then
            varDestino = varDestino & "\"
        End If

        Dim FileCommentBuf As New Text.StringBuilder
        Dim CommentBufSize As UInteger

        Dim str_RarInfo As RARHeaderData
        str_RarInfo = New RARHeaderData
        Dim str_RarEx_Info As RAROpenArchiveData
        str_RarEx_Info = New RAROpenArchiveData

        ' The library reads the name as a C string, so a terminating null is appended.
        str_RarEx_Info.ArcName = strFileName & vbNullChar
        ' 1 equals RAR_OM_EXTRACT; list mode would only allow reading headers, not extracting
        ' them.
        str_RarEx_Info.OpenMode = 1
        str_RarEx_Info.CmtBuf = Nothing
        Dim FileCommentBufx As New Text.StringBuilder
        RAR = RAROpenArchive(str_RarEx_Info)
        ' A failed open shows a message and leaves the Sub without reading headers.
        If str_RarEx_Info.OpenResult <> 0 Then
            MessageBox.Show("Unable to open the Archieve -2 !!!" + vbCr + vbLf + strFileName)
            Exit Sub
        End If

        ' Each successful RARReadHeader positions on the next entry; a nonzero result, such as
        ' ERAR_END_ARCHIVE after the last one, ends the loop.
        Do Until RARReadHeader(RAR, str_RarInfo) <> 0
            ' RARProcessFile must follow every header read; with DestName Nothing the entry is
            ' written under varDestino using its stored path.
            lngReturn = RARProcessFile(RAR, RAR_EXTRACT, varDestino, Nothing)
            ' A nonzero result shows a message and deletes the archive file, then the loop goes on
            ' to the next header read.
            If lngReturn <> 0 Then
                MessageBox.Show("Unable to open the Archieve -3!!!" + vbCr + vbLf + strFileName)
                On Error Resume Next
                Kill(strFileName)
            End If
        Loop
        ' Releases the handle returned by RAROpenArchive once no more headers are read.
        i = RARCloseArchive(RAR)

    End Sub
End Module
