Imports System.Reflection
Imports System.Windows.Forms

' Dados de partida que o cadastro e os documentos fiscais pedem: os municípios (nfe_municipios, de
' db/municipios.sql) escolhidos no cadastro de clientes, e a tabela de NCMs que a ferramenta 2014 importa.
Public Class ConectorTests

    Private Sub Entra()
        Inicia_Programa()
        vgNTerminal = "001"
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioCod.Text = "001"
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' O cliente é gravado escolhendo a UF e o município das listas; o código do município que ele leva é
    ' o da linha de nfe_municipios, e o join que as notas fazem (UF + nome) acha essa linha.
    <Fact>
    Public Sub Cliente_gravado_com_UF_e_municipio_das_listas()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Codigo = @p0", "900022")
            Dim varTela As f_Clientes_Cad = ZenteVio.My.MyProject.Forms.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900022"
            varTela.txtNome.Text = "CLIENTE TESTE 900022"
            varTela.cboUF.SelectedItem = "BA"
            Dim varCidade As Object = varTela.cboMunicipio.Items.Cast(Of Object).First(Function(x) x.ToString = "ALAGOINHAS")
            varTela.cboMunicipio.SelectedItem = varCidade
            varTela.cmdGravar.PerformClick()
            Assert.Empty(r.Textos)
            Dim varTb As DataTable = Consulta("select clientes.UF, clientes.Municipio, clientes.CodigoMunicipio, nfe_municipios.codigo as CodigoNFe from clientes left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio) where clientes.Codigo = @p0", "900022")
            Assert.Equal("BA", varTb.Rows(0)("UF"))
            Assert.Equal("ALAGOINHAS", varTb.Rows(0)("Municipio"))
            Assert.Equal(11, varTb.Rows(0)("CodigoNFe").ToString.Length)
            Assert.Equal(varTb.Rows(0)("CodigoNFe"), varTb.Rows(0)("CodigoMunicipio"))
            varTela.Close()
        End Using
    End Sub

    ' "Importar NCMs" da ferramenta 2014 lê C:\Intel\SubItemNcm.xml: códigos de 8 dígitos entram em
    ' produtos_ncm no formato 0000.00.00 (apóstrofo vira acento agudo); os demais ficam de fora.
    <Fact>
    Public Sub Importa_NCMs_do_SubItemNcm()
        Entra()
        Consulta("delete from produtos_ncm where Codigo like '9901%'")
        Directory.CreateDirectory("C:/Intel")
        File.WriteAllText("C:/Intel/SubItemNcm.xml", "<NCMList><NCM><Codigo>99012233</Codigo><Descricao>Peixes d'água doce</Descricao></NCM>" &
                          "<NCM><Codigo>9901</Codigo><Descricao>Posição</Descricao></NCM></NCMList>")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_2014 = ZenteVio.My.MyProject.Forms.f_2014
            varTela.Show()
            Application.DoEvents()
            varTela.GetType.GetMethod("cmdNCMs_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
            varTela.Close()
        End Using
        Dim varTb As DataTable = Consulta("select Codigo, Descricao from produtos_ncm where Codigo like '9901%'")
        Assert.Equal(1, varTb.Rows.Count)
        Assert.Equal("9901.22.33", varTb.Rows(0)("Codigo"))
        Assert.Equal("Peixes d´água doce", varTb.Rows(0)("Descricao"))
        File.Delete("C:/Intel/SubItemNcm.xml")
    End Sub

End Class
