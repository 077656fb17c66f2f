Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports ZenteVio.My.MyProject

' Impressão da venda (f_Vendas_Add.cmdImprimir → ImprimeDocumento) por tipo de documento, cancelamento
' de venda gravada com autorização e troca (f_Troca). Produto e cliente 400001 deste arquivo.
Public Class SalesPrintTests

    ''' <summary>
    ''' Prepares the state every test needs. It starts the program, signs the screens in as user 001
    ''' and creates the connector folders. It then makes sure the products 400001 to 400003 and the
    ''' customer 400001 exist, inserting each row only when it is absent, so repeated runs against
    ''' the same database reuse the rows instead of duplicating them.
    ''' </summary>
    Private Sub Prepara()
        ' With pt-BR the screens and CDbl use a decimal comma, so a typed "20,00" reads as twenty
        ' and an empty total reads back as "0,00"; the assertions on screen totals depend on this.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        ' The screens read the current user from these two labels on f_Principal; the cancellation
        ' test switches them to 401 and puts 001 back in its Finally.
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        ' Como em FiscalJobsTests: as pastas do conector (no Mono, C: fica na pasta de trabalho).
        Directory.CreateDirectory(Path.Combine(Conector(), "Entrada", "erros"))
        ' Only the Saida folder is made here; the Arquivos subfolders are created by the tests
        ' that write into them.
        Directory.CreateDirectory(Path.Combine(Conector(), "Saida"))
        ' Blanks the VendaTipoDocumentoPadrao setting for the current store before any sale screen
        ' opens, so every test starts from the same value whatever an earlier run left.
        BancoDados.Config_VeltaTia("VendaTipoDocumentoPadrao", "", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
        ' Price 10.00 makes every unit add exactly 10 to a total: quantity 2 gives the 20,00 paid
        ' in the first test, 3 gives 30,00, 4 gives 40,00. The stock column starts at 100, and the
        ' stock assertions compare against it.
        If Consulta("Select Id from produtos Where CodigoProduto = '400001'").Rows.Count = 0 Then
            Consulta("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, CodigoBarras, TipoItem, NCM_SH, EstQuantidade_000001) values ('400001', 'PRODUTO TESTE IMPRESSAO', 'UN', '10.00', '|7890000400001|', '00', '6109.10.00', '100')")
        End If
        ' Products 400002 and 400003 have the same price as 400001 and are only sold by the
        ' exchange test, which needs three different items.
        For Each varCodigo As String In {"400002", "400003"}
            ' The code goes in as a parameter, and the description is built from it, e.g. "PRODUTO
            ' TROCA 400002".
            If Consulta("Select Id from produtos Where CodigoProduto = @p0", varCodigo).Rows.Count = 0 Then Consulta("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, TipoItem, NCM_SH, EstQuantidade_000001) values (@p0, @p1, 'UN', '10.00', '00', '6109.10.00', '100')", varCodigo, "PRODUTO TROCA " & varCodigo)
        Next
        ' The customer's CPF reappears, digits only, as the recipient in the XML that the
        ' duplicate-NF-e test writes, so the two must stay the same number.
        If Consulta("Select Id from clientes Where Codigo = '400001'").Rows.Count = 0 Then
            Consulta("Insert into clientes (Codigo, Nome, CPF, UF, Municipio, Endereco, Numero, Bairro, LimiteCredito) values ('400001', 'CLIENTE TESTE IMPRESSAO', '529.982.247-25', 'SP', 'SAO PAULO', 'RUA B', '4', 'CENTRO', '1000')")
        End If
    End Sub

    ''' <summary>
    ''' Invokes a method by name through reflection, Private ones included, so a test can run an
    ''' event handler the way the form would. varArgs must match the method's parameters in count
    ''' and order, e.g. the sender and an EventArgs for a handler, or a single number for
    ''' Trata_Duplicidade.
    ''' </summary>
    Private Sub Evento(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object)
        varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(varTela, varArgs)
    End Sub

    ''' <summary>
    ''' Types one value into a grid cell the way a user would, leaving the form to react as it does
    ''' after real typing.
    ''' </summary>
    Private Sub Digita(ByVal varTela As Form, ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String, ByVal varValor As String)
        ' When the target row is the grid's empty placeholder row, a real row is added first, so
        ' the value lands in a row that is kept.
        If varGrade.Rows(varLinha).IsNewRow Then varGrade.Rows.Add()
        varGrade.CurrentCell = varGrade.Rows(varLinha).Cells(varColuna)
        ' When the cell is already open for editing, the editor's text is set as well, so the
        ' editor and the cell hold the same value.
        If varGrade.IsCurrentCellInEditMode Then varGrade.EditingControl.Text = varValor
        varGrade.Rows(varLinha).Cells(varColuna).Value = varValor
        ' Setting Value from code does not raise CellEndEdit. The form's handler, found as the
        ' grid's name plus "_CellEndEdit", is therefore invoked directly, with the column index
        ' and row, so the product lookup or recalculation runs.
        Evento(varTela, varGrade.Name & "_CellEndEdit", varGrade, New DataGridViewCellEventArgs(varGrade.Columns(varColuna).Index, varLinha))
    End Sub

    ' Abre a venda do cliente 400001 com varQtd do produto 400001, no documento varTipo, e paga em
    ' dinheiro pelo F6 (pagar e imprimir): o pagamento completo dispara cmdImprimir.
    Private Function Vende(ByVal varTipo As Integer, ByVal varQtd As String) As f_Vendas_Add
        ' Assigning Nothing to a My.Forms default instance drops it, and the next read creates a
        ' new form; each sale therefore starts empty. f_Pagamentos is reset too, because the
        ' payment step reaches it through Forms.
        Forms.f_Vendas_Add = Nothing
        Forms.f_Pagamentos = Nothing
        Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
        ' Show followed by DoEvents lets Load run. Activated is then called by hand, because a
        ' window opened during a test run is not sure to be activated.
        varTela.Show()
        System.Windows.Forms.Application.DoEvents()
        Evento(varTela, "f_Vendas_Add_Activated", varTela, EventArgs.Empty)
        ' Indices used in this class: 0 for NFC-e, 1 for NF-e and 3 for Talão Manual.
        varTela.cboTipoNF.SelectedIndex = varTipo
        varTela.txtCliente.Text = "400001"
        ' Enter (character 13) in the customer box is what loads customer 400001 into the sale
        ' before the items are typed.
        Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
        Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "400001")
        Digita(varTela, varTela.grdProd, 0, "Quantidade", varQtd)
        Return varTela
    End Function

    ''' <summary>
    ''' Opens the payment screen from the sale, marks its follow-up command as "Imprimir" and
    ''' confirms the cash amount with Enter. DoEvents then lets pending window messages run before
    ''' the caller's assertions; varValor must be written with a decimal comma.
    ''' </summary>
    Private Sub Paga_e_Imprime(ByVal varTela As f_Vendas_Add, ByVal varValor As String)
        varTela.cmdPagamento.PerformClick()
        Forms.f_Pagamentos.LblComando.Text = "Imprimir"
        Forms.f_Pagamentos.txtDinheiro.Text = varValor
        Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The connector folders live in a folder named "C:" inside the working directory, e.g. /w
    ''' gives /w/C:/VeltaTia/Conector. Prepara and every handler that answers for the connector
    ''' build their paths from here.
    ''' </summary>
    Private Function Conector() As String
        Return Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "Conector")
    End Function

    ' NFC-e sem resposta do conector: o pedido vai para a Entrada, a espera acaba (sem internet, 4 s),
    ' a venda fica gravada em contingência ("CT") e a tela é limpa.
    <Fact>
    Public Sub NFCe_sem_resposta_do_conector_grava_a_venda_em_contingencia()
        Prepara()
        ' The request names and texts are collected inside the timer handler, because it runs
        ' while the sale is still waiting, and they are asserted only after Paga_e_Imprime
        ' returns.
        Dim varPedidos As New List(Of String), varConteudos As New List(Of String)
        ' Each test runs its screens inside Respostas with DialogResult.Yes, and later asserts on
        ' the message texts it gathered in Textos.
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Vende(0, "2")
            varTela.chkOffLine.Checked = False
            ' Com VendaImprimeCompRetirada o comprovante de retirada sai antes da NFC-e.
            BancoDados.Config_VeltaTia("VendaImprimeCompRetirada", "1", False, True, "*", "")
            ' A Windows Forms timer ticks on the UI thread, so this handler runs only while the
            ' screen under test pumps messages during its wait. In this test it never writes an
            ' answer; it only records each new request file.
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler varRelogio.Tick, Sub()
                                                For Each varPedido As String In Directory.GetFiles(Path.Combine(Conector(), "Entrada"), "NFCe-*.xml")
                                                    ' The Contains check keeps a file seen on several
                                                    ' ticks from being added twice; Assert.Single below
                                                    ' depends on this.
                                                    If Not varPedidos.Contains(varPedido) Then varPedidos.Add(varPedido) : varConteudos.Add(File.ReadAllText(varPedido))
                                                Next
                                            End Sub
                varRelogio.Start()
                Try
                    ' The Finally turns VendaImprimeCompRetirada off again even when the sale
                    ' throws, since the setting stays in the database after this test.
                    Paga_e_Imprime(varTela, "20,00")
                Finally
                    BancoDados.Config_VeltaTia("VendaImprimeCompRetirada", "0", False, True, "*", "")
                End Try
            End Using
            Assert.Contains("PRODUTO TESTE IMPRESSAO", File.ReadAllText(Path.Combine(AFuncoes.App_Path, "Relatorios", "Fiscal", "Rel-CompRetirada.html"), System.Text.Encoding.Default))
            ' Every test sells to customer 400001 and treats the highest Id as the sale it just
            ' made, so the tests must not run at the same time as other work writing sales for
            ' that customer.
            Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
            Assert.Equal(20.0, CDbl(varVenda("TotalVenda")))
            Assert.Equal("CT", varVenda("SituacaoNF").ToString)
            ' Only one NFC-e request was written, even though the pickup receipt printed first.
            Assert.Single(varPedidos)
            ' O pedido NFCe-<número>-<série>.xml tem o número que a venda guardou.
            Assert.Equal("NFCe-" & varVenda("N_CupomFiscal").ToString & "-" & varVenda("NumeroSerie").ToString & ".xml", Path.GetFileName(varPedidos(0)))
            Dim varXML As String = varConteudos(0)
            Assert.Contains("<mod>65</mod>", varXML)
            Assert.Contains("PRODUTO TESTE IMPRESSAO", varXML)
            ' A zero total shows the screen was cleared for the next sale after the sale was
            ' recorded.
            Assert.Equal("0,00", varTela.lblTotalFinal.Text)
            varTela.Close()
        End Using
    End Sub

    ' NFC-e autorizada: a resposta do conector (dada aqui no lugar dele, com o XML autorizado em
    ' Arquivos\XML) leva à impressão HTML pelo modelo Relatorios\Fiscal\NFCe.html; a venda guarda
    ' número, chave e retorno 100, e o próximo número avança.
    <Fact>
    Public Sub NFCe_autorizada_imprime_o_cupom_HTML_e_avanca_a_numeracao()
        Prepara()
        ' Autoriza_NFCe writes the authorized XML into this folder, which must exist before the
        ' first tick.
        Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "XML"))
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Vende(0, "3")
            ' The number shown before payment is the one the emitted NFC-e and the saved sale must
            ' carry.
            Dim varNumero As String = varTela.LblProximaNFCe.Text
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                ' Here the timer answers every NFC-e request as authorized with code 100 instead
                ' of only recording it.
                AddHandler varRelogio.Tick, AddressOf Autoriza_NFCe
                varRelogio.Start()
                Paga_e_Imprime(varTela, "30,00")
            End Using
            Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
            Assert.Equal("100", varVenda("CodigoRetornoSEFAZ").ToString)
            Assert.Equal("00", varVenda("SituacaoNF").ToString)
            ' The sale keeps the number shown on the screen before payment, with no other number
            ' taken in between.
            Assert.Equal(varNumero, varVenda("N_CupomFiscal").ToString)
            Dim varHTML As String = File.ReadAllText(Path.Combine(AFuncoes.App_Path, "Relatorios", "Fiscal", "Rel-NFCe.html"))
            Assert.Contains("PRODUTO TESTE IMPRESSAO", varHTML)
            ' O número é da loja (outras execuções podem usá-lo ao mesmo tempo): só pode ter avançado.
            Assert.True(CDbl(varTela.LblProximaNFCe.Text) > CDbl(varNumero))
            ' "Atualizar nº" sem NFC-e da série em FiscalC: avisa que não pôde verificar.
            Evento(varTela, "cmdNFCePN_Click", varTela.cmdNFCePN, EventArgs.Empty)
            Assert.Contains("Não foi possível verificar a numeração.", r.Textos)
            varTela.Close()
        End Using
    End Sub

    ' Venda na tela nova (f_VendasPI, filha de f_Principal2) paga e emitida (cmdImprimir): a NFC-e leva
    ' o próximo número, a venda o guarda com o retorno 100 e a numeração avança.
    <Fact>
    Public Sub NFCe_da_tela_nova_sai_com_o_proximo_numero()
        ' Follows the same path as the f_Vendas_Add test, but on the child screen opened inside
        ' f_Principal2.
        Prepara()
        Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "XML"))
        Using r As New Respostas(DialogResult.Yes)
            Forms.f_Pagamentos = Nothing
            ' Instância própria: a filha fechada continua viva e levaria o tipo de documento a outros testes.
            Dim varTela As New f_VendasPI
            Forms.f_Principal2.Show()
            ' openChildForm places the new screen in f_Principal2 as f_Principal2 itself does.
            ' DoEvents lets the opening work run before the fields are filled.
            FuncoesForm.openChildForm(varTela)
            System.Windows.Forms.Application.DoEvents()
            varTela.cboTipoNF.SelectedIndex = 0
            varTela.txtCliente.Text = "400001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "400001")
            Digita(varTela, varTela.grdProd, 0, "Quantidade", "3")
            ' Read after the items are typed and before payment: this is the number the emission
            ' must use.
            Dim varNumero As String = varTela.LblProximaNFCe.Text
            ' In this screen, payment and emission are separate steps. The cash payment is
            ' confirmed first, and cmdImprimir_Click, which is public here, then emits the NFC-e.
            varTela.btnPagamento.PerformClick()
            Forms.f_Pagamentos.txtDinheiro.Text = "30,00"
            Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler varRelogio.Tick, AddressOf Autoriza_NFCe
                ' The timer starts before the emission call, so the request that the call writes
                ' is answered while the call waits.
                varRelogio.Start()
                varTela.cmdImprimir_Click(varTela.cmdImprimir, EventArgs.Empty)
            End Using
            Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
            Assert.Equal(varNumero, varVenda("N_CupomFiscal").ToString)
            Assert.Equal("100", varVenda("CodigoRetornoSEFAZ").ToString)
            Assert.True(CDbl(varTela.LblProximaNFCe.Text) > CDbl(varNumero))
            ' Atualizar a numeração numa série ainda sem NFC-e avisa que não pôde verificá-la.
            Dim varSerie As String = BancoDados.varGSerieNFCe
            ' varGSerieNFCe is shared program state, so it is changed only around this click and
            ' restored in the Finally, even if the click throws.
            BancoDados.varGSerieNFCe = "899"
            Try
                Evento(varTela, "cmdNFCePN_Click", varTela.cmdNFCePN, EventArgs.Empty)
            Finally
                BancoDados.varGSerieNFCe = varSerie
            End Try
            Assert.Contains("Não foi possível verificar a numeração.", r.Textos)
            varTela.grdProd.EndEdit() ' a edição que a tela abre fecha antes do Dispose
            varTela.Close()
            Forms.f_Principal2.Close()
        End Using
    End Sub

    ' Como o Conector: cada pedido de NFC-e em Entrada sai autorizado (o XML em Arquivos\XML e o retorno 100 em Saida).
    Private Sub Autoriza_NFCe()
        ' Example: the request NFCe-000123-1.xml splits on "-" into NFCe, 000123 and 1.xml, so
        ' varNum is "000123". The request is deleted so that it is answered only once, even across
        ' later ticks.
        For Each varPedido As String In Directory.GetFiles(Path.Combine(Conector(), "Entrada"), "NFCe-*.xml")
            Dim varNum As String = Path.GetFileName(varPedido).Split("-"c)(1)
            File.Delete(varPedido)
            ' The authorized XML keeps the request's file name and is written before the return
            ' file, so it is already in place when the screen reads the return.
            File.WriteAllText(Path.Combine(Conector(), "Arquivos", "XML", Path.GetFileName(varPedido)), NFCeAutorizada(varNum))
            ' The return names model 65, the same number and situation code 100, which the tests
            ' expect the sale to store as CodigoRetornoSEFAZ.
            File.WriteAllText(Path.Combine(Conector(), "Saida", "Retorno-" & varNum & ".xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>" & varNum & "</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao></Documento>")
        Next
    End Sub

    ''' <summary>
    ''' Builds an authorized NFC-e document for the given number, with the number placed in both the
    ''' access key and nNF.
    ''' </summary>
    Private Function NFCeAutorizada(ByVal varNum As String) As String
        ' Example: varNum "000123" goes through CDbl and Format to 000000123, the nine digits
        ' placed between the fixed start and end of the key.
        Dim varChave As String = "3526121122233300018165001" & Format(CDbl(varNum), "000000000") & "1400000019"
        ' nNF is written as CDbl(varNum), so leading zeros drop (000123 becomes 123). The single
        ' item is three units of 400001 at 10, for a total of 30, and its description is what the
        ' tests look for in the printed HTML.
        Return "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe" & varChave & "'>" &
            "<ide><cUF>35</cUF><cNF>40000001</cNF><natOp>VENDA</natOp><mod>65</mod><serie>1</serie><nNF>" & CDbl(varNum) & "</nNF><dhEmi>2026-12-14T10:00:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
            "<emit><CNPJ>11222333000181</CNPJ><xNome>EMPRESA TESTE LTDA</xNome></emit>" &
            "<det nItem='1'><prod><cProd>400001</cProd><xProd>PRODUTO TESTE IMPRESSAO</xProd><NCM>61091000</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>3.0000</qCom><vUnCom>10.00</vUnCom><vProd>30.00</vProd></prod></det>" &
            "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vProd>30.00</vProd><vDesc>0.00</vDesc><vNF>30.00</vNF></ICMSTot></total>" &
            "<pag><detPag><tPag>01</tPag><vPag>30.00</vPag></detPag></pag></infNFe></NFe>" &
            "<protNFe versao='4.00'><infProt><chNFe>" & varChave & "</chNFe><dhRecbto>2026-12-14T10:00:05-03:00</dhRecbto><nProt>135260000040001</nProt><cStat>100</cStat></infProt></protNFe></nfeProc>"
    End Function

    ' NF-e (modelo 55): o pedido NFe-<número>.xml vai para a Entrada; com a resposta 100 e o PDF que
    ' o conector deixa em Arquivos\PDF, a venda guarda N_NFe e retorno 100 e a tela é limpa.
    <Fact>
    Public Sub NFe_autorizada_grava_numero_e_retorno()
        Prepara()
        ' The handler below writes the printed document into Arquivos\PDF, so the folder is
        ' created first.
        Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "PDF"))
        Dim varPedidos As New List(Of String)
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Vende(1, "1")
            ' The NF-e number shown before payment, which the sale must keep in N_NFe.
            Dim varNumero As String = varTela.LblProximaNFe.Text
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler varRelogio.Tick, Sub()
                                                For Each varPedido As String In Directory.GetFiles(Path.Combine(Conector(), "Entrada"), "NFe-*.xml")
                                                    ' Example: NFe-000045.xml has no series part, so the
                                                    ' name without its extension splits into NFe and
                                                    ' 000045.
                                                    Dim varNum As String = Path.GetFileNameWithoutExtension(varPedido).Split("-"c)(1)
                                                    ' The text is kept before the file is deleted, so
                                                    ' the model-55 check below can read it.
                                                    varPedidos.Add(File.ReadAllText(varPedido))
                                                    File.Delete(varPedido)
                                                    ' Writes a four-byte file under the name
                                                    ' nfe-<number>-1.pdf, so that the emission finds the
                                                    ' printed document this test expects from the
                                                    ' connector.
                                                    File.WriteAllBytes(Path.Combine(Conector(), "Arquivos", "PDF", "nfe-" & varNum & "-1.pdf"), {37, 80, 68, 70})
                                                    File.WriteAllText(Path.Combine(Conector(), "Saida", "Retorno-" & varNum & ".xml"), "<Documento><DocModelo>55</DocModelo><DocNumero>" & varNum & "</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao></Documento>")
                                                Next
                                            End Sub
                varRelogio.Start()
                Paga_e_Imprime(varTela, "10,00")
            End Using
            ' On failure, the message joins every text the screens showed, which tells why no NF-e
            ' request was written.
            Assert.True(varPedidos.Count = 1, String.Join(" | ", r.Textos))
            Assert.Contains("<mod>55</mod>", varPedidos(0))
            Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
            Assert.Equal(10.0, CDbl(varVenda("TotalVenda")))
            Assert.Equal("100", varVenda("CodigoRetornoSEFAZ").ToString)
            Assert.Equal(varNumero, varVenda("N_NFe").ToString)
            Assert.Equal("0,00", varTela.lblTotalFinal.Text)
            varTela.Close()
        End Using
    End Sub

    ' NF-e em duplicidade (539): a tela consulta o número na SEFAZ (pedido Cons-NFe-<número>-1.xml) e,
    ' sendo a nota do mesmo cliente e total, guarda na venda desse número o que a consulta disse:
    ' cancelada (101) fica cancelada (Situacao 2) e denegada (110) fica denegada (5), não autorizada (1);
    ' na venda e na tela nova (f_VendasPI).
    <Fact>
    Public Sub NFe_em_duplicidade_guarda_na_venda_o_cancelamento_ou_a_denegacao()
        Prepara()
        Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "XML"))
        ' A GUID makes the folder unique to this run. NFe-PatchSave points to it during the test,
        ' and the Finally restores the earlier value and deletes the folder.
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "duplicidade-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varPatchSave As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        BancoDados.Config_VeltaTia("NFe-PatchSave", varPasta, False, True, "*", "")
        Dim varSituacoes As New List(Of String)
        Try
            ' Four cases: the codes 101 and 110 on f_Vendas_Add, then the same codes on
            ' f_VendasPI. Removing "PI" leaves the code that the query answer carries.
            For Each varCaso As String In {"101", "110", "PI101", "PI110"}
                Dim varCodigo As String = varCaso.Replace("PI", "")
                ' Random.Next(1, 99999) returns 1 to 99998, so the numbers run from 700001 to
                ' 799998, always six digits, which keeps them apart from numbers left by earlier
                ' runs.
                Dim varNumero As String = Format(700000 + New Random().Next(1, 99999), "000000")
                Dim varId As String = "DUP" & varNumero
                ' The sale with this N_NFe, with customer 400001, total 10 and Situacao 1, is the
                ' one Trata_Duplicidade must find and update. Its Id_Chave is read back after the
                ' screen closes.
                Consulta("Insert into vendac (Id_Chave, CodigoCliente, TotalVenda, N_NFe, Situacao) values (@p0, '400001', 10, @p1, '1')", varId, varNumero)
                Using r As New Respostas(DialogResult.Yes)
                    ' varPI stays Nothing in the f_Vendas_Add cases, and the cleanup below uses
                    ' that to choose how to close the screen.
                    Dim varTela As Form, varPI As f_VendasPI = Nothing
                    If varCaso.StartsWith("PI") Then
                        ' A venda de 10,00 do cliente 400001 na tela nova, filha de f_Principal2.
                        varPI = New f_VendasPI
                        varTela = varPI
                        Forms.f_Principal2.Show()
                        FuncoesForm.openChildForm(varPI)
                        System.Windows.Forms.Application.DoEvents()
                        varPI.txtCliente.Text = "400001"
                        Evento(varPI, "txtCliente_KeyPress", varPI.txtCliente, New KeyPressEventArgs(Chr(13)))
                        Digita(varPI, varPI.grdProd, 0, "CodigoProduto", "400001")
                        Digita(varPI, varPI.grdProd, 0, "Quantidade", "1")
                    Else
                        varTela = Vende(1, "1")
                    End If
                    ' A 20 ms timer answers only the query request for this case's number, so the
                    ' wait inside Trata_Duplicidade ends quickly.
                    Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 20}
                        AddHandler varRelogio.Tick, Sub()
                                                        For Each varPedido As String In Directory.GetFiles(Path.Combine(Conector(), "Entrada"), "Cons-NFe-" & varNumero & "-1.xml")
                                                            File.Delete(varPedido)
                                                            ' The recipient's CPF is customer 400001's CPF as
                                                            ' digits, and vNF 10.00 equals the inserted total;
                                                            ' these are the same customer and total that the
                                                            ' duplicate handling compares.
                                                            File.WriteAllText(Path.Combine(Conector(), "Arquivos", "XML", "NFe-" & varNumero & "-1.xml"), "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe3526121122233300018155001000" & varNumero & "1400000019'>" &
                                                                "<ide><mod>55</mod><serie>1</serie><nNF>" & CInt(varNumero) & "</nNF><dhEmi>2026-12-14T10:00:00-03:00</dhEmi><tpNF>1</tpNF></ide><dest><CPF>52998224725</CPF></dest>" &
                                                                "<total><ICMSTot><vProd>10.00</vProd><vNF>10.00</vNF></ICMSTot></total></infNFe></NFe></nfeProc>")
                                                            ' The query answer carries the case's code (101 or
                                                            ' 110) and a CaminhoXML in Windows form that points
                                                            ' to the XML written just above.
                                                            File.WriteAllText(Path.Combine(Conector(), "Saida", "Cons-NFe-" & varNumero & "-1.xml"), "<Documento><DocModelo>55</DocModelo><DocNumero>" & varNumero & "</DocNumero><DocSitCodigo>" & varCodigo & "</DocSitCodigo><CaminhoXML>C:\VeltaTia\Conector\Arquivos\XML\NFe-" & varNumero & "-1.xml</CaminhoXML></Documento>")
                                                        Next
                                                    End Sub
                        varRelogio.Start()
                        ' Trata_Duplicidade takes the number as its only argument, the same call
                        ' the emission makes on a 539 return.
                        Evento(varTela, "Trata_Duplicidade", varNumero) ' como Imprime_NFe no retorno 539
                    End Using
                    If varPI IsNot Nothing Then
                        varPI.grdProd.EndEdit()
                        varPI.Close()
                        varPI.Dispose()
                        Forms.f_Principal2.Close()
                    Else
                        DirectCast(varTela, f_Vendas_Add).LblGravada.Visible = True
                        DirectCast(varTela, f_Vendas_Add).Cancelar()
                        varTela.Close()
                    End If
                End Using
                ' Read only after the screen is closed, so whatever the screen saved on closing is
                ' included.
                varSituacoes.Add(Consulta("Select Situacao from vendac Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
            Next
        Finally
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
            Directory.Delete(varPasta, True)
        End Try
        ' Code 101 must leave Situacao 2 and code 110 must leave Situacao 5, on both screens.
        Assert.Equal({"2", "5", "2", "5"}, varSituacoes.ToArray)
    End Sub

    ' Talão Manual (índice 3, aceito com SPD-Ativo "0"): grava a venda e gera o recibo pelo modelo
    ' RelatoriosXML\ReciboServicoA4.xml.
    <Fact>
    Public Sub Talao_manual_grava_e_gera_o_recibo()
        Prepara()
        ' The current SPD-Ativo value is saved before it is set to "0", and the outer Finally puts
        ' it back.
        Dim varSPD As String = BancoDados.Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "")
        BancoDados.Config_VeltaTia("SPD-Ativo", "0", False, True, "*", "")
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_Vendas_Add = Vende(3, "4")
                ' The Talão Manual choice must still be selected after the customer and items are
                ' loaded.
                Assert.Equal(3, varTela.cboTipoNF.SelectedIndex)
                Paga_e_Imprime(varTela, "40,00")
                Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
                Assert.Equal(40.0, CDbl(varVenda("TotalVenda")))
                ' The receipt is generated as ReciboServicoA4.pdf in RelatoriosXML, next to the
                ' template it comes from.
                Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "RelatoriosXML", "ReciboServicoA4.pdf")))
                ' The message about the missing auxiliary program shows that printing was reached
                ' after the PDF was generated.
                Assert.Contains("Faltando sistema auxiliar SumatraPDF.", r.Textos)
                varTela.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("SPD-Ativo", varSPD, False, True, "*", "")
        End Try
    End Sub

    ' Empresa MEI: o cupom não fiscal sai pelo modelo Relatorios\Fiscal\CupomMEI.html.
    <Fact>
    Public Sub MEI_imprime_o_cupom_nao_fiscal()
        Prepara()
        ' The tax regime is changed only on the in-memory company settings, and the Finally
        ' restores it.
        Dim varRegime As String = BancoDados.varVG_Empresa.RegimeApuracao
        BancoDados.varVG_Empresa.RegimeApuracao = "MEI"
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_Vendas_Add = Vende(0, "5")
                Paga_e_Imprime(varTela, "50,00")
                Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
                Assert.Equal(50.0, CDbl(varVenda("TotalVenda")))
                ' A MEI sale gets no fiscal coupon number.
                Assert.Equal("", varVenda("N_CupomFiscal").ToString)
                Dim varHTML As String = File.ReadAllText(Path.Combine(AFuncoes.App_Path, "Relatorios", "Fiscal", "Rel-CupomMEI.html"), System.Text.Encoding.Default)
                Assert.Contains("PRODUTO TESTE IMPRESSAO", varHTML)
                Assert.Equal("0,00", varTela.lblTotalFinal.Text)
                varTela.Close()
            End Using
        Finally
            BancoDados.varVG_Empresa.RegimeApuracao = varRegime
        End Try
    End Sub

    ' Cancelamento de venda gravada (Talão Manual) na consulta de documentos: o usuário 401 sem acesso
    ' a "CancelDocFiscal" precisa da senha do administrador 402 (f_Login.Login_Autorizar); o estoque
    ' volta, os pagamentos são estornados e as contas a receber da venda ficam canceladas.
    <Fact>
    Public Sub Cancelamento_de_venda_gravada_com_autorizacao_devolve_o_estoque()
        Prepara()
        ' Both users are inserted together and only 401 is checked, so a run that finds 401 reuses
        ' the pair. The access row gives user 401 TipoAcesso 0 for CancelDocFiscal.
        If Consulta("Select Id from usuarios Where Codigo = '401'").Rows.Count = 0 Then
            Consulta("Insert into usuarios (Codigo, Grupo, Nome, Senha, Ativo) values ('401', '002', 'USUARIO TESTE 401', '4401', '1'), ('402', '001', 'ADMIN TESTE 402', '4402', '1')")
            Consulta("Insert into usuarios_acessos (CodigoLoja, CodigoUsuario, CodigoFuncao, TipoAcesso) values (@p0, '401', 'CancelDocFiscal', 0)", BancoDados.varVG_Empresa.CodigoLoja)
        End If
        Dim varSPD As String = BancoDados.Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "")
        BancoDados.Config_VeltaTia("SPD-Ativo", "0", False, True, "*", "")
        ' The stock is read before the sale. The sale must lower it by 2, and the cancellation
        ' must bring it back to this value.
        Dim varEstoque As Double = Estoque()
        Dim varId As String
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_Vendas_Add = Vende(3, "2")
                ' A prazo: a venda deixa uma conta a receber.
                varTela.cmdPagamento.PerformClick()
                Forms.f_Pagamentos.LblComando.Text = "Imprimir"
                ' Pays the whole amount on credit in a single installment, which leaves the
                ' receivable that the cancellation must then cancel.
                Forms.f_Pagamentos.cmdPagamentoP.PerformClick()
                Forms.f_Pagamentos.txtParcelas.Text = "1"
                Evento(Forms.f_Pagamentos, "txtParcelas_KeyPress", Forms.f_Pagamentos.txtParcelas, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
                varTela.Close()
            End Using
            ' The Id_Chave of the new sale; its receivables and payments are referenced as "VDC-"
            ' plus this key.
            varId = Consulta("Select Id_Chave from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)(0).ToString
            Assert.Equal("TM", Consulta("Select SituacaoNF from vendac Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
            Assert.Equal(varEstoque - 2, Estoque())
            Assert.Equal(1, Consulta("Select Id from contas_rp Where Id_Referencia = @p0", "VDC-" & varId).Rows.Count)
        Finally
            BancoDados.Config_VeltaTia("SPD-Ativo", varSPD, False, True, "*", "")
        End Try

        ' From here on the screens act as user 401 until the Finally restores user 001.
        Forms.f_Principal.lblUsuarioCod.Text = "401"
        Forms.f_Principal.lblUsuarioNome.Text = "USUARIO TESTE 401"
        ' The flag makes the login form get filled only once, even if it stays visible across
        ' several ticks.
        Dim varAutorizou As Boolean = False
        Try
            Using r As New Respostas(DialogResult.Yes)
                Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler varRelogio.Tick, Sub()
                                                    ' f_Login shows while the cancellation asks for
                                                    ' authorization, and the timer signs in as
                                                    ' administrator 402 with that user's password.
                                                    If Forms.f_Login.Visible And Not varAutorizou Then
                                                        varAutorizou = True
                                                        Forms.f_Login.txtUsuario.Text = "402"
                                                        Forms.f_Login.txtSenha.Text = "4402"
                                                        Forms.f_Login.cmdEntrar.PerformClick()
                                                    End If
                                                End Sub
                    varRelogio.Start()
                    Dim varNF As f_NotasFiscais = Forms.f_NotasFiscais
                    varNF.Show()
                    System.Windows.Forms.Application.DoEvents()
                    Evento(varNF, "f_NotasFiscais_Activated", varNF, EventArgs.Empty)
                    ' Index 3 selects the Talão Manual documents; both dates are set to today and
                    ' checked, so the sale made above falls in the range.
                    varNF.cboTipoNF.SelectedIndex = 3
                    varNF.cmdDataIni.Value = Date.Today : varNF.cmdDataIni.Checked = True
                    varNF.cmdDataFim.Value = Date.Today : varNF.cmdDataFim.Checked = True
                    ' Processa_VendasG fills grdDet, and First then picks out the sale by its key,
                    ' throwing if the sale is not listed.
                    Evento(varNF, "Processa_VendasG")
                    Dim varLinha As DataGridViewRow = varNF.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Id").FormattedValue) = varId)
                    varNF.grdDet.CurrentCell = varLinha.Cells("Id")
                    varNF.cmdCancelarNFe.PerformClick()
                    varNF.Close()
                End Using
                ' Any error from closing the sale screen is ignored, so the Finally still restores
                ' the user.
                Try
                    Forms.f_Vendas_Add.Close()
                Catch ex As Exception
                End Try
            End Using
        Finally
            Forms.f_Principal.lblUsuarioCod.Text = "001"
            Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        End Try
        Assert.True(varAutorizou)
        ' Situacao 2 marks the sale as cancelled.
        Assert.Equal("2", Consulta("Select Situacao from vendac Where Id_Chave = @p0", varId).Rows(0)(0).ToString)
        ' Stock is back where it started, e.g. 100 to 98 after the sale and 100 again after the
        ' cancellation.
        Assert.Equal(varEstoque, Estoque())
        ' The receivable of this sale is left with Situacao 80.
        Assert.Equal("80", Consulta("Select Situacao from contas_rp Where Id_Referencia = @p0", "VDC-" & varId).Rows(0)(0).ToString)
        ' Cada pagamento da venda ganha o estorno de mesmo valor (PGT- + a chave do pagamento).
        Assert.Equal(0.0, CDbl(Consulta("Select sum(Valor) from pagamentos Where Id_Referencia = @p0 or Id_Referencia in (Select concat('PGT-', Id_Chave) from (Select Id_Chave from pagamentos Where Id_Referencia = @p0) p)", "VDC-" & varId).Rows(0)(0)))
    End Sub

    Private Function Estoque() As Double
        ' The database returns the stock with a decimal point, which CDbl under pt-BR would not
        ' read as a decimal. The point is swapped for a comma first: "98.000" becomes "98,000",
        ' which is 98.
        Return CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '400001'").Rows(0)(0).ToString.Replace(".", ","))
    End Function

    ' Job 15, troca: a venda original (com NFC-e emitida: número e série na venda, como a emissão os
    ' grava) é achada pelo número; 1 das 2 peças volta (Estornar) e o estorno vai para a tela de venda
    ' com a operação 003; o crédito do cliente fica nas contas (003.02.02).
    <Fact>
    Public Sub Troca_acha_a_venda_pelo_cupom_e_gera_o_credito_do_estorno()
        Prepara()
        ' A random coupon number from 400001 to 499998, six digits, so the search finds only this
        ' run's sale.
        Dim varNumero As String = Format(400000 + New Random().Next(1, 99999), "000000")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Vende(0, "2")
            varTela.cmdPagamento.PerformClick()
            ' "Gravar" saves the sale without emitting. The fiscal fields are then written
            ' directly, as an emission would, so the exchange can find the sale by number and
            ' series.
            Forms.f_Pagamentos.LblComando.Text = "Gravar"
            Forms.f_Pagamentos.txtDinheiro.Text = "20,00"
            Evento(Forms.f_Pagamentos, "txtDinheiro_KeyPress", Forms.f_Pagamentos.txtDinheiro, New KeyPressEventArgs(Chr(13))) : System.Windows.Forms.Application.DoEvents()
            varTela.Close()
        End Using
        Dim varId As String = Consulta("Select Id_Chave from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)(0).ToString
        Consulta("Update vendac set N_CupomFiscal = @p0, NumeroSerie = '1', SituacaoNF = '00', CodigoRetornoSEFAZ = '100' Where Id_Chave = @p1", varNumero, varId)
        ' The credits in account 003.02.02 are counted before the exchange; the exchange must add
        ' exactly one.
        Dim varCreditos As Integer = Consulta("Select Id from contas_rp Where CodigoParticipante = '400001' and CPlanoContas = '003.02.02'").Rows.Count
        Dim varEstoque As Double = Estoque()

        Using r As New Respostas(DialogResult.Yes)
            Dim varTroca As f_Troca = Forms.f_Troca
            varTroca.Show()
            System.Windows.Forms.Application.DoEvents()
            varTroca.txtCliente.Text = "400001"
            Evento(varTroca, "txtCliente_KeyPress", varTroca.txtCliente, New KeyPressEventArgs(Chr(13)))
            varTroca.txtNumeroIni.Text = varNumero
            varTroca.txtNS.Text = "1"
            ' Searches for the sale by customer, coupon number and series, and lists its items in
            ' grdProdEnt.
            Evento(varTroca, "cmdPesqVendaDoc_Click", varTroca, EventArgs.Empty)
            ' Exactly one returnable row for product 400001, which holds both units sold.
            Assert.Equal(1, varTroca.grdProdEnt.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells("CodigoProdutoEst").FormattedValue) = "400001"))
            varTroca.grdProdEnt.Rows(0).Cells("Estornar").Value = "1"
            ' Marking one unit to return and running CellEndEdit recalculates the credit as 1 × 10
            ' = 10.
            Evento(varTroca, "grdProdEnt_CellEndEdit", varTroca.grdProdEnt, New DataGridViewCellEventArgs(varTroca.grdProdEnt.Columns("Estornar").Index, 0))
            Assert.Equal(10.0, CDbl(varTroca.lblCreditoGerar.Text.Replace("R$", "")))
            ' Delete na grade dos devolvidos tira a linha dela e refaz o crédito; a venda é achada de novo.
            Evento(varTroca, "grdProdEnt_KeyDown", varTroca.grdProdEnt, New KeyEventArgs(Keys.Delete))
            Assert.Equal({"0", "0,00"}, {varTroca.grdProdEnt.Rows.Count.ToString, varTroca.lblCreditoGerar.Text.Replace("R$", "").Trim})
            Evento(varTroca, "cmdPesqVendaDoc_Click", varTroca, EventArgs.Empty)
            varTroca.grdProdEnt.Rows(0).Cells("Estornar").Value = "1"
            ' The sale is listed again and one unit is marked again, so this is the return that
            ' gets emitted.
            Evento(varTroca, "grdProdEnt_CellEndEdit", varTroca.grdProdEnt, New DataGridViewCellEventArgs(varTroca.grdProdEnt.Columns("Estornar").Index, 0))
            ' O estorno sai como NF-e de entrada: a resposta 100 é dada aqui no lugar do conector.
            Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "PDF"))
            ' A troca recria a tela de venda (Show e Hide): a abertura dela roda no Show, sem Activated.
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 20}
                ' Answers each NF-e request as authorized with code 100 and leaves the printed
                ' document in Arquivos\PDF.
                AddHandler varRelogio.Tick, Sub()
                                                For Each varPedido As String In Directory.GetFiles(Path.Combine(Conector(), "Entrada"), "NFe-*.xml")
                                                    Dim varNum As String = Path.GetFileNameWithoutExtension(varPedido).Split("-"c)(1)
                                                    File.Delete(varPedido)
                                                    File.WriteAllBytes(Path.Combine(Conector(), "Arquivos", "PDF", "nfe-" & varNum & "-1.pdf"), {37, 80, 68, 70})
                                                    File.WriteAllText(Path.Combine(Conector(), "Saida", "Retorno-" & varNum & ".xml"), "<Documento><DocModelo>55</DocModelo><DocNumero>" & varNum & "</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao></Documento>")
                                                Next
                                            End Sub
                varTroca.Show()
                ' Dropping the default sale screen makes the exchange open a new one instead of
                ' reusing an earlier test's screen.
                Forms.f_Vendas_Add = Nothing
                varRelogio.Start()
                ' Emits the return as an entry NF-e while the timer answers the request.
                varTroca.cmdImprimirEstorno.PerformClick()
            End Using
            Assert.Contains("Faltando sistema auxiliar SumatraPDF.", r.Textos)
            varTroca.Close()
        End Using
        ' O estorno é gravado como venda da operação 003 (entrada): a peça volta ao estoque.
        Dim varEstorno As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
        ' The newest sale of customer 400001 is now the return, recorded with operation 003 and
        ' return code 100.
        Assert.Equal("003", varEstorno("CodigoTipoVenda").ToString)
        Assert.Equal("100", varEstorno("CodigoRetornoSEFAZ").ToString)
        Assert.Equal(varEstoque + 1, Estoque())
        Dim varCredito As DataTable = Consulta("Select ValorParcela from contas_rp Where CodigoParticipante = '400001' and CPlanoContas = '003.02.02' Order by Id Desc")
        ' One new credit for the customer, and the newest one is the 10 from the returned unit.
        Assert.Equal(varCreditos + 1, varCredito.Rows.Count)
        Assert.Equal(10.0, CDbl(varCredito.Rows(0)(0)))
    End Sub

    ' Troca, vendas do cliente (Vendas): cada venda é uma linha, também as de mesmo cupom em séries
    ' diferentes e as notas fiscais, que não têm cupom.
    <Fact>
    Public Sub Troca_lista_cada_venda_do_cliente_numa_linha()
        Prepara()
        ' Removes customer 400056's items, sales and record, then inserts the customer again, so
        ' the grid shows only the four sales inserted below.
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.CodigoCliente = '400056'; Delete from vendac Where CodigoCliente = '400056'; Delete from clientes Where Codigo = '400056'; Insert into clientes (Codigo, Nome) values ('400056', 'CLIENTE LISTA TROCA')")
        ' Each entry is key;coupon;series;note. Two sales share coupon 000777 in series 1 and 2,
        ' and two have only the notes 000881 and 000882.
        For Each varVenda In {"7TRL01;000777;1;", "7TRL02;000777;2;", "7TRL03;;1;000881", "7TRL04;;1;000882"}
            Dim varC() As String = varVenda.Split(";"c)
            ' nullif stores an empty coupon or note as NULL. Each sale gets one item whose key is
            ' the sale key plus "1" and whose reference is "VDC-" plus the sale key.
            Consulta("Insert into vendac (Id_Chave, CodigoCliente, CodigoVendedor, CodigoTipoVenda, DataOperacao, Data, Situacao, N_CupomFiscal, NumeroSerie, N_NotaFiscal, TotalVenda) values (@p0, '400056', '001', '001', curdate(), curdate(), '1', nullif(@p1, ''), @p2, nullif(@p3, ''), 10); Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Quantidade, Subtotal) values (@p4, @p5, 1, '400001', 1, 10)",
                     varC(0), varC(1), varC(2), varC(3), varC(0) & "1", "VDC-" & varC(0))
        Next
        Using r As New Respostas(DialogResult.Yes)
            Dim varTroca As f_Troca = Forms.f_Troca
            varTroca.Show()
            System.Windows.Forms.Application.DoEvents()
            varTroca.txtCliente.Text = "400056"
            Evento(varTroca, "txtCliente_KeyPress", varTroca.txtCliente, New KeyPressEventArgs(Chr(13)))
            ' Type 0 shows the coupon numbers and type 1 the note numbers.
            For Each varTipo In {0, 1}
                varTroca.cboTipoNF.SelectedIndex = varTipo
                Evento(varTroca, "cmdVendas_Click", varTroca, EventArgs.Empty)
                ' Four rows for either type: each sale is one row, whether or not its document
                ' matches the chosen type.
                Assert.Equal(4, varTroca.grdDet.Rows.Count)
                ' Only the documents of the chosen type are filled, as prefix, number, dot and
                ' series (e.g. "cf- 000777.2"); they are sorted so that the order of the rows does
                ' not matter.
                Assert.Equal(If(varTipo = 0, {"cf- 000777.1", "cf- 000777.2"}, {"nf- 000881.1", "nf- 000882.1"}), varTroca.grdDet.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells("Documento").FormattedValue.ToString).Where(Function(x) x <> "").OrderBy(Function(x) x).ToArray())
            Next
            varTroca.Close()
        End Using
    End Sub

    ' Job 15, troca (saída): a nova venda da troca usa o crédito do cliente e vai para a tela de venda,
    ' que grava e emite a NFC-e (a resposta 100 é dada aqui no lugar do conector). As linhas com
    ' quantidade zero ficam fora, e os itens que vêm depois delas vão para as primeiras linhas.
    <Fact>
    Public Sub Troca_nova_venda_com_credito_emite_a_NFCe()
        Prepara()
        ' Taken before the sale, so that the last write time of Rel-NFCe.html can show the coupon
        ' was printed by this test.
        Dim varInicio As Date = Date.Now
        Directory.CreateDirectory(Path.Combine(Conector(), "Arquivos", "XML"))
        Using r As New Respostas(DialogResult.Yes)
            Dim varTroca As f_Troca = Forms.f_Troca
            varTroca.Show()
            System.Windows.Forms.Application.DoEvents()
            varTroca.txtCliente.Text = "400001"
            Evento(varTroca, "txtCliente_KeyPress", varTroca.txtCliente, New KeyPressEventArgs(Chr(13)))
            ' Starts the outgoing sale of the exchange in grdProd.
            Evento(varTroca, "cmdSai_Click", varTroca.cmdSai, EventArgs.Empty)
            ' The first two rows have quantity zero, so 400001, 400002 and 400003 at one unit each
            ' must move up into the first rows.
            Dim varItens As String()() = {({"400002", "0"}), ({"400003", "0"}), ({"400001", "1"}), ({"400002", "1"}), ({"400003", "1"})}
            For varLinha As Integer = 0 To 4
                Digita(varTroca, varTroca.grdProd, varLinha, "CodigoProduto", varItens(varLinha)(0))
                Digita(varTroca, varTroca.grdProd, varLinha, "Quantidade", varItens(varLinha)(1))
            Next
            ' 30,00 is three units at 10; the zero-quantity rows add nothing.
            Assert.Equal("30,00", varTroca.lblTotalFinal.Text)
            ' Uses 10,00 of the customer's credit as part of the payment.
            varTroca.txtCreditoUt.Text = "10,00"
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 20}
                AddHandler varRelogio.Tick, AddressOf Autoriza_NFCe
                ' The exchange must create its own sale screen, so the earlier default instance is
                ' dropped first.
                Forms.f_Vendas_Add = Nothing
                varRelogio.Start()
                Evento(varTroca, "Envia_Venda") ' o clique de cmdImprimirVenda
            End Using
            varTroca.Close()
        End Using
        Dim varVenda As DataRow = Consulta("Select * from vendac Where CodigoCliente = '400001' Order by Id Desc").Rows(0)
        ' The total stays 30, since the credit pays part of the sale and does not lower its value.
        Assert.Equal(30.0, CDbl(varVenda("TotalVenda")))
        ' Only the three products with quantity 1 became items; the product codes are sorted
        ' before the comparison.
        Assert.Equal({"400001", "400002", "400003"}, Consulta("Select CodigoProduto from vendai Where Id_Referencia = @p0 Order by CodigoProduto", "VDC-" & varVenda("Id_Chave").ToString).Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        ' The new sale is recorded with operation 001.
        Assert.Equal("001", varVenda("CodigoTipoVenda").ToString)
        ' Envia_Venda chama só Imprime_NFCe (o retorno SEFAZ na venda é gravado por ImprimeDocumento):
        ' a venda leva o número da NFC-e, que foi autorizada e impressa.
        Assert.NotEqual("", varVenda("N_CupomFiscal").ToString)
        ' Rel-NFCe.html was written after the test started, which shows the coupon was printed
        ' during this test.
        Assert.True(File.GetLastWriteTime(Path.Combine(AFuncoes.App_Path, "Relatorios", "Fiscal", "Rel-NFCe.html")) > varInicio)
    End Sub

    ' Endereço do cliente no orçamento e na venda (Procura_Cliente): cada rótulo preenchido se lê
    ' inteiro, dentro do que o contém, sem sobrepor os outros. Com vendedor e centro de custo à mostra
    ' (lidos ao abrir cada tela) e o cliente com conta vencida, o aviso não cobre o centro de custo.
    <Fact>
    Public Sub Endereco_do_cliente_se_le_no_orcamento_e_na_venda()
        Prepara()
        ' Customer 400009 is recreated with a long address, complement and phone, so the labels
        ' are checked against the same text on every run.
        Consulta("Delete from clientes Where Codigo = '400009'; Insert into clientes (Codigo, Nome, CPF, UF, Municipio, Endereco, Numero, Complemento, Bairro, Telefone) values ('400009', 'CLIENTE ENDERECO LONGO', '123.456.789-09', 'SP', 'AGUAS DA PRATA', 'RUA CENTRAL DAS AGUAS DA PRATA', '1234', 'APTO 56 BLOCO B', 'JARDIM PRIMAVERA', '(75) 9.8888-7777·Celular··')")
        ' A past-due receivable makes the overdue warning show, which is then checked against the
        ' cost center frame.
        Consulta("Delete from contas_rp Where CodigoParticipante = '400009'; Insert into contas_rp (CodigoParticipante, TipoRP, Situacao, Vencimento, ValorParcela) values ('400009', 'R', '00', '2020-01-10', '50.00')")
        ' Saves both display settings before turning them on; the Finally writes back the saved
        ' values.
        Dim varMostra As String() = {"VendaMostraVendedor", "VendaMostraCentroCusto"}, varAntes As String() = varMostra.Select(Function(x) CStr(BancoDados.Config_VeltaTia(x, "0", False, False, "*", ""))).ToArray
        For Each varCodigo As String In varMostra : BancoDados.Config_VeltaTia(varCodigo, "1", False, True, "*", "") : Next
        Try
            Using r As New Respostas(DialogResult.Yes)
                Forms.f_Orcamento_Add = Nothing
                Forms.f_Vendas_Add = Nothing
                Forms.f_Condicional_Add = Nothing
                Forms.f_VendasPI = Nothing
                ' The four default instances were just dropped, so each screen here is new and
                ' reads the settings turned on above when it opens.
                For Each varTela As Form In {Forms.f_Orcamento_Add, Forms.f_Vendas_Add, Forms.f_Condicional_Add, Forms.f_VendasPI}
                    ' A venda da tela nova abre como f_Principal2 a abre: filha num painel, aberta ao ser mostrada.
                    If TypeOf varTela Is f_VendasPI Then Forms.f_Principal2.Show() : FuncoesForm.openChildForm(varTela) Else varTela.Show()
                    System.Windows.Forms.Application.DoEvents()
                    ' f_VendasPI does its opening work when it is shown; the other screens get
                    ' their Activated handler called by hand.
                    If TypeOf varTela IsNot f_VendasPI Then Evento(varTela, varTela.Name & "_Activated", varTela, EventArgs.Empty)
                    ' Find searches nested controls as well, since the customer box may sit inside
                    ' panels.
                    Dim varCliente As TextBox = varTela.Controls.Find("txtCliente", True)(0)
                    varCliente.Text = "400009"
                    Evento(varTela, "txtCliente_KeyPress", varCliente, New KeyPressEventArgs(Chr(13)))
                    ' Names that a screen lacks add no label, so the list holds only the labels
                    ' the screen has, in this order.
                    Dim varRotulos As List(Of Label) = {"lblEndereco", "lblBairro", "lblMunicipio", "lblTelefone"}.SelectMany(Function(x) varTela.Controls.Find(x, True)).Cast(Of Label).ToList
                    ' Street, number and complement are joined on one label; f_Condicional_Add
                    ' skips this check.
                    If Not TypeOf varTela Is f_Condicional_Add Then Assert.Equal("RUA CENTRAL DAS AGUAS DA PRATA, 1234 - APTO 56 BLOCO B", varRotulos(0).Text)
                    For Each varRotulo As Label In varRotulos
                        ' Each label must lie wholly inside its container's client area.
                        Assert.True(varRotulo.Parent.ClientRectangle.Contains(varRotulo.Bounds), varRotulo.Name & " fora de " & varRotulo.Parent.Name)
                        ' The wrapped text, measured at the label's width, must be at least one
                        ' pixel high and no taller than the label, so it is read in full and is
                        ' not empty.
                        Assert.InRange(TextRenderer.MeasureText(varRotulo.Text, varRotulo.Font, New System.Drawing.Size(varRotulo.Width, 999), TextFormatFlags.WordBreak Or TextFormatFlags.NoPadding).Height, 1, varRotulo.Height)
                        ' No other label in the list may overlap this one.
                        Assert.DoesNotContain(varRotulos, Function(x) x IsNot varRotulo AndAlso x.Bounds.IntersectsWith(varRotulo.Bounds))
                    Next
                    If TypeOf varTela Is f_Vendas_Add Then
                        With DirectCast(varTela, f_Vendas_Add)
                            ' Both the overdue warning and the cost center frame must be visible,
                            ' and the warning must not cover the frame.
                            Assert.True(.LblContasVencidas.Visible And .fraCC.Visible)
                            Assert.False(.LblContasVencidas.Bounds.IntersectsWith(.fraCC.Bounds), "LblContasVencidas sobre fraCC")
                        End With
                    ElseIf TypeOf varTela Is f_VendasPI Then
                        With DirectCast(varTela, f_VendasPI)
                            Assert.True(.fraCC.Visible)
                            Assert.True(.pnlObjetos.ClientRectangle.Contains(.fraCC.Bounds), "fraCC fora de pnlObjetos")
                        End With
                    End If
                    ' Na venda, nome, id e CPF do cliente e nome e código da operação (na tela nova também o endereço); na condicional
                    ' (sem endereço), nome e CPF do cliente e a devolução prevista; como o programa os preenche, se leem lado a lado, dentro da tela.
                    If TypeOf varTela IsNot f_Orcamento_Add Then
                        ' The single-line fields that must be read side by side; f_VendasPI and
                        ' f_Condicional_Add use their own lists.
                        Dim varNomes As String() = {"lblCliente", "LblIdCliente", "txtCPF", "lblOperacao", "lblCodigoOperacao"}
                        If TypeOf varTela Is f_VendasPI Then varNomes = {"lblCliente", "txtCPF", "lblEndereco", "lblBairro", "lblMunicipio", "lblOperacao", "lblCodigoOperacao"}
                        If TypeOf varTela Is f_Condicional_Add Then varNomes = {"lblCliente", "Label14", "txtCPF", "Label12", "cmdDataPrev"}
                        Dim varCampos As List(Of Control) = varNomes.Select(Function(x) varTela.Controls.Find(x, True)(0)).ToList
                        For Each varCampo As Control In varCampos
                            Assert.True(varCampo.Parent.ClientRectangle.Contains(varCampo.Bounds), varCampo.Name & " fora de " & varCampo.Parent.Name)
                            ' The text, measured on one line, must be at least one pixel wide and
                            ' fit the control's client width.
                            Assert.InRange(TextRenderer.MeasureText(varCampo.Text, varCampo.Font, System.Drawing.Size.Empty, TextFormatFlags.NoPadding).Width, 1, varCampo.ClientSize.Width)
                            Assert.DoesNotContain(varCampos, Function(x) x IsNot varCampo AndAlso x.Bounds.IntersectsWith(varCampo.Bounds))
                        Next
                    End If
                    varTela.Close()
                Next
                ' f_Principal2 was opened only for the child screen and is closed once, after the
                ' loop.
                Forms.f_Principal2.Close()
            End Using
        Finally
            For i As Integer = 0 To 1 : BancoDados.Config_VeltaTia(varMostra(i), varAntes(i), False, True, "*", "") : Next
        End Try
    End Sub

    ' Orçamento impresso pelos modelos PDF2 (cupom e A4): vai à impressora o PDF gerado, não o modelo HTML.
    <Fact>
    Public Sub Orcamento_impresso_manda_o_PDF_gerado_a_impressora()
        Prepara()
        ' Path of the auxiliary PDF viewer that the print step starts.
        Dim varAux As String = Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "P.Auxiliares", "SumatraPDF", "PDFView.exe")
        ' Folder where the generated PDFs land; each click must leave exactly one file here.
        Dim varFila As String = Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "Sistema", "Relatorios", "PDFs")
        Directory.CreateDirectory(Path.GetDirectoryName(varAux))
        ' ln -sf links the viewer path to /bin/true, so the print step starts a program that exits
        ' at once with success.
        Process.Start("ln", "-sf /bin/true " & varAux).WaitForExit()
        Try
            Using r As New Respostas(DialogResult.Yes)
                Forms.f_Orcamento_Add = Nothing
                Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
                varOrc.Show()
                System.Windows.Forms.Application.DoEvents()
                Evento(varOrc, "f_Orcamento_Add_Activated", varOrc, EventArgs.Empty)
                ' Both print buttons are checked: the cupom layout and the A4 layout.
                For Each varBotao As PN_BotaoFlat In {varOrc.cmdImprimir, varOrc.cmdImprimirA4}
                    Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "400001")
                    ' Emptying the folder before each click lets Single find the file from this
                    ' click alone.
                    If Directory.Exists(varFila) Then Directory.Delete(varFila, True)
                    varBotao.PerformClick()
                    ' The file must begin with "%PDF", the header every PDF file starts with, so a
                    ' generated PDF was sent rather than the HTML template.
                    Assert.Equal("%PDF", File.ReadAllText(Directory.GetFiles(varFila).Single).Substring(0, 4))
                Next
                varOrc.Close()
            End Using
        Finally
            ' The link is removed even when an assertion fails.
            File.Delete(varAux)
        End Try
    End Sub

    ' Orçamento exportado para o Excel: código, quantidade, valor unitário e total da grade saem na planilha, com o título.
    <Fact>
    Public Sub Orcamento_exportado_leva_quantidade_e_valores()
        Prepara()
        Dim varPasta As String = Path.Combine(AFuncoes.App_Path, "Excel")
        Using r As New Respostas(DialogResult.Yes)
            Forms.f_Orcamento_Add = Nothing
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            varOrc.Show()
            System.Windows.Forms.Application.DoEvents()
            Evento(varOrc, "f_Orcamento_Add_Activated", varOrc, EventArgs.Empty)
            Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "400001")
            Digita(varOrc, varOrc.grdProd, 0, "Quantidade", "2")
            ' Earlier Orc-*.xlsx files are deleted, so the export must leave exactly one for
            ' Single.
            If Directory.Exists(varPasta) Then Array.ForEach(Directory.GetFiles(varPasta, "Orc-*.xlsx"), AddressOf File.Delete)
            varOrc.cmdExcel.PerformClick()
            ' Opens the exported workbook through the Excel interop and reads its first worksheet.
            Dim varFolha = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(Directory.GetFiles(varPasta, "Orc-*.xlsx").Single).Worksheets(1)
            Dim varColunas As String() = {"CodigoProduto", "Quantidade", "ValorUnitario", "Total"}
            ' Row 2 holds the titles. A column's sheet position is its grid index plus 2, because
            ' the sheet's columns count from 1 and one extra column comes first.
            Assert.Equal({"Código", "Qtd", "Valor Unit.", "Total"}, varColunas.Select(Function(x) CStr(varFolha.Cells(2, varOrc.grdProd.Columns(x).Index + 2).Value)))
            ' Row 3 holds the item: quantity 2 at 10 gives a total of 20.
            Assert.Equal({"400001", "2", "10", "20"}, varColunas.Select(Function(x) CStr(varFolha.Cells(3, varOrc.grdProd.Columns(x).Index + 2).Value)))
            varOrc.Close()
        End Using
    End Sub

End Class
