Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Ferramentas: balanças e integrações (f_Balancas_Cad), reparo do banco, envio de dados e cópias.
' As linhas gravadas por estes testes usam códigos começados por 6.
Public Class ToolsTests

    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    Private Shared Sub Entra()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' Os programas auxiliares onde o código os chama (C:\VeltaTia\P.Auxiliares\...), ligados aos do Debian como start.sh faz.
    Private Shared Sub Programas_Auxiliares()
        Directory.CreateDirectory("C:/VeltaTia/P.Auxiliares/7Zip")
        Process.Start("ln", "-sf /usr/bin/7z C:/VeltaTia/P.Auxiliares/7Zip/7z.exe").WaitForExit()
        Process.Start("ln", "-sf /usr/bin/mysqldump C:/VeltaTia/P.Auxiliares/mysqldump.exe").WaitForExit()
    End Sub

    ' Gertec (PRICETAB.txt na pasta com letra de disco, criada) vai ao FTP da VeltaTia e volta de lá.
    <Fact>
    Public Sub Balancas_enviam_e_baixam_os_arquivos_do_servidor()
        Entra()
        Dim varNumero As String = New Random().Next(600000, 699999).ToString
        Consulta("Delete from produtos Where CodigoProduto = '609993'; Insert into produtos (CodigoProduto, CodigoBarras, Descricao, PrecoVenda, Unidade, Ativo) values ('609993', '2609993000000', 'QUEIJO GERTEC', 41.5, 'KG', '1')")
        BancoDados.Config_VeltaTia("Patch-Gertec", "C:\Gertec" & varNumero, False, True, "*", "")
        Dim varArquivo As String = Path.Combine("C:", "Gertec" & varNumero, "PRICETAB.txt")
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Balancas_Cad = Forms.f_Balancas_Cad
            varTela.Show()
            Clica(varTela.PN_BotaoFlat1)
            Dim varTexto As String = File.ReadAllText(varArquivo)
            Assert.Contains("2609993000000|QUEIJO GERTEC|41,50||||", varTexto)
            Clica(varTela.cmdEnviar)
            Assert.Contains("enviado(s)", varTela.LblUpDown.Text)
            File.Delete(varArquivo)
            Clica(varTela.cmdTabBaixar)
            Assert.Equal(varTexto, File.ReadAllText(varArquivo))
            varTela.Close()
        End Using
    End Sub

    ' BD Repair (F4 no splash): a tela abre na aba do reparo e o servidor verifica cada tabela do banco.
    <Fact>
    Public Sub Repara_banco_verifica_cada_tabela()
        Entra()
        Dim varAntes As String = BancoDados.varVG_RegistroPN
        BancoDados.varVG_RegistroPN = "Repair"
        Forms.f_Balancas_Cad = Nothing ' uma tela nova, que ainda não foi mostrada
        Try
            Dim varTela As f_Balancas_Cad = Forms.f_Balancas_Cad
            varTela.Show()
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal(4, varTela.tabI.SelectedIndex)
            Assert.Equal(Consulta("Show Tables").Rows.Count & " tabelas verificadas, 0 reparada(s).", varTela.LblBDRepair.Text)
            varTela.Close()
        Finally
            BancoDados.varVG_RegistroPN = varAntes
        End Try
    End Sub

    ' SPED Fiscal de julho/2021 com uma NF-e a um cliente: o 0150 traz o participante e a cópia .7z é feita.
    <Fact>
    Public Sub SPED_fiscal_traz_o_0150_do_participante_e_faz_a_copia()
        Entra()
        Programas_Auxiliares()
        Consulta("Delete from clientes Where Codigo = '600150'; Insert into clientes (Id_Chave, Codigo, Nome, CPF, Endereco, Numero, Bairro, Municipio, CodigoMunicipio, UF, Ativo) values ('6TS150C', '600150', 'CLIENTE SPED 6', '44.555.666/0001-77', 'RUA SEIS', '6', 'CENTRO', 'SAO PAULO', '3550308', 'SP', '1')")
        Consulta("Delete from vendac Where Id_Chave = '6TS150'; Insert into vendac (Id_Chave, CodigoLoja, N_NFe, NumeroSerie, PDV, DataIND, HoraTXT, Data, DataOperacao, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, CodigoTipoVenda, N_ChaveNFe, CodigoCliente, NomeCliente, cabup_data) values ('6TS150', @p0, '600150', '1', '001', '20210710', '10:00:00', '2021-07-10', '2021-07-10', '1', '00', '100', 30, '001', '35210711222333000181550010006001501600150150', '600150', 'CLIENTE SPED 6', '20210710')", varVG_Empresa.CodigoLoja)
        Consulta("Delete from vendai Where Id_Referencia = 'VDC-6TS150'; Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, CFOP, CST, Unidade, TipoES, cabup_data) values ('6TS150I', 'VDC-6TS150', 1, '609993', 'QUEIJO GERTEC', 1, 30, 30, '5102', '000', 'KG', 'S', '20210710')")
        Directory.CreateDirectory("C:/color")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_SPED = Forms.f_SPED
            varTela.Show()
            varTela.cmdMesAno.Value = New Date(2021, 7, 15)
            varTela.chkEstoque.Checked = False
            varTela.chkBackUp.Checked = True
            Clica(varTela.cmdSPED_PVA)
            Assert.Contains(File.ReadAllLines("C:/color/SPED-PVA-001-072021.TXT"), Function(l) l.StartsWith("|0150|600150|CLIENTE SPED 6|"))
            Assert.True(File.Exists("C:/VeltaTia/Copias/SPED/SPD-PVA-072021.7z"))
            varTela.Close()
        End Using
    End Sub

    ' Enviar dados (Relacionamento): cópia do banco pelo mysqldump, compactada pelo 7-Zip e enviada ao FTP.
    <Fact>
    Public Sub Enviar_dados_copia_compacta_e_envia()
        Entra()
        Programas_Auxiliares()
        Using r As New Respostas(DialogResult.Yes)
            Clica(Forms.f_MenuVeltaTia.cmdEnviarBD)
            Assert.Equal("Dados enviados", Forms.f_MenuVeltaTia.cmdEnviarBD.Text)
            Forms.f_MenuVeltaTia = Nothing ' o botão fica desligado depois do envio; a próxima vez é uma tela nova
        End Using
        Assert.Contains("CREATE TABLE `vendac`", File.ReadAllText("C:/VeltaTia/Copias/Auto/" & Format(Date.Now, "yyyy-MM-dd") & "/Copia-Geral.SQL"))
        Dim varNoFTP As List(Of String) = Forms.f_FTP.FTP_ListaArquivos(varVG_Empresa.NomeFantasia & " - " & AFuncoes.Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(Date.Now, "yyyy-MM") & "/" & Format(Date.Now, "yyyy-MM-dd"))
        Assert.Contains(varNoFTP, Function(n) n.Contains("Bck-" & Format(Date.Now, "yyyyMMdd")))
    End Sub

    ' f_2014, importar fornecedores: a planilha C:\Intel\FORNECEDORES.xls (aqui um livro .xlsx com esse nome, que o
    ' leitor reconhece pelo conteúdo) vira fabricantes, e fechá-la sem gravar deixa o arquivo como estava.
    <Fact>
    Public Sub F2014_importa_fornecedores_sem_gravar_a_planilha()
        Entra()
        Consulta("Delete from fabricantes Where Codigo in ('601', '602')")
        Directory.CreateDirectory("C:/Intel")
        Using varLivro As New ClosedXML.Excel.XLWorkbook
            Dim varPlan = varLivro.AddWorksheet("Plan1")
            varPlan.Cell(1, 1).SetValue("Codigo")
            varPlan.Cell(2, 1).SetValue(601)
            varPlan.Cell(2, 2).SetValue("FORNECEDOR 601")
            varPlan.Cell(3, 1).SetValue(602)
            varPlan.Cell(3, 2).SetValue("FORNECEDOR 602")
            varLivro.SaveAs("C:/Intel/FORNECEDORES.xlsx")
        End Using
        File.Copy("C:/Intel/FORNECEDORES.xlsx", "C:/Intel/FORNECEDORES.xls", True)
        Dim varAntes() As Byte = File.ReadAllBytes("C:/Intel/FORNECEDORES.xls")
        Using r As New Respostas(DialogResult.OK)
            Forms.f_2014.Show()
            Clica(Forms.f_2014.PN_BotaoFlat32)
            Assert.Equal("OK", Forms.f_2014.LblStatus.Text)
            Forms.f_2014.Close()
        End Using
        Assert.Equal("FORNECEDOR 602", Consulta("Select Descricao from fabricantes Where Codigo = '602'").Rows(0)(0))
        Assert.Equal(varAntes, File.ReadAllBytes("C:/Intel/FORNECEDORES.xls"))
    End Sub

    ' f_2014, corrigir contas a pagar: cada conta a pagar em aberto leva o título à sua conta importada
    ' ("IMP-" e o Id), mesmo com as contas em outra ordem e uma sem conta importada.
    <Fact>
    Public Sub F2014_corrige_contas_a_pagar_pela_conta_importada()
        Entra()
        Consulta("Delete from ctapagar Where Id in (600101, 600102, 600103); Insert into ctapagar (Id, CodigoCedente, Titulo, Vencimento, Pago) values (600101, '600101', 'T-600101', '2026-03-10', 'N'), (600102, '600102', 'T-600102', '2026-04-10', 'N'), (600103, '600103', 'T-600103', '2026-05-10', 'N')")
        Consulta("Delete from contas_rp Where Id_Referencia like 'IMP-6001%'; Insert into contas_rp (Id_Chave, Id_Referencia, TipoRP, CodigoParticipante, Vencimento) values ('6CP101', 'IMP-600101', 'P', '600101', '2026-03-10'), ('6CP102', 'IMP-600102', 'P', '600102', '2026-04-10')")
        Using r As New Respostas(DialogResult.OK)
            Forms.f_2014.Show()
            Clica(Forms.f_2014.PN_BotaoFlat11)
            Forms.f_2014.Close()
        End Using
        Assert.Equal({"T-600101", "T-600102"}, Consulta("Select NumeroFaturaBco from contas_rp Where Id_Referencia like 'IMP-6001%' Order by Id_Referencia").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
    End Sub

End Class
