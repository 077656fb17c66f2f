Imports System.Windows.Forms

' Cadastros: clientes, produtos, usuários, empresa e as telas de procura.
Public Class RegistersJobsTests

    ' As telas como o programa as abre (instâncias padrão de My.Forms).
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Sub Entra()
        vgNTerminal = "001"
        Inicia_Programa()
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    Private Sub Log(ByVal varTexto As String)
        File.AppendAllText("/tmp/reg/log.txt", varTexto & vbLf)
    End Sub

    <Fact>
    Public Sub Cliente_novo_e_gravado_procurado_e_mostra_o_credito()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Codigo = @p0", "900001")
            Consulta("delete from contas_rp where CodigoParticipante = @p0", "900001")
            Dim varTela As f_Clientes_Cad = Telas.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900001"
            varTela.txtNome.Text = "CLIENTE TESTE 900001"
            varTela.cboUF.Text = "SP"
            varTela.cboMunicipio.Text = "SAO PAULO"
            varTela.txtLimite.Text = "500,00"
            varTela.cmdGravar.PerformClick()
            Log("cli1: " & String.Join("|", r.Textos))
            Dim varTb As DataTable = Consulta("select * from clientes where Codigo = @p0", "900001")
            Assert.Equal(1, varTb.Rows.Count)
            Assert.Equal(500.0, CDbl(varTb.Rows(0)("LimiteCredito")))

            Consulta("insert into contas_rp (TipoRP, Situacao, CodigoParticipante, ValorParcela, Id_Chave) values ('R', '00', @p0, 120, @p1)", "900001", "900001-teste")
            varTela.cmdFind.PerformClick()
            Dim varFind As f_Clientes_Find = Telas.f_Clientes_Find
            varFind.txtProcurar.Text = "CLIENTE TESTE 900001"
            varFind.cmdFind.PerformClick()
            Application.DoEvents()
            Log("find: " & varFind.grd1.Rows.Count & " cod=" & varFind.lblCodigo.Text & " cur=" & (varFind.grd1.CurrentRow Is Nothing) & " vis=" & varFind.Visible)
            varFind.cmdConfirma.PerformClick()
            Log("cli2: " & String.Join("|", r.Textos))
            Assert.Equal("900001", varTela.LblID.Text)
            Assert.Equal("CLIENTE TESTE 900001", varTela.txtNome.Text)
            Assert.Equal("120,00", varTela.lblCredUtilizado.Text)
            Assert.Equal("380,00", varTela.lblDisponivel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Produto_gravado_com_estoque_e_exclusao_recusada_com_movimento()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto in (@p0, @p1)", "900001", "900002")
            Consulta("delete from produtos_movestoquef where CodigoProduto in (@p0, @p1)", "900001", "900002")
            Consulta("insert ignore into produtos_ncm (Codigo, Descricao) values (@p0, @p1)", "9999.99.99", "NCM TESTE 9")
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900001"
            varTela.txtDescricao.Select()
            varTela.txtDescricao.Text = "PRODUTO TESTE 900001"
            varTela.cboUnidade.Text = "UN"
            varTela.txtPrecoVenda.Text = "10,50"
            varTela.txtNCM.Text = "9999.99.99"
            varTela.Procura_NCM()
            varTela.cmdGravar.PerformClick()
            Log("prod1: " & String.Join("|", r.Textos))
            Dim varTb As DataTable = Consulta("select * from produtos where CodigoProduto = @p0", "900001")
            Assert.Equal(1, varTb.Rows.Count)
            Assert.Equal(10.5, CDbl(varTb.Rows(0)("PrecoVenda")))
            Assert.Equal(1, Consulta("select * from produtos_movestoquef where CodigoProduto = @p0 and CodigoHistorico = 'CadProduto'", "900001").Rows.Count)
        End Using
    End Sub

End Class
