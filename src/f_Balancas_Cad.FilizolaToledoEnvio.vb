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

#Region "Envio ao servidor hospedagem"
    ' Arquivos que esta tela gera (Filizola, Toledo, Gertec, KW), nas pastas das configurações.
    Private Function Arquivos_Gerados() As String()
        Dim vKW As String = Config_VeltaTia("KW-PathD", "C:\KW", False, False, "*", "")
        Return {Config_VeltaTia("Filizola-PathD", "C:\Filizola", False, False, "*", "") & "\CADTXT.TXT",
                Config_VeltaTia("Patch-Toledo", "C:\Toledo", False, False, "*", "") & "\ITENSMGV.TXT",
                Config_VeltaTia("Patch-Gertec", "C:\Gertec", False, False, "*", "") & "\PRICETAB.txt",
                vKW & "\Clientes.xml", vKW & "\Produtos.xml"}
    End Function

    ' No FTP da VeltaTia ficam na pasta da empresa (nome - CNPJ, como no envio dos dados), em Balancas.
    Private Function Pasta_FTP() As String
        Return varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & "/Balancas/"
    End Function

    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        Dim vEnviados As Integer = 0
        Try
            For Each vArquivo As String In Arquivos_Gerados()
                If Not File.Exists(Path_Local(vArquivo)) Then Continue For
                LblUpDown.Text = "Enviando " & Path.GetFileName(Path_Local(vArquivo)) & " ..."
                Application.DoEvents()
                If f_FTP.Envia_Arquivo3(vArquivo, Pasta_FTP() & Path.GetFileName(Path_Local(vArquivo)), Me.Name) Then vEnviados += 1
            Next
            LblUpDown.Text = vEnviados & " arquivo(s) enviado(s) ao servidor hospedagem."
        Catch ex As Exception
            LblUpDown.Text = "Não foi possível enviar : " & ex.Message
        End Try
    End Sub

    ' Traz de volta do servidor os arquivos enviados, para as mesmas pastas (o que não estiver lá é pulado).
    Private Sub cmdTabBaixar_Click(sender As Object, e As EventArgs) Handles cmdTabBaixar.Click
        Dim vBaixados As Integer = 0
        For Each vArquivo As String In Arquivos_Gerados()
            LblUpDown.Text = "Baixando " & Path.GetFileName(Path_Local(vArquivo)) & " ..."
            Application.DoEvents()
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(Path_Local(vArquivo)))
                f_FTP.Baixar_Arquivo(Pasta_FTP() & Path.GetFileName(Path_Local(vArquivo)), vArquivo)
                vBaixados += 1
            Catch ex As Exception
                GravaLogTXT(App_Path() & "\Log.TXT", Date.Now & " -> Baixar " & vArquivo & " : " & ex.Message)
            End Try
        Next
        LblUpDown.Text = vBaixados & " arquivo(s) baixado(s) do servidor hospedagem."
    End Sub
#End Region

#Region "BD Repair"
    ' Aberta por Repara_Banco (F4 no splash, varVG_RegistroPN = "Repair"): o servidor verifica cada
    ' tabela do banco do programa e repara a que não estiver OK; o andamento vai em LblBDRepair.
    Private Sub f_Balancas_Cad_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If varVG_RegistroPN <> "Repair" Then Exit Sub
        tabI.SelectedIndex = 4
        Dim vReparadas As Integer = 0
        Try
            ConectaBanco()
            Dim vTabelas As New DataTable
            Call New MySqlDataAdapter("Show Tables", ADOCom).Fill(vTabelas)
            For i As Integer = 0 To vTabelas.Rows.Count - 1
                Dim vTabela As String = vTabelas.Rows(i)(0).ToString
                LblBDRepair.Text = "Verificando " & (i + 1) & " de " & vTabelas.Rows.Count & " : " & vTabela
                Application.DoEvents()
                Dim vCheck As New DataTable
                Call New MySqlDataAdapter("Check Table `" & vTabela.Replace("`", "``") & "`", ADOCom).Fill(vCheck)
                If vCheck.Rows(vCheck.Rows.Count - 1)("Msg_text").ToString <> "OK" Then
                    Call New MySqlCommand("Repair Table `" & vTabela.Replace("`", "``") & "`", ADOCom).ExecuteNonQuery()
                    vReparadas += 1
                End If
            Next
            LblBDRepair.Text = vTabelas.Rows.Count & " tabelas verificadas, " & vReparadas & " reparada(s)."
        Catch ex As Exception
            LblBDRepair.Text = "Erro : " & ex.Message
        End Try
    End Sub
#End Region

End Class
