Imports System.Reflection
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Telas de uso geral: a volta das telas abertas à frente da principal, o Meu dia e o menu novo (pi).
' As linhas gravadas por estes testes usam códigos começados por 4.
Public Class ScreensTests
    Implements IDisposable

    Private Sub Entra()
        Inicia_Programa()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
    End Sub

    ' Aciona o tratador (Private) de um botão como o clique faria.
    Private Sub Clica(ByVal varTela As Form, ByVal varNome As String)
        varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using r As New Respostas(DialogResult.Yes)
            For Each varForm As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList
                If varForm.GetType.Assembly Is GetType(f_Principal).Assembly AndAlso Not TypeOf varForm Is f_Principal Then varForm.Close()
            Next
        End Using
    End Sub

    ' As abas PN_Tab não mostram a faixa das abas: a página ocupa o controle todo, e os botões do pé da
    ' página (Gravar, Imprimir da contagem) ficam à vista como no Windows.
    <Fact>
    Public Sub Pagina_da_aba_ocupa_o_controle_sem_a_faixa_das_abas()
        Entra()
        Using r As New Respostas(DialogResult.No)
            Dim varTela As f_ProdutosInventarios = Forms.f_ProdutosInventarios
            varTela.Show()
            varTela.tab1.SelectedIndex = 1
            Assert.Equal(varTela.tab1.ClientRectangle, varTela.tab1.SelectedTab.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub Tela_fechada_pelo_seu_botao_nao_volta_com_as_telas_abertas()
        Entra()
        Forms.f_Sobre.Show()
        Forms.f_Terminal.Show()
        Clica(Forms.f_Sobre, "cmdSair_Click")
        Forms.f_Principal.lstTelas.Enabled = True
        Forms.f_Principal.Carrega_Telas()
        Assert.False(Forms.f_Sobre.Visible)
        Assert.True(Forms.f_Terminal.Visible)
    End Sub

    <Fact>
    Public Sub Meu_dia_receber_hoje_lista_so_o_que_vence_hoje()
        Entra()
        Consulta("delete from contas_rp where CodigoParticipante = @p0", "40031")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, Situacao, Vencimento, ValorParcela, CodigoParticipante, Parcela) values ('4HOJE', 'R', '00', curdate(), 40.00, @p0, '1'), ('4ONTEM', 'R', '00', curdate() - interval 1 day, 41.00, @p0, '1')", "40031")
        Using r As New Respostas(DialogResult.OK)
            Clica(Forms.f_MenuMeuDia, "cmdReceber_Click")
        End Using
        Dim varLinhas = Forms.f_ContasR_Add.grdAbertas.Rows.Cast(Of DataGridViewRow).Where(Function(l) Not l.IsNewRow).ToList
        Assert.Contains(varLinhas, Function(l) l.Cells("Id_Chave").Value.ToString = "4HOJE")
        Assert.All(varLinhas, Sub(l) Assert.Equal(Today, CDate(l.Cells("VencimentoAb").FormattedValue)))
    End Sub

    <Fact>
    Public Sub Meu_dia_conta_os_aniversarios_dos_clientes_ativos()
        Entra()
        Consulta("delete from clientes where Codigo like '4004_'")
        Dim varTela As f_MenuMeuDia = Forms.f_MenuMeuDia
        Dim varConta = Function() As Integer
                           varTela.GetType.GetMethod("AniversariosDia", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, Nothing)
                           Return Val(Split(varTela.cmdAniversario.Text, vbCrLf)(1))
                       End Function
        Dim varAntes As Integer = varConta()
        Consulta("insert into clientes (Codigo, Nome, Ativo, DataNascimento) values ('40041', 'ANIVERSARIO 1', '1', curdate() - interval 30 year), ('40042', 'ANIVERSARIO 2', null, curdate() - interval 20 year), ('40043', 'ANIVERSARIO INATIVO', '0', curdate() - interval 40 year)")
        Assert.Equal(varAntes + 2, varConta())
    End Sub

    <Fact>
    Public Sub Menu_novo_abre_a_tela_de_consultas()
        Entra()
        Clica(Forms.ml_Inicio, "btnConsultas_Click")
        Assert.True(Forms.f_MenuConsultas.Visible)
    End Sub

    ' A figura da tela inicial não gera, clicada, o SPED de teste (CNPJ, nome e pastas fixos) por cima
    ' do SPED.TXT da empresa.
    <Fact>
    Public Sub Clique_na_figura_da_tela_inicial_nao_grava_o_SPED_de_teste()
        Entra()
        Directory.CreateDirectory("C:/SPED")
        File.WriteAllText("C:/SPED/SPED.TXT", "SPED DA EMPRESA")
        Using r As New Respostas(DialogResult.OK)
            Clica(Forms.f_MenuHome, "PictureBox1_Click")
            Assert.Empty(r.Textos)
        End Using
        Assert.Equal("SPED DA EMPRESA", File.ReadAllText("C:/SPED/SPED.TXT"))
    End Sub

    ' pnl_Resolucao escala pela tela uma vez só o painel de dentro e os seus controles, por muitos que sejam.
    <Fact>
    Public Sub Painel_dentro_de_painel_escala_uma_vez_so()
        Dim varPainel As New Panel With {.Size = New Drawing.Size(400, 300)}
        Dim varDentro As New Panel With {.Size = New Drawing.Size(200, 100)}
        For i As Integer = 1 To 3
            varDentro.Controls.Add(New Label With {.Left = 10 * i, .Size = New Drawing.Size(20, 10)})
        Next
        varPainel.Controls.Add(varDentro)
        FuncoesForm.pnl_Resolucao(varPainel)
        Assert.Equal(CInt(200 * varRatio.mWidth), varDentro.Width)
        Assert.Equal(CInt(30 * varRatio.mWidth), varDentro.Controls(2).Left)
    End Sub

End Class
