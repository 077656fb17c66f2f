Imports System.Runtime.InteropServices
Imports System.Text
Public Class cConfig_Ini

   Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias _
           "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
           ByVal lpKeyName As String, ByVal lpDefault As String, _
           ByVal lpReturnedString As StringBuilder, _
           ByVal nSize As Int32, ByVal lpFileName As String) As Int32
   Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias _
           "WritePrivateProfileStringA" (ByVal lpApplicationName As String, _
           ByVal lpKeyName As String, ByVal lpString As String, _
           ByVal lpFileName As String) As Int32

   Dim _Path As String

   Public Property Path() As String
       Get
           Return (Me._Path)
       End Get
       Set(ByVal value As String)
           Me._Path = value
       End Set
   End Property

   Public Sub New(ByVal IniPath As String)
       Me.Path = IniPath
   End Sub

   Public Function ReadValue(ByVal section As String, ByVal key As String) As String
       Dim RetVal As New StringBuilder(255)
       Dim i As Int32 = GetPrivateProfileString(section, key, "", RetVal, _
                                                255, Me.Path)
       Return RetVal.ToString
   End Function

   Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
       WritePrivateProfileString(section, key, value, Me.Path)
   End Sub

   Public Shared Function ConfigGet(ByVal varPath As String, ByVal varTitulo As String, ByVal varCampo As String, ByVal ValorDefault As String) As String
       Dim varConfig_Ini = New cConfig_Ini(varPath)
       Dim varValor As String
       varValor = varConfig_Ini.ReadValue(varTitulo, varCampo)
       If varValor = "" Then
           varConfig_Ini.WriteValue(varTitulo, varCampo, ValorDefault)
           varValor = ValorDefault
       End If
       Return varValor
   End Function

   Public Shared Sub ConfigSet(ByVal varPath As String, ByVal varTitulo As String, ByVal varCampo As String, ByVal ValorDefault As String)
       Dim varConfig_Ini = New cConfig_Ini(varPath)
       varConfig_Ini.WriteValue(varTitulo, varCampo, ValorDefault)
   End Sub

End Class
