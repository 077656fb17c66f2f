Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

' Tratadores escritos para botões que nada tratava: pela tela, como o clique faria.
Public Class UnwiredTests

    ''' <summary>
    ''' Calls the protected Control.OnClick through reflection, so the button's Click handlers run
    ''' as if it were clicked, with no mouse and no need for the form to have focus.
    ''' </summary>
    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' Balanças: arquivos Filizola (CADTXT.TXT) e Toledo (ITENSMGV.TXT) dos produtos pesados.
    <Fact>
    Public Sub Balancas_geram_os_arquivos_Filizola_e_Toledo()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        ' Inicia_Programa connects only once per run, because of its varIniciado flag, so later
        ' tests reuse the open connection.
        Inicia_Programa()
        Consulta("Delete from produtos Where CodigoProduto = '609990'; Insert into produtos (CodigoProduto, Descricao, PrecoVenda, Unidade, Ativo) values ('609990', 'QUEIJO TESTE', 12.5, 'KG', '1')")
        ' A random folder name keeps files left by earlier runs from satisfying the checks. The
        ' Filizola and Toledo files both go to this one folder.
        Dim varPasta As String = Path.Combine(Path.GetTempPath, "bal-" & New Random().Next(100000, 999999))
        BancoDados.Config_VeltaTia("Filizola-PathD", varPasta, False, True, "*", "")
        BancoDados.Config_VeltaTia("Patch-Toledo", varPasta, False, True, "*", "")
        ' OK answers every message box that the generate buttons show, so the clicks return
        ' instead of waiting for a user.
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Balancas_Cad = ZenteVio.My.MyProject.Forms.f_Balancas_Cad
            varTela.Show()
            Clica(varTela.cmdGerar)
            ' Assert.Contains over the lines needs one whole line equal to this fixed-width
            ' record, not just a line containing it.
            Assert.Contains("609990PQUEIJO TESTE          0001250000", File.ReadAllLines(Path.Combine(varPasta, "CADTXT.TXT")))
            Clica(varTela.cmdToledo)
            ' Only the start of the Toledo line is checked, so anything after the description can
            ' vary.
            Assert.Contains(File.ReadAllLines(Path.Combine(varPasta, "ITENSMGV.TXT")), Function(l) l.StartsWith("010609990001250000QUEIJO TESTE"))
            varTela.Close()
        End Using
    End Sub

    ' Mínimos: o botão de atualizar lista o grupo, o mínimo digitado refaz a diferença e a
    ' impressora gera o relatório da grade.
    <Fact>
    Public Sub Minimos_atualiza_refaz_a_diferenca_e_imprime()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        ' The product has stock 2 and minimum 5 in store 000001. The separate group 619 keeps
        ' other products out of the grid.
        Consulta("Delete from produtos_grupos Where Codigo = '619'; Insert into produtos_grupos (Codigo, Descricao) values ('619', 'GRUPO MINIMO 2');" &
                 "Delete from produtos Where CodigoProduto = '609991'; Insert into produtos (CodigoProduto, Descricao, Unidade, Ativo, Grupo, EstQuantidade_000001, EstMinimo_000001) values ('609991', 'PRODUTO 609991', 'UN', '1', '619', 2, 5)")
        Dim varPDF As String = Path.Combine(AFuncoes.App_Path(), "Relatorios", "Produtos", "PDF2-Minimos.pdf")
        ' The old PDF is deleted first, so the check at the end proves this run created it.
        If File.Exists(varPDF) Then File.Delete(varPDF)
        Using r As New Respostas(DialogResult.Yes)
            Clica(ZenteVio.My.MyProject.Forms.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = ZenteVio.My.MyProject.Forms.f_ProdutosInventarios
            Clica(varTela.cmdMinimo)
            varTela.txtMinGrupo.Text = "619"
            Clica(varTela.PN_BotaoFlat1)
            Assert.Equal("609991", varTela.grdMinimo.Rows(0).Cells("MinCodigoProduto").Value)
            ' The difference is stock minus minimum: 2 − 5 = −3.
            Assert.Equal(-3.0, CDbl(varTela.grdMinimo.Rows(0).Cells("MinDiferenca").Value))
            varTela.grdMinimo.Rows(0).Cells("MinMinimo").Value = 1
            ' Setting the cell's Value in code does not raise CellEndEdit, so the handler is
            ' called by reflection for column MinMinimo, row 0.
            varTela.GetType.GetMethod("grdMinimo_CellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, {varTela.grdMinimo, New DataGridViewCellEventArgs(varTela.grdMinimo.Columns("MinMinimo").Index, 0)})
            ' With the minimum now 1, the difference is 2 − 1 = 1.
            Assert.Equal(1.0, CDbl(varTela.grdMinimo.Rows(0).Cells("MinDiferenca").Value))
            Clica(varTela.cmdImprimeMinimo)
            Assert.True(File.Exists(varPDF))
            varTela.Close()
        End Using
    End Sub

End Class
