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

-- Operação padrão das telas de venda (VendaOperacaoPadrao = "001"): venda de mercadoria, saída que
-- movimenta o estoque e gera caixa; CFOP dentro do estado e (I) para fora dele, com ST e produção própria (PP).
INSERT IGNORE INTO `operacoes` (`Id`, `Codigo`, `Descricao`, `NaturezaOperacao`, `TipoES`, `TipoCxES`, `TipoNF`, `GeraCaixa`, `MovEstoque`, `TipoPreco`, `TipoCaixa`, `CodigoPlanoContas`, `TributarNFe`, `ExigeNFReferenciada`, `CodigoCFOP`, `CodigoCFOPST`, `CodigoCFOPPP`, `CodigoCFOPSTPP`, `CodigoICFOP`, `CodigoICFOPST`, `CodigoICFOPPP`, `CodigoICFOPSTPP`, `Id_Chave`, `Cabin_Loja`)
VALUES (1, '001', 'VENDA', 'VENDA DE MERCADORIA', 'S', 'E', '1', '1', '1', 'Venda', '', '004.01', '1', '0', '5102', '5405', '5101', '5401', '6102', '6404', '6101', '6401', '00000001.1', '000001');

-- Formas de pagamento fixas (as descrições que Processa_Caixa dá a cada código); Caixa_Diario lê a descrição daqui.
INSERT IGNORE INTO `pagamentos_formas` (`Id`, `CodigoPagamento`, `Descricao`)
VALUES (1, 'Din', 'Dinheiro'), (2, 'Chq', 'Cheque'), (3, 'Chq.P', 'Cheque a Prazo'), (4, 'Prz', 'a Prazo'), (5, 'Pix', 'PIX'),
       (6, 'VCred', 'Vale Crédito'), (7, 'ContraVale', 'Contra-vale'), (8, 'Outros', 'Outros'), (9, 'EstVd', 'Estornos de Venda (mercadorias)');
