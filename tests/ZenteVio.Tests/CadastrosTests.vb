Imports System.Drawing
Imports System.Windows.Forms

' Cadastros de clientes e produtos gravados um depois do outro, como o usuário faz na mesma tela;
' os registros de teste usam códigos 90002x.
Public Class CadastrosTests

    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    ' Usuário 001 (administrador) no terminal 001, como depois do login.
    Private Sub Entra()
        Inicia_Programa()
        vgNTerminal = "001"
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    Private Sub Escolhe(ByVal varCombo As ComboBox, ByVal varItem As String)
        varCombo.SelectedIndex = varCombo.FindStringExact(varItem)
    End Sub

    <Fact>
    Public Sub Segundo_cliente_nao_herda_o_municipio_do_anterior()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Codigo in ('900021', '900022')")
            Dim varTela As f_Clientes_Cad = Telas.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900021"
            varTela.txtNome.Text = "CLIENTE TESTE 900021"
            Escolhe(varTela.cboUF, "SE") : Escolhe(varTela.cboMunicipio, "ARACAJU")
            Escolhe(varTela.cboUF2, "AC") : Escolhe(varTela.cboMunicipio2, "CRUZEIRO DO SUL")
            varTela.cmdGravar.PerformClick()
            varTela.txtCodigo.Text = "900022"
            varTela.txtNome.Text = "CLIENTE TESTE 900022"
            Escolhe(varTela.cboUF, "SP") : Escolhe(varTela.cboMunicipio, "SAO PAULO")
            varTela.cmdGravar.PerformClick()
            Dim varTb As DataTable = Consulta("select Codigo, Municipio, UF2, Municipio2 from clientes where Codigo in ('900021', '900022') order by Codigo")
            Assert.Equal(2, varTb.Rows.Count)
            Assert.Equal("CRUZEIRO DO SUL", varTb.Rows(0)("Municipio2").ToString)
            Assert.Equal("SAO PAULO", varTb.Rows(1)("Municipio").ToString)
            Assert.Equal("", varTb.Rows(1)("UF2").ToString & varTb.Rows(1)("Municipio2").ToString)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Produto_com_grupo_fiscal_grava_o_ncm_do_grupo()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900021")
            Consulta("delete from grupo_fiscal where Codigo = @p0", "902")
            Consulta("insert into produtos_ncm (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from produtos_ncm where Codigo = @p0)", "9999.99.98", "NCM TESTE 8")
            Consulta("insert into grupo_fiscal (Codigo, Descricao, NCM) values ('902', 'GRUPO FISCAL TESTE 902', @p0)", "9999.99.98")
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900021"
            varTela.txtDescricao.Text = "PRODUTO TESTE 900021"
            varTela.txtPrecoVenda.Text = "5,00"
            varTela.txtGrupoFiscal.Text = "902"
            varTela.Procura_GrupoF()
            varTela.cmdGravar.PerformClick()
            Assert.Equal("9999.99.98", Consulta("select NCM_SH from produtos where CodigoProduto = @p0", "900021").Rows(0)(0).ToString)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Foto_do_produto_gravada_volta_ao_reabrir()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900023")
            Consulta("delete from imagens where Titulo = 'Produtos' and Codigo = @p0", "900023")
            Consulta("insert into produtos (CodigoProduto, Descricao, PrecoVenda, Ativo, Id_Chave) values (@p0, 'PRODUTO TESTE 900023', 1, '1', @p0)", "900023")
            ' O que cmdFoto grava com a imagem escolhida.
            Grava_Foto("Produtos", "900023", "Foto", New Bitmap(40, 30))
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900023"
            varTela.Procura_Registro()
            Assert.Equal(40, varTela.picFoto.Image.Width)
            varTela.Close()
        End Using
    End Sub

End Class
