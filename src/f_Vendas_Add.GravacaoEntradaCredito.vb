' Partial form logic behind the sales screen, covering post-sale work and fiscal numbering. It
' records a purchase entry and its items in the store identified by the CPF field, moving each
' item into stock, and it can post a payable credit. It prints installment booklets and
' debt-confession PDFs, and writes SEFAZ results and duplicate-number fixes back into the VendaC
' row keyed by lblID. It also manages the next NF-e and NFC-e numbers stored through
' Config_VeltaTia and switches the default printer to suit the selected document type. Most
' database writes load a row through a MySqlDataAdapter and then push it back with a
' MySqlCommandBuilder, so each target table needs a key the builder can use.
Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the current sale as a purchase entry in the destination store: it writes a fiscalc
    ''' header, then one fiscali row per filled grid line, and records one stock movement per item.
    ''' </summary>
    Private Sub Grava_Entrada()
        ' Controle de Estoque   
        Dim ss As String

        ' pega codigo da loja destino ...
        ss = "Select * from Empresas Where CPF = @CPF;"
        Dim DaE As New MySql.Data.MySqlClient.MySqlDataAdapter(ss, ADOCom)
        DaE.SelectCommand.Parameters.AddWithValue("@CPF", Me.txtCPF.Text)
        Dim dsE As New DataTable
        DaE.Fill(dsE)

        ' pega codigo da loja destino ...
        Dim varCodigoLoja As String = ""
        ' If no company has the typed CPF, the method exits without a message and nothing is
        ' written.
        If dsE.Rows.Count > 0 Then
            varCodigoLoja = dsE.Rows(0).Item("Codigo").ToString
        Else
            Exit Sub
        End If

        ' funcao para entrada de estoque de produtos ...
        ss = "Select * from fiscalc Where Id_Chave = @Id_Chave;"
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(ss, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", Me.lblID.Text)
        Dim ds As New DataTable
        Dim cb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow
        ' When no fiscalc row has lblID as its key, a new row is added with the creator fields
        ' filled. Otherwise the found row is reused and all fields below overwrite it, including
        ' Id_Chave.
        If ds.Rows.Count <= 0 Then
            row = ds.NewRow
            ds.Rows.Add(row)

            row("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            row("Cabin_Loja") = "000001"
        Else
            row = ds.Rows(0)
        End If

        Dim varID As String
        Dim varT As New Random
        ' The key joins yyMMdd, HHmmss, the unpadded millisecond and a random number from 0 to
        ' 998, so its length varies. For example, millisecond 7 and random 42 add "742", where the
        ' padded form used for items would add "007042".
        varID = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & System.DateTime.Now.Millisecond & varT.Next(0, 999)

        row("Id_Chave") = varID

        row("CodigoLoja") = varCodigoLoja
        row("Emitente") = "0"
        row("TipoES") = "E"
        row("TipoOperacao") = "Compra"
        row("ParticipaDRE") = "0"
        row("SituacaoNF") = "0"

        row("CodigoParticipante") = Me.txtCliente.Text
        row("NomeParticipante") = Me.lblCliente.Text

        row("DataEmissao") = Format(Date.Now, "yyyy-MM-dd")
        row("DataEntrada") = Format(Date.Now, "yyyy-MM-dd")

        ' Only the first character of the document type text is stored as TipoPgto.
        row("TipoPgto") = LeftPN(Me.cboTipoNF.Text, 1)

        row("NumeroNFe") = Me.LblNumeroDoc.Text
        row("ValorProdutos") = CDbl(Me.lblTotalFinal.Text)

        row("FreteCC") = "0"
        row("ValorFrete") = "0"
        row("ValorSeguro") = "0"
        row("DespesaCC") = "0"
        row("ValorDespesas") = "0"
        row("ValorIPI") = "0"
        row("ValorDesconto") = "0"

        row("TotalNotaFiscal") = CDbl(Me.lblTotalFinal.Text)

        row("ValorPIS") = "0"
        row("ValorCofins") = "0"

        ' Update sends an INSERT for the added row or an UPDATE for the reused one, using commands
        ' generated by the builder.
        cb.GetUpdateCommand()
        da.Update(ds)

        ' The key returned by BD_Id_Chave for the header just saved becomes the "NFC-" reference
        ' that links every item row to this header.
        Dim varID_Chave As String = BD_Id_Chave("fiscalc", varID)
        Dim varID_Referencia As String = "NFC" & "-" & varID_Chave

        Dim row1 As DataRow
        Dim varID2 As String

        For i = 0 To Me.grdProd.Rows.Count - 1
            ' Grid lines missing either a product code or a description are skipped, so Item
            ' numbers (i + 1) can have gaps.
            If Me.grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString <> "" And Me.grdProd.Rows(i).Cells("Descricao").FormattedValue.ToString <> "" Then
                Dim ss1 As String
                ' The fixed key only loads the fiscali column layout into an empty table, so the
                ' single row added below is inserted on Update.
                ss1 = "Select * from fiscali Where Id_Chave = 'NovoNovoNovo';"
                Dim da1 As New MySql.Data.MySqlClient.MySqlDataAdapter(ss1, ADOCom)
                Dim ds1 As New DataTable
                Dim cb1 As New MySql.Data.MySqlClient.MySqlCommandBuilder(da1)
                da1.Fill(ds1)

                row1 = ds1.NewRow
                ds1.Rows.Add(row1)

                ' Item keys pad both the millisecond and the random part to three digits each,
                ' which keeps them at a fixed length.
                varID = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(System.DateTime.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")

                row1("Id_Chave") = varID
                row1("Cabin_Loja") = "000001"
                row1("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                row1("Id_Referencia") = "NFC" & "-" & varID_Chave
                row1("Item") = i + 1
                row1("TipoES") = "E"
                row1("MovimentaEstoque") = "1"

                row1("CodigoProduto") = Me.grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                row1("CodigoBarras") = Me.grdProd.Rows(i).Cells("CodBarras").FormattedValue.ToString
                row1("CodigoNF") = Me.grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                row1("Descricao") = Me.grdProd.Rows(i).Cells("Descricao").FormattedValue.ToString

                row1("CFOP") = Me.grdProd.Rows(i).Cells("CFOP").FormattedValue.ToString
                row1("Quantidade") = Me.grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString
                row1("Unidade") = Me.grdProd.Rows(i).Cells("Unidade").FormattedValue.ToString

                row1("QuantidadeEmbalagem") = "1"

                row1("ValorUnitario") = CDbl(Me.grdProd.Rows(i).Cells("ValorUnitario").FormattedValue.ToString)

                row1("Subtotal") = CDbl(Me.grdProd.Rows(i).Cells("Total").FormattedValue.ToString)

                ' A non-numeric stock cell is written back as "0" in the grid first, so the CDbl
                ' conversion further down cannot fail on it.
                If Not IsNumeric(Me.grdProd.Rows(i).Cells("Estoque").FormattedValue.ToString) Then
                    Me.grdProd.Rows(i).Cells("Estoque").Value = "0"
                End If

                row1("Estoque") = Me.grdProd.Rows(i).Cells("Estoque").FormattedValue.ToString
                row1("CST_ICMS") = Me.grdProd.Rows(i).Cells("CST").FormattedValue.ToString

                cb1.GetUpdateCommand()
                da1.Update(ds1)

                varID2 = BD_Id_Chave("fiscali", varID)


                Dim varData As String = Format(Date.Now, "yyyyMMdd")
                Dim varCodigoProduto As String = Me.grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                Dim varQuantidade As Double = CDbl(Me.grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString)

                Dim varCusto As Double = CDbl(Me.grdProd.Rows(i).Cells("ValorUnitario").FormattedValue.ToString)
                Dim varEstoque As Double = CDbl(Me.grdProd.Rows(i).Cells("Estoque").FormattedValue.ToString)
                ' Negative stock is treated as zero before it is used in the cost weighting.
                If varEstoque < 0 Then
                    varEstoque = 0
                End If

                Dim varMedio As Double = CDbl(Me.grdProd.Rows(i).Cells("ValorUnitario").FormattedValue.ToString) * varEstoque

                varMedio = CDbl(Format((varMedio + (varQuantidade * varCusto)) / (varEstoque + varQuantidade), "0.000"))

                ' The movement is keyed "NFI-" plus the item key returned after the insert. It is
                ' recorded as an entry ("E") in the destination store at the grid unit price.
                Produtos_MovEstoque("NFI-" & varID2, varData, varCodigoLoja, varCodigoProduto, varQuantidade, "E",
                                    "NFCompras", "Entrada ref. compra N.F. : " & Me.LblNumeroDoc.Text & " do fornec. : " & Me.lblCliente.Text,
                                    varCusto)
            End If

        Next

        ' This confirmation appears after the loop even when every grid line was skipped.
        MsgBox("Entrada na loja destino : " & txtCPF.Text & "  gravada.", vbInformation, "Aviso")
    End Sub

    ''' <summary>
    ''' Inserts one payable row into Contas_RP for the leftover credit, tagged with the given
    ''' document number and due 30 days from today.
    ''' </summary>
    Private Function Grava_Credito(varDocumento As String, varCredito As Double) As Boolean
        Dim varT As New Random
        Dim varID2 As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & System.DateTime.Now.Millisecond & varT.Next(0, 999)

        Dim ss As String = "Select * from Contas_RP Where Id_Chave = " & "'NovoNovoNovo';"
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(ss, ADOCom)
        Dim ds As New DataTable
        Dim cb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)

        Dim row As DataRow = ds.NewRow
        ds.Rows.Add(row)

        ' The key is rebuilt just before use, so the value computed at declaration is replaced.
        varID2 = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & System.DateTime.Now.Millisecond & varT.Next(0, 999)

        row("Id_Chave") = varID2

        row("Cabin_Loja") = varVG_Empresa.CodigoLoja
        row("CodigoParticipante") = txtCliente.Text

        row("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
        row("DataFaturamento") = Date.Now

        ' If GeraBigKey throws, the error is ignored and BigKey keeps whatever default the new row
        ' has.
        Try
            row("BigKey") = GeraBigKey(True)
        Catch ex As Exception

        End Try
        row("TipoOC") = "C"
        row("TipoRP") = "P"

        ' varDocumento is stored with an "NFe-" prefix, for example "123" becomes "NFe-123".
        row("NumeroDocumento") = "NFe" & "-" & varDocumento

        row("Vencimento") = Format(Date.Now.AddDays(30), "yyyy-MM-dd")

        row("Situacao") = "00"


        row("ValorParcela") = varCredito
        row("Observacao") = "sobra do crédito anterior"
        row("CPlanoContas") = "003.02.02"
        cb.GetUpdateCommand()
        da.Update(ds)

        Dim varID_Chave As String = BD_Id_Chave("Contas_RP", varID2)

    End Function

    ''' <summary>
    ''' Runs only if the booklet HTML template exists; otherwise it returns without any message.
    ''' </summary>
    Private Sub Imprime_Carne()
        If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.html")) Then

            Me.LblStatus.Text = "imrprimindo carnê de pagamento ... PDF"
            Application.DoEvents()
            GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.html", False)
            Me.LblStatus.Text = "imrprimindo carnê de pagamento .... PDF"
            Application.DoEvents()

            ' Waits a fixed 2.5 s, then one extra second per unit of CarneTempoImpressao. That
            ' setting defaults to "0", which skips both counting loops.
            TempoMilisec(2500, True)
            Dim varTempoImpressao As Integer = Config_VeltaTia("CarneTempoImpressao", "0", False, False, "*", "")
            For i = 1 To varTempoImpressao
                Me.LblStatus.Text = "imrprimindo carnê de pagamento .... PDF - " & i
                TempoMilisec(1000, True)
            Next


            ' The PDF printed here is the file GeraPDF produced from the HTML template of the same
            ' name.
            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-CarneTV.PDF", "")
            For i = 1 To varTempoImpressao
                Me.LblStatus.Text = "enviado carnê de pagamento .... PDF - " & i
                TempoMilisec(1000, True)
            Next

            TempoMilisec(2000, True)

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Prints the debt confession. It prefers the A4 template, falls back to the TV template and
    ''' shows a warning when neither exists.
    ''' </summary>
    Private Sub Imprime_ConfissaoDivida()
        Dim varArquivoRel As String

        ' The confirmation prompt and the booklet fallback apply only when varCheckOut is False.
        ' When it is True, printing goes straight to the template checks.
        If varCheckOut = False Then
            Dim mb As MsgBoxResult = MsgBox("Deseja imprimir comprovantes de carnê e confissão de dívida ?", vbQuestion + vbYesNo + vbDefaultButton1, "Confirmação")
            If mb = vbNo Then Exit Sub
            ' When the A4 template is absent, the booklet is printed first and the code then
            ' continues to the TV template check below.
            If System.IO.File.Exists(Path_Local(AFuncoes.App_Path & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.html")) = False Then Me.Imprime_Carne()

        End If

        varArquivoRel = AFuncoes.App_Path & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.html"

        If System.IO.File.Exists(Path_Local(varArquivoRel)) Then

            ' The default printer is switched to the NF-e printer for the A4 print and then set to
            ' the NFC-e printer afterwards. Either switch is skipped when its setting is empty.
            Dim varTextoPrint As String = BancoDados.Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            If varTextoPrint <> "" Then AFuncoes.DefineImpressoraPadrao(varTextoPrint)
            Af_PDF.GeraPDF(Me, varArquivoRel, False)
            AFuncoes.PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.PDF", "")
            varTextoPrint = BancoDados.Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
            If varTextoPrint <> "" Then AFuncoes.DefineImpressoraPadrao(varTextoPrint)

            TempoMilisec(500 * 10, True)


            Exit Sub
        End If

        ' TV-format fallback; it waits between generating and printing, and the label shows the
        ' output PDF path while it waits.
        If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.html")) Then

            Me.LblStatus.Text = "imrprimindo confissão de dívida ... PDF"
            Application.DoEvents()
            TempoMilisec(500, True)
            GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.html", False)
            Me.LblStatus.Text = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.PDF"
            TempoMilisec(500 * 5, True)

            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTV.PDF", "")
            TempoMilisec(500 * 10, True)

            Exit Sub
        End If

        MsgBox("Falta arquivo \realtório\pdf...", vbInformation, "Aviso")


    End Sub
    ''' <summary>
    ''' Logs the duplicate NFC-e number with its series and total, then stores the current document
    ''' number in the sale's N_CupomFiscal. If the sale row is missing, only the log entry is
    ''' written.
    ''' </summary>
    Private Sub Grava_NumeroDuplicidade()
        Dim ss As String
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ds As DataTable
        Dim cb As MySql.Data.MySqlClient.MySqlCommandBuilder

        Grava_Log_Net("Vendas", "Duplicidade-NFCe", Me.lblID.Text, Me.LblNumeroDoc.Text & "." & BancoDados.varGSerieNFCe & " - " & Me.lblTotalFinal.Text)
        ss = "Select * from VendaC Where Id_Chave = @Id_Chave;"
        da = New MySql.Data.MySqlClient.MySqlDataAdapter(ss, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        ds = New DataTable
        cb = New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)

        Dim dr1 As DataRow

        If ds.Rows.Count > 0 Then
            dr1 = ds.Rows(0)
        Else
            Exit Sub
        End If

        dr1("N_CupomFiscal") = Me.LblNumeroDoc.Text
        cb.GetUpdateCommand()
        da.Update(ds)

    End Sub
    ''' <summary>
    ''' Copies the SEFAZ result held in the varSEFAZ_* variables into the sale's VendaC row.
    ''' </summary>
    Private Sub Grava_Atualizacao_SEFAZ()
        ' Document type index 2 never goes to SEFAZ, so it is skipped before the required-value
        ' check.
        If Me.cboTipoNF.SelectedIndex = 2 Then Exit Sub
        If varSEFAZ_TipoDoc = "" Or varSEFAZ_Retorno = "" Or varSEFAZ_Situacao = "" Then
            MsgBox("ERro")
            Exit Sub
        End If


        Dim ss As String
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ds As DataTable
        Dim cb As MySql.Data.MySqlClient.MySqlCommandBuilder

        ss = "Select * from VendaC Where Id_Chave = @Id_Chave;"
        da = New MySql.Data.MySqlClient.MySqlDataAdapter(ss, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        ds = New DataTable
        cb = New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)

        Dim dr1 As DataRow

        If ds.Rows.Count > 0 Then
            dr1 = ds.Rows(0)
        Else
            GravaLogTXT(App_Path() & "\NFCe.TXT", "Nao encontrou venda para atusefaz. " & Me.LblNumeroDoc.Text & " - " & Me.lblTotalFinal.Text)
            Grava_Log_Net("Vendas", "AtualizaSefaz", Me.lblID.Text, "Nao encontrou venda para atusefaz. " & Me.LblNumeroDoc.Text & " - " & Me.lblTotalFinal.Text)
            Exit Sub
        End If

        dr1("SituacaoNF") = varSEFAZ_Situacao
        dr1("CodigoRetornoSEFAZ") = varSEFAZ_Retorno
        ' A failure setting the protocol number is ignored so that the other SEFAZ fields still
        ' get saved.
        Try
            dr1("NProtocoloSEFAZ") = varSEFAZ_NProtocolo
        Catch ex As Exception

        End Try
        ' The SEFAZ message is stored in MotivoCancelamento for every status, not only for
        ' cancellations.
        dr1("MotivoCancelamento") = varSEFAZ_Mensagem
        dr1("DataRetornoSEFAZ") = Date.Now

        ' The sale date is replaced by the authorization date only when that value parses as a
        ' date.
        If IsDate(varSEFAZ_DataAutorizacao) Then dr1("Data") = varSEFAZ_DataAutorizacao

        ' For NFC-e, the number and series are filled only when empty, and the key is written only
        ' when lblChave has digits.
        If varSEFAZ_TipoDoc = "NFCe" Then
            If dr1("N_CupomFiscal").ToString = "" Then
                dr1("N_CupomFiscal") = Me.LblNumeroDoc.Text
            End If
            If dr1("NumeroSerie").ToString = "" Then
                dr1("NumeroSerie") = varGSerieNFCe
            End If
            If Not Somente_Numero(lblChave.Text) = "" Then
                dr1("N_ChaveNFCe") = lblChave.Text
            End If
        End If
        ' For NF-e, N_NFe is always overwritten. If no key is known afterwards, "-" is stored so
        ' the column is not left blank.
        If varSEFAZ_TipoDoc = "NFe" Then
            dr1("N_NFe") = Me.LblNumeroDoc.Text
            If Not Somente_Numero(lblChave.Text) = "" Then
                dr1("N_ChaveNFe") = lblChave.Text
            End If
            If dr1("N_ChaveNFe").ToString = "" Then
                dr1("N_ChaveNFe") = "-"
            End If
        End If
        ' For NFS-e, the RPS number is saved and the service invoice number is marked "Pendente".
        If varSEFAZ_TipoDoc = "NFSe" Then
            dr1("N_RPS") = Me.LblNumeroDoc.Text
            dr1("N_NFServico") = "Pendente"
        End If

        cb.GetUpdateCommand()
        da.Update(ds)

    End Sub

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        f_Vendas_Mais.Show()
        f_Vendas_Mais.Select()

    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        f_Produtos.Show()
        f_Produtos.Select()

    End Sub

    ''' <summary>
    ''' varTela is set after Show on the same f_Operacoes_Find instance with the value "vendas_add".
    ''' </summary>
    Private Sub cmdOperacaoFind_Click(sender As Object, e As EventArgs) Handles cmdOperacaoFind.Click
        f_Operacoes_Find.Show()
        f_Operacoes_Find.varTela = "vendas_add"
        f_Operacoes_Find.Select()

    End Sub

    ''' <summary>
    ''' Acts as a toggle: from any other tab it returns to tab 0. From tab 0 it loads the next
    ''' number for the selected type and opens that type's tab, tab 2 for NFC-e and tab 1 for NF-e.
    ''' </summary>
    Private Sub cmdNFeMais_Click(sender As Object, e As EventArgs) Handles cmdNFeMais.Click
        If tab1.SelectedIndex <> 0 Then
            tab1.SelectedIndex = 0
        Else

            If cboTipoNF.SelectedIndex = 0 Then ' NFCe ...
                NumeroNFCe()
                tab1.SelectedIndex = 2
            End If
            If cboTipoNF.SelectedIndex = 1 Then
                NumeroNFe()
                tab1.SelectedIndex = 1
                ' Operation "001" forces the cboReferente option at index 3 and locks the combo.
                ' Any other operation unlocks it.
                If lblCodigoOperacao.Text = "001" Then
                    Me.cboReferente.SelectedIndex = 3
                    Me.cboReferente.Enabled = False

                Else
                    Me.cboReferente.Enabled = True
                End If

            End If

        End If
    End Sub

    Private Sub NumeroNFe()
        ' The stored value is multiplied by 1 to force a number and then formatted to six digits,
        ' for example 42 becomes "000042".
        Dim varNFe As String = Format(Config_VeltaTia("NFe-ProximoNumero", "1", False, False, varVG_Empresa.CodigoLoja, "") * 1, "000000")
        LblProximaNFe.Text = varNFe

        ' The scroll bar covers the number plus or minus 10 and sits at the number itself, so one
        ' step up or down gives an offset of 1.
        vsNFe.Maximum = CDbl(varNFe) + 10
        ' Value antes de Minimum: no Mono um Minimum acima do valor o muda e dispara vsNFe_ValueChanged.
        vsNFe.Value = CInt(varNFe)
        vsNFe.Minimum = CDbl(varNFe) - 10

    End Sub

    ''' <summary>
    ''' Shows the next NFC-e number for the current series and fills the printer combo with the
    ''' installed printers.
    ''' </summary>
    Private Sub NumeroNFCe()
        Dim varSerie As String = "1"
        ' Any series that is not numeric or not above 1 falls back to series 1.
        If IsNumeric(varGSerieNFCe) Then
            If varGSerieNFCe * 1 > 1 Then
                varSerie = varGSerieNFCe * 1
            End If
        End If


        Dim varProxNFCe As String = Format(Config_VeltaTia("NFCe-ProximoNumero", "1", False, False, varVG_Empresa.CodigoLoja, "") * 1, "000000")

        ' Series above 1 keep their own counter under the scope store code plus "." plus series,
        ' for example "000001.2". Series 1 uses the plain store code.
        If varSerie * 1 > 1 Then
            varProxNFCe = Format(Config_VeltaTia("NFCe-ProximoNumero", "1", False, False, varVG_Empresa.CodigoLoja & "." & varSerie, "") * 1, "000000")
        End If

        ' A negative stored number is replaced by "1", which is left unpadded.
        If varProxNFCe * 1 < 0 Then
            varProxNFCe = CStr(1)

        End If

        LblProximaNFCe.Text = varProxNFCe
        LblSerieNFCe.Text = varGSerieNFCe


        '    - Combo para selecionar a impressora NFCe
        Dim si As Printing.PrinterSettings.StringCollection = Printing.PrinterSettings.InstalledPrinters
        cboImpNFCe.Items.Clear()
        For i = 0 To si.Count - 1
            cboImpNFCe.Items.Add(si(i))
        Next i

        ' Preselects the stored NFC-e printer in the combo.
        Me.cboImpNFCe.Text = BancoDados.Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")


    End Sub

    ''' <summary>
    ''' Persists the chosen type as the store default and sets the default printer for it. It also
    ''' decides whether the screen offers Gravar or Imprimir.
    ''' </summary>
    Private Sub cboTipoNF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoNF.SelectedIndexChanged
        Me.tab1.SelectedIndex = 0
        BancoDados.Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, True, BancoDados.varVG_Empresa.CodigoLoja, "")

        ' SELECIONA IMPRESSORA PADRAO PARA O TIPO DE NOTA QUE ESTÁ SELECIONADO ...
        If varSistemaPadraoBD = "gold" Then
            If Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "") = "1" Then
                If Me.cboTipoNF.Text = "Talão Manual" Then
                    MsgBox("Opção não disponível." & vbNewLine & "Empresa geradora de arquivos SPED.", MsgBoxStyle.Information, "Aviso")
                    ' Setting index 0 here raises this handler again if the index changes, so the
                    ' fallback type is also persisted and gets its printer.
                    cboTipoNF.SelectedIndex = 0

                    Exit Sub

                End If
            End If
        End If

        Dim varTextoPrint As String
        If Me.cboTipoNF.Text = "Nota Fiscal" Or Me.cboTipoNF.Text = "N.F. Serviços" Then
            varTextoPrint = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
        Else
            varTextoPrint = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        End If
        If varTextoPrint <> "" Then AFuncoes.DefineImpressoraPadrao(varTextoPrint)

        ' Types from index 3 upward show Gravar. Imprimir is hidden only when the service receipt
        ' XML template is missing; otherwise it keeps its current visibility.
        If Me.cboTipoNF.SelectedIndex >= 3 Then
            If System.IO.File.Exists(Path_Local(AFuncoes.App_Path & "\RelatoriosXML\ReciboServicoA4.xml")) Then

            Else
                Me.cmdImprimir.Visible = False
            End If
            Me.cmdGravar.Visible = True
            Exit Sub
        End If

        Me.cmdGravar.Visible = False
        Me.cmdImprimir.Visible = True

    End Sub

    ''' <summary>
    ''' Moving the scroll bar adjusts the next NF-e number as a mirror of the scroll bar offset.
    ''' With the label at 100 and the bar at 99, the result is 100 + (100 - 99) = 101.
    ''' </summary>
    Private Sub vsNFe_ValueChanged(sender As Object, e As EventArgs) Handles vsNFe.ValueChanged
        ' NF-e sequencia dos últimos números ...
        Me.vsNFe.Visible = False
        Dim varNumero As Integer = (Me.vsNFe.Value)

        If CDbl(Me.LblProximaNFe.Text) * 1 <> varNumero * 1 Then
            Dim varTitulo As String = "Alterando número de NFe de : " & Me.LblProximaNFe.Text & " para : " & Format(CDbl(Me.LblProximaNFe.Text) + (CDbl(Me.LblProximaNFe.Text) - varNumero), "000000")

            Grava_Log_M(Me.lblTitulo.Text, "Alteracao.N.NFe", "", varTitulo)
        End If

        ' The new number is saved and NumeroNFe then re-centres the bar on it. That raises this
        ' handler once more, where the bar equals the label, so the offset is zero and the same
        ' number is saved again.
        Me.LblProximaNFe.Text = Format((CDbl(Me.LblProximaNFe.Text) + (CDbl(Me.LblProximaNFe.Text) - varNumero)), "000000")
        Config_VeltaTia("NFe-ProximoNumero", Me.LblProximaNFe.Text, False, True, varVG_Empresa.CodigoLoja, "")
        NumeroNFe()
    End Sub


End Class
