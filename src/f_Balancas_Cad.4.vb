Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class f_Balancas_Cad
    Inherits System.Windows.Forms.Form

#Region "Geração do Arquivo Balança Filizola / Toledo"
    ' Código do item na balança = código do produto (6 dígitos); a etiqueta volta nas vendas como
    ' prefixo BalancaPrefixo + código + valor.
    Private Function Produtos_Balanca() As DataTable
        Dim da As New MySqlDataAdapter("Select CodigoProduto, Descricao, PrecoVenda, Unidade from produtos Where Ativo <> '0' and (Balanca <> 'N' or Unidade = 'KG') Order by CodigoProduto;", ADOCom)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Function Campo_Balanca(varTexto As String, varTamanho As Integer, varNumerico As Boolean) As String
        If varNumerico Then Return Microsoft.VisualBasic.Right(New String("0"c, varTamanho) & Somente_Numero(varTexto), varTamanho)
        Return LeftPN(ASCII_Puro(varTexto) & Space(varTamanho), varTamanho)
    End Function

    Private Function Preco_Balanca(varLinha As DataRow, varTamanho As Integer) As String
        Dim varPreco As Double = 0
        If IsNumeric(varLinha("PrecoVenda").ToString) Then varPreco = CDbl(varLinha("PrecoVenda").ToString)
        Return Campo_Balanca(Format(Math.Round(varPreco * 100), "0"), varTamanho, True)
    End Function

    ' Filizola: CADTXT.TXT na pasta Filizola-PathD. Linha: código (6), P (peso) ou U (unidade),
    ' descrição (22), preço em centavos (7), validade em dias (3).
    Private Sub cmdGerar_Click(sender As Object, e As EventArgs) Handles cmdGerar.Click
        Dim vPasta As String = Config_VeltaTia("Filizola-PathD", "C:\Filizola", False, False, "*", "")
        Directory.CreateDirectory(Path_Local(vPasta))

        Using vSW As StreamWriter = New StreamWriter(vPasta & "\CADTXT.TXT")
            For Each vLinha As DataRow In Produtos_Balanca().Rows
                vSW.WriteLine(Campo_Balanca(vLinha("CodigoProduto").ToString, 6, True) &
                              IIf(UCase(vLinha("Unidade").ToString) = "KG", "P", "U") &
                              Campo_Balanca(vLinha("Descricao").ToString, 22, False) &
                              Preco_Balanca(vLinha, 7) & "000")
            Next
            vSW.Close()
            MsgBox("Arquivo gerado.", MsgBoxStyle.Information, "Aviso")
        End Using
    End Sub

    ' Toledo (MGV): ITENSMGV.TXT na pasta Patch-Toledo. Linha: departamento (2), tipo 0 peso /
    ' 1 unidade, código (6), preço em centavos (6), validade (3), descrição em duas linhas de 25,
    ' informação extra (6), imagem (4), informação nutricional (6), imprime validade e embalagem.
    Private Sub cmdToledo_Click(sender As Object, e As EventArgs) Handles cmdToledo.Click
        Dim vPasta As String = Config_VeltaTia("Patch-Toledo", "C:\Toledo", False, False, "*", "")
        Directory.CreateDirectory(Path_Local(vPasta))

        Using vSW As StreamWriter = New StreamWriter(vPasta & "\ITENSMGV.TXT")
            For Each vLinha As DataRow In Produtos_Balanca().Rows
                Dim vDescricao As String = Campo_Balanca(vLinha("Descricao").ToString, 50, False)
                vSW.WriteLine("01" & IIf(UCase(vLinha("Unidade").ToString) = "KG", "0", "1") &
                              Campo_Balanca(vLinha("CodigoProduto").ToString, 6, True) &
                              Preco_Balanca(vLinha, 6) & "000" & vDescricao &
                              "000000" & "0000" & "000000" & "1" & "1")
            Next
            vSW.Close()
            MsgBox("Arquivo gerado.", MsgBoxStyle.Information, "Aviso")
        End Using
    End Sub
#End Region

End Class
