''' <summary>
''' Holds program-wide mutable state: local and web database connections, a web-server flag, company
''' data, version and terminal strings, and current user identifiers.
''' </summary>
Module mVariaveisG
    Public vgADOComLoc As cBancoDados
    Public vgADOComWeb As cBancoDados

    Public varServidorWebBool As Boolean

    Public vgEmpresaDados As BancoDados.EmpresaDados
    Public vgVersaoNome As String = ""
    Public vgVersaoBuild As String = ""
    Public vgNTerminal As String = ""
    Public vgEmpresaCodigo As String = "000001"
    ' Representa empresa Default, zerada. 
    Public vgUsuarioNome As String = ""
    Public vgUsuarioCodigo As String = ""

End Module
