' Holds the closing steps of a sale screen: closing the form, opening the payment window,
' cancelling, and checking and saving the sale into the database. The payment button passes
' lblTotalFinal to f_Pagamentos, and the save button later reads that window's payment grid back
' through Confere_Dados and then Grava_Registro. Grava_Registro writes the header, then each valid
' grid row with its stock movement, then each payment row. Once the sale is saved, LblGravada is
' made visible, which stops a second save and lets Confere_Dados skip the payment check.
' Cancelling, and clearing a customer flagged by LblCredSusp, both need an f_Login authorization
' whose LblOK must read "OK".
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        ' A blank or non-numeric total is written back as "0,00", so the CDbl below cannot fail on
        ' it and it counts as zero.
        If Not IsNumeric(lblTotalFinal.Text) Then lblTotalFinal.Text = "0,00"
        ' Any positive total blocks closing, so a sale in progress must be cancelled first.
        If CDbl(lblTotalFinal.Text) * 1 > 0 Then
            MsgBox("Você deve primeiramente cancelar a operação", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' The button stays disabled while the sale is checked and saved, so a second click cannot
        ' start a second save.
        sender.Enabled = False
        If Confere_Dados("G") = True Then
            ' Cancelar runs only after a successful save. Grava_Registro also returns True at once
            ' for a sale that is already saved.
            If Grava_Registro("") = True Then
                Cancelar()
            End If
        End If
        sender.Enabled = True
        ' Moving focus to the grid is best effort, and any error from Select is ignored.
        Try
            grdProd.Select()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' When varCancelaVenda is True, no authorization is asked for.
        If Not varCancelaVenda Then
            f_Login.Login_Autorizar("CO-CancelamentoVenda")
            f_Login.ShowDialog()
            ' Anything other than "OK" in LblOK is treated as a refusal, and Cancelar is not
            ' reached.
            If (f_Login.LblOK.Text <> "OK") Then
                MsgBox("Cancelamento não autorizado.", MsgBoxStyle.Information, "Aviso")

                Exit Sub
            Else
                f_Login.Dispose()
            End If
        End If
        Cancelar()
    End Sub

    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        ' A seller is required only when the seller frame is visible and the operation code is
        ' "001" or "003".
        If fraVendedor.Visible = True And (lblCodigoOperacao.Text = "001" Or lblCodigoOperacao.Text = "003") Then
            If cboVendedor.Text = "" Then
                MsgBox("É necessário selecionar um vendedor.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        End If
        If LblCredSusp.Visible Then
            ' Only a yellow LblCredSusp stops the payment. After an authorized release the label
            ' turns DimGray, so the next click passes this check.
            If LblCredSusp.ForeColor = Color.Yellow Then
                Dim varMsg As MsgBoxResult = MsgBoxResult.No
                varMsg = MsgBox("Cliente C.S. verifique o cadastro." & vbCrLf & "Deseja autorizar esta operação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
                If varMsg = MsgBoxResult.No Then
                    Exit Sub
                Else
                    f_Login.Login_Autorizar("CreditoClientes")
                    f_Login.ShowDialog()
                    If (f_Login.LblOK.Text <> "OK") Then
                        MsgBox("Não autorizado.", MsgBoxStyle.Information, "Aviso")
                        Exit Sub
                    Else
                        Dim varLog As String
                        ' The log text is built before f_Login is disposed, because it reads the
                        ' authorizing user's name from that form.
                        varLog = f_Login.LblUsuarioNome.Text & " -> Cliente liberado : " & txtCliente.Text & " - " & lblCliente.Text
                        f_Login.Dispose()
                        LblCredSusp.ForeColor = Color.DimGray
                        ''GRAVA LOG
                        Grava_Log_M("Venda", "CreditoLiberado", "", varLog)
                    End If
                End If
                ' After the credit prompt the method always returns, whether or not it was
                ' authorized, so the user must click again to open the payment window.
                Exit Sub
            End If
        End If
        ' The payment window opens only for a positive numeric total. A zero or blank total does
        ' nothing.
        If IsNumeric(lblTotalFinal.Text) AndAlso CDbl(lblTotalFinal.Text) * 1 > 0 Then
            btnPagamento.Enabled = False
            Try
                grdProd.Select()
            Catch ex As Exception

            End Try
            Try
                ' Any open payment window is closed first, and DoEvents lets that close be handled
                ' before the window is shown again. Errors are ignored.
                f_Pagamentos.Close()
                Application.DoEvents()
            Catch ex As Exception

            End Try
            DesabilitaControles(False, False)
            f_Pagamentos.Show()
            f_Pagamentos.Select()
            f_Pagamentos.varTela = "vendas_add"
            If varCheckOut = True Then
                f_Pagamentos.LblComando.Text = "Imprimir"
            End If
            Try
                ' The total is copied into the payment window before its cmdCancelar is clicked,
                ' so that click works with this sale's value.
                f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
                f_Pagamentos.cmdCancelar.PerformClick()
                f_Pagamentos.txtDinheiro.Select()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Customer data for the sale. Grava_Registro copies the address fields from varTyCliente, and
    ''' appending "" turns a Nothing field into an empty string.
    ''' </summary>
    Public Structure tyClientes
        Dim Nome As String
        Dim NomeFantasia As String
        Dim Telefone As String
        Dim CPF As String
        Dim InscEst As String
        Dim IM As String
        Dim Endereco As String
        Dim End_Numero As String
        Dim End_Complemento As String
        Dim End_Bairro As String
        Dim End_Municipio As String
        Dim Municipio_Cod As String
        Dim End_UF As String
        Dim End_CEP As String
        Dim E_mail As String
        Dim LimiteCredito As Double
        Dim SubstitutoTrib As Boolean
        Dim PaisOrigem As String
        Dim DocEstrangeiro As String
    End Structure

    ''' <summary>
    ''' Operation settings. Grava_Registro reads TipoES and MovEstoque from varTyOperacao to set
    ''' each item's direction and to decide on stock movements.
    ''' </summary>
    Public Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim CFOP_PA_N As String
        Dim CFOP_PA_ST As String
        Dim TipoES As String
        Dim TipoCxES As String
        Dim TipoNF As String
        Dim GeraCaixa As Boolean
        Dim TipoCaixa As String
        Dim CodPlanoContas As String
        Dim MovEstoque As Boolean
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
        Dim TipoPreco As String
    End Structure

#Region "Totais, conferência e gravação"

    ' Ponto onde o mouse pegou LblVersaoCO para arrastar a tela.
    Private varMouseX As Single
    Private varMouseY As Single

    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        ' The total calculation is delegated to f_Vendas_Add.Calcula_TotalGrade, which receives
        ' this form's grid and total controls, so its results land directly in these labels and
        ' fields.
        f_Vendas_Add.Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, txtDesconto, lblTotalServicos, lblFTotalBruto, lblTotCusto, lblLucro, lblTribAproximado)
    End Sub

    ''' <summary>
    ''' Confere a venda antes de gravar ("G") ou de emitir o documento fiscal ("NF"): produtos
    ''' lançados, operação, pagamento finalizado (venda ainda não gravada) e, para NF-e, operação
    ''' fiscal completa e cliente com CPF/CNPJ.
    ''' </summary>
    Private Function Confere_Dados(ByVal varTipo As String) As Boolean
        ' The result starts as False, so every early Exit Function reports failure.
        Confere_Dados = False

        Dim varItens As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            ' A row counts as a product only when both its code and its description are filled.
            ' Blank or half-filled rows are ignored.
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then varItens += 1
        Next
        If varItens = 0 Then
            MsgBox("Nenhum produto lançado.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        If lblCodigoOperacao.Text = "" Then
            MsgBox("Operação não informada.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' O pagamento está finalizado quando a tela de pagamentos não tem mais valor a pagar.
        If LblGravada.Visible = False And btnPagamento.Visible = True Then
            ' The check fails if the payment window is hidden, or if its lblValorPagar still shows
            ' any text.
            If f_Pagamentos.Visible = False Or f_Pagamentos.lblValorPagar.Text <> "" Then
                MsgBox("Pagamento não finalizado.", MsgBoxStyle.Information, "Aviso")
                Exit Function
            End If
        End If

        ' The extra fiscal checks run only for an "NF" check with the second cboTipoNF entry
        ' selected, which the message calls NF-e.
        If varTipo = "NF" And cboTipoNF.SelectedIndex = 1 Then
            If Confere_Operacao() = False Then Exit Function
            ' The check fails on an empty customer name, or on a CPF/CNPJ that keeps no characters
            ' after Somente_Numero.
            If lblCliente.Text = "" Or Somente_Numero(txtCPF.Text) = "" Then
                MsgBox("Para NF-e é necessário cliente com CPF/CNPJ.", MsgBoxStyle.Information, "Aviso")
                Exit Function
            End If
        End If

        Confere_Dados = True
    End Function

    ''' <summary>
    ''' Grava a venda: cabeçalho em VendaC (lblID recebe o Id_Chave definitivo), itens em VendaI
    ''' (Id_Referencia "VDC-" + Id_Chave) com o movimento de estoque "VDI-" + Id_Chave do item, e os
    ''' pagamentos da tela f_Pagamentos no caixa (Caixa_Diario), nas contas a receber (a prazo) e nos
    ''' recebíveis de cartão. Uma venda já gravada (LblGravada) não é gravada de novo.
    ''' </summary>
    Private Function Grava_Registro(ByVal varSituacaoNF As String) As Boolean
        Grava_Registro = False
        ' An already saved sale counts as success, so the caller goes on as if it had just been
        ' saved.
        If LblGravada.Visible = True Then Return True

        Dim varT As New Random
        ' The temporary key is made of date, time, milliseconds and a random number from 0 to 998.
        ' Milliseconds are not zero-padded here, so 7 ms and random 42 add "742", while the item
        ' keys below would add "007042".
        Dim varID As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

        ' A NFC-e a emitir leva o próximo número (Imprime_NFCe o lê de LblNumeroDoc).
        If cboTipoNF.SelectedIndex = 0 Then LblNumeroDoc.Text = LblProximaNFCe.Text

        ' The key in this query matches no row, so Fill loads only the VendaC columns. NewRow then
        ' has the right schema, and the command builder makes the INSERT for Update.
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VendaC Where Id_Chave = 'NovoNovoNovo';", ADOCom)
        Dim ds As New DataTable
        Dim cb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow = ds.NewRow
        ds.Rows.Add(row)

        row("Id_Chave") = varID
        row("Cabin_Loja") = varVG_Empresa.CodigoLoja
        row("Cabin_Usu") = varUsuario
        row("CodigoLoja") = varVG_Empresa.CodigoLoja
        row("PDV") = LblCaixa.Text
        row("Situacao") = "1"
        ' btnGravar passes an empty string, which leaves SituacaoNF unset unless one of the
        ' cboTipoNF cases below sets it.
        If varSituacaoNF <> "" Then row("SituacaoNF") = varSituacaoNF
        ' O número da NFC-e fica na venda já ao gravar (Grava_Atualizacao_SEFAZ só o preenche se vazio).
        If cboTipoNF.SelectedIndex = 0 And IsNumeric(LblNumeroDoc.Text) And varVG_Empresa.RegimeApuracao <> "MEI" Then row("N_CupomFiscal") = LblNumeroDoc.Text : row("NumeroSerie") = varGSerieNFCe
        ' Talão Manual: "TM", como a consulta de documentos (f_NotasFiscais) o procura.
        If cboTipoNF.SelectedIndex = 3 Then row("SituacaoNF") = "TM"
        ' "Site Fazenda" e "Emissão 3ºs", como Procura_Venda os lê de volta.
        If cboTipoNF.SelectedIndex = 4 Then row("SituacaoNF") = "FZ"
        If cboTipoNF.SelectedIndex = 5 Then row("SituacaoNF") = "E3"
        row("CodigoTipoVenda") = lblCodigoOperacao.Text
        row("CodigoCliente") = txtCliente.Text
        row("NomeCliente") = lblCliente.Text
        row("Endereco") = varTyCliente.Endereco & ""
        row("Numero") = varTyCliente.End_Numero & ""
        row("Complemento") = varTyCliente.End_Complemento & ""
        row("Bairro") = varTyCliente.End_Bairro & ""
        row("UF") = varTyCliente.End_UF & ""
        row("CEP") = varTyCliente.End_CEP & ""
        row("CodigoVendedor") = lblCodVendedor.Text
        row("CodigoCentroCusto") = txtCCusto.Text
        row("Data") = Format(Date.Now, "yyyy-MM-dd")
        row("DataOperacao") = Format(Date.Now, "yyyy-MM-dd")
        row("DataHora") = Date.Now
        row("DataIND") = Format(Date.Now, "yyyyMMdd")
        row("HoraTXT") = Format(Date.Now, "HH:mm:ss")
        row("Observacao") = txtObservacao.Text
        ' A blank or non-numeric discount field leaves Desconto unset.
        If IsNumeric(txtDesconto.Text) Then row("Desconto") = CDbl(txtDesconto.Text)
        row("TotalVenda") = CDbl(lblTotalFinal.Text)

        cb.GetUpdateCommand()
        da.Update(ds)
        ' The definitive key is looked up with the temporary varID. Every item reference and
        ' payment document below is built from it.
        lblID.Text = BD_Id_Chave("VendaC", varID)
        ' If the key is not found, the header stays written, but no items or payments are saved
        ' and False is returned, so btnGravar does not call Cancelar.
        If lblID.Text = "" Then Exit Function

        Dim varTipoES As String = varTyOperacao.TipoES
        ' An operation with no TipoES is treated as "S", and that value is used for every item and
        ' every stock movement.
        If varTipoES = "" Then varTipoES = "S"
        Dim varItem As Integer = 0
        For I As Integer = 0 To grdProd.Rows.Count - 1
            ' A row is saved only with code, description and numeric quantity and total. varItem
            ' counts only saved rows, so item numbers run from 1 with no gaps.
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" And IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                varItem += 1
                Dim daI As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VendaI Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsI As New DataTable
                Dim cbI As New MySql.Data.MySqlClient.MySqlCommandBuilder(daI)
                daI.Fill(dsI)
                Dim rowI As DataRow = dsI.NewRow
                dsI.Rows.Add(rowI)

                ' Here both milliseconds and the random part are padded to three digits, which
                ' gives every item key the same length.
                Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                Dim varQtd As Double = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString)
                Dim varUnitario As Double = 0
                If IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then varUnitario = CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString)
                Dim varSubtotal As Double = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                Dim varCusto As Double = 0
                ' A missing or non-numeric unit cost is sent to the stock movement as 0.
                If IsNumeric(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString) Then varCusto = CDbl(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString)

                rowI("Id_Chave") = varIDI
                rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowI("Cabin_Usu") = varUsuario
                rowI("Id_Referencia") = "VDC-" & lblID.Text
                rowI("Item") = varItem
                rowI("TipoES") = varTipoES
                rowI("CodigoProduto") = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                rowI("Descricao") = grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString
                rowI("DescricaoComplemento") = grdProd.Rows(I).Cells("Complemento").FormattedValue.ToString
                rowI("Unidade") = grdProd.Rows(I).Cells("Unidade").FormattedValue.ToString
                rowI("Quantidade") = varQtd
                rowI("ValorUnitario") = varUnitario
                ' PDesconto guarda o percentual simples (10 = 10%), como Procura_Venda o lê.
                Dim varPDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                If IsNumeric(varPDesconto) Then
                    ' A zero percentage leaves PDesconto unset.
                    If CDbl(varPDesconto) <> 0 Then rowI("PDesconto") = CDbl(varPDesconto)
                End If
                ' Worked example: quantity 2 at 10.00 with a row total of 18.00 stores a discount
                ' of 2 × 10 − 18 = 2.00, rounded to cents.
                rowI("Desconto") = Math.Round(varQtd * varUnitario - varSubtotal, 2)
                rowI("Subtotal") = varSubtotal
                rowI("CFOP") = grdProd.Rows(I).Cells("CFOP").FormattedValue.ToString
                rowI("CST") = grdProd.Rows(I).Cells("CST").FormattedValue.ToString
                rowI("CST_PIS") = grdProd.Rows(I).Cells("CST_PIS").FormattedValue.ToString
                rowI("GrupoFiscal") = grdProd.Rows(I).Cells("GrupoFiscal").FormattedValue.ToString

                cbI.GetUpdateCommand()
                daI.Update(dsI)
                ' The item's definitive key is looked up the same way as the header's and forms
                ' the stock reference "VDI-" + key.
                Dim varIDItem As String = BD_Id_Chave("VendaI", varIDI)

                ' Stock is moved only when the operation's MovEstoque is set. The movement uses
                ' today's date, the item quantity, varTipoES and the unit cost.
                If varTyOperacao.MovEstoque Then
                    Produtos_MovEstoque("VDI-" & varIDItem, Format(Date.Now, "yyyyMMdd"), varVG_Empresa.CodigoLoja, rowI("CodigoProduto").ToString, varQtd, varTipoES,
                                        "Vendas", "Venda : " & lblID.Text & " - " & lblCliente.Text, varCusto)
                End If
            End If
        Next

        ' Pagamentos: cada linha da tela de pagamentos vai para o caixa; o prazo gera as contas a
        ' receber e o cartão os recebíveis da operadora.
        f_Pagamentos.lblDocumento.Text = "VDC-" & lblID.Text
        For x As Integer = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
            ' Payment rows with an empty description are skipped.
            If f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString <> "" Then
                Dim varTP As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Codigo").FormattedValue.ToString
                Dim varCD As String = f_Pagamentos.grdPgtos.Rows(x).Cells("CD").FormattedValue.ToString
                Dim varValor As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Valor").FormattedValue.ToString
                Dim varDescricao As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString
                ' For "Din" rows the CD value is cleared before the row goes to Caixa_Diario.
                If varTP = "Din" Then varCD = ""
                Caixa_Diario("VDC-" & lblID.Text, LblCaixa.Text, "E", varTP, varCD, lblCliente.Text, varValor, "", varDescricao, "", Date.MinValue, txtCCusto.Text)
                ' Grava_ContaReceber is called once for each "Prz" row, each time with the same
                ' document, customer code and CPF.
                If varTP = "Prz" Then BD_CReceber.Grava_ContaReceber("VDC-" & lblID.Text, txtCliente.Text, txtCPF.Text)
            End If
        Next
        ' The card receivables call runs once per sale after the loop, whether or not any card row
        ' exists.
        BD_CReceber.Grava_CartaoReceber("VDC-" & lblID.Text)

        Grava_Log_M("Vendas", "Gravar", lblID.Text, lblTotalFinal.Text)
        LblGravada.Visible = True
        Grava_Registro = True
    End Function

#End Region


End Class
