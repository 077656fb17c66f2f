-- ZenteVio: dados mínimos para a partida (empresa 1, primeiro usuário e a chave do inventário automático).
-- Pode ser carregado mais de uma vez: as linhas têm Id fixo e entram com INSERT IGNORE.

-- Empresa 1: lida por Empresa_Dados (sem ela o programa encerra). Codigo é o código da loja (EstQuantidade_000001).
INSERT IGNORE INTO `empresas` (`Id`, `Codigo`, `Nome`, `NomeFantasia`, `CPF`, `InscricaoEstadual`, `Endereco`, `Numero`, `Bairro`, `Municipio`, `UF`, `CEP`, `Telefone`, `E_mail`, `CRT`, `RegimeApuracao`, `Ativo`, `Id_Chave`, `Cabin_Loja`)
VALUES (1, '000001', 'EMPRESA TESTE LTDA', 'EMPRESA TESTE', '11.222.333/0001-81', 'ISENTO', 'RUA TESTE', '100', 'CENTRO', 'SAO PAULO', 'SP', '01001-000', '(11) 5555-0100', 'contato@empresa-teste.example', '1', 'Simples Nacional', '1', '00000001.1', '000001');

-- Primeiro usuário (login 001, senha admin). Grupo 001 é o administrador em Usuario_Acesso.
INSERT IGNORE INTO `usuarios` (`Id`, `Codigo`, `Nome`, `Senha`, `Grupo`, `Ativo`, `Id_Chave`, `Cabin_Loja`)
VALUES (1, '001', 'ADMINISTRADOR', 'admin', '001', '1', '00000001.1', '000001');

-- Chave lida por Estoque_ConfereInventario (inventário automático do fim do mês).
INSERT IGNORE INTO `configpn` (`Id`, `Codigo`, `Valor`, `CodigoLoja`, `Modulo`, `Descricao`)
VALUES (1, '9998-UltimoDiaInventario', '', '000001', 'Estoque', 'Último dia de inventário automático');

-- Pasta das cópias de NF-e/NFC-e emitidas (a que a tela de vendas grava quando o servidor é local): a reimpressão
-- em Documentos Fiscais procura nela.
INSERT IGNORE INTO `configpn` (`Id`, `Codigo`, `Valor`, `CodigoLoja`, `N_Terminal`, `Modulo`, `Descricao`)
VALUES (2, 'NFe-PatchSave', 'C:\\VeltaTia\\XMLs', '*', '*', 'Estoque', 'Pasta para salvar NF-e emitidas');

-- Operação padrão das telas de venda (VendaOperacaoPadrao = "001"): "Venda de Mercadorias" (o nome que o
-- cancelamento em f_NotasFiscais procura para cancelar as contas a receber), saída que
-- movimenta o estoque e gera caixa; CFOP dentro do estado e (I) para fora dele, com ST e produção própria (PP).
INSERT IGNORE INTO `operacoes` (`Id`, `Codigo`, `Descricao`, `NaturezaOperacao`, `TipoES`, `TipoCxES`, `TipoNF`, `GeraCaixa`, `MovEstoque`, `TipoPreco`, `TipoCaixa`, `CodigoPlanoContas`, `TributarNFe`, `ExigeNFReferenciada`, `CodigoCFOP`, `CodigoCFOPST`, `CodigoCFOPPP`, `CodigoCFOPSTPP`, `CodigoICFOP`, `CodigoICFOPST`, `CodigoICFOPPP`, `CodigoICFOPSTPP`, `Id_Chave`, `Cabin_Loja`)
VALUES (1, '001', 'Venda de Mercadorias', 'VENDA DE MERCADORIA', 'S', 'E', '1', '1', '1', 'Venda', '', '004.01', '1', '0', '5102', '5405', '5101', '5401', '6102', '6404', '6101', '6401', '00000001.1', '000001');

-- Operação "003" que a troca (f_Troca.Envia_Estorno) lança na venda: estorno de venda, entrada que volta ao estoque
-- e sai do caixa; CFOP de devolução dentro e fora do estado.
INSERT IGNORE INTO `operacoes` (`Id`, `Codigo`, `Descricao`, `NaturezaOperacao`, `TipoES`, `TipoCxES`, `TipoNF`, `GeraCaixa`, `MovEstoque`, `TipoPreco`, `TipoCaixa`, `CodigoPlanoContas`, `TributarNFe`, `ExigeNFReferenciada`, `CodigoCFOP`, `CodigoCFOPST`, `CodigoCFOPPP`, `CodigoCFOPSTPP`, `CodigoICFOP`, `CodigoICFOPST`, `CodigoICFOPPP`, `CodigoICFOPSTPP`, `Id_Chave`, `Cabin_Loja`)
VALUES (3, '003', 'Estorno de Venda', 'DEVOLUCAO DE VENDA', 'E', 'S', '0', '1', '1', 'Venda', '', '', '1', '0', '1202', '1411', '1201', '1410', '2202', '2411', '2201', '2410', '00000003.1', '000001');

-- Formas de pagamento fixas (as descrições que Processa_Caixa dá a cada código); Caixa_Diario lê a descrição daqui.
INSERT IGNORE INTO `pagamentos_formas` (`Id`, `CodigoPagamento`, `Descricao`)
VALUES (1, 'Din', 'Dinheiro'), (2, 'Chq', 'Cheque'), (3, 'Chq.P', 'Cheque a Prazo'), (4, 'Prz', 'a Prazo'), (5, 'Pix', 'PIX'),
       (6, 'VCred', 'Vale Crédito'), (7, 'ContraVale', 'Contra-vale'), (8, 'Outros', 'Outros'), (9, 'EstVd', 'Estornos de Venda (mercadorias)');

-- Funções que Usuario_Acesso confere (f_Usuarios_Cad mostra uma linha por função); ValorPadrao 4 libera tudo até o administrador restringir.
INSERT IGNORE INTO `usuarios_funcoes` (`Id`, `CodigoFuncao`, `Descricao`, `ValorPadrao`) VALUES
(1, 'CadastroClientes', 'Cadastro de clientes', 4), (2, 'CreditoClientes', 'Crédito de clientes', 4),
(3, 'CadastroProdutos', 'Cadastro de produtos', 4), (4, 'ProdCustos', 'Custos dos produtos', 4),
(5, 'LancarVendas', 'Lançar vendas', 4), (6, 'VendaEdicao', 'Edição de venda', 4),
(7, 'VendaValorItem', 'Valor do item na venda', 4), (8, 'VendaCusto', 'Custo na venda', 4),
(9, 'CO-CancelamentoVenda', 'Cancelamento de venda', 4), (10, 'CO-CancelamentoItemVenda', 'Cancelamento de item da venda', 4),
(11, 'ConsultaVendas', 'Consulta de vendas', 4), (12, 'ConsultaVendasDetalhamento', 'Detalhamento da consulta de vendas', 4),
(13, 'Orcamento', 'Orçamento', 4), (14, 'PreVenda', 'Pré-venda', 4), (15, 'Condicional', 'Condicional', 4),
(16, 'ContasPagar', 'Contas a pagar', 4), (17, 'CPDesfazer', 'Desfazer baixa de contas a pagar', 4),
(18, 'ContasReceber', 'Contas a receber', 4), (19, 'CaixasSaldos', 'Saldos dos caixas', 4),
(20, 'CaixaCotacoes', 'Cotações do caixa', 4), (21, 'CaixaFechamentoDiario', 'Fechamento diário do caixa', 4),
(22, 'CaixaPDVTotais', 'Totais do caixa PDV', 4), (23, 'CaixaQuebra', 'Quebra de caixa', 4),
(24, 'CancelDocFiscal', 'Cancelamento de documento fiscal', 4), (25, 'ConsultaDocFiscais', 'Consulta de documentos fiscais', 4),
(26, 'OperacoesFiscaisNFe', 'Operações fiscais NF-e', 4), (27, 'SPED', 'SPED', 4), (28, 'Configuracoes', 'Configurações', 4);

-- CST de PIS/COFINS (tabela da Receita Federal): f_Produtos lista as de saída (TipoPC 'P', Codigo < '50') em cboPIS_S;
-- f_Compras_Add e f_Produtos_Edit leem a descrição pelo código de dois dígitos.
INSERT IGNORE INTO `sped_piscofins` (`Id`, `Codigo`, `Descricao`, `TipoPC`) VALUES
(1, '01', 'Operação Tributável com Alíquota Básica', 'P'),
(2, '02', 'Operação Tributável com Alíquota Diferenciada', 'P'),
(3, '03', 'Operação Tributável com Alíquota por Unidade de Medida de Produto', 'P'),
(4, '04', 'Operação Tributável Monofásica - Revenda a Alíquota Zero', 'P'),
(5, '05', 'Operação Tributável por Substituição Tributária', 'P'),
(6, '06', 'Operação Tributável a Alíquota Zero', 'P'),
(7, '07', 'Operação Isenta da Contribuição', 'P'),
(8, '08', 'Operação sem Incidência da Contribuição', 'P'),
(9, '09', 'Operação com Suspensão da Contribuição', 'P'),
(10, '49', 'Outras Operações de Saída', 'P'),
(11, '50', 'Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno', 'P'),
(12, '51', 'Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno', 'P'),
(13, '52', 'Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação', 'P'),
(14, '53', 'Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno', 'P'),
(15, '54', 'Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação', 'P'),
(16, '55', 'Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação', 'P'),
(17, '56', 'Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação', 'P'),
(18, '60', 'Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno', 'P'),
(19, '61', 'Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno', 'P'),
(20, '62', 'Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação', 'P'),
(21, '63', 'Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno', 'P'),
(22, '64', 'Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação', 'P'),
(23, '65', 'Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação', 'P'),
(24, '66', 'Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação', 'P'),
(25, '67', 'Crédito Presumido - Outras Operações', 'P'),
(26, '70', 'Operação de Aquisição sem Direito a Crédito', 'P'),
(27, '71', 'Operação de Aquisição com Isenção', 'P'),
(28, '72', 'Operação de Aquisição com Suspensão', 'P'),
(29, '73', 'Operação de Aquisição a Alíquota Zero', 'P'),
(30, '74', 'Operação de Aquisição sem Incidência da Contribuição', 'P'),
(31, '75', 'Operação de Aquisição por Substituição Tributária', 'P'),
(32, '98', 'Outras Operações de Entrada', 'P'),
(33, '99', 'Outras Operações', 'P');
