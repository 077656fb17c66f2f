Imports System.Reflection
Imports System.Windows.Forms
Imports PdfSharp.Pdf.Content.Objects

' Apoio dos testes: liga o programa ao banco como a tela inicial faz (passo 5 de f_Splash) e
' responde às mensagens (MsgBox) que as telas mostram, pois sob o Xvfb ninguém as fecha.
Public Module TestSupport

    Private varIniciado As Boolean = False

    ' Conecta como f_Splash: ConectaBanco, Empresa_Dados e a conexão local (cBancoDados).
    Public Sub Inicia_Programa()
        If varIniciado Then Exit Sub
        BancoDados.ConectaBanco(15)
        Assert.Equal(ConnectionState.Open, BancoDados.ADOCom.State)
        BancoDados.Empresa_Dados("")
        If IsNothing(vgADOComLoc) Then vgADOComLoc = New cBancoDados(CType(Nothing, MySql.Data.MySqlClient.MySqlConnection))
        vgADOComLoc.OpenBD("")
        ' As pastas que uma instalação Windows tem no C: (como start.sh): o Mono não mapeia a letra do disco,
        ' então "C:\PNXML\x" é "C:/PNXML/x" na pasta atual.
        For Each varPasta As String In {"C:/PNXML", "C:/SPED", "C:/VeltaTia/Sistema", "C:/VeltaTia/Conector/Entrada", "C:/VeltaTia/Conector/Saida", "C:/VeltaTia/Conector/Logs", "c:"}
            Directory.CreateDirectory(varPasta)
        Next
        varIniciado = True
    End Sub

    ' Uma consulta direta ao banco do programa, para conferir o que a tela gravou.
    Public Function Consulta(ByVal varSQL As String, ParamArray varValores() As Object) As DataTable
        Dim varCmd As New MySql.Data.MySqlClient.MySqlCommand(varSQL, BancoDados.ADOCom)
        For i As Integer = 0 To varValores.Length - 1
            varCmd.Parameters.AddWithValue("@p" & i, varValores(i))
        Next
        Dim varTabela As New DataTable
        Using varAdp As New MySql.Data.MySqlClient.MySqlDataAdapter(varCmd)
            varAdp.Fill(varTabela)
        End Using
        Return varTabela
    End Function

    ' Texto de todas as páginas de um PDF gerado pelo programa (as strings dos operadores de texto, na ordem escrita).
    Public Function Textos_PDF(ByVal varArquivo As String) As String
        Dim varTexto As New System.Text.StringBuilder
        For Each varPagina As PdfSharp.Pdf.PdfPage In PdfSharp.Pdf.IO.PdfReader.Open(varArquivo, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages
            Junta(PdfSharp.Pdf.Content.ContentReader.ReadContent(varPagina), varTexto)
        Next
        Return varTexto.ToString
    End Function

    Private Sub Junta(ByVal varObjeto As CObject, ByVal varTexto As System.Text.StringBuilder)
        If TypeOf varObjeto Is CString Then varTexto.Append(CType(varObjeto, CString).Value).Append(" ")
        If TypeOf varObjeto Is COperator Then Junta(CType(varObjeto, COperator).Operands, varTexto)
        If TypeOf varObjeto Is CSequence Then
            For Each varItem As CObject In CType(varObjeto, CSequence)
                Junta(varItem, varTexto)
            Next
        End If
    End Sub

    ' Os textos da primeira página de um PDF, um por operador Tj (cada texto escrito, inteiro).
    Public Function Textos_Tj(ByVal varArquivo As String) As List(Of String)
        Return PdfSharp.Pdf.Content.ContentReader.ReadContent(PdfSharp.Pdf.IO.PdfReader.Open(varArquivo, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)).OfType(Of COperator).Where(Function(x) x.OpCode.Name = "Tj").Select(Function(x) CType(x.Operands(0), CString).Value).ToList
    End Function

End Module

' Enquanto existir, fecha cada caixa de mensagem que aparecer com a resposta dada e guarda o texto dela.
Public Class Respostas
    Implements IDisposable

    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly varResposta As DialogResult
    Private WithEvents varTimer As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal varResposta As DialogResult = DialogResult.Yes)
        Me.varResposta = varResposta
        varTimer.Start()
    End Sub

    Private Sub varTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles varTimer.Tick
        For Each varForm As Form In Application.OpenForms.Cast(Of Form).ToList
            If varForm.GetType.Name = "MessageBoxForm" Then
                Dim varCampo As FieldInfo = varForm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Textos.Add(If(varCampo Is Nothing, varForm.Text, CStr(varCampo.GetValue(varForm))))
                varForm.DialogResult = varResposta
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        varTimer.Stop()
        varTimer.Dispose()
    End Sub

End Class
