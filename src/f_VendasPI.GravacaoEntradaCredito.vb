' Records a purchase entry into another company's stock, writes a credit row to Contas_RP, prints
' carnê and confissão de dívida PDFs, stores SEFAZ return data on the sale, and handles several
' form events. Every database write uses the same pattern: select rows by key into a DataTable,
' attach a MySqlCommandBuilder, change or add a row, then call Update. The sale key in lblID.Text,
' the document number in LblNumeroDoc, the total in lblTotalFinal, the participant in
' txtCliente/lblCliente and the product grid grdProd are the form state these routines share. The
' printing routines depend on HTML templates under App_Path, and each waits fixed times between
' generating and printing.
Imports System.Data.Common
Imports System.Data.SqlClient

Imports System.Drawing.Printing

Imports Microsoft
Imports MySql
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class f_VendasPI

    ''' <summary>
    ''' Writes one fiscalc header, then one fiscali item and one stock movement for each filled grid
    ''' row, all under the company whose CPF is typed in txtCPF. If no company has that CPF, nothing
    ''' is written and no message is shown.
    ''' </summary>
    Private Sub Grava_Entrada()

        Dim varSQL As String
        Dim TabelaAux As New DataTable
        Dim UltRegAux As DataRow = Nothing
        Dim AdaptadorAux As MySqlDataAdapter
        Dim ComandosAux As MySqlCommandBuilder

        Dim Id_Chave As String
        Dim Id_ChaveCAB As String
        Dim I1 As Integer

        'se encontrou empresa....
        Dim Tabela07 As DataTable
        ' The lookup is parameterized, and only the Codigo of the first matching company is used
        ' as the store code for the header and the movements.
        varSQL = "Select * from Empresas Where CPF = @CPF;"
        Dim AdaptadorAux07 As New MySqlDataAdapter(varSQL, ADOCom)
        AdaptadorAux07.SelectCommand.Parameters.AddWithValue("@CPF", txtCPF.Text)
        Tabela07 = New DataTable
        AdaptadorAux07.Fill(Tabela07)
        Dim varCodLojaAX As String = ""
        If Tabela07.Rows.Count > 0 Then
            varCodLojaAX = Tabela07.Rows(0)("Codigo").ToString
        Else
            Exit Sub
        End If

        varSQL = "Select * from fiscalc Where Id_Chave = @Id_Chave;"
        AdaptadorAux = New MySqlDataAdapter(varSQL, ADOCom)
        AdaptadorAux.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        ComandosAux = New MySqlCommandBuilder(AdaptadorAux)
        AdaptadorAux.Fill(TabelaAux)
        ' A header that already exists for lblID is reused and its fields are overwritten. A new
        ' row gets the current user and a fixed Cabin_Loja.
        If TabelaAux.Rows.Count > 0 Then
            UltRegAux = TabelaAux.Rows(0)
        Else
            UltRegAux = TabelaAux.NewRow()
            TabelaAux.Rows.Add(UltRegAux)
            UltRegAux("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            UltRegAux("Cabin_Loja") = "000001"
        End If

        'Cabecario REC
        Dim Randaux As New Random
        ' The key joins yyMMdd, HHmmss, unpadded milliseconds and an unpadded random 0–998, so its
        ' length varies. For example, millisecond 7 and random 42 append "742", where the item
        ' keys below would append "007042".
        Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & Randaux.Next(0, 999)

        ' The new key replaces Id_Chave even when an existing header was loaded, so the updated
        ' row is saved under the new key.
        UltRegAux("Id_Chave") = Id_Chave

        UltRegAux("CodigoLoja") = varCodLojaAX

        UltRegAux("Emitente") = "0"
        UltRegAux("TipoES") = "E"
        UltRegAux("TipoOperacao") = "Compra"

        UltRegAux("ParticipaDRE") = "0"

        UltRegAux("SituacaoNF") = "0"

        UltRegAux("CodigoParticipante") = txtCliente.Text
        UltRegAux("NomeParticipante") = lblCliente.Text
        UltRegAux("DataEmissao") = Format(Date.Now, "yyyy-MM-dd")
        UltRegAux("DataEntrada") = Format(Date.Now, "yyyy-MM-dd")
        ' Only the first character of the document-type text is stored.
        UltRegAux("TipoPgto") = LeftPN(cboTipoNF.Text, 1)   ' 1 - vista, 2 - prazo
        UltRegAux("NumeroNFe") = LblNumeroDoc.Text

        ' CDbl throws if the total label is not numeric, and then nothing has been saved yet.
        UltRegAux("ValorProdutos") = CDbl(lblTotalFinal.Text)
        UltRegAux("FreteCC") = "0"
        UltRegAux("ValorFrete") = "0"
        UltRegAux("ValorSeguro") = "0"
        UltRegAux("DespesaCC") = "0"
        UltRegAux("ValorDespesas") = "0"
        UltRegAux("ValorIPI") = "0"
        UltRegAux("ValorDesconto") = "0"

        UltRegAux("TotalNotaFiscal") = CDbl(lblTotalFinal.Text)

        UltRegAux("ValorPIS") = "0"
        UltRegAux("ValorCofins") = "0"

        ' GetUpdateCommand makes the builder generate its commands. Update then inserts the added
        ' row, or updates the loaded one.
        ComandosAux.GetUpdateCommand()
        AdaptadorAux.Update(TabelaAux)

        ' The value BD_Id_Chave returns for the saved header becomes, with the "NFC-" prefix, the
        ' Id_Referencia that ties each item to it.
        Id_ChaveCAB = BD_Id_Chave("fiscalc", Id_Chave)
        Dim Id_ChaveNFC As String = "NFC-" & Id_ChaveCAB

        ' Itens

        Dim UltRegAuxD As DataRow = Nothing
        Dim Id_ChaveREF As String

        ' Rows missing a code or a description are skipped. Item numbers come from the grid index,
        ' so a blank row leaves a gap: if rows 0 and 2 are filled, the items are 1 and 3.
        For I1 = 0 To (grdProd.Rows.Count - 1)

            If grdProd.Rows(I1).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I1).Cells("Descricao").FormattedValue.ToString <> "" Then

                Dim TabelaAuxD As DataTable
                Dim AdaptadorAuxD As MySqlDataAdapter
                Dim ComandosAuxD As MySqlCommandBuilder

                ' The placeholder key is expected to match no row. The fill only loads the column
                ' schema, so the builder can generate the insert for the new row.
                varSQL = "Select * from fiscali Where Id_Chave = 'NovoNovoNovo';"
                AdaptadorAuxD = New MySqlDataAdapter(varSQL, ADOCom)
                TabelaAuxD = New DataTable
                ComandosAuxD = New MySqlCommandBuilder(AdaptadorAuxD)
                AdaptadorAuxD.Fill(TabelaAuxD)

                UltRegAuxD = TabelaAuxD.NewRow()
                TabelaAuxD.Rows.Add(UltRegAuxD)

                ' Milliseconds and the random part are padded to three digits here, which gives
                ' item keys a fixed length.
                Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Randaux.Next(0, 999), "000")

                UltRegAuxD("Id_Chave") = Id_Chave
                UltRegAuxD("Cabin_Loja") = "000001"
                UltRegAuxD("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

                UltRegAuxD("Id_Referencia") = "NFC-" & Id_ChaveCAB
                UltRegAuxD("Item") = I1 + 1
                UltRegAuxD("TipoES") = "E"
                UltRegAuxD("MovimentaEstoque") = "1"

                UltRegAuxD("CodigoProduto") = grdProd.Rows(I1).Cells("CodigoProduto").FormattedValue.ToString
                UltRegAuxD("CodigoBarras") = grdProd.Rows(I1).Cells("CodBarras").FormattedValue.ToString

                UltRegAuxD("CodigoNF") = grdProd.Rows(I1).Cells("CodigoProduto").FormattedValue.ToString
                UltRegAuxD("Descricao") = grdProd.Rows(I1).Cells("Descricao").FormattedValue.ToString
                UltRegAuxD("CFOP") = grdProd.Rows(I1).Cells("CFOP").FormattedValue.ToString
                UltRegAuxD("Quantidade") = grdProd.Rows(I1).Cells("Quantidade").FormattedValue.ToString
                UltRegAuxD("Unidade") = grdProd.Rows(I1).Cells("Unidade").FormattedValue.ToString

                UltRegAuxD("QuantidadeEmbalagem") = "1"
                UltRegAuxD("ValorUnitario") = CDbl(grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString)
                UltRegAuxD("Subtotal") = CDbl(grdProd.Rows(I1).Cells("Total").FormattedValue.ToString)

                ' A non-numeric stock cell is rewritten to "0" in the grid itself, so the numeric
                ' conversion further down does not throw.
                If Not IsNumeric(grdProd.Rows(I1).Cells("Estoque").FormattedValue.ToString) Then grdProd.Rows(I1).Cells("Estoque").Value = "0"
                UltRegAuxD("Estoque") = grdProd.Rows(I1).Cells("Estoque").FormattedValue.ToString

                UltRegAuxD("CST_ICMS") = grdProd.Rows(I1).Cells("CST").FormattedValue.ToString

                ComandosAuxD.GetUpdateCommand()
                AdaptadorAuxD.Update(TabelaAuxD)

                Id_ChaveREF = BD_Id_Chave("fiscali", Id_Chave)

                Dim DataX As String = Format(Date.Now, "yyyyMMdd")
                Dim ProdutoX As String = grdProd.Rows(I1).Cells("CodigoProduto").FormattedValue.ToString
                ' Multiplying the cell text by 1 relies on implicit String-to-Double conversion. A
                ' non-numeric quantity or price throws at this point, after the item row is
                ' already saved.
                Dim QuantidadeX As Double = grdProd.Rows(I1).Cells("Quantidade").FormattedValue.ToString * 1
                Dim ValorX As Double = grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString * 1
                Dim EstoqueX As Double = grdProd.Rows(I1).Cells("Estoque").FormattedValue.ToString * 1

                ' Negative stock is treated as zero, so the average below only weighs positive
                ' stock.
                If EstoqueX < 0 Then EstoqueX = 0

                ' Weighted average: (unit price × stock + quantity × unit price) / (stock +
                ' quantity). For example, stock 10, quantity 5 and unit price 2.5 give (25 + 12.5)
                ' / 15 = 2.5.
                Dim CustoX As Double = grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString * EstoqueX
                CustoX = CustoX + (QuantidadeX * ValorX)
                CustoX = CustoX / (EstoqueX + QuantidadeX)

                ' Format rounds to three decimals as a string, which is converted back to Double.
                CustoX = Format(CustoX, "0.000")

                'Grava movimentacao aqui ...
                Produtos_MovEstoque(("NFI-" & Id_ChaveREF), DataX, varCodLojaAX, ProdutoX, QuantidadeX, "E", "NFCompras", "Entrada ref. compra N.F. : " & Me.LblNumeroDoc.Text & " do fornec. : " & Me.lblCliente.Text, ValorX)

            End If

        Next

        ' Style 64 shows the information icon.
        MsgBox("Entrada na loja destino : " & txtCPF.Text & "  gravada.", 64, "Aviso")

    End Sub

    ''' <summary>
    ''' Inserts one payable credit row in Contas_RP for the given document and amount. It is due 30
    ''' days from now, with situation "00" and a fixed chart-of-accounts code.
    ''' </summary>
    Private Function Grava_Credito(ByVal varDocumento As String, ByVal varCredito As Double) As Boolean

        Dim varSQL As String
        Dim TabelaAux As DataTable
        Dim UltRegAux As DataRow = Nothing
        Dim AdaptadorAux As MySqlDataAdapter
        Dim ComandosAux As MySqlCommandBuilder
        Dim Id_Chave As String
        Dim Randaux As New Random
        Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & Randaux.Next(0, 999)

        ' The placeholder key only loads the schema, so the builder can insert the new row.
        varSQL = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"
        AdaptadorAux = New MySqlDataAdapter(varSQL, ADOCom)
        TabelaAux = New DataTable
        ComandosAux = New MySqlCommandBuilder(AdaptadorAux)
        AdaptadorAux.Fill(TabelaAux)
        UltRegAux = TabelaAux.NewRow()
        TabelaAux.Rows.Add(UltRegAux)
        ' The key is generated again here, and this second value is the one stored and passed to
        ' BD_Id_Chave.
        Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & Randaux.Next(0, 999)
        UltRegAux("Id_Chave") = Id_Chave
        UltRegAux("Cabin_Loja") = varVG_Empresa.CodigoLoja
        UltRegAux("CodigoParticipante") = txtCliente.Text
        UltRegAux("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
        UltRegAux("DataFaturamento") = Date.Now
        ' If GeraBigKey fails, the row is still saved without a BigKey.
        Try
            UltRegAux("BigKey") = GeraBigKey(True)
        Catch ex As Exception
        End Try
        UltRegAux("TipoOC") = "C"
        UltRegAux("TipoRP") = "P"
        UltRegAux("NumeroDocumento") = "NFe-" & varDocumento
        ' The due date is stored as yyyy-MM-dd, 30 days after today.
        UltRegAux("Vencimento") = Format(Date.Now.AddDays(30), "yyyy-MM-dd")
        UltRegAux("Situacao") = "00"
        UltRegAux("ValorParcela") = varCredito
        UltRegAux("Observacao") = "sobra do crédito anterior"
        UltRegAux("CPlanoContas") = "003.02.02"
        ComandosAux.GetUpdateCommand()
        AdaptadorAux.Update(TabelaAux)
        BD_Id_Chave("Contas_RP", Id_Chave)

    End Function

    ''' <summary>
    ''' Runs only when the carnê template exists. It renders the template to PDF, waits 2.5 s, then
    ''' waits one extra second per CarneTempoImpressao unit before and after printing, plus a final
    ''' 2 s. A setting of 3 therefore adds 3 s before the print and 5 s after it.
    ''' </summary>
    Private Sub Imprime_Carne()

        If IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.html")) Then

            LblStatus.Text = "imrprimindo carnê de pagamento ... PDF"
            ' DoEvents lets the status label repaint before the blocking PDF generation.
            System.Windows.Forms.Application.DoEvents()
            GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.html", False)

            LblStatus.Text = "imrprimindo carnê de pagamento .... PDF"
            System.Windows.Forms.Application.DoEvents()
            TempoMilisec(2500, True)

            ' The setting is converted implicitly to Integer. With the default "0", both wait
            ' loops are skipped.
            Dim varCarneTempoImp As Integer = Config_VeltaTia("CarneTempoImpressao", "0", False, False, "*", "")

            For kx1 As Integer = 1 To varCarneTempoImp
                LblStatus.Text = "imrprimindo carnê de pagamento .... PDF - " & kx1
                TempoMilisec(1000, True)
            Next

            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.PDF", "")

            For kx1 As Integer = 1 To varCarneTempoImp
                LblStatus.Text = "enviado carnê de pagamento .... PDF - " & kx1
                TempoMilisec(1000, True)
            Next

            TempoMilisec(2000, True)

        End If

    End Sub

    ''' <summary>
    ''' Prints the A4 confissão de dívida when its template exists, otherwise the TV template,
    ''' otherwise shows a warning.
    ''' </summary>
    Private Sub Imprime_ConfissaoDivida()

        Dim varResp As MsgBoxResult

        ' Outside checkout the user is asked first, and answering No cancels all printing. The
        ' carnê is printed here only when the A4 template is missing.
        If varCheckOut = False Then
            ' 4 + 32 gives Yes/No buttons with the question icon.
            varResp = MsgBox("Deseja imprimir comprovantes de carnê e confissão de dívida ?", 4 + 32, "Confirmação")
            If varResp = MsgBoxResult.No Then Exit Sub
            If Not IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.html")) Then
                Imprime_Carne()
            End If
        End If

        Dim Af_PDF_Gerador_ArquivoX As String = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.html"

        Dim varImpNFe As String
        ' For the A4 template, the default printer is switched to the configured NFe printer, then
        ' switched back to the NFCe printer after printing. Each switch happens only when that
        ' printer is configured.
        If IO.File.Exists(Path_Local(Af_PDF_Gerador_ArquivoX)) Then

            ' NFe

            varImpNFe = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            If varImpNFe <> "" Then
                DefineImpressoraPadrao(varImpNFe)
            End If

            GeraPDF(Me, Af_PDF_Gerador_ArquivoX, False)
            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.PDF", "")

            varImpNFe = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
            If varImpNFe <> "" Then
                DefineImpressoraPadrao(varImpNFe)
            End If

            TempoMilisec(5000, True)
        Else
            If IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.html")) Then

                LblStatus.Text = "imrprimindo confissão de dívida ... PDF"
                System.Windows.Forms.Application.DoEvents()
                TempoMilisec(500, True)

                GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.html", False)

                ' The status label shows the PDF path while the file is being written, before it
                ' is sent to print.
                LblStatus.Text = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.PDF"
                TempoMilisec(2500, True)
                PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.PDF", "")
                TempoMilisec(5000, True)
            Else
                MsgBox("Falta arquivo \realtório\pdf...", 64, "Aviso")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Logs the duplicate-number event first, then writes the current document number into
    ''' N_CupomFiscal of the VendaC row for lblID. If that row is missing, only the log entry
    ''' remains.
    ''' </summary>
    Private Sub Grava_NumeroDuplicidade()
        ' grava numero
        Grava_Log_Net("Vendas", "Duplicidade-NFCe", lblID.Text, LblNumeroDoc.Text & "." & varGSerieNFCe & " - " & lblTotalFinal.Text)
        Dim varSQL As String
        Dim TabelaAux As DataTable
        Dim UltRegAux As DataRow = Nothing
        Dim AdaptadorAux As MySqlDataAdapter
        Dim ComandosAux As MySqlCommandBuilder
        varSQL = "Select * from VendaC Where Id_Chave = @Id_Chave;"
        AdaptadorAux = New MySqlDataAdapter(varSQL, ADOCom)
        AdaptadorAux.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        TabelaAux = New DataTable
        ComandosAux = New MySqlCommandBuilder(AdaptadorAux)
        AdaptadorAux.Fill(TabelaAux)
        If TabelaAux.Rows.Count > 0 Then
            UltRegAux = TabelaAux.Rows(0)
        Else
            Exit Sub
        End If
        UltRegAux("N_CupomFiscal") = LblNumeroDoc.Text
        ComandosAux.GetUpdateCommand()
        AdaptadorAux.Update(TabelaAux)

    End Sub

    ''' <summary>
    ''' Copies the SEFAZ result variables onto the VendaC row for lblID. Type index 2 is skipped. If
    ''' the document type, return code or situation is empty, only an error box is shown and nothing
    ''' is written.
    ''' </summary>
    Private Sub Grava_Atualizacao_SEFAZ()
        If cboTipoNF.SelectedIndex = 2 Then Exit Sub
        If varSEFAZ_TipoDoc = "" Or varSEFAZ_Retorno = "" Or varSEFAZ_Situacao = "" Then
            MsgBox("ERro")
        Else

            ' grava numero
            Dim varSQL As String
            Dim TabelaAux As DataTable
            Dim UltRegAux As DataRow = Nothing
            Dim AdaptadorAux As MySqlDataAdapter
            Dim ComandosAux As MySqlCommandBuilder
            varSQL = "Select * from VendaC Where Id_Chave = @Id_Chave;"
            AdaptadorAux = New MySqlDataAdapter(varSQL, ADOCom)
            AdaptadorAux.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
            TabelaAux = New DataTable
            ComandosAux = New MySqlCommandBuilder(AdaptadorAux)
            AdaptadorAux.Fill(TabelaAux)
            If TabelaAux.Rows.Count > 0 Then
                UltRegAux = TabelaAux.Rows(0)
            Else
                ' A missing sale is logged both to NFCe.TXT and to the network log before leaving.
                GravaLogTXT(App_Path() & "\NFCe.TXT", "Nao encontrou venda para atusefaz. " & LblNumeroDoc.Text & " - " & lblTotalFinal.Text)
                Grava_Log_Net("Vendas", "AtualizaSefaz", lblID.Text, "Nao encontrou venda para atusefaz. " & LblNumeroDoc.Text & " - " & lblTotalFinal.Text)
                Exit Sub
            End If

            UltRegAux("SituacaoNF") = varSEFAZ_Situacao
            UltRegAux("CodigoRetornoSEFAZ") = varSEFAZ_Retorno

            ' A failure assigning the protocol number is ignored, so the rest of the update still
            ' goes through.
            Try
                UltRegAux("NProtocoloSEFAZ") = varSEFAZ_NProtocolo
            Catch ex As Exception

            End Try

            UltRegAux("MotivoCancelamento") = varSEFAZ_Mensagem
            UltRegAux("DataRetornoSEFAZ") = Date.Now

            ' The sale date is replaced only when the authorization date parses as a date.
            If IsDate(varSEFAZ_DataAutorizacao) Then
                UltRegAux("Data") = varSEFAZ_DataAutorizacao
            End If

            ' For NFCe, the number and series are filled only when blank, so earlier values are
            ' kept. The key is stored only if lblChave contains digits.
            If varSEFAZ_TipoDoc = "NFCe" Then
                If UltRegAux("N_CupomFiscal").ToString = "" Then UltRegAux("N_CupomFiscal") = LblNumeroDoc.Text
                If UltRegAux("NumeroSerie").ToString = "" Then
                    UltRegAux("NumeroSerie") = varGSerieNFCe
                End If

                If Somente_Numero(lblChave.Text) <> "" Then
                    UltRegAux("N_ChaveNFCe") = lblChave.Text
                End If
            End If

            ' For NFe, the number is always overwritten, and the key falls back to "-" when none
            ' has been stored.
            If varSEFAZ_TipoDoc = "NFe" Then
                UltRegAux("N_NFe") = LblNumeroDoc.Text
                If Somente_Numero(lblChave.Text) <> "" Then
                    UltRegAux("N_ChaveNFe") = lblChave.Text
                End If
                If UltRegAux("N_ChaveNFe").ToString = "" Then
                    UltRegAux("N_ChaveNFe") = "-"
                End If
            End If

            ' For NFSe, the document number is stored as the RPS and the service note is marked
            ' "Pendente" until it is issued.
            If varSEFAZ_TipoDoc = "NFSe" Then
                UltRegAux("N_RPS") = LblNumeroDoc.Text
                UltRegAux("N_NFServico") = "Pendente"
            End If

            ComandosAux.GetUpdateCommand()
            AdaptadorAux.Update(TabelaAux)

        End If
    End Sub

    Private Sub cmdProdutosAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdProdutosAdd.Click
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    ''' <summary>
    ''' varTela is set after Show, telling the finder which screen asked for it.
    ''' </summary>
    Private Sub cmdOperacaoFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOperacaoFind.Click
        f_Operacoes_Find.Show()
        f_Operacoes_Find.varTela = "vendas_add"
        f_Operacoes_Find.Select()
    End Sub

    ''' <summary>
    ''' From any other tab this returns to tab 0. On tab 0 with type index 0, it loads the next NFCe
    ''' number and printers, then opens tab 2.
    ''' </summary>
    Private Sub cmdNFeMais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNFeMais.Click
        If tab1.SelectedIndex <> 0 Then

            tab1.SelectedIndex = 0

        Else

            If cboTipoNF.SelectedIndex = 0 Then
                NumeroNFCe()
                tab1.SelectedIndex = 2
            End If

        End If
    End Sub

    ''' <summary>
    ''' Series defaults to "1". A numeric series above 1 reads the next number from a config scoped
    ''' to store code + "." + series. For example, series 3 at store 000005 reads scope "000005.3",
    ''' and 42 is shown as "000042".
    ''' </summary>
    Private Sub NumeroNFCe()

        Dim varNFCeSerie As String = "1"
        If IsNumeric(varGSerieNFCe) Then
            If varGSerieNFCe * 1 > 1 Then
                varNFCeSerie = varGSerieNFCe * 1
            End If
        End If

        Dim varNumeroNFe As String = Format(Config_VeltaTia("NFCe-ProximoNumero", "1", False, False, BancoDados.varVG_Empresa.CodigoLoja, "") * 1, "000000")

        If varNFCeSerie * 1 > 1 Then
            varNumeroNFe = Format(Config_VeltaTia("NFCe-ProximoNumero", "1", False, False, BancoDados.varVG_Empresa.CodigoLoja & "." & varNFCeSerie, "") * 1, "000000")
        End If

        ' A negative configured number is replaced by 1.
        If varNumeroNFe * 1 < 0 Then
            varNumeroNFe = 1
        End If

        LblProximaNFCe.Text = varNumeroNFe
        LblSerieNFCe.Text = varGSerieNFCe

        Dim Printers As PrinterSettings.StringCollection
        Dim i1 As Integer

        ' The printer list is rebuilt from the installed printers, then set to the configured NFCe
        ' default.
        Printers = PrinterSettings.InstalledPrinters

        cboImpNFCe.Items.Clear()

        For i1 = 0 To Printers.Count - 1
            cboImpNFCe.Items.Add(Printers(i1))
        Next

        cboImpNFCe.Text = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")

    End Sub

    ''' <summary>
    ''' Saves the chosen document type as the store's default. Under the "gold" system with
    ''' SPD-Ativo = "1", Talão Manual is refused. The default printer is picked by type, and index 3
    ''' and above switches to the Gravar button.
    ''' </summary>
    Private Sub cboTipoNF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboTipoNF.SelectedIndexChanged

        tab1.SelectedIndex = 0

        Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, True, varVG_Empresa.CodigoLoja, "")

        ' NFe

        If varSistemaPadraoBD = "gold" Then

            If (Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "") = "1") Then
                If cboTipoNF.Text = "Talão Manual" Then
                    MsgBox("Opção não disponível." & vbCrLf &
                           "Empresa geradora de arquivos SPED.", 64, "Aviso")
                    ' Setting SelectedIndex raises this handler again for index 0, which saves
                    ' that type and sets its printer.
                    cboTipoNF.SelectedIndex = 0
                    Exit Sub
                End If
            End If

        End If

        Dim varImpNFe As String
        If Me.cboTipoNF.Text = "Nota Fiscal" Or Me.cboTipoNF.Text = "N.F. Serviços" Then
            varImpNFe = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
        Else
            varImpNFe = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        End If

        If varImpNFe <> "" Then
            DefineImpressoraPadrao(varImpNFe)
        End If

        ' Index 3 and above hides printing only when the service receipt XML template is missing.
        If cboTipoNF.SelectedIndex >= 3 Then
            If IO.File.Exists(Path_Local(App_Path() & "\RelatoriosXML\ReciboServicoA4.xml")) Then
            Else
                cmdImprimir.Visible = False
            End If
            btnGravar.Visible = True
        Else
            btnGravar.Visible = False
            cmdImprimir.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' If the row above the new current row has an empty description, focus returns to its fourth
    ''' column in edit mode, so the user cannot leave a blank line behind. Exceptions, such as
    ''' having no current row, are ignored.
    ''' </summary>
    Private Sub grdProd_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdProd.SelectionChanged

        Try
            If grdProd.CurrentRow.Index > 0 Then
                If grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells("Descricao").FormattedValue.ToString = "" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(3)
                    grdProd.BeginEdit(True)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking the code or barcode column saves that column as the store's default lookup
    ''' field. Double-clicking the stock column opens the inventory form.
    ''' </summary>
    Private Sub grdProd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellDoubleClick

        Dim X As Integer
        Dim xCampo As String

        X = grdProd.CurrentCell.ColumnIndex
        xCampo = grdProd.Columns(X).Name

        If xCampo = "CodigoProduto" Then
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
        End If

        If xCampo = "CodBarras" Then
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoBarras", True, True, BancoDados.varVG_Empresa.CodigoLoja, "")
        End If

        If xCampo = "Estoque" Then
            f_ProdutosInventarios.Show()
            f_ProdutosInventarios.Select()
        End If

    End Sub

    ''' <summary>
    ''' Opens the client finder tagged "vendas_add_transp".
    ''' </summary>
    Private Sub cmdFindTransp_Click(sender As Object, e As EventArgs)
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "vendas_add_transp"
        f_Clientes_Find.Select()
    End Sub

End Class
