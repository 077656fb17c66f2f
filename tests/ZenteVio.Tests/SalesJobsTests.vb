Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports ZenteVio.My.MyProject

' Vendas: tela de venda (f_Vendas_Add), pagamento, orçamento, pré-venda, condicional e troca,
' conduzidas pelos controles e tratadores das próprias telas, contra o banco local.
Public Class SalesJobsTests

    ' Produto 800001 (código de barras 7890000800001, R$ 10,00) e cliente 800001 deste arquivo.
    Private Sub Prepara()
        ' Prepara sets the thread culture to pt-BR first, so every test reads and writes amounts
        ' in that format. Screen texts are compared as "105,50", and typed values such as "110,00"
        ' or "4" are parsed with a comma decimal. Under another culture the same strings would
        ' parse to other numbers and the total asserts would fail.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        ' The labels on the main window are filled with user code 001 and a name. Later code may
        ' read them as the operator who records sales, budgets and other documents. The seeded
        ' vendac row below uses the matching "001 - ADMINISTRADOR" text.
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        ' Sem tipo de documento padrão na loja: a venda é gravada sem documento fiscal (Gravar/F5).
        BancoDados.Config_VeltaTia("VendaTipoDocumentoPadrao", "", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
        ' Each seed row is inserted only when its code is missing, so Prepara can run before every
        ' test against the same database without duplicating products. Prices and stock are
        ' written as SQL literals with a dot decimal. The barcode is stored between pipe
        ' characters, the form the screens search when a code is typed in the CodBarras column.
        If Consulta("Select Id from produtos Where CodigoProduto = '800001'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, CodigoBarras, TipoItem, EstQuantidade_000001) values ('800001', 'PRODUTO TESTE VENDAS', 'UN', '10.00', '|7890000800001|', '00', '100')")
        End If
        ' The second product costs 75,50, so mixed totals cannot be mistaken for one another. For
        ' example, 800003 plus three of 800001 gives 75,50 + 30,00 = 105,50.
        If Consulta("Select Id from produtos Where CodigoProduto = '800003'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, CodigoBarras, TipoItem, EstQuantidade_000001) values ('800003', 'SEGUNDO PRODUTO VENDAS', 'UN', '75.50', '|7890000800033|', '00', '100')")
        End If
        ' Card brand 801 is what the card payment test selects. It picks the combo item whose text
        ' ends in "·801", and then expects a receivable row with participant code 801.
        If Consulta("Select Id from cartoes Where CodigoBandeira = '801'").Rows.Count = 0 Then
            Executa("Insert into cartoes (CodigoBandeira, Descricao, Ativo) values ('801', 'CARTAO TESTE VENDAS', '1')")
        End If
        ' The client seed runs only when code 800001 is missing, like the products. The rows that
        ' tests count in vendac, orcamentoc, pvendac and condicionalc are filtered by this client
        ' code.
        If Consulta("Select Id from clientes Where Codigo = '800001'").Rows.Count = 0 Then
            Executa("Insert into clientes (Codigo, Nome, CPF, UF, Municipio, Endereco, Numero, Bairro, LimiteCredito) values ('800001', 'CLIENTE TESTE VENDAS', '123.456.789-09', 'SP', 'SAO PAULO', 'RUA A', '1', 'CENTRO', '1000')")
        End If
    End Sub

    ' Abre a venda do cliente 800001 com varQtd do produto 800001 e vai ao pagamento (F5: pagar e gravar).
    Private Function Venda_Ate_Pagamento(ByVal varQtd As String) As f_Pagamentos
        ' The screen is taken from the default instance in Forms. This is the same object the
        ' production code reaches, so later steps and asserts can go through Forms.f_Vendas_Add
        ' too.
        Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
        Abre(varTela)
        varTela.txtCliente.Text = "800001"
        ' A KeyPress with Chr(13) is Enter. Setting Text alone does not load the client, because
        ' the screen looks the code up only in this handler.
        Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
        Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800001")
        Digita(varTela, varTela.grdProd, 0, "Quantidade", varQtd)
        ' F5 goes through the form's KeyDown handler, which opens the payment screen. The caller
        ' then works on that screen through its default instance, which is returned here.
        Evento(varTela, "f_Vendas_Add_KeyDown", varTela, New KeyEventArgs(Keys.F5))
        Return Forms.f_Pagamentos
    End Function

    Private Sub Executa(ByVal varSQL As String)
        ' The command runs on the shared connection BancoDados.ADOCom. Several tests pass two
        ' statements separated by ';' in one call, which this helper runs with ExecuteNonQuery.
        Dim varCmd As New MySqlCommand(varSQL, BancoDados.ADOCom)
        varCmd.ExecuteNonQuery()
    End Sub

    ' Chama um tratador privado da tela, como o evento faria.
    Private Sub Evento(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object)
        ' The lookup includes NonPublic because the screens' handlers are Private. A misspelled
        ' name makes GetMethod return Nothing, so the Invoke fails. An exception thrown inside the
        ' handler reaches the test wrapped in a TargetInvocationException. The arguments must
        ' match the handler's parameters in number and type.
        varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(varTela, varArgs)
    End Sub

    ' Digita um valor numa célula da grade como o usuário: na linha nova a grade primeiro cria a
    ' linha; o texto vai também para a edição aberta na célula (a tela abre edições sozinha) e ao
    ' sair da célula vem o CellEndEdit da tela.
    Private Sub Digita(ByVal varTela As Form, ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String, ByVal varValor As String)
        ' The new row at the bottom cannot hold a committed value. When the target index is the
        ' new row, Rows.Add first creates a real row there, and the new row moves down one.
        If varGrade.Rows(varLinha).IsNewRow Then varGrade.Rows.Add()
        ' Making the cell current can make the screen open an editor on it. That is why the next
        ' line checks for an edit in progress.
        varGrade.CurrentCell = varGrade.Rows(varLinha).Cells(varColuna)
        ' The text is written both to the open editor and to the cell's Value. Then the
        ' CellEndEdit handler finds the typed code whether it reads the editor or the cell.
        If varGrade.IsCurrentCellInEditMode Then varGrade.EditingControl.Text = varValor
        varGrade.Rows(varLinha).Cells(varColuna).Value = varValor
        ' The handler name is built from the grid's Name, for example grdProd_CellEndEdit. The
        ' event args carry the column index and the row, as they would when the user leaves the
        ' cell.
        Evento(varTela, varGrade.Name & "_CellEndEdit", varGrade, New DataGridViewCellEventArgs(varGrade.Columns(varColuna).Index, varLinha))
    End Sub

    ' Clica numa célula pelo tratamento de mouse da própria grade (trocar a CurrentCell não fecha a edição
    ' aberta como o clique) e confere que ela ficou atual: a tecla seguinte lê a CurrentCell.
    Private Sub Clica(ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String)
        ' The click point is taken from the cell's rectangle on screen, offset by 5 pixels so it
        ' falls inside the cell and not on its border. If the cell were scrolled out of view, the
        ' rectangle would be empty and the click would land near the grid's top-left corner.
        Dim varR As Drawing.Rectangle = varGrade.GetCellDisplayRectangle(varGrade.Columns(varColuna).Index, varLinha, False)
        ' OnMouseDown is the grid's protected method. Calling it runs the grid's own hit test and
        ' current-cell change, including ending an edit left open in another cell.
        Evento(varGrade, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, varR.X + 5, varR.Y + 5, 0))
        ' DoEvents runs the messages queued by the click before the assert reads CurrentCell.
        System.Windows.Forms.Application.DoEvents()
        Assert.Same(varGrade.Rows(varLinha).Cells(varColuna), varGrade.CurrentCell)
    End Sub

    ' Clica numa caixa pela mensagem do botão do mouse, como o clique real, e confere que ela tomou o foco.
    Private Sub Clica(ByVal varCaixa As Control)
        ' The message is the standard left-button-down window message. Its wParam of 1 marks the
        ' left button as held. It is sent straight to the control's WndProc, so the control
        ' handles it the same way as a real click, including taking focus.
        Evento(varCaixa, "WndProc", Message.Create(varCaixa.Handle, &H201, New IntPtr(1), IntPtr.Zero))
        ' DoEvents processes the focus messages that the click posted, before Focused is checked.
        System.Windows.Forms.Application.DoEvents()
        Assert.True(varCaixa.Focused)
    End Sub

    ' Abre a tela como o menu (instância padrão) e ativa-a: sob o Xvfb sem gerenciador de janelas
    ' o Activated não vem sozinho.
    Private Sub Abre(ByVal varTela As Form, Optional ByVal varActivated As String = "")
        ' Show is followed by DoEvents, so Load and the first paint run before the Activated
        ' handler is invoked.
        varTela.Show()
        System.Windows.Forms.Application.DoEvents()
        ' By default the handler is named <form Name>_Activated. A screen whose handler has
        ' another name can pass that name instead.
        If varActivated = "" Then varActivated = varTela.Name & "_Activated"
        Evento(varTela, varActivated, varTela, EventArgs.Empty)
    End Sub

    Private Function Estoque() As Double
        ' The stock of 800001 is read from the EstQuantidade_000001 column. Any dot is turned into
        ' a comma before CDbl, because the pt-BR culture set in Prepara reads a comma as the
        ' decimal separator. With "97.000", for example, this gives 97 and not 97000.
        Return CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '800001'").Rows(0)(0).ToString.Replace(".", ","))
    End Function

    <Fact>
    Public Sub Venda_pelo_codigo_de_barras_paga_em_dinheiro_grava_e_baixa_o_estoque()
        Prepara()
        ' Stock and the count of this client's sales are read before the sale. The final asserts
        ' compare differences, so they hold however many earlier runs left rows behind.
        Dim varEstoque As Double = Estoque()
        Dim varAntes As Integer = Consulta("Select Id from vendac Where CodigoCliente = '800001'").Rows.Count
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
            varTela.Show()
            System.Windows.Forms.Application.DoEvents()
            ' The screen is opened by hand here, as Abre does: Show, DoEvents and an explicit
            ' Activated.
            Evento(varTela, "f_Vendas_Add_Activated", varTela, EventArgs.Empty)
            varTela.txtCliente.Text = "800001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            ' Clique no Código da linha nova logo depois do cliente: a célula fica atual e toma o código.
            Clica(varTela.grdProd, 0, "CodigoProduto")
            ' The first row receives 800003 through its code cell. The second row receives 800001
            ' through its barcode and quantity 3. Total: 75,50 + 3 × 10,00 = 105,50.
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800003")
            Digita(varTela, varTela.grdProd, 1, "CodBarras", "7890000800001")
            Digita(varTela, varTela.grdProd, 1, "Quantidade", "3")
            Assert.Equal("105,50", varTela.lblTotalFinal.Text)

            ' F5: pagamento e gravação.
            Evento(varTela, "f_Vendas_Add_KeyDown", varTela, New KeyEventArgs(Keys.F5))
            Dim varPgto As f_Pagamentos = Forms.f_Pagamentos
            ' The cash amount of 110,00 covers the 105,50 total, so pressing Enter finishes the
            ' payment and the sale is recorded.
            varPgto.txtDinheiro.Text = "110,00"
            ' DoEvents lets the work triggered by closing the payment run before the sales screen
            ' is used again.
            Evento(varPgto, "txtDinheiro_KeyPress", varPgto.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            ' Gravada, a próxima venda começa com um clique no Cliente.
            Clica(varTela.txtCliente)
            varTela.txtCliente.Text = "800001"
            ' After recording, the same screen must accept a new client. The name appearing on
            ' lblCliente shows that the screen was reset and still answers Enter.
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            Assert.Equal("CLIENTE TESTE VENDAS", varTela.lblCliente.Text)
            varTela.Close()
        End Using
        ' Order by Id Desc puts the newest sale first. Its TotalVenda must be 105,5.
        Dim varVendas As DataTable = Consulta("Select Id_Chave, TotalVenda from vendac Where CodigoCliente = '800001' Order by Id Desc")
        Assert.Equal(varAntes + 1, varVendas.Rows.Count)
        Assert.Equal(105.5, CDbl(varVendas.Rows(0)("TotalVenda")))
        ' Only 800001 is measured, and three units of it were sold, so stock must drop by exactly
        ' 3.
        Assert.Equal(varEstoque - 3, Estoque())
    End Sub

    ' Com as cotações de moedas ligadas, a tela de venda abre com o peso do dia lançado e o dólar não.
    <Fact>
    Public Sub Venda_abre_com_a_cotacao_do_peso_e_sem_a_do_dolar()
        Prepara()
        ' Today's quotes are deleted first. The dollar is then inserted for yesterday and the peso
        ' for now, so only the peso has a quote dated today when the screen opens.
        Executa("Delete from cotacoes Where DataCotacao >= curdate(); Insert into cotacoes (DataCotacao, Moeda, Valor) values (curdate() - interval 1 day, 'Dolar', 5), (now(), 'Peso', 0.25)")
        ' The currency-quote option is turned on. The Finally block turns it off again even when
        ' an assert fails, so later tests run with quotes off.
        BancoDados.Config_VeltaTia("Caixa-CotacaoMoedas", "1", False, True, "*", "")
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
                Abre(varTela)
                ' Visible stays True only if opening with the dollar quote missing for today does
                ' not close or abort the screen.
                Assert.True(varTela.Visible)
                varTela.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("Caixa-CotacaoMoedas", "0", False, True, "*", "")
        End Try
    End Sub

    ' Venda de 30,00 paga com 150 pesos (cotação 0,25: 120 pesos a pagar), gravando pelo F5: o troco
    ' avisado antes de gravar é o da moeda, 30,00, o mesmo que a tela deixa.
    <Fact>
    Public Sub Pagamento_em_pesos_avisa_o_troco_da_moeda_antes_de_gravar()
        Prepara()
        ' Both currencies get a quote dated now. The peso rate of 0.25 is what turns 30,00 into
        ' 120,00 pesos on the payment screen.
        Executa("Delete from cotacoes Where DataCotacao >= curdate(); Insert into cotacoes (DataCotacao, Moeda, Valor) values (now(), 'Dolar', 5), (now(), 'Peso', 0.25)")
        BancoDados.Config_VeltaTia("Caixa-CotacaoMoedas", "1", False, True, "*", "")
        Dim varAntes As Integer = Consulta("Select Id from vendac Where CodigoCliente = '800001'").Rows.Count
        Try
            Using r As New Respostas(DialogResult.Yes)
                ' The sale is three of 800001 at 10,00, so the total is 30,00 before any
                ' conversion.
                Dim varPgto As f_Pagamentos = Venda_Ate_Pagamento("3")
                Assert.True(varPgto.cboMoedas.Visible)
                ' Index 1 of the currency list is expected to be the peso. The next assert checks
                ' this through the converted amount: 30,00 / 0,25 = 120,00.
                varPgto.cboMoedas.SelectedIndex = 1
                Assert.Equal("120,00", varPgto.lblValorPagar.Text)
                varPgto.txtDinheiro.Text = "150,00"
                ' 150,00 pesos against 120,00 to pay leaves 30,00 pesos. Both the message captured
                ' in r.Textos and lblTroco must show that amount in the currency, not in reais.
                Evento(varPgto, "txtDinheiro_KeyPress", varPgto.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
                Assert.Contains("TROCO : 30,00", r.Textos)
                Assert.Equal("30,00", varPgto.lblTroco.Text)
                Forms.f_Vendas_Add.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("Caixa-CotacaoMoedas", "0", False, True, "*", "")
        End Try
        ' The count is taken after Finally has restored the option. It still has to show exactly
        ' one new sale for the client.
        Assert.Equal(varAntes + 1, Consulta("Select Id from vendac Where CodigoCliente = '800001'").Rows.Count)
    End Sub

    ' Um kit que lista seus itens, lançado numa linha acima da última, dá lugar aos itens e
    ' não leva junto o produto da linha seguinte.
    <Fact>
    Public Sub Kit_lancado_acima_da_ultima_linha_troca_so_a_propria_linha_pelos_itens()
        Prepara()
        ' The kit, code 800005, is created with one component: two of 800001. Its DiscriminarItens
        ' flag is 1, so the screen replaces the kit's row with its items.
        If Consulta("Select Id from produtos Where CodigoProduto = '800005'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, TipoItem, DiscriminarItens, EstQuantidade_000001) values ('800005', 'KIT TESTE VENDAS', 'UN', '20.00', '05', '1', '100')")
            Executa("Insert into subprodutos (CodigoProduto, CodigoComponente, Quantidade) values ('800005', '800001', '2')")
        End If
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
            Abre(varTela)
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800003")
            Digita(varTela, varTela.grdProd, 1, "CodigoProduto", "800003")
            ' Row 0 is changed from 800003 to the kit while row 1 already holds 800003. Afterwards
            ' row 0 must hold the old row 1 product, 800003, and row 1 the component 800001. The
            ' total is 75,50 + 2 × 10,00 = 95,50, so the other 800003 row was neither dropped nor
            ' duplicated.
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800005")
            Assert.Equal("800003", varTela.grdProd.Rows(0).Cells("CodigoProduto").Value)
            Assert.Equal("800001", varTela.grdProd.Rows(1).Cells("CodigoProduto").Value)
            Assert.Equal("95,50", varTela.lblTotalFinal.Text)
            ' LblGravada is made visible before Cancelar, the same pattern Fecha_Tela_de_Itens
            ' uses to close a screen without recording.
            varTela.LblGravada.Visible = True
            varTela.Cancelar()
            varTela.Close()
        End Using
    End Sub

    ' O mesmo kit na tela nova de venda (f_VendasPI).
    <Fact>
    Public Sub Kit_lancado_acima_da_ultima_linha_na_tela_nova_troca_so_a_propria_linha()
        Prepara()
        If Consulta("Select Id from produtos Where CodigoProduto = '800005'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, TipoItem, DiscriminarItens, EstQuantidade_000001) values ('800005', 'KIT TESTE VENDAS', 'UN', '20.00', '05', '1', '100')")
            Executa("Insert into subprodutos (CodigoProduto, CodigoComponente, Quantidade) values ('800005', '800001', '2')")
        End If
        Using r As New Respostas(DialogResult.Yes)
            ' This screen is not opened with Abre. It is opened the way the second main window
            ' does it, as a child placed in a panel by FuncoesForm.openChildForm, and DoEvents
            ' lets it finish showing.
            Dim varTela As f_VendasPI = Forms.f_VendasPI
            Forms.f_Principal2.Show()
            FuncoesForm.openChildForm(varTela)
            System.Windows.Forms.Application.DoEvents()
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800003")
            Digita(varTela, varTela.grdProd, 1, "CodigoProduto", "800003")
            ' The steps and the expected rows 800003, 800001 and 95,50 are the same as for
            ' f_Vendas_Add, so both screens are held to the same kit expansion.
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800005")
            Assert.Equal("800003", varTela.grdProd.Rows(0).Cells("CodigoProduto").Value)
            Assert.Equal("800001", varTela.grdProd.Rows(1).Cells("CodigoProduto").Value)
            Assert.Equal("95,50", varTela.lblTotalFinal.Text)
            varTela.Close()
            Forms.f_Principal2.Close()
        End Using
    End Sub

    ' Abre nova a tela de venda ou a de pré-venda (f_VendasPI, como f_Principal2 a abre, filha num painel).
    Private Function Abre_Tela_de_Itens(ByVal varNome As String) As Form
        ' Setting a My.Forms default instance to Nothing makes the next access create a new form.
        ' Each call therefore starts from a fresh screen, not from one left open by an earlier
        ' loop pass or test.
        If varNome = "f_VendasPI" Then
            Forms.f_VendasPI = Nothing
            Forms.f_Principal2.Show()
            ' For the new screen, the main window is shown first because the child is placed
            ' inside it.
            FuncoesForm.openChildForm(Forms.f_VendasPI)
            System.Windows.Forms.Application.DoEvents()
            Return Forms.f_VendasPI
        End If
        Forms.f_Vendas_Add = Nothing
        Abre(Forms.f_Vendas_Add)
        Return Forms.f_Vendas_Add
    End Function

    ' Fecha sem gravar a tela de Abre_Tela_de_Itens.
    Private Sub Fecha_Tela_de_Itens(ByVal varTela As Form)
        ' Only f_Vendas_Add gets the LblGravada and Cancelar step before Close. For f_VendasPI the
        ' parent window is closed too, undoing what Abre_Tela_de_Itens opened.
        If TypeOf varTela Is f_Vendas_Add Then
            DirectCast(varTela, f_Vendas_Add).LblGravada.Visible = True
            DirectCast(varTela, f_Vendas_Add).Cancelar()
        End If
        varTela.Close()
        If TypeOf varTela Is f_VendasPI Then Forms.f_Principal2.Close()
    End Sub

    ' Um kit cujo primeiro item é outro kit que também lista seus itens: cada item de dentro
    ' fica com a sua linha e a quantidade multiplicada pelas dos dois kits, e o item seguinte do
    ' kit de fora vem depois deles, com descrição e preço, também lançado na última linha (a de
    ' sempre); na venda e na pré-venda.
    <Fact>
    Public Sub Kit_dentro_de_kit_lanca_todos_os_itens_com_as_quantidades_dos_dois()
        Prepara()
        If Consulta("Select Id from produtos Where CodigoProduto = '800007'").Rows.Count = 0 Then
            ' Kit 800007 holds two of kit 800008 and one of 800001. Kit 800008 holds three of
            ' 800001 and one of 800003. All four links are inserted together, and only when 800007
            ' is missing.
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, TipoItem, DiscriminarItens, EstQuantidade_000001) values ('800007', 'KIT DE KITS TESTE VENDAS', 'UN', '50.00', '05', '1', '100'), ('800008', 'KIT INTERNO TESTE VENDAS', 'UN', '30.00', '05', '1', '100')")
            Executa("Insert into subprodutos (CodigoProduto, CodigoComponente, Quantidade) values ('800007', '800008', '2'), ('800007', '800001', '1'), ('800008', '800001', '3'), ('800008', '800003', '1')")
        End If
        Using r As New Respostas(DialogResult.Yes)
            For Each varNome As String In {"f_Vendas_Add", "f_VendasPI"}
                Dim varTela As Form = Abre_Tela_de_Itens(varNome)
                Dim varGrade As DataGridView = varTela.Controls.Find("grdProd", True)(0)
                ' Typing the outer kit expands to 800001 × (2 × 3) = 6, then 800003 × (2 × 1) = 2,
                ' then the outer kit's own 800001 × 1. The total is 6 × 10,00 + 2 × 75,50 + 10,00
                ' = 221,00.
                Digita(varTela, varGrade, 0, "CodigoProduto", "800007")
                Dim varLinhas As New List(Of String) From {varNome}
                For Each varLinha As DataGridViewRow In varGrade.Rows
                    ' The quantity is read as formatted text, its comma is swapped for a dot, and
                    ' it goes through Val, which always reads a dot decimal. For example, "6,00"
                    ' becomes 6 and prints as "6" in the row string.
                    If Not varLinha.IsNewRow Then varLinhas.Add(varLinha.Cells("CodigoProduto").FormattedValue.ToString & " x " & Val(CStr(varLinha.Cells("Quantidade").FormattedValue).Replace(",", ".")))
                Next
                ' The screen name is the first item of the list, so a failure message shows which
                ' of the two screens produced the wrong rows.
                Assert.Equal({varNome, "800001 x 6", "800003 x 2", "800001 x 1"}, varLinhas.ToArray)
                ' Row 0 holds an item that came from the inner kit. A non-empty description shows
                ' that items from the expansion are filled in like typed ones, and not left with
                ' only a code.
                Assert.NotEqual("", varGrade.Rows(0).Cells("Descricao").FormattedValue.ToString)
                ' The screen name is prefixed to both sides of the comparison, so a wrong total
                ' names its screen in the failure output.
                Assert.Equal(varNome & " 221,00", varNome & " " & varTela.Controls.Find("lblTotalFinal", True)(0).Text)
                Fecha_Tela_de_Itens(varTela)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Orcamento_gravado_consultado_duplicado_e_vendido()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            Abre(varOrc)
            varOrc.txtCliente.Text = "800001"
            Evento(varOrc, "txtCliente_KeyPress", varOrc.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "800001")
            Digita(varOrc, varOrc.grdProd, 0, "Quantidade", "2")
            ' Two of 800001 at 10,00 give 20,00.
            Assert.Equal("20,00", varOrc.lblTotalFinal.Text)
            varOrc.cmdGravar.PerformClick()
            Dim varOrcs As DataTable = Consulta("Select Id, Id_Chave, TotalVenda, Situacao from orcamentoc Where CodigoCliente = '800001' Order by Id Desc")
            ' Items of the budget are linked by Id_Referencia, which is "VDC-" followed by the
            ' header's Id_Chave. The same prefix is used here for budget items as for sale items.
            Dim varId As String = varOrcs.Rows(0)("Id_Chave").ToString
            Assert.Equal(20.0, CDbl(varOrcs.Rows(0)("TotalVenda")))
            Assert.Equal(1, Consulta("Select Id from orcamentoi Where Id_Referencia = @p0 and CodigoProduto = '800001'", "VDC-" & varId).Rows.Count)

            ' Consulta e edição do orçamento gravado; duplicado, vira outro orçamento.
            varOrc.txtCliente.Text = "800001"
            varOrc.cmdConsulta.PerformClick()
            ' The query screen's grid lists budgets by the numeric Id. That Id is looked up from
            ' Id_Chave so the right row can be made current before Editar.
            Dim varNum As String = Consulta("Select Id from orcamentoc Where Id_Chave = @p0", varId).Rows(0)(0).ToString
            For Each varR As DataGridViewRow In varOrc.grdDet.Rows
                If CStr(varR.Cells("Id").FormattedValue) = varNum Then varOrc.grdDet.CurrentCell = varR.Cells("Id")
            Next
            varOrc.cmdEditar.PerformClick()
            ' Editar must load the recorded budget: the same Id_Chave and the same 20,00 total.
            Assert.Equal(varId, varOrc.lblID.Text)
            Assert.Equal("20,00", varOrc.lblTotalFinal.Text)
            varOrc.cmdDuplicar.PerformClick()
            ' Duplicar before Vender makes the sale come from a new budget. The sales screen must
            ' then show a budget number different from the original.
            varOrc.cmdVender.PerformClick()
            Dim varNovo As String = Forms.f_Vendas_Add.txtNumeroOrc.Text
            Assert.NotEqual(varId, varNovo)
            Assert.Equal("20,00", Forms.f_Vendas_Add.lblTotalFinal.Text)
            Evento(Forms.f_Vendas_Add, "f_Vendas_Add_KeyDown", Forms.f_Vendas_Add, New KeyEventArgs(Keys.F5))
            Forms.f_Pagamentos.txtDinheiro.Text = "20,00"
            Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            ' Once the sale is paid, only the duplicate is marked Faturado. The original budget
            ' stays Aberto.
            Assert.Equal("Faturado", Consulta("Select Situacao from orcamentoc Where Id_Chave = @p0", varNovo).Rows(0)(0).ToString)
            Assert.Equal("Aberto", Consulta("Select Situacao from orcamentoc Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
            Forms.f_Vendas_Add.Close()
            varOrc.Close()
        End Using
    End Sub

    ' Orçamento reaberto e duplicado: o clique na Qtd da linha 1 fica nela (nenhuma edição aberta na
    ' linha nova a puxa de volta) e o duplicado grava como outro orçamento com a quantidade nova.
    <Fact>
    Public Sub Orcamento_duplicado_toma_a_quantidade_na_celula_clicada()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            Abre(varOrc)
            Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "800001")
            Digita(varOrc, varOrc.grdProd, 1, "CodigoProduto", "800003")
            varOrc.cmdGravar.PerformClick()
            ' The newest budget is taken from the whole table, not only this client's rows,
            ' because this budget is recorded with no client.
            Dim varId As String = Consulta("Select Id_Chave from orcamentoc Order by Id Desc").Rows(0)(0).ToString
            varOrc.lblID.Text = varId
            ' Setting lblID and then calling Procura_Orcamento reopens the budget directly, as the
            ' query screen would.
            varOrc.Procura_Orcamento()
            varOrc.cmdDuplicar.PerformClick()
            ' O clique na Qtd da linha 1.
            Clica(varOrc.grdProd, 0, "Quantidade")
            Digita(varOrc, varOrc.grdProd, 0, "Quantidade", "4")
            varOrc.cmdGravar.PerformClick()
            Dim varNovo As String = Consulta("Select Id_Chave from orcamentoc Order by Id Desc").Rows(0)(0).ToString
            Assert.NotEqual(varId, varNovo)
            ' The items are read back in Item order and the quantity goes through CDbl, so "4.000"
            ' and "4" compare equal. Only the first item changed; the second keeps its quantity of
            ' 1.
            Assert.Equal({"800001 4", "800003 1"}, Consulta("Select CodigoProduto, Quantidade from orcamentoi Where Id_Referencia = @p0 Order by Item", "VDC-" & varNovo).Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString & " " & CDbl(x(1))))
            varOrc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Pre_venda_gravada_consultada_e_faturada_na_venda()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varPV As f_PVenda = Forms.f_PVenda
            Abre(varPV)
            varPV.txtCliente.Text = "800001"
            Evento(varPV, "txtCliente_KeyPress", varPV.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varPV, varPV.grdProd, 0, "CodigoProduto", "800001")
            ' Four of 800001 give 40,00. Adding 800003 in row 1 brings the first pre-sale to
            ' 115,50.
            Digita(varPV, varPV.grdProd, 0, "Quantidade", "4")
            Assert.Equal("40,00", varPV.lblTotalFinal.Text)
            Digita(varPV, varPV.grdProd, 1, "CodigoProduto", "800003")
            varPV.cmdGravar.PerformClick()
            ' A próxima pré-venda é outro registro (lblID é limpo com a tela).
            varPV.txtCliente.Text = "800001"
            Evento(varPV, "txtCliente_KeyPress", varPV.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varPV, varPV.grdProd, 0, "CodigoProduto", "800001")
            ' The second pre-sale holds one 800001 at 10,00. Recording it must create a new
            ' pvendac row, not overwrite the first.
            varPV.cmdGravar.PerformClick()
            Dim varPVs As DataTable = Consulta("Select Id_Chave, TotalVenda, Situacao from pvendac Where CodigoCliente = '800001' Order by Id Desc")
            ' With Order by Id Desc, Rows(0) is the second pre-sale and Rows(1) the first.
            Dim varId As String = varPVs.Rows(1)("Id_Chave").ToString
            Assert.Equal(115.5, CDbl(varPVs.Rows(1)("TotalVenda")))
            Assert.Equal(10.0, CDbl(varPVs.Rows(0)("TotalVenda")))
            Assert.Equal(2, Consulta("Select Id from pvendai Where Id_Referencia = @p0", "VDC-" & varId).Rows.Count)
            ' The first item row read back has quantity 4. The query has no Order by, so this
            ' relies on the database returning 800001's row first.
            Assert.Equal(4.0, CDbl(Consulta("Select Quantidade from pvendai Where Id_Referencia = @p0", "VDC-" & varId).Rows(0)(0)))

            ' Consulta lists pre-sales. The row whose Id column equals the first pre-sale's
            ' Id_Chave is made current, so Vender takes that one.
            varPV.cmdConsulta.PerformClick()
            For Each varR As DataGridViewRow In varPV.grdDet.Rows
                If CStr(varR.Cells("Id").FormattedValue) = varId Then varPV.grdDet.CurrentCell = varR.Cells("Id")
            Next
            varPV.cmdVender.PerformClick()
            ' The sale screen shows the pre-sale key on LblPreVenda and carries the total of
            ' 115,50 and both described items.
            Assert.Equal(varId, Forms.f_Vendas_Add.LblPreVenda.Text)
            Assert.Equal("115,50", Forms.f_Vendas_Add.lblTotalFinal.Text)
            Assert.Equal(2, Forms.f_Vendas_Add.grdProd.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells("Descricao").FormattedValue) <> ""))
            Evento(Forms.f_Vendas_Add, "f_Vendas_Add_KeyDown", Forms.f_Vendas_Add, New KeyEventArgs(Keys.F5))
            Forms.f_Pagamentos.txtDinheiro.Text = "115,50"
            Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            ' After payment the pre-sale's Situacao becomes "9" in pvendac.
            Assert.Equal("9", Consulta("Select Situacao from pvendac Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
            Forms.f_Vendas_Add.Close()
            varPV.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Condicional_entregue_gravada_reaberta_com_devolucao_e_faturada()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varCd As f_Condicional_Add = Forms.f_Condicional_Add
            Abre(varCd)
            ' Aberta a tela, um clique no Cliente já toma o código digitado.
            Clica(varCd.txtCliente)
            varCd.txtCliente.Text = "800001"
            Evento(varCd, "txtCliente_KeyPress", varCd.txtCliente, New KeyPressEventArgs(Chr(13)))
            Assert.Equal("CLIENTE TESTE VENDAS", varCd.lblCliente.Text)
            Digita(varCd, varCd.grdProd, 0, "CodigoProduto", "800001")
            ' On the consignment screen, quantity is entered in the Entregue column: three of
            ' 800001 gives 30,00.
            Digita(varCd, varCd.grdProd, 0, "Entregue", "3")
            Assert.Equal("30,00", varCd.lblTotalFinal.Text)
            varCd.cmdGravar.PerformClick()
            Dim varCds As DataTable = Consulta("Select Id_Chave, Situacao from condicionalc Where CodigoCliente = '800001' Order by Id Desc")
            Dim varId As String = varCds.Rows(0)("Id_Chave").ToString
            ' A newly recorded consignment has Situacao "Em Aberto".
            Assert.Equal("Em Aberto", varCds.Rows(0)("Situacao").ToString)

            ' Reaberta (como a consulta faz), volta 1 peça e o resto é faturado na venda.
            varCd.lblID.Text = varId
            ' Setting lblID and calling Procura_Venda reloads the consignment, as opening it from
            ' the query screen would.
            varCd.Procura_Venda()
            Digita(varCd, varCd.grdProd, 0, "Devolvido", "1")
            ' With 1 returned out of 3 delivered, the total becomes (3 − 1) × 10,00 = 20,00.
            Assert.Equal("20,00", varCd.lblTotalFinal.Text)
            varCd.cmdVender.PerformClick()
            ' Vender marks the consignment Faturada and stores the returned quantity on its item,
            ' linked with the "CDC-" prefix. The sale it opens carries only the 20,00 kept by the
            ' client.
            Assert.Equal("Faturada", Consulta("Select Situacao from condicionalc Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
            Assert.Equal("1", Consulta("Select Devolvido from condicionali Where Id_Referencia = @p0", "CDC-" & varId).Rows(0)(0).ToString)
            Assert.Equal("20,00", Forms.f_Vendas_Add.lblTotalFinal.Text)
            Forms.f_Vendas_Add.Close()
            varCd.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Pagamento_com_cartao_e_o_resto_a_prazo_grava_as_contas_a_receber()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varPgto As f_Pagamentos = Venda_Ate_Pagamento("3")
            ' The sale is three of 800001 at 10,00, so 30,00 is to be paid.
            Assert.Equal("30,00", varPgto.lblValorTotal.Text)
            varPgto.cmdPagamentoT.PerformClick()
            ' Index 0 of the card-type combo is taken as is. The brand is then chosen by the
            ' "·801" suffix that the seeded card brand is expected to show.
            varPgto.cboTipoCD.SelectedIndex = 0
            For Each varItem As Object In varPgto.cboBandeira.Items
                If CStr(varItem).EndsWith("·801") Then varPgto.cboBandeira.SelectedItem = varItem
            Next
            varPgto.txtCartaoValor.Text = "10,00"
            Evento(varPgto, "txtCartaoValor_KeyPress", varPgto.txtCartaoValor, New KeyPressEventArgs(Chr(13)))
            ' 30,00 − 10,00 on the card leaves 20,00 to pay.
            Assert.Equal("20,00", varPgto.lblValorPagar.Text)

            varPgto.cmdPagamentoP.PerformClick()
            varPgto.txtParcelas.Text = "2"
            ' The remaining 20,00 is split into two installments. Enter on the installment field
            ' closes the payment and records the sale.
            Evento(varPgto, "txtParcelas_KeyPress", varPgto.txtParcelas, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
        End Using
        Dim varVenda As String = Consulta("Select Id_Chave from vendac Where CodigoCliente = '800001' Order by Id Desc").Rows(0)(0).ToString
        ' Receivables are linked to the sale by "VDC-" plus its Id_Chave, and sorted by
        ' participant and installment. The asserts expect the client's two installments of 10,00
        ' first and the card's single 10,00 row last.
        Dim varContas As DataTable = Consulta("Select CodigoParticipante, ValorParcela, Parcela from contas_rp Where Id_Referencia = @p0 Order by CodigoParticipante, Parcela", "VDC-" & varVenda)
        Assert.Equal(3, varContas.Rows.Count)
        Assert.Equal("800001", varContas.Rows(0)("CodigoParticipante").ToString)
        Assert.Equal(10.0, CDbl(varContas.Rows(0)("ValorParcela")))
        Assert.Equal(10.0, CDbl(varContas.Rows(1)("ValorParcela")))
        Assert.Equal("801", varContas.Rows(2)("CodigoParticipante").ToString)
        Assert.Equal(10.0, CDbl(varContas.Rows(2)("ValorParcela")))
        Forms.f_Vendas_Add.Close()
    End Sub

    <Fact>
    Public Sub Venda_na_tela_nova_paga_e_gravada()
        Prepara()
        ' The baseline counts only this client's sales totalling 50, the amount this test records.
        Dim varAntes As Integer = Consulta("Select Id from vendac Where CodigoCliente = '800001' and TotalVenda = 50").Rows.Count
        Using r As New Respostas(DialogResult.Yes)
            ' Como f_Principal2 a abre: filha num painel, sem Activated; a abertura vem ao ser mostrada.
            Dim varTela As f_VendasPI = Forms.f_VendasPI
            Forms.f_Principal2.Show()
            FuncoesForm.openChildForm(varTela)
            System.Windows.Forms.Application.DoEvents()
            varTela.txtCliente.Text = "800001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            ' O clique no Código da linha nova.
            Clica(varTela.grdProd, 0, "CodigoProduto")
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800001")
            ' Five of 800001 give 50,00.
            Digita(varTela, varTela.grdProd, 0, "Quantidade", "5")
            Assert.Equal("50,00", varTela.lblTotalFinal.Text)
            Evento(varTela, "f_VendasPI_KeyDown", varTela, New KeyEventArgs(Keys.F5))
            Forms.f_Pagamentos.txtDinheiro.Text = "50,00"
            ' Cash equal to the total leaves no change and finishes the payment.
            Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            ' On this screen, recording is a separate button click after the payment screen
            ' closes, not part of F5.
            varTela.btnGravar.PerformClick()
            Clica(varTela.txtCliente)
            varTela.txtCliente.Text = "800001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            ' The client typed after recording must load, showing the screen was reset for the
            ' next sale.
            Assert.Equal("CLIENTE TESTE VENDAS", varTela.lblCliente.Text)
            varTela.Close()
            Forms.f_Principal2.Close()
        End Using
        Assert.Equal(varAntes + 1, Consulta("Select Id from vendac Where CodigoCliente = '800001' and TotalVenda = 50").Rows.Count)
    End Sub

    ' Etiqueta de balança (prefixo BalancaPrefixo "2", 13 dígitos): os 7 primeiros são o código de
    ' barras do produto e os 5 seguintes o valor em centavos; a quantidade é valor / preço.
    <Fact>
    Public Sub Etiqueta_de_balanca_vira_quantidade_pelo_preco()
        Prepara()
        If Consulta("Select Id from produtos Where CodigoProduto = '800002'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, CodigoBarras, TipoItem, EstQuantidade_000001) values ('800002', 'PRODUTO PESADO VENDAS', 'KG', '20.00', '|2800002|', '00', '100')")
        End If
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
            Abre(varTela)
            ' "2800002015007": the first seven digits, 2800002, match the barcode seeded for
            ' 800002, and the next five, 01500, give 1500 cents = 15,00. The quantity is 15,00 /
            ' 20,00 = 0,75 and the total stays 15,00. The 13th digit does not enter the value.
            Digita(varTela, varTela.grdProd, 0, "CodBarras", "2800002015007")
            Assert.Equal("800002", varTela.grdProd.Rows(0).Cells("CodigoProduto").Value)
            ' The quantity is rounded to four places before comparison, so a value such as
            ' 0,75000001 from the division still matches.
            Assert.Equal(0.75, Math.Round(CDbl(varTela.grdProd.Rows(0).Cells("Quantidade").Value), 4))
            Assert.Equal("15,00", varTela.lblTotalFinal.Text)
            varTela.LblGravada.Visible = True
            varTela.Cancelar()
            varTela.Close()
            ' Na nova venda da troca também, e a etiqueta de 1,00 dá 1,00 / 20,00; "3*" antes do código dá a quantidade 3.
            Dim varTroca As f_Troca = Forms.f_Troca
            varTroca.Show()
            ' "2800002001000" carries 00100 = 1,00, so the quantity is 1,00 / 20,00 = 0,05.
            Digita(varTroca, varTroca.grdProd, 0, "CodBarras", "2800002001000")
            Assert.Equal(0.05, Math.Round(CDbl(varTroca.grdProd.Rows(0).Cells("Quantidade").Value), 4))
            ' Text before "*" is a quantity multiplier. "3*7890000800001" puts three units of
            ' 800001 in row 1.
            Digita(varTroca, varTroca.grdProd, 1, "CodBarras", "3*7890000800001")
            Assert.Equal({"800001", "3"}, {varTroca.grdProd.Rows(1).Cells("CodigoProduto").Value, varTroca.grdProd.Rows(1).Cells("Quantidade").Value})
            varTroca.Close()
            ' Na condicional, a etiqueta de exatamente 1,00 também vira quantidade: 1,00 / 20,00.
            Dim varCd As f_Condicional_Add = Forms.f_Condicional_Add
            Abre(varCd)
            ' The value part is again 00100 = 1,00. Only the 13th digit differs from the exchange
            ' case, and the Entregue quantity must still come out as 0,05, with a total of 1,00.
            Digita(varCd, varCd.grdProd, 0, "CodBarras", "2800002001002")
            Assert.Equal(0.05, Math.Round(CDbl(varCd.grdProd.Rows(0).Cells("Entregue").Value), 4))
            Assert.Equal("1,00", varCd.lblTotalFinal.Text)
            varCd.Close()
        End Using
    End Sub

    ' Dois orçamentos seguidos são dois registros e cada um volta com todos os seus itens.
    <Fact>
    Public Sub Dois_orcamentos_sao_dois_registros_e_voltam_com_os_itens()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            Abre(varOrc)
            Dim varIds As New List(Of String)
            ' Both budgets start with 800001. The second line differs: 800003 the first time,
            ' 800001 again the second. The first budget totals 85,50 and the second 20,00.
            For Each varSegundo As String In {"800003", "800001"}
                varOrc.txtCliente.Text = "800001"
                Evento(varOrc, "txtCliente_KeyPress", varOrc.txtCliente, New KeyPressEventArgs(Chr(13)))
                Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "800001")
                Digita(varOrc, varOrc.grdProd, 1, "CodigoProduto", varSegundo)
                varOrc.cmdGravar.PerformClick()
                ' The newest Id_Chave is read after each recording. Two different keys prove the
                ' second recording made a new row and did not rewrite the first.
                varIds.Add(Consulta("Select Id_Chave from orcamentoc Order by Id Desc").Rows(0)(0).ToString)
            Next
            Assert.NotEqual(varIds(0), varIds(1))
            varOrc.lblID.Text = varIds(0)
            ' Reopening the first budget must bring back both of its items and its 85,50 total,
            ' not the 20,00 of the one recorded last.
            varOrc.Procura_Orcamento()
            Assert.Equal("85,50", varOrc.lblTotalFinal.Text)
            Assert.Equal(2, varOrc.grdProd.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells("Descricao").FormattedValue) <> ""))
            varOrc.Close()
        End Using
    End Sub

    ' Orçamento e pré-venda reabertos (Consultar → Editar): o código do item, clicado, F2 e Enter, abre
    ' com o código e a linha fica; regravados, voltam com todos os itens.
    <Fact>
    Public Sub Orcamento_e_pre_venda_reabertos_editam_o_codigo_e_regravam_todos_os_itens()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            ' The same steps run on both screens, in order. Tela finds controls by name through
            ' Controls.Find, searching nested containers, so one body works for both form types.
            For Each varTela As Form In {Forms.f_Orcamento_Add, Forms.f_PVenda}
                Dim Tela = Function(varNome As String) CObj(varTela.Controls.Find(varNome, True)(0))
                Dim varGrade As DataGridView = Tela("grdProd")
                Abre(varTela)
                Digita(varTela, varGrade, 0, "CodigoProduto", "800001")
                Digita(varTela, varGrade, 1, "CodigoProduto", "800003")
                Tela("cmdGravar").PerformClick()
                ' The table prefix is chosen by screen type. Headers live in "<prefix>c" and items
                ' in "<prefix>i".
                Dim varTabela As String = If(TypeOf varTela Is f_PVenda, "pvenda", "orcamento")
                Dim varUltimo As DataRow = Consulta("Select Id, Id_Chave from " & varTabela & "c Order by Id Desc").Rows(0)
                Tela("cmdConsulta").PerformClick()
                Dim varDet As DataGridView = Tela("grdDet")
                ' The query grid's Id column may show either the numeric Id or the Id_Chave, so
                ' the row is matched against both values of the newest header.
                varDet.CurrentCell = varDet.Rows.Cast(Of DataGridViewRow).First(Function(x) {varUltimo("Id").ToString, varUltimo("Id_Chave").ToString}.Contains(CStr(x.Cells("Id").FormattedValue))).Cells("Id")
                Tela("cmdEditar").PerformClick()
                varGrade.CurrentCell = varGrade.Rows(0).Cells("CodigoProduto")
                ' BeginEdit(True) opens the editor on the product code with its text selected. The
                ' editor text must still be the loaded code, 800001.
                varGrade.BeginEdit(True)
                Assert.Equal("800001", varGrade.EditingControl.Text)
                varGrade.EndEdit()
                Tela("cmdGravar").PerformClick()
                ' After recording again, the header must still have both of its items under "VDC-"
                ' plus its key.
                Assert.Equal(2, Consulta("Select Id from " & varTabela & "i Where Id_Referencia = @p0", "VDC-" & varUltimo("Id_Chave").ToString).Rows.Count)
                varTela.Close()
            Next
        End Using
    End Sub

    ' Operações realizadas → Abrir: a venda volta à tela de venda com todos os seus itens.
    <Fact>
    Public Sub Venda_aberta_nas_operacoes_realizadas_volta_com_todos_os_itens()
        Prepara()
        ' Any sale left with key 8000035 by an earlier run is deleted first, items before header,
        ' so the inserts below do not collide.
        Executa("delete from vendai where Id_Referencia = 'VDC-8000035'; delete from vendac where Id_Chave = '8000035'")
        ' The header is inserted through Consulta so its placeholders can be filled: @p0 gets the
        ' store code, @p1 today's date as yyyy-MM-dd, and @p2 the same date as yyyyMMdd. Both date
        ' columns get @p1, so the sale is dated today.
        Consulta("insert into vendac (Id_Chave, Cabin_Usu, CodigoLoja, CodigoCliente, NomeCliente, CodigoVendedor, CodigoTipoVenda, DataOperacao, Data, DataIND, HoraTXT, Situacao, SituacaoNF, TotalVenda, Desconto, N_ChaveNFCe) values ('8000035', '001 - ADMINISTRADOR', @p0, '800001', 'CLIENTE TESTE VENDAS', '001', '001', @p1, @p1, @p2, '10:00:00', '1', '00', 85.5, 0, '')",
                 BancoDados.varVG_Empresa.CodigoLoja, Format(Date.Today, "yyyy-MM-dd"), Format(Date.Today, "yyyyMMdd"))
        ' Two items, 10 and 75,5, match the header's TotalVenda of 85,5.
        Executa("insert into vendai (Id_Referencia, Item, CodigoProduto, Quantidade, ValorUnitario, Subtotal) values ('VDC-8000035', 1, '800001', 1, 10, 10), ('VDC-8000035', 2, '800003', 1, 75.5, 75.5)")
        Using r As New Respostas(DialogResult.Yes)
            Forms.f_MenuConsultas.Show()
            Forms.f_MenuConsultas.cmdVendas.PerformClick()
            Dim varCons As f_Vendas_ConsE = Forms.f_Vendas_ConsE
            ' The seeded sale is found in the query grid by its Id column text, 8000035. First
            ' throws if the list does not include it.
            varCons.grdDet.CurrentCell = varCons.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Id").FormattedValue) = "8000035").Cells("Id")
            varCons.cmdAbrir.PerformClick()
            ' Only rows with a description are compared, which leaves out the empty new row. The
            ' codes are sorted, so the assert does not depend on the order of the loaded rows.
            Assert.Equal({"800001", "800003"}, Forms.f_Vendas_Add.grdProd.Rows.Cast(Of DataGridViewRow).Where(Function(x) CStr(x.Cells("Descricao").FormattedValue) <> "").Select(Function(x) CStr(x.Cells("CodigoProduto").FormattedValue)).OrderBy(Function(x) x))
            ' Venda apagada depois de listada (outro terminal): abri-la de novo deixa a tela vazia.
            Executa("delete from vendai where Id_Referencia = 'VDC-8000035'; delete from vendac where Id_Chave = '8000035'")
            ' The query grid still lists the deleted sale. Opening it must leave the sales screen
            ' with a zero total and not fail.
            varCons.cmdAbrir.PerformClick()
            Assert.Equal("0,00", Forms.f_Vendas_Add.lblTotalFinal.Text)
            ' Cancelar runs before Close, so the empty reopened sale is discarded.
            Forms.f_Vendas_Add.Cancelar()
            Forms.f_Vendas_Add.Close()
            varCons.Close()
            Forms.f_MenuConsultas.Close()
        End Using
    End Sub

    ' Quantidade numa linha sem produto: a linha sai depois do fim da edição, e a tela segue aberta.
    <Fact>
    Public Sub Linha_sem_produto_sai_sem_encerrar_o_programa()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            Abre(varOrc)
            Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "800001")
            ' The quantity goes into row 1, which has no product. After the edit ends, that row
            ' must be removed, leaving one real row and the 10,00 total, with the screen still
            ' visible.
            Digita(varOrc, varOrc.grdProd, 1, "Quantidade", "2")
            ' DoEvents runs the row removal, which happens after the end-edit handler has
            ' returned.
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal(1, varOrc.grdProd.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
            Assert.Equal("10,00", varOrc.lblTotalFinal.Text)
            Assert.True(varOrc.Visible)
            varOrc.Close()
        End Using
    End Sub

    ' Venda sem pagamento é recusada, mesmo com outra aba à mostra (o "Documento" troca a aba).
    <Fact>
    Public Sub Venda_sem_pagamento_e_recusada()
        Prepara()
        ' The count covers every sale, with no client filter, because this sale is recorded
        ' without one.
        Dim varAntes As Integer = Consulta("Select Id from vendac").Rows.Count
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
            Abre(varTela)
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "800001")
            ' The payment screen is made to show 10,00 still to pay, so recording must refuse the
            ' sale.
            Forms.f_Pagamentos.lblValorPagar.Text = "10,00"
            ' Tab index 2 is selected before recording, so the refusal is checked when another tab
            ' is showing.
            varTela.tab1.SelectedIndex = 2
            varTela.cmdGravar.PerformClick()
            Assert.Contains("Pagamento não finalizado.", r.Textos)
            ' LblGravada is made visible so the screen can be closed. No sale must have been
            ' added.
            varTela.LblGravada.Visible = True
            varTela.Close()
        End Using
        Assert.Equal(varAntes, Consulta("Select Id from vendac").Rows.Count)
    End Sub

    ' A condicional gravada aparece na consulta com o filtro que ela abre (cabin_data do mês) e, aberta por
    ' ela (duplo clique → Abrir) numa tela nova, mostra os itens: o Activated que o Mono dá depois de Show
    ' não apaga o que a consulta carregou.
    <Fact>
    Public Sub Condicional_gravada_aparece_na_consulta_e_abre_com_os_itens()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varCd As f_Condicional_Add = Forms.f_Condicional_Add
            Abre(varCd)
            varCd.txtCliente.Text = "800001"
            Evento(varCd, "txtCliente_KeyPress", varCd.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varCd, varCd.grdProd, 0, "CodigoProduto", "800003")
            Digita(varCd, varCd.grdProd, 0, "Entregue", "1")
            varCd.cmdGravar.PerformClick()
            Dim varId As String = Consulta("Select Id_Chave from condicionalc Order by Id Desc").Rows(0)(0).ToString
            varCd.Close()
            Dim varCons As f_Condicional_ConsE = Forms.f_Condicional_ConsE
            varCons.Show()
            ' Show fills the query grid with its default filter. The new consignment must appear
            ' in it exactly once, matched on the IdChave column.
            Assert.Equal(1, varCons.grdDet.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells("IdChave").Value) = varId))
            varCons.grdDet.CurrentCell = varCons.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("IdChave").Value) = varId).Cells("CodigoCliente")
            ' Abrir loads the chosen consignment into the default instance of the consignment
            ' screen, which is read again from Forms.
            varCons.cmdAbrir.PerformClick()
            varCd = Forms.f_Condicional_Add
            ' Activated is raised by hand after the load. The asserts then prove the activation
            ' handler keeps what Abrir loaded: the key, item 800003 and the 75,50 total.
            Evento(varCd, "f_Condicional_Add_Activated", varCd, EventArgs.Empty)
            Assert.Equal(varId, varCd.lblID.Text)
            Assert.Equal("800003", varCd.grdProd.Rows(0).Cells("CodigoProduto").FormattedValue)
            Assert.Equal("75,50", varCd.lblTotalFinal.Text)
            varCd.Close()
            varCons.Close()
        End Using
    End Sub

    ' Responde à procura (f_FindGeral) que a ação abre: procura varTexto e confirma a primeira linha achada.
    Private Sub Escolhe_na_Procura(ByVal varTexto As String, ByVal varAcao As Action)
        ' The timer ticks every 50 ms on the UI thread, so a tick can answer the search window
        ' while the action is still running. Disposing the timer at the end of the Using stops it
        ' if the window never appeared.
        Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler varRelogio.Tick, Sub()
                                            If Forms.f_FindGeral.Visible Then
                                                ' The timer stops before the window is filled, so a
                                                ' later tick cannot answer the same search a second
                                                ' time.
                                                varRelogio.Stop()
                                                Forms.f_FindGeral.txtProcurar.Text = varTexto
                                                ' The first row is taken right after the search text
                                                ' is set. The grid's first result is whatever it
                                                ' lists once that text is in place.
                                                Forms.f_FindGeral.grd1.CurrentCell = Forms.f_FindGeral.grd1.Rows(0).Cells("Codigo")
                                                Forms.f_FindGeral.Confirma_Codigo()
                                            End If
                                        End Sub
            ' The timer starts before the action, so it is already running when the search window
            ' opens.
            varRelogio.Start()
            varAcao()
        End Using
    End Sub

    ' Compra: o produto escolhido na procura (cmdProdutosFind) entra na grade ainda vazia; o escolhido depois entra noutra linha.
    <Fact>
    Public Sub Procura_de_produto_da_compra_poe_o_produto_na_grade()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Forms.f_Compras_Add
            varTela.Show()
            ' Cancelar clears the purchase screen first, so the first product found must land in
            ' row 0 of an empty grid.
            varTela.cmdCancelar.PerformClick()
            Escolhe_na_Procura("SEGUNDO PRODUTO VENDAS", Sub() varTela.cmdProdutosFind.PerformClick())
            Assert.Equal("800003", varTela.grdProd.Rows(0).Cells("CodigoProduto").FormattedValue)
            Assert.Equal("SEGUNDO PRODUTO VENDAS", varTela.grdProd.Rows(0).Cells("Descricao").FormattedValue)
            ' The second product found must go to a new row after 800003, not replace it.
            Escolhe_na_Procura("PRODUTO TESTE VENDAS", Sub() varTela.cmdProdutosFind.PerformClick())
            Assert.Equal({"800003", "800001"}, varTela.grdProd.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells("CodigoProduto").FormattedValue.ToString).ToArray)
            varTela.Close()
        End Using
    End Sub

    ' Compra pelo XML com dois itens: numerados 1 e 2, com a série da nota e o vínculo com chave.
    <Fact>
    Public Sub Compra_pelo_XML_numera_os_itens_e_guarda_a_serie()
        Prepara()
        ' The invoice number is random, so runs do not collide in fiscalc. Random.Next excludes
        ' its upper bound, so the number stays within six digits.
        Dim varNF As String = CStr(New Random().Next(100000, 999999))
        Dim varDet As String = ""
        ' Each entry is item number, supplier product code and barcode. The barcodes are those
        ' seeded for 800001 and 800003.
        For Each varItem As String() In {New String() {"1", "X-1", "7890000800001"}, New String() {"2", "X-3", "7890000800033"}}
            varDet &= "<det nItem=""" & varItem(0) & """><prod><cProd>" & varItem(1) & "</cProd><cEAN>" & varItem(2) & "</cEAN><xProd>ITEM " & varItem(1) & "</xProd><NCM>22021000</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>5.00</vUnCom><vProd>10.00</vProd><indTot>1</indTot></prod>" &
                "<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><vBC>10.00</vBC><pICMS>18.00</pICMS><vICMS>0.00</vICMS></ICMS00></ICMS><PIS><PISAliq><CST>01</CST><vPIS>0.00</vPIS></PISAliq></PIS><COFINS><COFINSAliq><CST>01</CST><vCOFINS>0.00</vCOFINS></COFINSAliq></COFINS></imposto></det>"
        Next
        ' The XML is written to the temp folder under a name that includes the invoice number.
        Dim varXML As String = Path.Combine(Path.GetTempPath, "compra-vendas-" & varNF & ".xml")
        File.WriteAllText(varXML, "<?xml version=""1.0"" encoding=""UTF-8""?><nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe3526126100000000010055003000" & varNF & "1000000010"" versao=""4.00"">" &
            "<ide><cUF>35</cUF><natOp>VENDA</natOp><mod>55</mod><serie>3</serie><nNF>" & varNF & "</nNF><dhEmi>2026-12-01T10:00:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
            "<emit><CNPJ>80006100000106</CNPJ><xNome>FORNECEDOR VENDAS</xNome><enderEmit><xLgr>RUA</xLgr><nro>1</nro><xBairro>B</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><UF>SP</UF></enderEmit><IE>1</IE><CRT>3</CRT></emit>" &
            "<dest><CNPJ>11222333000181</CNPJ><xNome>EMPRESA TESTE LTDA</xNome></dest>" & varDet & "<total><ICMSTot><vBC>20.00</vBC><vICMS>0.00</vICMS><vProd>20.00</vProd><vNF>20.00</vNF></ICMSTot></total></infNFe></NFe></nfeProc>")
        ' A supplier record is seeded with the same CNPJ as the XML issuer, formatted, before the
        ' import runs.
        If Consulta("Select Id from clientes Where Codigo = '800061'").Rows.Count = 0 Then
            Executa("Insert into clientes (Ativo, Codigo, Nome, CPF, UF, TipoCF) values ('1', '800061', 'FORNECEDOR VENDAS', '80.006.100/0001-06', 'SP', '|C0||F1|')")
        End If
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Forms.f_Compras_Add
            varTela.Show()
            System.Windows.Forms.Application.DoEvents()
            ' Processa_XML is private and takes the file path. Called before Gravar, it loads the
            ' invoice into the screen.
            Evento(varTela, "Processa_XML", varXML)
            varTela.cmdGravar.PerformClick()
            varTela.Close()
        End Using
        ' The recorded purchase is found by its random number, and the series from the XML must be
        ' stored as "3".
        Dim varNota As DataRow = Consulta("Select * from fiscalc Where TipoOperacao = 'Compra' and NumeroNFe = @p0", varNF).Rows(0)
        Assert.Equal("3", varNota("SerieNFe").ToString)
        ' Items are linked with the "NFC-" prefix and must be numbered 1 and 2 in order.
        Dim varItens As DataTable = Consulta("Select Item from fiscali Where Id_Referencia = @p0 Order by Item", "NFC-" & varNota("Id_Chave").ToString)
        Assert.Equal({"1", "2"}, varItens.Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        ' Supplier code links for X-1 and X-3 must all carry a key. A count of zero means no link
        ' was stored with an empty or null Id_Chave.
        Assert.Equal(0, Consulta("Select Id from produtos_fornecedores Where CodigoProdutoFornecedor in ('X-1', 'X-3') and (Id_Chave is null or Id_Chave = '')").Rows.Count)
    End Sub

    ' Procura de profissão do cadastro de clientes: as profissões já gravadas, a escolhida vai para o campo.
    <Fact>
    Public Sub Profissao_escolhida_na_procura_vai_para_o_cadastro()
        Prepara()
        ' The client is given a profession, so the search lists at least one recorded profession
        ' that starts with "ENFERM".
        Executa("Update clientes set Profissao = 'ENFERMEIRA' Where Codigo = '800001'")
        Dim varTela As f_Clientes_Cad = Forms.f_Clientes_Cad
        varTela.Show()
        ' The profession button sits on a tab, so its Click handler is invoked directly instead of
        ' calling PerformClick on the button.
        Escolhe_na_Procura("ENFERM", Sub() Evento(varTela, "cmdProfissao_Click", varTela.cmdProfissao, EventArgs.Empty)) ' o botão fica numa aba
        Assert.Equal("ENFERMEIRA", varTela.txtProfissao.Text)
        varTela.Close()
    End Sub

End Class
