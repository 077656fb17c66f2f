Imports MySql.Data.MySqlClient 'ADO MySQL
Imports MySql.Data 'ADO MySQL

Imports System.Text  'stringbuilder

Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography

Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes
Imports ZenteVio.Af_html
Imports ZenteVio.Af_Criptografia
Imports ZenteVio.Af_Relogio


Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    '0150
    Private Sub Importa_0150(ByVal varLinha As String)    'Tabela de Parceiros
        ' Starting after position 6 skips the leading "|0150|" prefix.
        Dim Pos As Integer = 6
        varLinha = Mid(varLinha, Pos + 1, 999)

        ' Each field is read the same way. InStr finds the next "|", LeftPN takes the text before
        ' it, and Mid drops the field and its pipe. Mid keeps at most 999 characters of what
        ' remains.
        Pos = InStr(varLinha, "|")   'Codigo Parceiro
        ' The partner code is stored with a "00" prefix, so Clientes codes are always two
        ' characters longer than the file's code.
        Dim varParceiro As String = "00" & LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        Dim varSQL As String

        Dim db_RS As New MySqlDataAdapter
        Dim db_dt As New DataTable
        varSQL = "Select * from Clientes Where Codigo = @Codigo;"
        db_RS = New MySqlDataAdapter(varSQL, ADOCom)
        db_RS.SelectCommand.Parameters.AddWithValue("@Codigo", varParceiro)
        db_dt.Clear()
        ' The command builder creates INSERT and UPDATE from the SELECT. It must exist before
        ' Update is called.
        Dim Update As New MySqlCommandBuilder(db_RS)
        db_RS.Fill(db_dt)
        Dim varRow As DataRow
        ' Works as an upsert. A matching row is changed in place, otherwise a new row is added and
        ' inserted on Update.
        If db_dt.Rows.Count > 0 Then 'existe ?
            varRow = db_dt.Rows(0)
        Else
            varRow = db_dt.NewRow
            db_dt.Rows.Add(varRow)
        End If

        varRow("Codigo") = varParceiro

        Pos = InStr(varLinha, "|")   'Nome_RazaoSocial
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Nome") = varParceiro


        Pos = InStr(varLinha, "|")   ' C
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'CNPJ
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        ' When a CNPJ is present, the partner is a legal entity and the CPF field is skipped.
        ' Otherwise the CPF is read. Either way the CPF column gets the one document number found.
        If varParceiro <> "" Then
            varRow("Tipo_FJ") = "J"

            Pos = InStr(varLinha, "|")
            varLinha = Mid(varLinha, Pos + 1, 999)
        Else
            varRow("Tipo_FJ") = "F"

            Pos = InStr(varLinha, "|")   'CPF
            varParceiro = LeftPN(varLinha, Pos - 1)
            varLinha = Mid(varLinha, Pos + 1, 999)
        End If
        varRow("CPF") = varParceiro

        Pos = InStr(varLinha, "|")   'IE
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'CodMun
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("CodMunicipio") = varParceiro

        Pos = InStr(varLinha, "|")   'Fone
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Endereco
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Endereco") = varParceiro

        Pos = InStr(varLinha, "|")   'Numero
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Numero") = varParceiro

        Pos = InStr(varLinha, "|")   'Complemento
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Complemento") = varParceiro

        Pos = InStr(varLinha, "|")   'Bairro
        varParceiro = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Bairro") = varParceiro

        Update.GetUpdateCommand()
        ' Writes the single row back, as an INSERT for a new row and an UPDATE for an existing
        ' one.
        db_RS.Update(db_dt)
    End Sub

    'Produto
    Private Sub Importa_0200(ByVal varLinha As String)
        Dim Pos As Integer = 0
        Dim varProduto As String
        ' The product code is taken as exactly six characters after "|0200|". For example,
        ' "|0200|000123|Desc|..." gives code "000123", and the rest starts at "Desc|...".
        varProduto = Mid(varLinha, 7, 6)
        ' Position 14 skips the pipe after the six-character code. A code of any other length
        ' would shift every later field.
        varLinha = Mid(varLinha, 14, 999)

        Dim varSQL As String
        Dim db_RS As New MySqlDataAdapter
        Dim db_dt As New DataTable
        varSQL = "Select * from Produtos Where CodigoProduto = @CodigoProduto;"
        db_RS = New MySqlDataAdapter(varSQL, ADOCom)
        db_RS.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProduto)
        db_dt.Clear()
        Dim Update As New MySqlCommandBuilder(db_RS)
        db_RS.Fill(db_dt)
        Dim varRow As DataRow
        If db_dt.Rows.Count > 0 Then 'existe ?
            varRow = db_dt.Rows(0)
        Else
            varRow = db_dt.NewRow
            db_dt.Rows.Add(varRow)
        End If

        varRow("CodigoProduto") = varProduto

        Pos = InStr(varLinha, "|")   'Descricao
        varProduto = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Descricao") = varProduto

        Pos = InStr(varLinha, "|")   'CodBarra
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'CodAnt
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'UnidInventario
        varProduto = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Unidade") = varProduto

        Pos = InStr(varLinha, "|")   'Codigo do tipo de Produto - 00-Mercadorias para revenda; 01-Matérias-primas; 02-Embalagens; 03-Produtos em processo; 04-Produtos acabados; 05-Subprodutos; 06-Produtos intermédios; 07-Materiais de manutenção e conservação; 08-Material de uso e consumo; 09-Ativo imobilizado; 10-Serviços; 99-Outras (incluindo bens para revenda).
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'NCM
        varProduto = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("NCM_SH") = varProduto

        Update.GetUpdateCommand()
        db_RS.Update(db_dt)
    End Sub

    Private Function Importa_C100(ByVal varLinha As String)    'Tabela de itens
        Dim Pos As Integer = 0
        ' Starting at character 11 skips "|C100|" plus four more characters. This assumes the next
        ' two fields are one character each, with their separators.
        varLinha = Mid(varLinha, 11, 999)

        Pos = InStr(varLinha, "|")   'Codigo do Parceiro
        ' Left-pads the code to six digits, so "42" becomes "000042". Importa_0150 instead
        ' prefixes "00". Both give the same Clientes code only for a four-character code, such as
        ' "0042" becoming "000042".
        Dim varParceiro As String = RigthPN("000000" & LeftPN(varLinha, Pos - 1), 6)

        ' The partner read above did not advance the line, so this step is the one that drops the
        ' partner code. Each labelled skip that follows removes the field before its label.
        Pos = InStr(varLinha, "|")   'Indicador do emitente do documento fiscal
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Codigo do modelo
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Codigo da Situacao
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Serie
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Numero da NFe
        Dim varNum As String = LeftPN(varLinha, Pos - 1)

        Dim varSQL As String
        Dim db_RS As New MySqlDataAdapter
        Dim db_dt As New DataTable
        ' An invoice is identified by partner code plus invoice number, so the same number from
        ' two partners gives two rows.
        varSQL = "Select * from FiscalC Where CodigoParticipante = @CodigoParticipante and NumeroNFe = @NumeroNFe;"
        db_RS = New MySqlDataAdapter(varSQL, ADOCom)
        db_RS.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", varParceiro)
        db_RS.SelectCommand.Parameters.AddWithValue("@NumeroNFe", varNum)
        db_dt.Clear()
        Dim Update As New MySqlCommandBuilder(db_RS)
        db_RS.Fill(db_dt)
        Dim varRow As DataRow
        If db_dt.Rows.Count > 0 Then 'existe ?
            varRow = db_dt.Rows(0)
        Else
            varRow = db_dt.NewRow
            db_dt.Rows.Add(varRow)
        End If

        Static varRand As New Random
        ' The key is yyMMdd and HHmmss followed by the millisecond and a random 0 to 998, both
        ' padded to three digits, so it is always 18 characters. It is written on existing rows
        ' too, so a re-import gives the invoice a new Id_Chave.
        Dim varID As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varRand.Next(0, 999), "000")
        varRow("Id_Chave") = varID
        ' Store, issuer, entry/exit and operation type are fixed values. Every imported invoice is
        ' recorded as an incoming purchase.
        varRow("CodigoLoja") = "000001"
        varRow("Emitente") = "1"

        varRow("TipoES") = "E"
        varRow("TipoOperacao") = "Compra"

        varRow("ParticipaDRE") = "0"
        varRow("SituacaoNF") = "0"
        varRow("TipoPgto") = "1"
        varRow("CodigoParticipante") = varParceiro
        varRow("NumeroNFe") = varNum

        ' This step drops the invoice number read above. The value read here is replaced before it
        ' is used, and the series is always stored as "1".
        Pos = InStr(varLinha, "|")   'Data dos documentos fiscais
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("SerieNFe") = "1"

        Pos = InStr(varLinha, "|")   'Chave da nota fiscal eletrônica
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("ChaveNFe") = varNum

        Pos = InStr(varLinha, "|")   'Data da emissão
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        ' Turns the eight-digit ddmmyyyy field into "dd/mm/yyyy" using characters 1–2, 3–4 and
        ' 5–8.
        varRow("DataEmissao") = LeftPN(varNum, 2) & "/" & Mid(varNum, 3, 2) & "/" & Mid(varNum, 5, 4)

        Pos = InStr(varLinha, "|")   'Data da entrada
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("DataEntrada") = LeftPN(varNum, 2) & "/" & Mid(varNum, 3, 2) & "/" & Mid(varNum, 5, 4)


        Pos = InStr(varLinha, "|")   'Total da nota
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("TotalNotaFiscal") = varNum

        Pos = InStr(varLinha, "|")   'Tipo do frete
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Valor do seguro
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'valor desconto
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Valor das mercadorias
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("ValorProdutos") = varNum

        Pos = InStr(varLinha, "|")   'Valor total do IPI
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Valor ICMS Frete
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Valor total do ICMS Desonerado
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Indicador de Meio de pagamento
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Base de calculo do ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        ' A non-numeric value, including an empty field, is stored as "0" so the numeric column
        ' always gets a number.
        If Not IsNumeric(varNum) Then varNum = "0"
        varRow("BaseCalculoICMS") = varNum

        Pos = InStr(varLinha, "|")   'Valor Total do ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        If Not IsNumeric(varNum) Then varNum = "0"
        varRow("ValorICMS") = varNum

        Update.GetUpdateCommand()
        db_RS.Update(db_dt)
        ' The value returned here is what Importa_C170 receives as varIDChave. It is found by
        ' looking up FiscalC with the Id_Chave just saved, so this must run after Update.
        Return BancoDados.BD_Id_Chave("FiscalC", varID)
    End Function


    'REGISTRO C170: ITENS DO DOCUMENTO (CÓDIGO 01, 1B, 04 e 55)
    'Nome	                Tipo	Tamanho	Decimal	Required	Nível	    Descrição
    'REG                 	C	    4		    S	        –	        Texto fixo contendo "C170"
    'NUM_ITEM	            N	    –		    S	        –	            Número sequencial do item no documento fiscal
    'COD_ITEM	            C	    60		    S	        02	            Código do item (campo 02 do Registro 0200)
    'DESCR_COMPL	        C	    -		    N	        –	            Descrição complementar do item na nota fiscal
    'QTD	                N	    –	1	    S	        –	            Quantidade do item
    'UNID	                C	    6		    S	        –	            Unidade do item (Campo 02 do Registro 0190)
    'VL_ITEM	            N	    –	2	    S	        –	            Valor total do item (mercadorias ou serviços)
    'VL_DESC	            N	    –	2	    N	        –	            Valor do desconto comercial
    'IND_MOV	            C	    1		    S	        –	            Movimentação física do ITEM/PRODUTO.
    '                                                               0. Sim
    '                                                               1.Não
    ''CST_ICMS	            N	    –		    S	        –	            Código da Situação Tributária, conforme a Tabela indicada no item 4.3.1
    'CFOP	                N	    4		    S	        –	            Código Fiscal de Operação e Prestação
    'COD_NAT	            C	    10		    N	        2	            Código da natureza da operação (campo 02 do Registro 0400)
    'VL_BC_ICMS	        N	    –	2	    N	        –	            Valor da base de cálculo do ICMS
    'ALIQ_ICMS	        N	    –	2	    N	        –	            Alíquota do ICMS
    'VL_ICMS	            N	    –	2	    N	        –	            Valor do ICMS creditado/debitado
    '    Incluído quando houver aproveitamento do crédito, conforme disposto na legislação.:
    'VL_BC_ICMS_ST	    N	    -	2	    N	        –	            Valor da base de cálculo referente à substituição tributária
    'ALIQ_ST	            N	    -	2	    N	        –	            Alíquota do ICMS da substituição tributária na unidade da federação de destino
    'VL_ICMS_ST	        N	    -	2	    N	        –	            Valor do ICMS da substituição tributária
    '    Campo não tributado de acordo com a Legislação vigente
    'IND_APUR	            C	    -		    N		            Indicador de período de apuração do IPI: 0- mensal; 1- decendial
    'CST_IPI	            C	    -		    N	        –	            Código da Situação Tributária do IPI, conforme a Tabela indicada no item 4.3.1
    'COD_ENQ	            C	    -		    N	        –	            Código de enquadramento legal do IPI, conforme tabela indicada no item 4.5.3
    'VL_BC_IPI	        N	    -	2	    N	        –	            Valor da base de cálculo do IPI
    'ALIQ_IPI	            N	    –	2	    N	        –	            Alíquota do IPI
    'VL_IPI	            N	    -	2	    N	        –	            Valor do IPI creditado/debitado
    '    Campo não tributado de acordo com a Legislação vigente
    'CST_PIS	            C	    -		    S	        –	            Código da Situação Tributária referente ao PIS, conforme a Tabela indicada no item 4.3.3
    'VL_BC_PIS	        N	    -	2	    N	        –	            Valor da base de cálculo do PIS
    'ALIQ_PIS_PERC	    N	    -	4	    N	        –	            Alíquota do PIS (em percentual)
    'QUANT_BC_PIS	    N	    -	3	    N	        –					Quantidade – Base de cálculo PIS (Valor ou Quantidade)
    'ALIQ_PIS_REAIS	    N	    -	4	    N	        –					Alíquota do PIS (em reais)
    'VL_PIS	            N	    -	2	    N	        –	            Valor do PIS
    'CST_COFINS	        C	    -		    S	        –	            Código da Situação Tributária referente ao COFINS, conforme a Tabela indicada no item 4.3.4
    'VL_BC_COFINS	    N	    –	2	    N	        –	            Valor da base de cálculo da COFINS
    'ALIQ_COFINS_PERC	N	    –	4	    N	        –	            Alíquota do COFINS (em percentual)
    'QUANT_BC_COFINS	N	    –	3	    N	        –					Quantidade – Base de cálculo COFINS (Valor ou Quantidade)
    'ALIQ_COFINS_REAIS	N	    –	4	    N	        –					Alíquota da COFINS (em reais)
    'VL_COFINS	        N	    –	2	    N	        –	            Valor da COFINS
    'COD_CTA	            C	    -		    N	        –	            Código da conta analítica contábil debitada/creditada
    Private Sub Importa_C170(ByVal varLinha As String, ByVal varIDChave As String)    'REGISTRO C170: ITENS DO DOCUMENTO (CÓDIGO 01, 1B, 04 e 55)
        Dim Pos As Integer = 0
        ' Starting at character 7 skips the "|C170|" prefix.
        varLinha = Mid(varLinha, 7, 999)

        Pos = InStr(varLinha, "|")   'N_Item
        Dim varNum As String = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Dim varSQL As String
        Dim db_RS As New MySqlDataAdapter
        Dim db_dt As New DataTable
        varSQL = "Select * from fiscali Where Id_referencia = @Id_referencia and Item = @Item;"
        db_RS = New MySqlDataAdapter(varSQL, ADOCom)
        ' Items are keyed by "NFC-" plus the header key and the item number. The same prefix is
        ' written to Id_referencia below, so a re-import finds and updates the same item.
        db_RS.SelectCommand.Parameters.AddWithValue("@Id_referencia", "NFC-" & varIDChave)
        db_RS.SelectCommand.Parameters.AddWithValue("@Item", varNum)
        db_dt.Clear()
        Dim Update As New MySqlCommandBuilder(db_RS)
        db_RS.Fill(db_dt)
        Dim varRow As DataRow
        If db_dt.Rows.Count > 0 Then 'existe ?
            varRow = db_dt.Rows(0)
        Else
            varRow = db_dt.NewRow
            db_dt.Rows.Add(varRow)
        End If

        ' The store code comes from the current company settings, not from the file.
        varRow("Cabin_Loja") = varVG_Empresa.CodigoLoja
        varRow("Id_referencia") = "NFC-" & varIDChave
        varRow("Item") = varNum

        varRow("TipoES") = "E"


        Pos = InStr(varLinha, "|")   'CodigoProduto
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("CodigoProduto") = varNum

        ' Item descriptions are not taken from the file. Every imported item gets this fixed text.
        varRow("Descricao") = "Importado do SPED"

        Pos = InStr(varLinha, "|")   'Descricao Complementar
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Quantidade
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Quantidade") = varNum

        ' The package quantity is always 1, so the quantity read is taken as individual units.
        varRow("QuantidadeEmbalagem") = "1"

        Pos = InStr(varLinha, "|")   'Unidade
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Unidade") = varNum

        Pos = InStr(varLinha, "|")   'Valor Total do item
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("Subtotal") = varNum
        varRow("ValorTotalFinal") = varNum

        ' The unit price is the item total divided by the quantity, rounded to two decimals. For
        ' example, a total of 10 with quantity 4 gives "2.50". CDbl and Format follow the current
        ' culture's decimal separator.
        varRow("ValorUnitario") = Format((CDbl(varNum) * 1) / varRow("Quantidade"), "0.00")

        Pos = InStr(varLinha, "|")   'Valor Desconto
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Ind Mov
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   ' C ST ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        varRow("CST_ICMS") = varNum

        Pos = InStr(varLinha, "|")   'CFOP
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        Dim varCFOP As String = varNum
        varRow("CFOP") = varNum

        Pos = InStr(varLinha, "|")   'Natureza
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Base ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        ' For CFOP 1403 and 2403, and for non-numeric input, the ICMS base is left unset. On an
        ' existing row it then keeps its previous value.
        If IsNumeric(varNum) And varCFOP <> "1403" And varCFOP <> "2403" Then varRow("Base_ICMS_Normal") = varNum


        Pos = InStr(varLinha, "|")   'Aliquota ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)

        Pos = InStr(varLinha, "|")   'Valor Calculo ICMS
        varNum = LeftPN(varLinha, Pos - 1)
        varLinha = Mid(varLinha, Pos + 1, 999)
        ' The same CFOP and numeric rule as the base applies to the ICMS value.
        If IsNumeric(varNum) And varCFOP <> "1403" And varCFOP <> "2403" Then varRow("ICMS_Normal") = varNum

        Update.GetUpdateCommand()
        db_RS.Update(db_dt)
    End Sub

    Private Sub cmdMesAno_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdMesAno.MouseDown
        ' Forces the day to 20 within the chosen month and year. Day 20 exists in every month, so
        ' the value stays valid whichever month is picked. CDate parses this string day-first only
        ' under a day-first culture.
        cmdMesAno.Value = CDate("20/" & Format(cmdMesAno.Value, "MM/yyyy"))
    End Sub

    Private Sub cmdRelatorios_Click(sender As Object, e As EventArgs) Handles cmdRelatorios.Click
        ' The index is zero-based, so this opens the seventh page of the tab control.
        tab1.SelectedIndex = 6
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        ' The template is left untouched. The filled report is written to a separate file, and
        ' that file is the one shown.
        Dim varLocalArq As String = App_Path() & "\Relatorios\SPED\NFeEPS.html"
        Dim varNewArq As String = App_Path() & "\Relatorios\SPED\Rel-NFeEPS.html"

        'chama e prepara
        Dim varLinhas As String
        Dim varPaginas As String
        Form_to_HTML(Me, varLocalArq, varNewArq, varPaginas, varLinhas)
        ' Margins are copied to the viewer only when varLinhas comes back non-empty.
        If varLinhas <> "" Then
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right
        End If
        ' The page count defaults to "01" unless a paging value was returned.
        f_Relatorio.LblPaginas.Text = "01"
        If varPaginas <> "" Then f_Relatorio.LblPaginas.Text = varPaginas   'passar paginação
        f_Relatorio.varArquivo = varNewArq

        f_Relatorio.Show()
        f_Relatorio.Select()

    End Sub
End Class
