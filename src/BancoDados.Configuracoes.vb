Imports MySql.Data.MySqlClient
Partial Module BancoDados

    ''' <summary>
    ''' Reads one setting from configpn, keyed by store, terminal and code, and creates it from
    ''' ValorDefault when absent. varCfgLocal selects this terminal's row instead of the store-wide
    ''' "*" row. varSET stores ValorDefault over the current value. The result is a String, or
    ''' Nothing for an unrecognised code.
    ''' </summary>
    Public Function Config_VeltaTia(ByVal varCodigo As String, ByVal ValorDefault As String, _
                             Optional ByVal varCfgLocal As Boolean = False, Optional ByVal varSET As Boolean = False, _
                             Optional ByVal varEmpresa As String = "*", _
                             Optional varDescricao As String = "") As Object
        ' Valor is declared as Object and stays unassigned until a row is read or created, so the
        ' early exit for an unrecognised code returns Nothing. On every other path it holds a
        ' String.
        Dim Valor As Object
        ' varModulo stays Nothing unless one of the codes below matches. That Nothing is the only
        ' test for an unrecognised code further down, so a new setting needs a block here that
        ' sets the module. Without one, every call for it stops before reaching configpn.
        Dim varModulo As String
        ' An explicit Nothing is treated like the default, the store-wide "*" key.
        If IsNothing(varEmpresa) Then
            ' Filling this in matters because the value is both the CodigoLoja lookup key and the
            ' CodigoLoja stored in a newly created row. Envia_Docs_Emitidos passes the store's
            ' CodigoLoja, while Cria_Lista_XMLs passes "*".
            varEmpresa = "*"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "Email-Contador" Then
            ' The blocks are separate If statements, not ElseIf, so every comparison runs on each
            ' call. If a code were listed twice, the later block's module and description would
            ' win. Matching is on the whole string, so a code must be passed exactly as written
            ' here.
            varModulo = "Geral"
            ' The caller's varDescricao is overwritten here. Every block in this table also sets
            ' it, so for any recognised code the description passed in never reaches configpn.
            ' Only the text written in this table is stored.
            varDescricao = "E-mail do escritório contábil"
        End If
        If varCodigo = "UltimoBCKLocal" Then
            varModulo = "Geral"
            varDescricao = "Data do último back up"
        End If
        If varCodigo = "Cusco-Diario" Then
            ' These cusco codes are recognised in every build. Only the message box for unknown
            ' codes further down depends on varSistemaVersao.
            varModulo = "Geral"
            varDescricao = "Data da ultima processo diário cusco"
        End If
        If varCodigo = "Cusco-BCKCompleto" Then
            varModulo = "Geral"
            varDescricao = "Backup completo 13:00 / 19:45"
        End If
        If varCodigo = "Cusco-ClienteSPD" Then
            varModulo = "Geral"
            varDescricao = "Bck diário parcial para SPED"
        End If
        If varCodigo = "Empresa-Local" Then
            varModulo = "Geral"
            varDescricao = "Empresa padrão local para o este terminal"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "ConsultaProdutos-TelaMax" Then
            varModulo = "Estoque"
            varDescricao = "Procura produtos, maximizada"
        End If
        If varCodigo = "ConsultaProdutos-EstReservado" Then
            varModulo = "Estoque"
            varDescricao = "Procura produtos, coluna EstReservado"
        End If
        If varCodigo = "ConsultaProdutos-UReferencia" Then
            varModulo = "Estoque"
            varDescricao = "Procura produtos, coluna UReferencia"
        End If
        If varCodigo = "ConsultaProdutos-Observacao" Then
            varModulo = "Estoque"
            varDescricao = "Procura produtos, coluna observacao"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "ModCondicional" Then
            varModulo = "Geral"
            varDescricao = "Módulo de venda condicional"
        End If
        If varCodigo = "ModCliPontos" Then
            varModulo = "Geral"
            varDescricao = "Módulo de pontuação de clientes"
        End If
        If varCodigo = "ClienteIDCodigo" Then
            varModulo = "Geral"
            varDescricao = "Cadastro Clientes por ID = Codigo"
        End If
        If varCodigo = "ModMensalidades" Then
            varModulo = "Geral"
            varDescricao = "Controle de mensalidades em contas receber"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "KW" Then
            ' "KW" and "KW-PathD" are distinct codes. Because the comparison is exact equality, a
            ' call with "KW" matches only this block and never the path setting below it.
            varModulo = "Geral"
            varDescricao = "Integração ao sistema KW"
        End If
        If varCodigo = "KW-PathD" Then
            varModulo = "Geral"
            varDescricao = "Pasta onde o sistema deve gerar arquivos KW"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "VersaoInvoicy" Then
            varModulo = "Geral"
            varDescricao = "Versão do Invoicy"
        End If
        If varCodigo = "VersaoXML" Then
            varModulo = "Geral"
            varDescricao = "Versão do XML NF-e"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "NomePrecoVenda" Then
            varModulo = "Geral"
            ' Here the description holds a display label rather than an explanation. It is stored
            ' like any other description and has no effect on the returned Valor, which comes only
            ' from the Valor column or from ValorDefault.
            varDescricao = "Varejo"
        End If
        If varCodigo = "NomeTabela2" Then
            varModulo = "Geral"
            varDescricao = "Atacado"
        End If
        '----------------------------------------------------------------------
        If varCodigo = "ClientesFindPadraoP" Then
            ' Two codes may share the same description text. Only Codigo, together with store and
            ' terminal, identifies the row, so equal descriptions do not collide.
            varModulo = "Geral"
            varDescricao = "Padrão de pesquisa de produtos"
        End If
        If varCodigo = "ProdutosFindPadraoP" Then
            varModulo = "Geral"
            varDescricao = "Padrão de pesquisa de produtos"
        End If
        If varCodigo = "ProdutosFindPadraoSel" Then
            varModulo = "Geral"
            varDescricao = "Padrão de pesquisa de produtos, select"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "ECWeb-Modulo" Then
            varModulo = "Estoque"
            varDescricao = "Libera módulo de E-Comerce"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Filizola-PathD" Then
            varModulo = "Geral"
            varDescricao = "Pasta onde o sistema deve gerar arquivos Filizola"
        End If
        If varCodigo = "Patch-Gertec" Then
            varModulo = "Geral"
            varDescricao = "Pasta onde o sistema deve gerar arquivos Gertec"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "CR-ImpConfDividaNFe" Then
            varModulo = "ContasReceber"
            varDescricao = "Impressão de confissão de dívida durante impressão NF-e"
        End If
        If varCodigo = "CR-Tolerancia-D" Then
            ' Numeric settings such as this one are still returned as text, because Valor is read
            ' with ToString or taken from ValorDefault. A caller doing arithmetic must convert it,
            ' and an empty stored value comes back as "".
            varModulo = "ContasReceber"
            varDescricao = "Tolerância em dias quando atraso no pagamento"
        End If
        If varCodigo = "CR-Multa-D" Then
            varModulo = "ContasReceber"
            varDescricao = "Multa por atraso no pagamento"
        End If
        If varCodigo = "CR-Juros-Mes" Then
            varModulo = "ContasReceber"
            varDescricao = "Juros ao mês por atraso no pagamento"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "CR-MFP" Then
            varModulo = "ContasReceber"
            varDescricao = "Botão para múltipla forma de pagamento ao receber contas."
        End If
        '------------------------------------------------------------------------
        If varCodigo = "CR-LimiteMensal" Then
            varModulo = "ContasReceber"
            varDescricao = "% de compromentimento mensal de renda."
        End If
        '------------------------------------------------------------------------
        If varCodigo = "CR-Acrescmio-Faturamento" Then
            varModulo = "ContasReceber"
            varDescricao = "Acréscimo mensal para venda a prazo"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Carne-NumeroVias" Then
            varModulo = "ContasReceber"
            varDescricao = "Impressão carnê de pagamento, número de vias"
        End If
        If varCodigo = "ReciboCarne-NumeroVias" Then
            varModulo = "ContasReceber"
            varDescricao = "Impressão do recibo de pagamento, número de vias"
        End If
        If varCodigo = "ConfissaoDivida-NumeroVias" Then
            varModulo = "ContasReceber"
            varDescricao = "Impressão comprovante de dívida, número de vias"
        End If
        If varCodigo = "CarneTempoImpressao" Then
            varModulo = "ContasReceber"
            varDescricao = "Tempo para envio carnê impressora (delay)"
        End If
        If varCodigo = "CR-DuplicataMx" Then
            varModulo = "ContasReceber"
            varDescricao = "Impressão de duplicatas individual na parcela"
        End If
        If varCodigo = "CR-ParcelamentoPadrao" Then
            varModulo = "ContasReceber"
            varDescricao = "Parcelamento padrão em contas a receber"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "NFSe-Modulo" Then
            varModulo = "Estoque"
            varDescricao = "Libera módulo de RPS/NFSe"
        End If
        If varCodigo = "NFSe-NumeroRPS" Then
            ' A plain read never changes the stored number. To move it forward, the caller has to
            ' call again with varSET True and the new value, which then replaces Valor and is
            ' returned.
            varModulo = "Estoque"
            varDescricao = "Próximo número de RPS/NFSe"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "NFe-ProximoNumero" Then
            varModulo = "Estoque"
            varDescricao = "Próximo número da NF-e"
        End If
        If varCodigo = "NFCe-ProximoNumero" Then
            varModulo = "Estoque"
            varDescricao = "Próximo número da NFC-e"
        End If
        If varCodigo = "NFe-ImpressaoDireta" Then
            varModulo = "Estoque"
            varDescricao = "Impressão direta da NF-e (sem visualização)"
        End If
        If varCodigo = "NFCe-MargemEsquerda" Then
            varModulo = "Estoque"
            varDescricao = "Margem esquerda para impressão NFC-e"
        End If
        If varCodigo = "NFe-TimeOut" Then
            varModulo = "Estoque"
            varDescricao = "Tempo de aguardo do retorno de NF-e"
        End If
        If varCodigo = "NFe-PatchSave" Then
            ' Cria_Lista_XMLs reads this code with the store-wide "*" key and terminal lookup off.
            ' It then appends a backslash, the dashed year-month and a document folder, so a
            ' stored D:\Xml becomes D:\Xml\yyyy-MM\NFe.
            varModulo = "Estoque"
            varDescricao = "Pasta para salvar NF-e emitidas"
        End If
        If varCodigo = "NFe-ChaveAcesso" Then
            varModulo = "Estoque"
            varDescricao = "Chave de Acesso para Emisssão de documentos fiscais"
        End If
        If varCodigo = "NFCe-ImpressoraPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Impressora padrão para NFC-e"
        End If
        If varCodigo = "NFCe-NumeroVias" Then
            varModulo = "Estoque"
            varDescricao = "Impressão NFC-e, número de vias"
        End If
        If varCodigo = "NFCe-TelefoneCliente" Then
            varModulo = "Estoque"
            varDescricao = "Impressão da NFC-e com telefone do cliente"
        End If
        If varCodigo = "NFCe-NumeroViasPrazo" Then
            varModulo = "Estoque"
            varDescricao = "Impressão NFC-e, número de vias quando a prazo"
        End If
        If varCodigo = "NFe-ImpressoraPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Impressora padrão para NF-e"
        End If
        If varCodigo = "NFe-TributaManifesto" Then
            varModulo = "Estoque"
            varDescricao = "NF-e, tributar operações de : Remessa/Retorno de venda fora do estabelecimento"
        End If
        If varCodigo = "NFe-DescricaoComplementarGerente" Then
            varModulo = "Estoque"
            varDescricao = "Impressão da descrição complementar dos produtos"
        End If
        If varCodigo = "EnvioDocsVeltaTia" Then
            ' Envia_Docs_Emitidos reads this code with today's yyyyMMdd as the default and varSET
            ' False. On a store with no row yet, the row is created holding today's date and that
            ' value is returned, so the comparison there sees today and sends nothing that day.
            ' After a full send it calls again with varSET True to store today's date.
            varModulo = "Estoque"
            varDescricao = "Data do último envio de docs fiscais para VeltaTia"
        End If
        If varCodigo = "CalMargemSugestao" Then
            varModulo = "Estoque"
            varDescricao = "Calcular margem apartir da sugestão a gravar ?"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "VendaGravaMinimo" Then
            varModulo = "Geral"
            varDescricao = "Venda, gravação mínima, sem logs"
        End If
        If varCodigo = "PreVenda" Then
            varModulo = "Geral"
            varDescricao = "Módulo de pré-venda"
        End If
        If varCodigo = "BalancaPrefixo" Then
            varModulo = "Vendas"
            varDescricao = "Prefixo código balanças"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "VendaAtividadeTerminal" Then
            varModulo = "Estoque"
            varDescricao = "Venda, atividade deste terminal, para execução do sistema auxiliar"
        End If
        If varCodigo = "VendaOperacaoPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Venda, código da operação padrão"
        End If
        If varCodigo = "VendaTerminalCheckOut" Then
            varModulo = "Estoque"
            varDescricao = "Venda, terminal check-out"
        End If
        If varCodigo = "PrimeTerminalOrcamento" Then
            varModulo = "Estoque"
            varDescricao = "Venda Prime, check-out com orçamento"
        End If
        If varCodigo = "VendaSomarEstoqueFiliais" Then
            varModulo = "Estoque"
            varDescricao = "Venda, somar o estoque de todas as lojas"
        End If
        If varCodigo = "VendaExigeCliente" Then
            varModulo = "Estoque"
            varDescricao = "Venda, exige cliente"
        End If
        If varCodigo = "VendaTipoDocumentoPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Venda, tipo de documento fiscal padrão"
        End If
        If varCodigo = "VendaTipoCodigoPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Venda, tipo de código de busca padrão"
        End If
        If varCodigo = "VendaDescMaxDin" Then
            varModulo = "Estoque"
            varDescricao = "Desconto máximo para venda em dinheiro"
        End If
        If varCodigo = "VendaDescMaxCrt" Then
            varModulo = "Estoque"
            varDescricao = "Desconto máximo para venda a cartão"
        End If
        If varCodigo = "VendaDescMaxChq" Then
            varModulo = "Estoque"
            varDescricao = "Desconto máximo para venda em cheque"
        End If
        If varCodigo = "VendaDescMaxPrz" Then
            varModulo = "Estoque"
            varDescricao = "Desconto máximo para venda a prazo"
        End If
        If varCodigo = "VendaExigeBandeira" Then
            varModulo = "Estoque"
            varDescricao = "Exige bandeira ao selecionar cartão"
        End If
        If varCodigo = "VendaDescItem" Then
            varModulo = "Estoque"
            varDescricao = "Desconto por item"
        End If
        If varCodigo = "VendaNFCeDescricao" Then
            varModulo = "Estoque"
            varDescricao = "Venda, descrição completa do produto em NFC-e"
        End If
        If varCodigo = "VendaEstoqueZero" Then
            varModulo = "Estoque"
            varDescricao = "Venda, permitir venda com estoque zerado"
        End If
        If varCodigo = "VendaMostraVendedor" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar campo vendedor"
        End If
        If varCodigo = "VendaMostraCentroCusto" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar centro de custo 0|1|o"
        End If
        If varCodigo = "VendaMostraCusto" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar custo"
        End If
        If varCodigo = "VendaMostraComplementoProd" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar campo complemento produto."
        End If
        If varCodigo = "VendaMostraComplementoPedido" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar campo número pedido."
        End If
        If varCodigo = "ConsVendaE-MostraCustos" Then
            varModulo = "Estoque"
            varDescricao = "Mostra coluna custo / lucro."
        End If
        If varCodigo = "VendaMostraColunaPresente" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, mostrar coluna presente"
        End If
        If varCodigo = "VendaImprimeCompRetirada" Then
            varModulo = "Estoque"
            varDescricao = "Tela de vendas, imprimir comprovante de retirada"
        End If
        If varCodigo = "VendaTribAproximado" Then
            varModulo = "Estoque"
            varDescricao = "Vendas, % de tributação aproximada"
        End If
        If varCodigo = "NFe-ObservacaoFixa" Then
            varModulo = "Estoque"
            varDescricao = "Observação fixa para NF-e"
        End If
        If varCodigo = "NFe-CST-NaoTributavel" Then
            varModulo = "Estoque"
            varDescricao = "CST para operações não tributáveis"
        End If
        If varCodigo = "VendaUltPesquisaOP" Then
            varModulo = "Estoque"
            varDescricao = "Vendas, última pesquisa : pré-venda x orçamento"
        End If
        If varCodigo = "grdProdutosEnter" Then
            varModulo = "Estoque"
            varDescricao = "Tecla ENTER, alternar entre colunas"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "TributarST18" Then
            varModulo = "Vendas"
            varDescricao = "Tributar mercadorias ST igual a ICMS Normal"
        End If
        If varCodigo = "VendaProdutoRepetido" Then
            varModulo = "Estoque"
            varDescricao = "Vendas, fazer pergunta de produto já lançado anteriormente"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "ProdTabela2" Then
            varModulo = "Estoque"
            varDescricao = "Produtos, tabela 02"
        End If
        If varCodigo = "ProdServerBD" Then
            varModulo = "Estoque"
            varDescricao = "Produtos, servidor de Banco de Dados"
        End If
        If varCodigo = "EstoqueCustoPadrao" Then
            varModulo = "Estoque"
            varDescricao = "Custo padrão em pesquisas de produtos."
        End If
        If varCodigo = "ProdEstoqueDisponivel" Then
            varModulo = "Estoque"
            varDescricao = "Mostra estoque disponível em telas de venda/pre-venda"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Cond-NumeroVias" Then
            varModulo = "Estoque"
            varDescricao = "Impressão condicional, número de vias"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "DC-HistoricoCaixa" Then
            varModulo = "Caixa"
            varDescricao = "Demonstrativo de Caixa, com históricos de caixa"
        End If
        If varCodigo = "DC-CentroCusto" Then
            varModulo = "Caixa"
            varDescricao = "Demonstrativo de Caixa, com centro de custo"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Caixa-SequenciaDiaria" Then
            varModulo = "Caixa"
            varDescricao = "Caixa Diário, permite sequencia diária"
        End If
        If varCodigo = "PDV-Caixa" Then
            varModulo = "Caixa"
            varDescricao = "Caixa padrão local"
        End If
        If varCodigo = "PDV-ExigeAbertura" Then
            varModulo = "Caixa"
            varDescricao = "Exige abertura de caixa"
        End If
        If varCodigo = "PDV-LancaRetro" Then
            varModulo = "Caixa"
            varDescricao = "Caixa diário, ATENCAO permite lançamentos retroativo"
        End If
        If varCodigo = "PDV-QuebraVTotal" Then
            varModulo = "Caixa"
            varDescricao = "Caixa diário, lançamento de quebra de caixa totalizado."
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Caixa-CotacaoMoedas" Then
            varModulo = "Caixa"
            varDescricao = "Caixa, cotações em moedas estrangeiras"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "DC-CaixaAdmPadrao" Then
            varModulo = "Caixa"
            varDescricao = "Demonstrativo de Caixa, caixa administrativo padrão"
        End If
        If varCodigo = "DC-CaixaPadraoPIX" Then
            varModulo = "Caixa"
            varDescricao = "Demonstrativo de Caixa, caixa PIX"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Caixa-MostraCD" Then
            varModulo = "Caixa"
            varDescricao = "Caixa, mostrar separadamente Cartões créd. e débito."
        End If
        If varCodigo = "DC-CaixaSel" Then
            varModulo = "Caixa"
            varDescricao = "Demonstrativo de Caixa, último caixa selecionado em pesquisa"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "Patch-Toledo" Then
            varModulo = "Estoque"
            varDescricao = "Pasta para salvar arquivo de exportação para toledo."
        End If
        If varCodigo = "Orcamento.Validade" Then
            varModulo = "Estoque"
            varDescricao = "Validade padrão do Orçamento em dias "
        End If
        If varCodigo = "Orcamento.MsgAtualizaProdutos" Then
            varModulo = "Estoque"
            varDescricao = "Orçamento, mensagem para atualizar produtos"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "ContasPagar-GrafD" Then
            varModulo = "ContasPagar"
            varDescricao = "Tipo do gráfico em contas a pagar"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "PlanoContasCentroCusto" Then
            varModulo = "Financeiro"
            varDescricao = "Habilitar Plano de Contas / Centro Custo"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "SPD-Ativo" Then
            varModulo = "SPED"
            varDescricao = "SPED - Empresa geradora de arquivos SPED"
        End If
        If varCodigo = "SPD-PC-TribCadProd" Then
            varModulo = "SPED"
            varDescricao = "SPED - Tratamento de isentos PIS/Cofins, pelo cadastro de produtos"
        End If
        If varCodigo = "SPD-PVA-Pagamento" Then
            varModulo = "SPED"
            varDescricao = "SPED - Código do pagamento no PVA"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "NFCompras-Fiscal" Then
            varModulo = "Estoque"
            varDescricao = "NF Compras, exige campos fiscais."
        End If
        '------------------------------------------------------------------------
        If varCodigo = "EmiteFiscal-3s" Then
            varModulo = "SPED"
            varDescricao = "Emite notas por terceiros (Ex: fazenda ou e-comerce)"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "OrdemServico" Then
            varModulo = "OrdemServico"
            varDescricao = "Módulo de ordem de serviço"
        End If
        '------------------------------------------------------------------------
        If varCodigo = "ServidorWeb" Then
            varModulo = "Geral"
            varDescricao = "Servidor na Web - Produtos"
        End If
        If varCodigo = "ServidorWebCP" Then
            varModulo = "Geral"
            varDescricao = "Servidor na Web, para contas pagar"
        End If
        If varCodigo = "Bridge-UltAtualizacao" Then
            ' A timestamp kept here is plain text in Valor. The yyyyMMdd stamp this function
            ' writes goes to DataUsuIND, a separate column, so the two do not overwrite each
            ' other.
            varModulo = "Geral"
            varDescricao = "Último horário de atualziação do servidor bridge"
        End If
        '------------------------------------------------------------------------
        'Não apresentar esta mensagem caso o sistema seja o cusco. 
        If IsNothing(varModulo) Then
            ' The table lookup runs before the terminal check and before any query. An
            ' unrecognised code therefore never triggers Verifica_Terminal, never reads configpn
            ' and never creates a row.
            If varSistemaVersao <> "cusco" Then
                ' The code itself is shown so an unlisted setting can be found in the list above.
                MsgBox("Configuração não reconhecida : " & varCodigo, MsgBoxStyle.Information, "Aviso")
            End If
            ' A caller that assigns the result to a String gets Nothing. VB's string equality
            ' treats Nothing like "", so comparing it with a real value gives False instead of
            ' throwing.
            Exit Function
        End If
        '------------------------------------------------------------------------
        Dim varTerminalP As String
        ' With varCfgLocal False the form is never touched, so store-wide settings can be read
        ' without going through f_Terminal.
        If varCfgLocal = True Then
            ' The key for terminal-level settings is the text of a label on the default f_Terminal
            ' instance, not a value held in this module. That label must be filled before such a
            ' setting can match its stored row.
            varTerminalP = f_Terminal.LblTerminal.Text
            ' "000" or non-numeric text, empty text included, means this terminal is not
            ' identified yet. The terminal check is run once, and the label is read again.
            If varTerminalP = "000" Or IsNumeric(varTerminalP) = False Then
                ' After the check, the label is read a second time, because this function takes
                ' the terminal only from that text.
                f_Terminal.Verifica_Terminal()
                varTerminalP = f_Terminal.LblTerminal.Text
                ' If the terminal is still unidentified, the failure is logged and reported only
                ' when the company has a CNPJ. In both cases execution continues and the lookup
                ' uses whatever text the label holds. varVG_Empresa must be set before this point.
                If (varTerminalP = "000" Or IsNumeric(varTerminalP) = False) And varVG_Empresa.CNPJ <> "" Then
                    ' The log entry records the setting code and the computer name, so a failed
                    ' terminal lookup can be traced back to the machine.
                    Grava_Log_M("Erro", "Config", varCodigo, cWinInfo.GetNomeComputador)
                    ' Same rule as below: the cusco build runs without message boxes.
                    If varSistemaVersao <> "cusco" Then
                        ' The message is Critical, but nothing returns here. The query below still
                        ' runs with the unresolved label text as the terminal key, and can create
                        ' a row under that key.
                        MsgBox("Não foi possível verificar a configuração para este terminal." & vbNewLine & varCodigo, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If
        Else
            ' "*" marks a setting shared by every terminal of the store. Only an exact match is
            ' found: a terminal-level lookup never falls back to the "*" row, and a "*" lookup
            ' never reads terminal rows.
            varTerminalP = "*"
        End If
        '------------------------------------------------------------------------
        Dim varEmpresaFiltro As String = " and CodigoLoja = @CodigoLoja "
        '------------------------------------------------------------------------
        Dim SQL As String = "SELECT * FROM configpn Where N_Terminal = @N_Terminal and Codigo = @Codigo " & varEmpresaFiltro
        ' The query uses the shared ADOCom connection. If that connection is closed, Fill opens it
        ' for the read and closes it again, and Update below does the same.
        Dim Adapter As New MySqlDataAdapter(SQL, ADOCom)
        ' The terminal is "*" or this terminal's label text, as resolved above.
        Adapter.SelectCommand.Parameters.AddWithValue("@N_Terminal", varTerminalP)
        ' Codigo is bound exactly as passed, so the stored key uses the same spelling that matched
        ' in the table above.
        Adapter.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        ' Either "*" or the caller's store code, matched exactly.
        Adapter.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varEmpresa)
        ' TabelaL holds only the rows matching one code, store and terminal. It is filled once and
        ' written back once per call.
        Dim TabelaL As New DataTable
        ' Reg points either at the fetched row or at a new one, so the stamping and varSET steps
        ' below apply the same way in both cases.
        Dim Reg As DataRow
        ' The builder must be attached to the adapter before Update. It supplies the INSERT for a
        ' new row and the UPDATE for an existing one.
        Dim MyCommandBuilder As New MySqlCommandBuilder(Adapter)
        ' The builder reads the schema only when a command is requested, so creating it before
        ' Fill is fine. The generated UPDATE needs configpn to have a primary key or a unique
        ' column, which SELECT * brings along.
        Adapter.Fill(TabelaL)
        If TabelaL.Rows.Count > 0 Then
            ' Should several rows match, only the first is read and updated.
            Reg = TabelaL.Rows(0)
            ' The value is returned as text. A NULL column becomes an empty string through
            ' ToString.
            Valor = TabelaL.Rows(0).Item("Valor").ToString()
        Else
            ' A missing setting is created from ValorDefault and inserted by the Update below, so
            ' later calls read the stored row instead of the default.
            Reg = TabelaL.NewRow
            ' Adding the row marks it Added, which is what makes Update issue an INSERT instead of
            ' an UPDATE.
            TabelaL.Rows.Add(Reg)
            ' These three columns get the same values bound to the filter parameters. The next
            ' call with the same code, store and terminal then finds this row instead of creating
            ' another.
            Reg.Item("CodigoLoja") = varEmpresa
            Reg.Item("N_Terminal") = varTerminalP
            Reg.Item("Codigo") = varCodigo
            ' The Valor column holds whatever text the caller passed as the default.
            Reg.Item("Valor") = ValorDefault
            ' The default text is returned exactly as passed. For example, a call with default "0"
            ' on a store with no row returns "0" and stores "0".
            Valor = ValorDefault
        End If
        '-----------------------------------------------------------------
        Reg.Item("DataUsuIND") = Format(Date.Now, "yyyyMMdd")
        ' A stored description or module is always replaced by the one from the table above.
        ' Changing the text in this function changes it in the database the next time the setting
        ' is read.
        Reg.Item("Descricao") = varDescricao
        ' DataUsuIND, Descricao and Modulo are assigned on every path that reaches this point. A
        ' plain read therefore still records today's date and rewrites the description and module
        ' when Update runs.
        Reg.Item("Modulo") = varModulo
        ' With varSET the caller's value replaces the stored one and is also returned. For a row
        ' just created this changes nothing, because it already holds ValorDefault.
        If varSET = True Then
            ' Example: with stored Valor "2", a call with ValorDefault "3" and varSET True returns
            ' "3" and writes "3". The same call with varSET False returns "2" and leaves the
            ' stored value as it is.
            Valor = ValorDefault
            Reg.Item("Valor") = ValorDefault
        End If
        ' Update inserts the row created from the default or updates the existing one. Nothing
        ' here catches database errors, so they reach the caller.
        MyCommandBuilder.GetUpdateCommand()
        ' The single Update writes back whichever row Reg points at, as an INSERT for a created
        ' row or an UPDATE for a fetched one. The returned Valor is decided before this call, so
        ' it does not depend on what the database does with the write.
        Adapter.Update(TabelaL)
        '-----------------------------------------------------------------------------------------
        Return Valor
    End Function

End Module
