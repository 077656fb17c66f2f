Imports System.Reflection
Imports System.Windows.Forms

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
