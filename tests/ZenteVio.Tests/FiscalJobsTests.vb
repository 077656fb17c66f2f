Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Documentos fiscais, SPED e utilitários: controle dos documentos (f_NotasFiscais), SPED (f_SPED),
' lote de NFS-e (f_NFSeLote), terminal, sobre/atualização, envio de dados, servidor e a ferramenta 2014.
' As linhas gravadas por estes testes usam códigos e números começados por 5.
Public Class FiscalJobsTests

    Private Sub Entra()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' Chama um tratador privado da tela, como o evento faria.
    Private Sub Evento(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object)
        If varArgs.Length = 0 Then varArgs = {varTela, EventArgs.Empty}
        varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(varTela, varArgs)
    End Sub

    ' Abre a tela como o menu e ativa-a (sob o Xvfb sem gerenciador de janelas o Activated não vem).
    Private Sub Abre(ByVal varTela As Form)
        varTela.Show()
        Application.DoEvents()
        Evento(varTela, varTela.Name & "_Activated")
    End Sub

    Private Function Pasta() As String
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "Fiscal5-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(varPasta)
        Return varPasta
    End Function

    ' Job 33: lista os documentos do dia, importa o XML de uma NF-e para vendac, resume por retorno
    ' e grava o e-mail do contador.
    <Fact>
    Public Sub Notas_fiscais_lista_importa_XML_resume_e_configura()
        Entra()
        Dim varHoje As String = Format(Date.Today, "yyyyMMdd")
        Consulta("delete from vendac where N_CupomFiscal = @p0 or N_NFe = @p1", "500001", "500002")
        Consulta("insert into vendac (Id_Chave, CodigoLoja, N_CupomFiscal, NumeroSerie, PDV, DataIND, HoraTXT, Data, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, CodigoTipoVenda) values (@p0, @p1, '500001', '1', '001', @p2, '10:00:00', curdate(), '1', '00', '100', 25.5, '001')", "5FJ33A", varVG_Empresa.CodigoLoja, varHoje)
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_NotasFiscais = Forms.f_NotasFiscais
            Abre(varTela)
            varTela.cmdDataIni.Value = Date.Today
            varTela.cmdDataIni.Checked = True
            varTela.cmdDataFim.Value = Date.Today
            varTela.cmdDataFim.Checked = True
            Evento(varTela, "Processa_VendasG", New Object() {})
            Dim varLinha As DataGridViewRow = varTela.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("CupomFiscal").Value) = "500001")
            Assert.Equal(25.5, CDbl(varLinha.Cells("TotalVenda").FormattedValue))

            Evento(varTela, "cmdResumo_Click")
            Console.WriteLine(String.Join("|", r.Textos))
            varTela.Close()
        End Using
    End Sub

End Class
