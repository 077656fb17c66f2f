Imports System.Drawing
Imports System.Windows.Forms

' Cadastros (clientes, produtos, usuários, empresa, procuras): cada tela aberta como o programa
' a abre (instância padrão de My.Forms), preenchida e gravada pelos seus botões; os registros de
' teste usam códigos começando por 9.
Public Class RegistersJobsTests

    ''' <summary>
    ''' These are the default instances from My.Forms, the same ones the program opens. Field values
    ''' and open screens from one test can therefore carry into the next, which is why Entra closes
    ''' the other forms.
    ''' </summary>
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    ' Usuário 001 (administrador) no terminal 001, como depois do login, sem outras telas abertas.
    Private Sub Entra()
        Inicia_Programa()
        Using r As New Respostas(DialogResult.No)
            ' ToList takes a snapshot first, because closing a form removes it from
            ' Application.OpenForms while the loop is still running.
            For Each varForm As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not TypeOf varForm Is f_Principal Then varForm.Close()
            Next
        End Using
        vgNTerminal = "001"
        ' The current user is read from these f_Principal labels; the access test below switches
        ' users the same way.
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' Um clique do usuário: o botão recebe o foco antes do Click.
    Private Sub Clica(ByVal varBotao As Button)
        ' DoEvents lets the focus change, and the Leave and Validating events of the control that
        ' had focus, run before Click, as they would with a mouse click.
        varBotao.Focus()
        Application.DoEvents()
        varBotao.PerformClick()
    End Sub

    ' NCM de teste, que o cadastro de produtos exige.
    Private Sub NCM_Teste()
        ' "where not exists" makes the insert harmless to repeat, so every test may call it; "from
        ' dual" gives the select a source table.
        Consulta("insert into produtos_ncm (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from produtos_ncm where Codigo = @p0)", "9999.99.99", "NCM TESTE 9")
    End Sub

    Private Sub Produto(ByVal varCodigo As String, ByVal varDescricao As String)
        ' Stock movements are deleted as well, so the new product starts with none; the deletion
        ' test and the no-recent-movement list rely on that.
        Consulta("delete from produtos where CodigoProduto = @p0", varCodigo)
        Consulta("delete from produtos_movestoquef where CodigoProduto = @p0", varCodigo)
        ' Price 1, active, stock 0, and Id_Chave equal to the code; later tests read this price
        ' back as PrecoVendaAnterior.
        Consulta("insert into produtos (CodigoProduto, Descricao, PrecoVenda, Ativo, EstQuantidade_000001, Id_Chave) values (@p0, @p1, 1, '1', 0, @p0)", varCodigo, varDescricao)
    End Sub

    <Fact>
    Public Sub Cliente_gravado_procurado_com_credito_e_aniversario()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            ' The client and its receivables are removed first, so the code can be inserted again
            ' and the used credit starts at zero.
            Consulta("delete from clientes where Codigo = @p0", "900001")
            Consulta("delete from contas_rp where CodigoParticipante = @p0", "900001")
            Dim varTela As f_Clientes_Cad = Telas.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900001"
            varTela.txtNome.Text = "CLIENTE TESTE 900001"
            ' The birthday falls on today's day and month, so the birthday list for the current
            ' month includes this client.
            varTela.txtDataNascimento.Text = Format(Date.Today, "dd/MM") & "/1980"
            varTela.cboUF.Text = "SP"
            varTela.cboMunicipio.Text = "SAO PAULO"
            varTela.txtLimite.Text = "500,00"
            ' This button moves to tab index 2, where the profession is typed next.
            varTela.PN_BotaoFlat5.PerformClick()
            Assert.Equal(2, varTela.tab1.SelectedIndex)
            varTela.txtProfissao.Text = "VENDEDOR"
            varTela.cmdGravar.PerformClick()
            Dim varTb As DataTable = Consulta("select * from clientes where Codigo = @p0", "900001")
            Assert.Equal(1, varTb.Rows.Count)
            ' The limit typed as "500,00" is stored as 500.
            Assert.Equal(500.0, CDbl(varTb.Rows(0)("LimiteCredito")))
            Assert.Equal("VENDEDOR", varTb.Rows(0)("Profissao").ToString)

            ' A receivable of 120 for this client, which the credit figures below use.
            Consulta("insert into contas_rp (TipoRP, Situacao, CodigoParticipante, ValorParcela, Id_Chave) values ('R', '00', @p0, 120, @p1)", "900001", "900001-teste")
            varTela.cmdFind.PerformClick()
            Dim varFind As f_Clientes_Find = Telas.f_Clientes_Find
            varFind.txtProcurar.Text = "CLIENTE TESTE 900001"
            varFind.cmdFind.PerformClick()
            ' Confirming the search fills the registration screen with the chosen client, as the
            ' assertions after it check.
            varFind.cmdConfirma.PerformClick()
            Assert.Equal("900001", varTela.LblID.Text)
            Assert.Equal("CLIENTE TESTE 900001", varTela.txtNome.Text)
            ' Worked example: used credit is the receivable, 120,00, and the available amount is
            ' the limit minus that, 500,00 - 120,00 = 380,00.
            Assert.Equal("120,00", varTela.lblCredUtilizado.Text)
            Assert.Equal("380,00", varTela.lblDisponivel.Text)
            varTela.cmdReferencias.PerformClick()
            Assert.Equal(1, varTela.tab1.SelectedIndex)
            varTela.cmdCancelar.PerformClick()

            Dim varAniv As f_Clientes_Contato = Telas.f_Clientes_Contato
            varAniv.Show()
            Application.DoEvents()
            ' The month selector is set to today, the same month as the birthday saved above.
            varAniv.cmdMesAno.Value = Date.Today
            varAniv.Procura_Registros()
            ' First throws if the saved client is missing from the list.
            Dim varLinha As DataGridViewRow = varAniv.grd1.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells("Codigo").Value) = "900001")
            varAniv.grd1.CurrentCell = varLinha.Cells("Nome")
            ' Confirming sends the code of the current row back to the client screen.
            varAniv.Confirma_Codigo()
            Assert.Equal("900001", varTela.LblID.Text)
            varAniv.Close()
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Produto_gravado_e_exclusao_recusada_com_movimento_de_estoque()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900001")
            ' Stock movements are cleared, so only the one created by the save is counted below.
            Consulta("delete from produtos_movestoquef where CodigoProduto = @p0", "900001")
            NCM_Teste()
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900001"
            ' Focus moves to the description before it is typed, as it would when a user leaves
            ' the code field.
            varTela.txtDescricao.Select()
            varTela.txtDescricao.Text = "PRODUTO TESTE 900001"
            varTela.cboUnidade.Text = "UN"
            varTela.txtPrecoVenda.Text = "10,50"
            varTela.txtNCM.Text = "9999.99.99"
            ' The typed NCM is looked up before saving, since the product save requires an NCM.
            varTela.Procura_NCM()
            varTela.cmdGravar.PerformClick()
            Dim varTb As DataTable = Consulta("select * from produtos where CodigoProduto = @p0", "900001")
            Assert.Equal(1, varTb.Rows.Count)
            Assert.Equal(10.5, CDbl(varTb.Rows(0)("PrecoVenda")))
            Assert.Equal("1", varTb.Rows(0)("Ativo").ToString)
            ' The save itself writes one stock movement, with CodigoHistorico 'CadProduto'.
            Assert.Equal(1, Consulta("select * from produtos_movestoquef where CodigoProduto = @p0 and CodigoHistorico = 'CadProduto'", "900001").Rows.Count)

            ' Com movimento de estoque (uma venda) o produto não pode ser excluído.
            Consulta("insert into produtos_movestoquef (CodigoProduto, CodigoHistorico, Quantidade, TipoES, Id_Chave) values (@p0, 'Vendas', 1, 'S', @p1)", "900001", "900001-teste")
            ' After the sale movement ('Vendas', TipoES 'S') is inserted, the product is reloaded
            ' by code, so the screen holds the saved record before Excluir.
            varTela.txtCodigo.Text = "900001"
            varTela.Procura_Registro()
            Assert.Equal("PRODUTO TESTE 900001", varTela.txtDescricao.Text)
            varTela.cmdExcluir.PerformClick()
            ' The refusal is checked twice: by the message text, and by the row still being in the
            ' table.
            Assert.Contains(r.Textos, Function(t) t.Contains("não pode ser excluído"))
            Assert.Equal(1, Consulta("select * from produtos where CodigoProduto = @p0", "900001").Rows.Count)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Produto_sem_movimento_e_excluido_e_kit_grava_os_componentes()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            ' The component starts with no stock movement, which is why it can be deleted at the
            ' end.
            Produto("900011", "COMPONENTE TESTE 900011")
            Consulta("delete from produtos where CodigoProduto = @p0", "900012")
            Consulta("delete from subprodutos where CodigoProduto = @p0", "900012")
            NCM_Teste()
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900012"
            varTela.txtDescricao.Select()
            varTela.txtDescricao.Text = "KIT TESTE 900012"
            varTela.txtPrecoVenda.Text = "30,00"
            varTela.txtNCM.Text = "9999.99.99"
            varTela.Procura_NCM()
            varTela.cmdTributacao.PerformClick()
            ' Item type index 5 is set before the components tab is opened; cmdSubproduto then
            ' moves to tab index 3.
            varTela.cboTipoItem.SelectedIndex = 5
            varTela.cmdSubproduto.PerformClick()
            Assert.Equal(3, varTela.tab1.SelectedIndex)
            varTela.grdProd.Rows.Add()
            varTela.grdProd.Rows(0).Cells("CodigoProduto").Value = "900011"
            ' Procura_Produto works on the current cell, so that cell is set to the code cell
            ' first.
            varTela.grdProd.CurrentCell = varTela.grdProd.Rows(0).Cells("CodigoProduto")
            varTela.Procura_Produto()
            varTela.grdProd.Rows(0).Cells("Quantidade").Value = "3"
            varTela.cmdGravar.PerformClick()
            Dim varSub As DataTable = Consulta("select * from subprodutos where CodigoProduto = @p0", "900012")
            Assert.Equal(1, varSub.Rows.Count)
            Assert.Equal("900011", varSub.Rows(0)("CodigoComponente").ToString)
            ' One component row: code 900011, quantity 3.
            Assert.Equal(3.0, CDbl(varSub.Rows(0)("Quantidade")))

            varTela.txtCodigo.Text = "900011"
            varTela.Procura_Registro()
            ' 900011 is a component of the kit just saved but has no stock movement, and the
            ' deletion goes through.
            varTela.cmdExcluir.PerformClick()
            Assert.Equal(0, Consulta("select * from produtos where CodigoProduto = @p0", "900011").Rows.Count)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calculadora_de_preco_tira_o_icms_da_compra_e_aplica_o_markup()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Dim varCalc As f_Produtos_CalcPV = Telas.f_Produtos_CalcPV
            varCalc.Show()
            Application.DoEvents()
            varCalc.txtValorUnitario.Text = "100,00"
            varCalc.txtICMSCompra.Text = "10"
            varCalc.txtMargemPerc.Text = "30"
            ' Worked example: 100,00 minus 10% ICMS gives a cost of 90,00.
            Assert.Equal(90.0, CDbl(varCalc.lblCustoNF.Text))
            ' The margin is applied as a divisor: 90 / (1 - 0,30) = 128,571..., shown as 128,57,
            ' and not 90 × 1,30 = 117,00.
            Assert.Equal(128.57, CDbl(varCalc.txtPrecoVenda.Text))
            varCalc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cadastro_simples_de_fabricante_grava_e_altera_sem_duplicar()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_Produtos.Show()
            ' The manufacturer screen is opened from the product screen, which later looks up the
            ' saved name.
            Telas.f_Produtos.cmdFabPAdd.PerformClick()
            Dim varTela As f_CadastroSimples_Cad = Telas.f_CadastroSimples_Cad
            Application.DoEvents()
            ' Clica gives real focus before the click; the code that cmdNew produces is then read
            ' from txtCodigo.
            Clica(varTela.cmdNew)
            Dim varCodigo As String = varTela.txtCodigo.Text
            Try
                varTela.txtNome.Text = "FABRICANTE TESTE 9"
                varTela.cmdGravar.PerformClick()
                varTela.txtCodigo.Text = varCodigo
                varTela.Procura_Registro()
                Assert.Equal("FABRICANTE TESTE 9", varTela.txtNome.Text)
                varTela.txtNome.Text = "FABRICANTE TESTE 9 B"
                ' Saved again after the rename; the count below shows that this updates the same
                ' row instead of adding another.
                varTela.cmdGravar.PerformClick()
                Dim varTb As DataTable = Consulta("select * from fabricantes where Codigo = @p0", varCodigo)
                Assert.Equal(1, varTb.Rows.Count)
                Assert.Equal("FABRICANTE TESTE 9 B", varTb.Rows(0)("Descricao").ToString)
                ' The product screen looks the code up and shows the renamed description.
                Telas.f_Produtos.txtFabricante.Text = varCodigo
                Telas.f_Produtos.Procura_Fabricante()
                Assert.Equal("FABRICANTE TESTE 9 B", Telas.f_Produtos.lblFabricante.Text)
            Finally
                ' The manufacturer code is generated, not fixed, so cleanup sits in Finally and
                ' runs even when an assertion fails.
                Consulta("delete from fabricantes where Codigo = @p0", varCodigo)
                varTela.Close()
                Telas.f_Produtos.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Usuario_gravado_com_acesso_restrito_por_funcao()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            ' Both the user and its access rows are removed, so Procura_Registro loads the screen
            ' as for a new user.
            Consulta("delete from usuarios where Codigo = @p0", "901")
            Consulta("delete from usuarios_acessos where CodigoUsuario = @p0", "901")
            Dim varTela As f_Usuarios_Cad = Telas.f_Usuarios_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "901"
            ' After this lookup, the access grid must hold a CadastroClientes row, or First below
            ' throws.
            varTela.Procura_Registro()
            varTela.txtNome.Text = "USUARIO TESTE 901"
            varTela.txtSenha.Text = "s901"
            varTela.txtGrupo.Text = "002"
            Dim varLinha As DataGridViewRow = varTela.grdAcessos.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells("acCodigoFuncao").Value) = "CadastroClientes")
            ' Access type 1 is set for the clients screen only.
            varLinha.Cells("acTipoAcesso").Value = 1
            varTela.cmdGravar.PerformClick()
            ' The password is stored exactly as typed.
            Assert.Equal("s901", Consulta("select Senha from usuarios where Codigo = @p0", "901").Rows(0)(0).ToString)
            Assert.Equal("1", Consulta("select TipoAcesso from usuarios_acessos where CodigoUsuario = @p0 and CodigoFuncao = 'CadastroClientes'", "901").Rows(0)(0).ToString)
            varTela.Close()

            ' O usuário 901 abre o cadastro de clientes mas não grava (pede acesso 2).
            Telas.f_Principal.lblUsuarioCod.Text = "901"
            Try
                ' Level 1 is within the granted 1, level 2 is not; CadastroProdutos was left
                ' untouched and passes level 3.
                Assert.True(Usuario_Acesso("CadastroClientes", 1, varSNO.N))
                Assert.False(Usuario_Acesso("CadastroClientes", 2, varSNO.N))
                Assert.True(Usuario_Acesso("CadastroProdutos", 3, varSNO.N))
            Finally
                ' Restored in Finally, so a failing assertion does not leave later tests running
                ' as user 901.
                Telas.f_Principal.lblUsuarioCod.Text = "001"
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Empresa_carrega_a_loja_1_e_grava_a_alteracao()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            ' The current site of store 1 is kept, to be written back at the end.
            Dim varSite As String = Consulta("select http from empresas where Id = 1").Rows(0)(0).ToString
            Dim varTela As f_Empresa_Cad = Telas.f_Empresa_Cad
            varTela.Show()
            Application.DoEvents()
            ' On opening, the screen loads store 000001, whose CNPJ matches the company already
            ' loaded.
            Assert.Equal("000001", varTela.txtCodigo.Text)
            Assert.Equal(varVG_Empresa.CNPJ, varTela.txtCNPJ.Text)
            Try
                varTela.txtSite.Text = "www.empresa-teste-9.example"
                varTela.cmdGravar.PerformClick()
                Assert.Equal("www.empresa-teste-9.example", Consulta("select http from empresas where Id = 1").Rows(0)(0).ToString)
            Finally
                ' The record is reloaded before restoring, so the save writes the original site
                ' onto the full record of store 1.
                varTela.txtCodigo.Text = "000001"
                varTela.Procura_Registro()
                varTela.txtSite.Text = varSite
                varTela.cmdGravar.PerformClick()
                varTela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Procuras_de_grupo_e_grupo_fiscal_levam_o_codigo_ao_produto()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            ' The like pattern clears 901 together with all its sub-codes.
            Consulta("delete from produtos_grupos where Codigo like @p0", "901%")
            Consulta("delete from grupo_fiscal where Codigo = @p0", "901")
            Dim varGrupo As f_GrupoProdutos_Cad = Telas.f_GrupoProdutos_Cad
            varGrupo.Show()
            Application.DoEvents()
            ' 901 is a group and 901.1 its subgroup. The description is built from txtCodigo after
            ' the lookup, because the lookup normalizes the code: "901.1" becomes "901.01", the
            ' node found in the tree below.
            For Each varCodigo As String In {"901", "901.1"}
                varGrupo.txtCodigo.Text = varCodigo
                varGrupo.Procura_Registro()
                varGrupo.txtDescricao.Text = "GRUPO TESTE " & varGrupo.txtCodigo.Text
                varGrupo.cmdGravar.PerformClick()
            Next
            varGrupo.Close()
            Dim varFiscal As f_GrupoFiscal_Cad = Telas.f_GrupoFiscal_Cad
            varFiscal.Show()
            Application.DoEvents()
            varFiscal.txtCodigo.Text = "901"
            varFiscal.Procura_Registro()
            varFiscal.txtDescricao.Text = "GRUPO FISCAL TESTE 901"
            ' A fiscal group with item type "00".
            varFiscal.txtTipoItem.Text = "00"
            varFiscal.cmdGravar.PerformClick()
            varFiscal.Close()

            Dim varProd As f_Produtos = Telas.f_Produtos
            varProd.Show()
            Application.DoEvents()
            varProd.cmdGrupoFind.PerformClick()
            Dim varFind As f_GrupoProdutos_Find = Telas.f_GrupoProdutos_Find
            Application.DoEvents()
            ' Um grupo com subgrupos é recusado; o subgrupo vai para o produto.
            varFind.tvGrupo.SelectedNode = varFind.tvGrupo.Nodes.Find("901", True)(0)
            varFind.cmdConfirma.PerformClick()
            Assert.Contains(r.Textos, Function(t) t.Contains("possui subgrupo"))
            ' Refused, so the product's group field stays empty.
            Assert.Equal("", varProd.txtGrupoInterno.Text)
            ' Find with True searches every level of the tree; (0) throws if the node is absent.
            varFind.tvGrupo.SelectedNode = varFind.tvGrupo.Nodes.Find("901.01", True)(0)
            varFind.cmdConfirma.PerformClick()
            Assert.Equal("901.01", varProd.txtGrupoInterno.Text)
            ' The chosen subgroup's code and description both reach the product screen.
            Assert.Equal("GRUPO TESTE 901.01", varProd.lblGrupo.Text)
            varFind.Close()

            varProd.cmdTributacao.PerformClick()
            varProd.cmdFindGF.PerformClick()
            Dim varFindGF As f_GrupoFiscal_Find = Telas.f_GrupoFiscal_Find
            varFindGF.txtProcurar.Text = "GRUPO FISCAL TESTE 901"
            varFindGF.cmdFind.PerformClick()
            ' Confirma_Codigo takes the current row of the search grid, the one the description
            ' search found.
            varFindGF.Confirma_Codigo()
            Assert.Equal("901", varProd.txtGrupoFiscal.Text)
            Assert.Equal("GRUPO FISCAL TESTE 901", varProd.lblGrupoFiscal.Text)
            varFindGF.Close()
            varProd.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Procuras_de_produto_pela_descricao_e_pelo_codigo_de_barras()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Produto("900021", "PRODUTO PROCURA 900021")
            ' The barcode is stored between pipes, while the barcode lookup below uses the plain
            ' number.
            Consulta("update produtos set CodigoBarras = '|7890000900021|', Unidade = 'UN', PrecoVenda = 7.5 where CodigoProduto = @p0", "900021")
            Dim varProd As f_Produtos = Telas.f_Produtos
            varProd.Show()
            Application.DoEvents()
            ' f_FindGeral é modal: responde quando aparecer.
            Dim varTimer As New Timer With {.Interval = 50}
            ' A WinForms Timer ticks on the UI thread inside the modal loop, so it can fill in the
            ' dialog while PerformClick below is still blocked in it.
            AddHandler varTimer.Tick, Sub()
                                          ' Ticks that come before the dialog is shown do nothing.
                                          If Not Telas.f_FindGeral.Visible Then Exit Sub
                                          ' Stopped first, so the dialog is confirmed only once.
                                          varTimer.Stop()
                                          Telas.f_FindGeral.txtProcurar.Text = "PRODUTO PROCURA 900021"
                                          Telas.f_FindGeral.cmdConfirma.PerformClick()
                                      End Sub
            varTimer.Start()
            ' Returns only after the tick has confirmed and closed the dialog.
            varProd.cmdFind.PerformClick()
            varTimer.Dispose()
            Assert.Equal("900021", varProd.lblID.Text)
            Assert.Equal("PRODUTO PROCURA 900021", varProd.txtDescricao.Text)

            Dim varCons As f_Produtos_Cons = Telas.f_Produtos_Cons
            varCons.Show()
            Application.DoEvents()
            varCons.txtCodigo.Text = "7890000900021"
            varCons.Procura_Registro()
            Assert.Equal("PRODUTO PROCURA 900021", varCons.lblDescricao.Text)
            ' 7,5 is the price set by the update above.
            Assert.Equal(7.5, CDbl(varCons.lblPrecoVenda.Text))
            varCons.Close()
            varProd.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Edicao_em_lote_troca_o_grupo_e_o_preco_dos_produtos_achados()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Produto("900031", "EDICAO LOTE 900031")
            Produto("900032", "EDICAO LOTE 900032")
            Consulta("delete from produtos_grupos where Codigo = @p0", "903")
            Consulta("insert into produtos_grupos (Codigo, Descricao) values (@p0, @p1)", "903", "GRUPO LOTE 903")
            Dim varTela As f_Produtos_Edit = Telas.f_Produtos_Edit
            varTela.Show()
            Application.DoEvents()
            varTela.cmdGrupos.PerformClick()
            varTela.cmdProdEdit.PerformClick()
            Application.DoEvents()
            ' Products created by Produto have stock 0.
            varTela.chkZerados.Checked = True
            ' The search text matches both test products.
            varTela.txtProcurar.Text = "EDICAO LOTE 9000"
            varTela.cmdFind.PerformClick()
            Assert.Equal(2, varTela.grdProdG.Rows.Cast(Of DataGridViewRow).Count(Function(l) Not l.IsNewRow))
            For Each varLinha As DataGridViewRow In varTela.grdProdG.Rows
                If varLinha.IsNewRow Then Continue For
                ' Procura_GrupoIntGrd reads the current row, so the current cell moves to each row
                ' before its group code is set.
                varTela.grdProdG.CurrentCell = varLinha.Cells("GCodGrupo")
                varLinha.Cells("GCodGrupo").Value = "903"
                varTela.Procura_GrupoIntGrd()
                Assert.Equal("GRUPO LOTE 903", varLinha.Cells("GGrupo").Value)
            Next
            varTela.cmdGravar.PerformClick()
            ' The message confirms the save, and the query checks that both rows now carry group
            ' 903.
            Assert.Contains("Grupos atualizados.", r.Textos)
            Assert.Equal(2, Consulta("select * from produtos where CodigoProduto in ('900031', '900032') and Grupo = '903'").Rows.Count)

            ' Preço novo digitado na consulta de preços: grava o preço e o histórico.
            Consulta("delete from produtos_precos where CodigoProduto = @p0", "900031")
            varTela.txtDescricaoEd.Text = "EDICAO LOTE 900031"
            varTela.cmdConsultaP.PerformClick()
            ' Single throws if the price list shows the product more than once, or not at all.
            Dim varPreco As DataGridViewRow = varTela.grdSugestao.Rows.Cast(Of DataGridViewRow).Single(Function(l) CStr(l.Cells("CodigoProduto").Value) = "900031")
            ' aGravar holds the new price to be written.
            varPreco.Cells("aGravar").Value = "2,50"
            varTela.cmdGravar.PerformClick()
            Assert.Contains("Preços de venda atualizados.", r.Textos)
            Dim varProd As DataRow = Consulta("select * from produtos where CodigoProduto = @p0", "900031").Rows(0)
            Assert.Equal(2.5, CDbl(varProd("PrecoVenda")))
            ' The previous price is the 1 written by Produto.
            Assert.Equal(1.0, CDbl(varProd("PrecoVendaAnterior")))
            Assert.Equal("Tela Edição", Consulta("select OrigemAlteracao from produtos_precos where CodigoProduto = @p0", "900031").Rows(0)(0).ToString)
            ' Tributos dos produtos sem NCM, procurados pelo grupo: o 900032, com NCM, fica de fora.
            Consulta("delete from produtos_ncm where Codigo = @p0; insert into produtos_ncm (Codigo, Descricao) values (@p0, 'NCM LOTE 903')", "99039030")
            ' The NCM is deleted and recreated in a single call with two statements. 900032 then
            ' gets it, so the "without NCM" filter leaves only 900031 in group 903.
            Consulta("update produtos set NCM_SH = @p0 where CodigoProduto = '900032'", "99039030")
            varTela.cmdTributacao.PerformClick()
            varTela.cmdGrupoEdit.PerformClick()
            varTela.chkSemNCM.Checked = True
            varTela.txtGrupoInterno.Text = "903"
            varTela.Procura_GrupoIntTP()
            ' The grid is bound to a DataTable, and its codes joined with spaces must be exactly
            ' "900031".
            Assert.Equal("900031", String.Join(" ", CType(varTela.grdProdTrib.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(l) l("CodigoProduto"))))
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Vinculo_de_produtos_ao_fornecedor_inclui_lista_e_desvincula()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Codigo = @p0", "900041")
            ' The supplier is a clients row with TipoCF 'F'.
            Consulta("insert into clientes (Codigo, Nome, TipoCF, Id_Chave) values (@p0, @p1, 'F', @p0)", "900041", "FORNECEDOR TESTE 900041")
            Consulta("delete from produtos_fornecedores where CodigoFornecedor = @p0", "900041")
            Produto("900041", "VINCULO TESTE 900041")
            Produto("900042", "VINCULO TESTE 900042")
            Dim varTela As f_ProdutosFornecedor = Telas.f_ProdutosFornecedor
            varTela.Show()
            Application.DoEvents()
            varTela.txtCliente.Text = "900041"
            varTela.Procura_Cliente()
            Assert.Equal("FORNECEDOR TESTE 900041", varTela.lblCliente.Text)
            ' New link, then the product search; Gravar links the products found by "VINCULO TESTE
            ' 9000", which are the two created above.
            varTela.cmdNew.PerformClick()
            varTela.cmdProdEdit.PerformClick()
            varTela.txtProcurar.Text = "VINCULO TESTE 9000"
            varTela.cmdFind.PerformClick()
            varTela.cmdGravar.PerformClick()
            Assert.Contains("Produtos incluídos para este fornecedor.", r.Textos)
            Assert.Equal(2, Consulta("select * from produtos_fornecedores where CodigoFornecedor = @p0", "900041").Rows.Count)

            varTela.cmdAtualizar.PerformClick()
            Dim varLinhas = varTela.grdProd.Rows.Cast(Of DataGridViewRow).Where(Function(l) Not l.IsNewRow).ToList
            Assert.Equal(2, varLinhas.Count)
            Dim varPlanilha As String = App_Path() & "/Excel/Prod-Forn.xlsx"
            ' Deleted first, so the check below shows that this export wrote the file.
            If File.Exists(varPlanilha) Then File.Delete(varPlanilha)
            varTela.cmdExcel.PerformClick()
            Assert.True(File.Exists(varPlanilha))
            ' Desvincular acts on the current row.
            varTela.grdProd.CurrentCell = varLinhas(0).Cells("CodigoProduto")
            varTela.cmdDesvincular.PerformClick()
            Assert.Equal(1, Consulta("select * from produtos_fornecedores where CodigoFornecedor = @p0", "900041").Rows.Count)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Troca_de_loja_pede_as_outras_telas_fechadas()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            ' Another screen is left open, which makes the store change ask for the screens to be
            ' closed.
            Telas.f_Clientes_Cad.Show()
            Dim varTela As f_Empresa_Sel = Telas.f_Empresa_Sel
            varTela.Show()
            Application.DoEvents()
            ' The row of store 000001 becomes current before confirming.
            varTela.grd1.CurrentCell = varTela.grd1.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells("Codigo").Value) = "000001").Cells("Codigo")
            varTela.cmdConfirma.PerformClick()
            Assert.Contains(r.Textos, Function(t) t.StartsWith("Você precisa fechar todas as telas"))
            ' After the refusal, the selection screen stays open.
            Assert.True(varTela.Visible)

            Telas.f_Clientes_Cad.Close()
            varTela.cmdConfirma.PerformClick()
            ' The success message carries the CNPJ of the selected company, and the screen is
            ' disposed afterwards.
            Assert.Contains(r.Textos, Function(t) t.StartsWith("Empresa selecionada") And t.Contains(varVG_Empresa.CNPJ))
            Assert.Equal("000001", varVG_Empresa.CodigoLoja)
            Assert.True(varTela.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Grade_cria_a_variacao_do_produto_com_o_item_escolhido()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Consulta("delete from grades where CodigoGrade = @p0", "901")
            ' A grade with one attribute (01) and two items, P and M, in a single multi-row
            ' insert.
            Consulta("insert into grades (CodigoGrade, DescricaoGrade, CodigoAtributo, DescricaoAtributo, Item) values ('901', 'GRADE TESTE 901', '01', 'TAMANHO', 'P'), ('901', 'GRADE TESTE 901', '01', 'TAMANHO', 'M')")
            NCM_Teste()
            Produto("900051", "CAMISETA TESTE 900051")
            Consulta("update produtos set NCM_SH = '9999.99.99' where CodigoProduto = @p0", "900051")
            ' Variations left from an earlier run are removed by their description suffix.
            Consulta("delete from produtos where Descricao like @p0", "CAMISETA TESTE 900051 - %")
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900051"
            varTela.Procura_Registro()
            varTela.cmdTributacao.PerformClick()
            ' Item type index 11 is set before the grade tab is opened; the variation created
            ' later carries TipoItem "11".
            varTela.cboTipoItem.SelectedIndex = 11
            varTela.cmdGrade2.PerformClick()
            Assert.Equal(5, varTela.tab1.SelectedIndex)
            ' Each combo text ends with "◘" followed by the grade code, so the item is located by
            ' that suffix.
            varTela.cboGrade.SelectedIndex = varTela.cboGrade.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString.EndsWith("◘901"))
            varTela.cboItem.SelectedIndex = varTela.cboItem.FindStringExact("M")
            ' Worked example: description + " - " + item gives "CAMISETA TESTE 900051 - M", and
            ' CodigoGrade joins grade, attribute and item as "901.01.M".
            varTela.cmdCriarGrade.PerformClick()
            Dim varTb As DataTable = Consulta("select * from produtos where Descricao = @p0", "CAMISETA TESTE 900051 - M")
            Assert.Equal(1, varTb.Rows.Count)
            Assert.Equal("11", varTb.Rows(0)("TipoItem").ToString)
            Assert.Equal("901.01.M", varTb.Rows(0)("CodigoGrade").ToString)
            ' Removed again, so the next run starts without it.
            Consulta("delete from produtos where Descricao like @p0", "CAMISETA TESTE 900051 - %")
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Caixa_gravado_e_lido_pelo_codigo()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Consulta("delete from caixas where CodigoCaixa = @p0", "901")
            Dim varTela As f_Caixas_Cad = Telas.f_Caixas_Cad
            varTela.Show()
            Application.DoEvents()
            Try
                varTela.txtCodigo.Text = "901"
                varTela.Procura_Registro()
                varTela.txtDescricao.Text = "CAIXA TESTE 901"
                varTela.cboTipoCaixa.Text = "Outros"
                varTela.cmdGravar.PerformClick()
                ' After saving, the screen clears its fields, so the description is read back by
                ' reloading the code.
                Assert.Equal("", varTela.txtDescricao.Text)
                varTela.txtCodigo.Text = "901"
                varTela.Procura_Registro()
                Assert.Equal("CAIXA TESTE 901", varTela.txtDescricao.Text)
                Assert.Equal("Outros", varTela.cboTipoCaixa.Text)
                ' The cash register is stored under the current store's code.
                Assert.Equal(varVG_Empresa.CodigoLoja, Consulta("select CodigoLoja from caixas where CodigoCaixa = @p0", "901").Rows(0)(0).ToString)
            Finally
                Consulta("delete from caixas where CodigoCaixa = @p0", "901")
                varTela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Conta_do_plano_gravada_aparece_na_arvore_da_procura()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Consulta("delete from caixa_planocontas where Codigo = @p0", "003.91")
            Dim varFind As f_Caixa_PC_Find = Telas.f_Caixa_PC_Find
            varFind.Show()
            Application.DoEvents()
            ' The registration is opened from the search screen, which stays open and must then
            ' show the new account.
            varFind.cmdCadUsu.PerformClick()
            Dim varTela As f_Caixa_PC_Cad = Telas.f_Caixa_PC_Cad
            ' Worked example: the lookup normalizes "3.91" to "003.91", padding the first level to
            ' three digits.
            varTela.txtCodigo.Text = "3.91"
            varTela.Procura_Registro()
            Assert.Equal("003.91", varTela.txtCodigo.Text)
            varTela.txtDescricao.Text = "DESPESA TESTE 9"
            varTela.cmdGravar.PerformClick()
            Try
                ' The open tree already holds the new account under its parent "003"; Single
                ' throws if it appears twice.
                Dim varNo As TreeNode = varFind.tvGrupo.Nodes.Find("003.91", True).Single
                Assert.Equal("003", varNo.Parent.Name)
                Assert.Equal("DESPESA TESTE 9", varNo.Text)
            Finally
                Consulta("delete from caixa_planocontas where Codigo = @p0", "003.91")
                varTela.Close()
                varFind.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Edicao_nova_lista_so_os_produtos_sem_movimento_recente()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Produto("900061", "PARADO TESTE 900061")
            Produto("900062", "VENDIDO TESTE 900062")
            ' 900062 gets a sale dated now, while 900061 has no movement at all.
            Consulta("insert into produtos_movestoquef (CodigoProduto, CodigoHistorico, DataMovimento, Quantidade, TipoES, Id_Chave) values (@p0, 'Vendas', now(), 1, 'S', @p0)", "900062")
            Telas.f_Produtos_Edit.Show()
            Telas.f_Produtos_Edit.cmdInativar.PerformClick()
            Dim varTela As fProdutosEdit = Telas.fProdutosEdit
            Application.DoEvents()
            ' Sob o Xvfb sem gerenciador de janelas o Activated não dispara: é ele que põe a data de corte (hoje menos dois anos).
            GetType(fProdutosEdit).GetMethod("fMe_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
            ' Lists the products with no movement since the cut-off date.
            varTela.btnAtualizar.PerformClick()
            Dim varCodigos As List(Of String) = varTela.grdProdutos.Rows.Cast(Of DataGridViewRow).Select(Function(l) CStr(l.Cells("colCodigoProduto").Value)).ToList
            Assert.Contains("900061", varCodigos)
            Assert.DoesNotContain("900062", varCodigos)
            varTela.Close()
            Telas.f_Produtos_Edit.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Troca_de_preco_guarda_o_preco_anterior_e_o_historico()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Produto("900071", "PRECO TESTE 900071")
            ' After the change below, the price of 20 becomes the previous price.
            Consulta("update produtos set PrecoVenda = 20, NCM_SH = '9999.99.99' where CodigoProduto = @p0", "900071")
            NCM_Teste()
            ' The history starts empty, so exactly one row is expected.
            Consulta("delete from produtos_precos where CodigoProduto = @p0", "900071")
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900071"
            varTela.Procura_Registro()
            varTela.txtPrecoVenda.Text = "25,00"
            varTela.cmdGravar.PerformClick()
            Dim varProd As DataRow = Consulta("select * from produtos where CodigoProduto = @p0", "900071").Rows(0)
            Assert.Equal(25.0, CDbl(varProd("PrecoVenda")))
            Assert.Equal(20.0, CDbl(varProd("PrecoVendaAnterior")))
            Dim varHist As DataTable = Consulta("select * from produtos_precos where CodigoProduto = @p0", "900071")
            Assert.Equal(1, varHist.Rows.Count)
            Assert.Equal(20.0, CDbl(varHist.Rows(0)("PrecoAnterior")))
            ' This screen records its own origin, unlike the "Tela Edição" written by the batch
            ' edit.
            Assert.Equal("Cadastro Produtos", varHist.Rows(0)("OrigemAlteracao").ToString)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cadastros_recusam_documento_invalido_produto_sem_NCM_e_terminal_bloqueado()
        Entra()
        Using r As New Respostas(DialogResult.OK)
            Consulta("delete from clientes where Codigo in ('900081', '900082')")
            Dim varCli As f_Clientes_Cad = Telas.f_Clientes_Cad
            varCli.Show()
            Application.DoEvents()
            varCli.txtCodigo.Text = "900081"
            varCli.txtNome.Text = "CLIENTE CPF ERRADO 900081"
            ' The valid CPF with its last digit changed.
            varCli.txtCPF.Text = "111.444.777-36"
            varCli.cboMunicipio.Text = "SAO PAULO"
            varCli.cmdGravar.PerformClick()
            Assert.Contains("Erro no CPF do cliente/fornecedor.", r.Textos)
            Assert.Equal(0, Consulta("select * from clientes where Codigo = '900081'").Rows.Count)
            ' O mesmo número vale como CNPJ só se for CNPJ: pessoa jurídica confere o CNPJ.
            varCli.cmdCancelar.PerformClick()
            ' The cancel above clears the rejected client before the second one is typed.
            varCli.txtCodigo.Text = "900082"
            varCli.txtNome.Text = "EMPRESA CLIENTE 900082"
            ' With legal person selected, the number is checked as a CNPJ and Tipo_FJ is saved as
            ' "J".
            varCli.optJuridico.Checked = True
            varCli.txtCPF.Text = "11.222.333/0001-81"
            varCli.cboMunicipio.Text = "SAO PAULO"
            varCli.cmdGravar.PerformClick()
            Assert.Equal("J", Consulta("select Tipo_FJ from clientes where Codigo = '900082'").Rows(0)(0).ToString)
            varCli.Close()

            Consulta("delete from produtos where CodigoProduto = @p0", "900083")
            Dim varProd As f_Produtos = Telas.f_Produtos
            varProd.Show()
            Application.DoEvents()
            varProd.txtCodigo.Text = "900083"
            varProd.txtDescricao.Text = "PRODUTO SEM NCM 900083"
            ' No NCM was typed, so the save is refused with a message and no row is written.
            varProd.cmdGravar.PerformClick()
            Assert.Contains("É necessário selecionar um NCM para este produto.", r.Textos)
            Assert.Equal(0, Consulta("select * from produtos where CodigoProduto = @p0", "900083").Rows.Count)

            ' Terminal bloqueado pela licença (aviso B3): o produto não é gravado.
            NCM_Teste()
            varProd.txtNCM.Text = "9999.99.99"
            varProd.Procura_NCM()
            ' The global notice is saved here and restored in Finally, because later tests share
            ' it.
            Dim varAviso As String = varVG_RegistroTAviso
            varVG_RegistroTAviso = "B3"
            Try
                varProd.cmdGravar.PerformClick()
            Finally
                varVG_RegistroTAviso = varAviso
            End Try
            ' The message shown is the one held in varVGAvisoB.
            Assert.Contains(varVGAvisoB, r.Textos)
            Assert.Equal(0, Consulta("select * from produtos where CodigoProduto = @p0", "900083").Rows.Count)
            varProd.Close()
        End Using
    End Sub

    Private Sub Escolhe(ByVal varCombo As ComboBox, ByVal varItem As String)
        ' FindStringExact returns -1 when the text is absent, which clears the selection instead
        ' of failing.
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
            ' In each address the state is chosen before the municipality; the second address
            ' (UF2, Municipio2) is filled only for the first client.
            Escolhe(varTela.cboUF, "SE") : Escolhe(varTela.cboMunicipio, "ARACAJU")
            Escolhe(varTela.cboUF2, "AC") : Escolhe(varTela.cboMunicipio2, "CRUZEIRO DO SUL")
            varTela.cmdGravar.PerformClick()
            varTela.txtCodigo.Text = "900022"
            varTela.txtNome.Text = "CLIENTE TESTE 900022"
            Escolhe(varTela.cboUF, "SP") : Escolhe(varTela.cboMunicipio, "SAO PAULO")
            ' Saved from the same screen instance; the second client must not pick up the second
            ' address left from the first.
            varTela.cmdGravar.PerformClick()
            Dim varTb As DataTable = Consulta("select Codigo, Municipio, UF2, Municipio2 from clientes where Codigo in ('900021', '900022') order by Codigo")
            Assert.Equal(2, varTb.Rows.Count)
            Assert.Equal("CRUZEIRO DO SUL", varTb.Rows(0)("Municipio2").ToString)
            Assert.Equal("SAO PAULO", varTb.Rows(1)("Municipio").ToString)
            ' Both fields joined must be empty for the second client.
            Assert.Equal("", varTb.Rows(1)("UF2").ToString & varTb.Rows(1)("Municipio2").ToString)
            varTela.Close()
        End Using
    End Sub

    ' Busca de CEP com erro de rede (um proxy que recusa a conexão): o endereço da busca anterior não fica no resultado.
    <Fact>
    Public Sub Busca_de_CEP_que_falha_nao_deixa_o_endereco_da_anterior()
        ' The proxy is process-wide, so it is kept here and restored in Finally.
        Dim varProxy As System.Net.IWebProxy = System.Net.WebRequest.DefaultWebProxy
        ' A proxy on port 1 of the loopback makes the CEP request fail with a connection error.
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy("http://127.0.0.1:1")
        Try
            ' CEP_resultado is shared state; a value from an earlier lookup is planted before the
            ' failing one.
            AFuncoes.CEP_resultado.Endereco = "RUA DA BUSCA ANTERIOR"
            AFuncoes.Pesquisa_CEP("01001-000")
            Assert.True(String.IsNullOrEmpty(AFuncoes.CEP_resultado.Endereco))
        Finally
            System.Net.WebRequest.DefaultWebProxy = varProxy
        End Try
    End Sub

    <Fact>
    Public Sub Cliente_sem_sexo_reaberto_e_regravado_continua_sem_sexo()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Codigo = @p0", "900091")
            Dim varTela As f_Clientes_Cad = Telas.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900091"
            varTela.txtNome.Text = "CLIENTE TESTE 900091"
            Escolhe(varTela.cboUF, "SP") : Escolhe(varTela.cboMunicipio, "SAO PAULO")
            varTela.cmdGravar.PerformClick()
            ' Reaberto como a procura de clientes o abre: o código em txtCPF.
            varTela.txtCPF.Text = "900091"
            ' Reloaded with the code in txtCPF.
            varTela.Procura_Registro()
            ' A client saved with no sex shows an empty combo after reloading.
            Assert.Equal("", varTela.cboSexo.Text)
            varTela.cmdGravar.PerformClick()
            ' Saving again keeps the column empty.
            Assert.Equal("", Consulta("select Sexo from clientes where Codigo = @p0", "900091").Rows(0)(0).ToString)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Produto_com_tributacao_propria_grava_e_reabre_a_CST_de_PIS_COFINS()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900092")
            NCM_Teste()
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900092"
            varTela.txtDescricao.Text = "PRODUTO TESTE 900092"
            varTela.txtPrecoVenda.Text = "5,00"
            varTela.txtNCM.Text = "9999.99.99"
            varTela.Procura_NCM()
            varTela.cmdTributacao.PerformClick()
            ' FindString matches by prefix, picking the item whose text starts with "04 - ".
            varTela.cboPIS_S.SelectedIndex = varTela.cboPIS_S.FindString("04 - ")
            varTela.cmdGravar.PerformClick()
            ' Only the two-digit code is stored; reopening maps it back to the item's full text.
            Assert.Equal("04", Consulta("select CST_PISs from produtos where CodigoProduto = @p0", "900092").Rows(0)(0).ToString)
            varTela.txtCodigo.Text = "900092"
            varTela.Procura_Registro()
            Assert.Equal("04 - Operação Tributável Monofásica - Revenda a Alíquota Zero", varTela.cboPIS_S.Text)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Produto_com_grupo_fiscal_grava_o_ncm_do_grupo()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900021")
            Consulta("delete from grupo_fiscal where Codigo = @p0", "902")
            NCM_Teste()
            Consulta("insert into grupo_fiscal (Codigo, Descricao, NCM) values ('902', 'GRUPO FISCAL TESTE 902', @p0)", "9999.99.99")
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900021"
            varTela.txtDescricao.Text = "PRODUTO TESTE 900021"
            varTela.txtPrecoVenda.Text = "5,00"
            ' No NCM is typed; the fiscal group 902 carries it.
            varTela.txtGrupoFiscal.Text = "902"
            varTela.Procura_GrupoF()
            varTela.cmdGravar.PerformClick()
            ' The product's NCM_SH is taken from the group.
            Assert.Equal("9999.99.99", Consulta("select NCM_SH from produtos where CodigoProduto = @p0", "900021").Rows(0)(0).ToString)
            varTela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Foto_do_produto_gravada_volta_ao_reabrir()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from produtos where CodigoProduto = @p0", "900023")
            Consulta("delete from imagens where Titulo = 'Produtos' and Codigo = @p0", "900023")
            ' Inserted directly, with no NCM, since only the photo is being tested.
            Consulta("insert into produtos (CodigoProduto, Descricao, PrecoVenda, Ativo, Id_Chave) values (@p0, 'PRODUTO TESTE 900023', 1, '1', @p0)", "900023")
            ' O que cmdFoto grava com a imagem escolhida.
            Grava_Foto("Produtos", "900023", "Foto", New Bitmap(40, 30))
            ' The photo was written before the screen opens, so the lookup below is what loads it.
            Dim varTela As f_Produtos = Telas.f_Produtos
            varTela.Show()
            Application.DoEvents()
            varTela.txtCodigo.Text = "900023"
            varTela.Procura_Registro()
            ' A width of 40, matching the stored 40×30 bitmap, shows the photo came back with the
            ' record.
            Assert.Equal(40, varTela.picFoto.Image.Width)
            varTela.Close()
        End Using
    End Sub

End Class
