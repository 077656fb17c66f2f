' Reloads a saved sale into the form, or copies it as a new editable sale, and looks up products
' from a scanned code. Procura_Venda reads the VendaC header row and the VendaI item rows for the
' id in lblID. It fills the client, operation, seller, fiscal-document state, item grid and
' totals, then has f_Pagamentos load the payments and copies their due dates into grdVencimentos.
' Procura_CodigoBarras searches products by barcode list, then product code, then reference, and
' can set the current row's quantity from a scale barcode. Both work through the shared ADOCom
' connection and the current row of grdProd.
Imports MySql.Data.MySqlClient

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' varEdicao False shows the sale as recorded and read-only; True keeps the loaded data but
    ''' clears the ids and fiscal fields so it can be saved as a new sale.
    ''' </summary>
    Public Function Procura_Venda(Optional ByVal varEdicao As Boolean = False)
        ' The id is read before Cancelar and written back after it, so the header and item queries
        ' use the id that was shown before the call.
        Dim varID As String = lblID.Text
        Call Cancelar()
        lblID.Text = varID
        Dim SQL = "Select * from VendaC where Id_Chave = @Id_Chave;"
        Dim DtsC As New MySqlDataAdapter(SQL, ADOCom)
        DtsC.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim TabelaC As New DataTable
        DtsC.Fill(TabelaC)
        ' When no header row matches, the form is left as Cancelar set it.
        If TabelaC.Rows.Count = 0 Then Exit Function
        'pega VendaC


        Dim DtsI As MySqlDataAdapter
        Dim TabelaI As DataTable
        Dim varConfig As String

        If TabelaC.Rows.Count > 0 Then


            LblSituacaoNF.Text = TabelaC.Rows(0)("SituacaoNF").ToString

            txtCliente.Text = TabelaC.Rows(0)("codigocliente").ToString
            ' The client code from the header is put in txtCliente before Procura_Cliente runs, so
            ' the lookup works from the stored code.
            Call Procura_Cliente(1)
            If TabelaC.Rows(0)("CodigoNF").ToString <> "" Then lblcNF.Text = TabelaC.Rows(0)("CodigoNF").ToString

            Dim TratamentoDeProdutos As String
            TratamentoDeProdutos = f_Sobre.lblPadraoBD.Text


            lblCodigoOperacao.Text = TabelaC.Rows(0)("codigotipovenda").ToString
            Call Procura_Operacao()


            'Atualizando dados do Cliente


            If lblCliente.Text <> "" Then
                ' The address stored on the sale replaces the one loaded by Procura_Cliente, so
                ' the sale keeps the address it was recorded with.
                varTyCliente.Endereco = TabelaC.Rows(0)("Endereco").ToString
                varTyCliente.End_Numero = TabelaC.Rows(0)("Numero").ToString
                varTyCliente.End_Complemento = TabelaC.Rows(0)("Complemento").ToString
                varTyCliente.End_Bairro = TabelaC.Rows(0)("Bairro").ToString
                varTyCliente.End_UF = TabelaC.Rows(0)("UF").ToString
                varTyCliente.End_CEP = TabelaC.Rows(0)("CEP").ToString
            End If

            Dim SQLusr As String = "Select * from usuarios Where Codigo = @Codigo"
            Dim AdpU As New MySqlDataAdapter(SQLusr, ADOCom)
            ' The header stores only the seller code; its name is read from usuarios and passed to
            ' Procura_Vendedor.
            AdpU.SelectCommand.Parameters.AddWithValue("@Codigo", TabelaC.Rows(0)("CodigoVendedor").ToString)
            Dim TabU As New DataTable
            AdpU.Fill(TabU)
            If TabU.Rows.Count > 0 Then
                Call Procura_Vendedor(TabU.Rows(0)("Nome"))
            End If

        End If
        ' Trata o panel se nota auto-emitida
        If TabelaC.Rows(0)("N_NFe").ToString <> "" Then
            LblNFeEmitida.Text = "NF-e já emitida : " & TabelaC.Rows(0)("N_NFe").ToString
            LblNumeroDoc.Visible = True
            LblNumeroDoc.Text = TabelaC.Rows(0)("N_NFe").ToString
            cboTipoNF.SelectedIndex = 1
            cboTipoNF.Enabled = False
            cmdImprimir.Enabled = True

        End If

        If TabelaC.Rows(0)("N_CupomFiscal").ToString <> "" Then
            LblNFeEmitida.Text = "NFC-e já emitida : " & TabelaC.Rows(0)("N_CupomFiscal").ToString
            cmdImprimir.Enabled = False
            ' The NFC-e key column holding the text "Contigencia" marks a document issued in
            ' contingency, which only changes the label wording.
            If TabelaC.Rows(0)("N_ChaveNFCe").ToString = "Contigencia" Then
                LblNFeEmitida.Text = "NFC-e contigência : " & TabelaC.Rows(0)("N_CupomFiscal").ToString
            End If
            LblNumeroDoc.Visible = True
            LblNumeroDoc.Text = TabelaC.Rows(0)("N_CupomFiscal").ToString
            cboTipoNF.SelectedIndex = 0
            cboTipoNF.Enabled = False
            cmdImprimir.Enabled = True

            varGSerieNFCe = TabelaC.Rows(0)("NumeroSerie").ToString
        End If

        ' parte de fazer Venda
        If TabelaC.Rows(0)("SituacaoNF").ToString = "FZ" Then
            cboTipoNF.SelectedIndex = 4
            cboTipoNF.Enabled = False
        End If
        If TabelaC.Rows(0)("SituacaoNF").ToString = "E3" Then
            cboTipoNF.SelectedIndex = 5
            cboTipoNF.Enabled = False
        End If

        If TabelaC.Rows(0)("Observacao").ToString <> "" Then txtObservacao.Text = TabelaC.Rows(0)("Observacao").ToString


        SQL = "Select * from VendaI where Id_Referencia =  @Id_Referencia;"
        DtsI = New MySqlDataAdapter(SQL, ADOCom)
        ' Items point to their header through Id_Referencia, which is the header id prefixed with
        ' "VDC-", e.g. id 57 gives "VDC-57".
        DtsI.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & lblID.Text)
        TabelaI = New DataTable
        DtsI.Fill(TabelaI)


        'prepara
        grdProd.CurrentCell = Me.grdProd.Rows(0).Cells("Item")


        ' With this setting at "1", a non-empty item complement is appended to the description;
        ' otherwise it goes to the Complemento column.
        varConfig = Config_VeltaTia("NFe-DescricaoComplementarGerente", "0", False, False, "*", "")
        varProcurandoVenda = True ' Impede processamento desenecessario no PN_Servicos on cellValueChanged
        For varC As Integer = 0 To TabelaI.Rows.Count - 1

            ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, sem célula atual nela,
            ' como em f_Orcamento_Add.
            If grdProd.Rows(varC).IsNewRow Then grdProd.CurrentCell = Nothing : grdProd.Rows.Add() : grdProd.CurrentCell = grdProd.Rows(varC).Cells("Item")
            grdProd.Rows(varC).Cells("CodigoProduto").Value = TabelaI.Rows(varC)("CodigoProduto").ToString
            ' Procura_Produto fills the row from the product code set just above; the saved
            ' quantity, price, discount and total are written after it, so the stored values
            ' replace what it loaded.
            Call Procura_Produto()
            grdProd.Refresh()

            grdProd.CurrentCell = Me.grdProd.Rows(grdProd.Rows.Count - 1).Cells("Item")
            grdProd.Refresh()
            If TabelaI.Rows(varC)("DescricaoComplemento").ToString <> "" And varConfig = "1" Then
                grdProd.Rows(varC).Cells("Descricao").Value += " - " & TabelaI.Rows(varC)("DescricaoComplemento").ToString
            Else
                grdProd.Rows(varC).Cells("Complemento").Value = TabelaI.Rows(varC)("DescricaoComplemento").ToString
            End If


            grdProd.Rows(varC).Cells("CodigoProduto").Value = TabelaI.Rows(varC)("CodigoProduto").ToString
            grdProd.Rows(varC).Cells("Quantidade").Value = TabelaI.Rows(varC)("Quantidade").ToString
            grdProd.Rows(varC).Cells("ValorUnitario").Value = FormatMoeda(TabelaI.Rows(varC)("ValorUnitario").ToString, "")
            If TabelaI.Rows(varC)("PDesconto").ToString <> "" Then
                ' PDesconto is stored as a number of percent, so 10 becomes 0.1 and is shown as a
                ' percentage.
                grdProd.Rows(varC).Cells("Desconto").Value = FormatPercent(TabelaI.Rows(varC)("PDesconto").ToString / 100)
            Else
                grdProd.Rows(varC).Cells("Desconto").Value = ""
            End If
            grdProd.Rows(varC).Cells("total").Value = FormatMoeda(TabelaI.Rows(varC)("Subtotal").ToString, "")
            Dim var1pn As Object
            var1pn = grdProd.Rows(Me.grdProd.CurrentRow.Index).Cells("Desconto").Value
            grdProd.Refresh()

        Next

        lblTotalServicos.Text = "0"
        ' Sums the Total column of rows whose TipoItem is "09"; lblTotalServicos starts at "0" and
        ' each += converts both sides to numbers, so two services of 50.00 and 25.50 give 75.5.
        For I = 0 To Me.grdProd.RowCount - 1

            If grdProd.Rows.Item(I).Cells("TipoItem").FormattedValue.ToString = "09" Then 'Serviço Parte 2
                lblTotalServicos.Text += grdProd.Rows.Item(I).Cells("Total").FormattedValue.ToString * 1
            End If


        Next


        grdProd.Refresh()
        Application.DoEvents()

        ' The final total comes from the header's TotalVenda, not from the grid, formatted with
        ' two decimals.
        lblTotalFinal.Text = Format(TabelaC.Rows(0)("TotalVenda").ToString * 1, "0.00")
        ' The header discount is shown only when it is above zero; otherwise txtDesconto keeps
        ' what Cancelar left.
        If TabelaC.Rows(0)("Desconto").ToString * 1 > 0 Then txtDesconto.Text = Format(TabelaC.Rows(0)("Desconto").ToString * 1, "0.00")

        ' tratar panel "gravada"
        If varEdicao = False Then
            LblGravada.Visible = True
            txtObservacao.Enabled = False
            txtDesconto.Enabled = False
            txtDescP.Enabled = False
            cmdGravar.Enabled = False
            cboVendedor.Enabled = False

        Else
            ' Clearing the ids and the SEFAZ status fields makes the loaded sale a new unsaved
            ' one, and NumeroNFe/NumeroNFCe fetch new document numbers for it.
            lblID.Text = ""
            lblIDFiscalC.Text = ""
            Me.LblPreVenda.Visible = False
            varProcurandoVenda = False

            Dim TratamentoDeProdutos As String
            TratamentoDeProdutos = f_Sobre.lblPadraoBD.Text
            LblGravada.Visible = False
            cmdContigencia.Visible = False

            ' The default document type comes from configuration for the current store, falling
            ' back to the combo's current text.
            cboTipoNF.Text = Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, False, varVG_Empresa.CodigoLoja, "")
            cboTipoNF.Enabled = True


            Call NumeroNFe()
            Call NumeroNFCe()


            LblNumeroDoc.Text = "-"

            cboReferente.SelectedIndex = 0

            LblNFeEmitida.Text = "-"


            LblStatus.Text = ""
            lblChave.Text = ""
            varSEFAZ_TipoDoc = ""
            varSEFAZ_Retorno = ""
            varSEFAZ_Situacao = ""
            varSEFAZ_Mensagem = ""
            varSEFAZ_DataAutorizacao = ""


        End If
        ' LblGravada is visible only in read-only mode, so the first argument is True when the
        ' sale is opened for editing.
        Call DesabilitaControles(Not LblGravada.Visible, True)

        ' The payment form gets the final total first, then loads the payments recorded under the
        ' same "VDC-" key used for the items.
        f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
        f_Pagamentos.Show()
        Call f_Pagamentos.Select()
        Call f_Pagamentos.Procura_Pgtos("VDC-" + lblID.Text)

        'Grava os pagamentos a prazos em  grdVencimentos
        grdVencimentos.Rows.Clear()
        Dim varVenc As String = ""
        Dim varValor As String = ""
        ' LblValorExtenso first holds the running sum of installment values and is replaced by the
        ' amount in words after the loop.
        LblValorExtenso.Text = "0"
        Dim varDoc As String = LblNumeroDoc.Text
        ' The document label in each installment row depends on the type: index 0 gives "NFCe-"
        ' plus number, dot and NFC-e series, index 1 gives "NFe-" plus number, any other index
        ' keeps the plain number.
        If cboTipoNF.SelectedIndex = 0 Then varDoc = "NFCe-" & varDoc & "." & varGSerieNFCe
        If cboTipoNF.SelectedIndex = 1 Then varDoc = "NFe-" & varDoc

        For varC = 0 To f_Pagamentos.grdVencimentos.Rows.Count - 1
            ' Only rows with a due date are copied; each gets a 1-based sequence, the date as
            ' dd/MM/yyyy, the value, today's date and the document label.
            If f_Pagamentos.grdVencimentos.Rows(varC).Cells("Vencimento").FormattedValue.ToString <> "" Then
                varVenc = Format(CDate(f_Pagamentos.grdVencimentos.Rows(varC).Cells("Vencimento").FormattedValue.ToString), "dd/MM/yyyy")

                varValor = f_Pagamentos.grdVencimentos.Rows(varC).Cells("ValorPrazo").FormattedValue.ToString
                grdVencimentos.Rows.Add(varC * 1 + 1, "", varVenc, varValor, Format(Date.Now, "dd/MM/yyyy"), varDoc)

                LblValorExtenso.Text = LblValorExtenso.Text * 1 + varValor * 1
            End If
        Next

        lblTotalPrazo.Text = FormatMoeda(LblValorExtenso.Text, "")
        LblValorExtenso.Text = Numero_Extenso_Moeda(LblValorExtenso.Text * 1)


        Call Me.Select()

    End Function

    ''' <summary>
    ''' Returns the product code found for the input, or an empty string when the input is blank or
    ''' no search matches.
    ''' </summary>
    Public Function Procura_CodigoBarras(ByVal varCodigoBarras) As String
        Dim varumProd As String = ""

        Dim varFormCodBarras As String
        varFormCodBarras = varCodigoBarras
        If Trim(varCodigoBarras) = "" Then
            Return varumProd
        End If

        '# preparação para código de barra de balanca

        Dim varPeso As Double = 1
        ' A 13-digit code starting with the scale prefix carries a value in digits 8 to 12 and the
        ' item code in digits 1 to 7; e.g. "2123456001505" gives code "2123456" and 150/100 +
        ' 0.0001 = 1.5001.
        If LeftPN(varCodigoBarras, 1) = varPrefBalanca And Len(varCodigoBarras) = 13 Then
            ' The added 0.0001 keeps varPeso different from 1 even when the encoded value is
            ' exactly 100, so the scale branch below still runs.
            varPeso = Mid(varCodigoBarras, 8, 5) * 1 / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        Dim pesquisacodigobarra As String


        ' CodigoBarras holds codes between pipes, so the LIKE searches for "|code|"; a numeric
        ' code is also tried padded to 13 digits, e.g. "789123" as "0000000789123". For
        ' non-numeric input the extra condition stays empty.
        If IsNumeric(varCodigoBarras) Then pesquisacodigobarra = " or CodigoBarras like '%|" & Format(varCodigoBarras * 1, "0000000000000") & "|%' "

        Dim varParametro As String = "%|" & varCodigoBarras & "|%"
        Dim SQLprocura As String = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao " &
                                   " from produtos where CodigoBarras like @Codigo " & pesquisacodigobarra & " Order by CodigoProduto desc"

        Dim varTentouCodigo As Boolean = False
        Dim varTentouReferencia As Boolean = False

        ' Up to three searches run in order: barcode list, then product code, then UReferencia
        ' with the original input; the first that returns rows ends the loop.
        Do

            Dim DtaPrd As New MySqlDataAdapter(SQLprocura, ADOCom)
            DtaPrd.SelectCommand.Parameters.AddWithValue("@Codigo", varParametro)
            Dim TabPrd As New DataTable
            DtaPrd.Fill(TabPrd)

            If TabPrd.Rows.Count > 0 Then
                varumProd = TabPrd.Rows(0)("codigoproduto").ToString


                If varPeso <> 1 Then
                    Dim PPromoVenda As Double = CDbl(TabPrd.Rows(0)("precovenda").ToString)
                    ' The promotion price applies when it is numeric and its start date is valid.
                    ' With a valid end date, today must fall between start and end. Without one,
                    ' the promotion has no end and applies from the start day on. Dates are compared as yyyyMMdd strings, which sort
                    ' in date order.
                    If IsNumeric(TabPrd.Rows(0)("PrecoPromocao").ToString) Then
                        If IsDate(TabPrd.Rows(0)("DataEntradaPromocao").ToString) Then
                            If IsDate(TabPrd.Rows(0)("DataFimPromocao").ToString) Then
                                If Format(CDate(TabPrd.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Date.Now, "yyyyMMdd") Then
                                    If Format(CDate(TabPrd.Rows(0)("DataFimPromocao").ToString), "yyyyMMdd") >= Format(Date.Now, "yyyyMMdd") Then
                                        PPromoVenda = CDbl(TabPrd.Rows(0)("PrecoPromocao").ToString * 1)
                                    End If
                                End If
                            ElseIf Format(CDate(TabPrd.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Date.Now, "yyyyMMdd") Then
                                PPromoVenda = CDbl(TabPrd.Rows(0)("PrecoPromocao").ToString * 1)
                            End If
                        End If
                    End If

                    ' The current row's quantity is set to varPeso divided by the chosen unit
                    ' price, either the sale price or the active promotion price.
                    Dim varPrecoVenda As Double = varPeso / PPromoVenda
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varPrecoVenda
                End If

                ' When the match came from the product code or reference search, the searched
                ' value is written to the CodBarras cell in grey italics.
                If varTentouCodigo Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Italic)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.ForeColor = Color.DimGray
                End If
                Exit Do
            Else
                If varTentouReferencia Then
                    ' After all three searches fail, checkout mode clears the barcode cell and
                    ' opens the not-registered dialog with the searched value; outside checkout
                    ' nothing is shown and the result stays empty.
                    If varCheckOut = True Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                        VendaProdnCadastrado.lblCodigo.Text = varCodigoBarras
                        VendaProdnCadastrado.ShowDialog()
                    End If

                    Exit Do
                End If
                If Not varTentouCodigo Then
                    varTentouCodigo = True ' Para não repetir o processo
                    ' A numeric input is padded to six digits for the product code search, e.g.
                    ' "42" becomes "000042".
                    If IsNumeric(varCodigoBarras) Then varCodigoBarras = Format(varCodigoBarras * 1, "000000")
                    SQLprocura = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where CodigoProduto = @Codigo " & " Order by CodigoProduto desc"
                    varParametro = varCodigoBarras
                Else  ' Deixar por último para ter uma chace de achar alguma coisa..
                    varTentouReferencia = True
                    SQLprocura = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where UReferencia = @Codigo " & " Order by CodigoProduto desc"
                    varParametro = varFormCodBarras
                End If

            End If

        Loop

        Return varumProd
    End Function

End Class
