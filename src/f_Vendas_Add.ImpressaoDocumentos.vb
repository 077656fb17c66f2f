' Builds and prints the sale form's documents: a non-fiscal MEI receipt, a pickup slip, and the
' fiscal dispatch in ImprimeDocumento, which chooses NFC-e, NF-e, NFS-e or a service receipt from
' cboTipoNF. The two receipt methods fill an HTML template from the form with Form_to_HTML and add
' product and payment rows read from the grids. They then overwrite the report file and pass it to
' WebPrint. ImprimeDocumento disables the print button and the controls first, then routes by
' document type. It reports NF-e outcomes to a waiting batch screen through Resultado_Lote and
' re-enables the controls on the NF-e and NFC-e early exits and at the end.
Imports System.Management ' ManagementClass
Imports System.IO ' Helps Finding All Files in a Fileloder
Imports System.Windows.Forms

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    '--Efetuar impressão documento(MEI)
    Sub Imprime_Doc_N_Fiscal_MEI() ' Imprime recibo item aqui
        ' When the PDF template exists, the PDF path is used and the rest of the method, including
        ' the HTML receipt and the document number, is skipped.
        Dim VarArquivoTemplate As String = App_Path() & "\Relatorios\Fiscal\PDF2-DocMEI.html"

        If File.Exists(Path_Local(VarArquivoTemplate)) Then
            Dim PDFPars As New Veltatia_PDF_Form
            PDFPars.GeraPDF(Me, VarArquivoTemplate)
            'Chama a impresão
            PDF_Print2(VarArquivoTemplate, "")
            Exit Sub
        End If

        ' The HTML path works on a rendered copy, Rel-CupomMEI.html, so the CupomMEI.html template
        ' itself is never rewritten.
        Dim VarArquivo, VarArquivoPrint, VarProdutos, VarBuildDoc As String
        VarArquivo = App_Path() & "\Relatorios\Fiscal\Rel-CupomMEI.html"
        'Monta o arquivo com base no modelo
        Form_to_HTML(Me, App_Path() & "\Relatorios\Fiscal\CupomMEI.html", VarArquivo, "", "")
        'Pega os itens
        For varLinha = 0 To grdProd.Rows.Count - 2
            ' The loop stops at Count - 2, so the grid's last row is left out. Each product yields
            ' two table rows: the first has the sequence number, code and description, and the
            ' second has quantity, unit, unit price and total.
            Dim VarCodigo = grdProd.Rows(varLinha).Cells("CodigoProduto").FormattedValue.ToString
            Dim VarDescricao = grdProd.Rows(varLinha).Cells("Descricao").FormattedValue.ToString
            Dim VarQuantidade = grdProd.Rows(varLinha).Cells("Quantidade").FormattedValue.ToString
            Dim VarUnidade = grdProd.Rows(varLinha).Cells("Unidade").FormattedValue.ToString
            Dim VarValorUnitario = grdProd.Rows(varLinha).Cells("ValorUnitario").FormattedValue.ToString
            Dim VarTotal = grdProd.Rows(varLinha).Cells("Total").FormattedValue.ToString

            ' The sequence is one-based and padded to two digits, so the row at index 0 prints as
            ' "01" and the one at index 11 as "12".
            VarProdutos &= "<tr><td align='center'>" & Format(varLinha + 1, "00") & "</td>"
            VarProdutos &= "<td align='center'>" & VarCodigo & "</td>"
            VarProdutos &= "<td align='left' colspan=3>" & VarDescricao & "</td>" & _
                "</tr><tr>" & _
                "<td align='right' colspan=2>" & VarQuantidade & "</td>" & _
                "<td align='center'>" & VarUnidade & "</td>" & _
                "<td align='right'>" & VarValorUnitario & "</td>" & _
                "<td align='right'>" & VarTotal & "</td></tr>"

        Next
        ' The file is read back after Form_to_HTML has written it, and the "(#produtos)" marker is
        ' then replaced with the accumulated rows.
        VarBuildDoc = File.ReadAllText(VarArquivo, System.Text.Encoding.Default)
        VarBuildDoc = VarBuildDoc.Replace("(#produtos)", VarProdutos)

        Dim VarCupom = Format(Date.Now, "dd/MM/yy") & " " & Format(Date.Now, "HH:mm")
        VarBuildDoc = HTMLSetValue(VarBuildDoc, "#DataEmissao", VarCupom)

        'Identifica proximo id de impressao
        Dim VarDoc As Long = 0
        ' The number shown is the highest VendaC Id plus one, for example 57 becomes 58, or 1 when
        ' the table is empty. It is read, not reserved, so it is only a prediction of the next
        ' sale's Id.
        Dim Query_Sql As String = "Select Id from VendaC Order by id desc limit 1"
        Dim Sql = New MySql.Data.MySqlClient.MySqlDataAdapter(Query_Sql, BancoDados.ADOCom)
        Dim List As New DataTable
        Sql.Fill(List)
        If List.Rows.Count > 0 Then
            VarDoc = CDbl(List.Rows(0)("Id").ToString()) * 1
        End If
        VarDoc = VarDoc + 1
        VarBuildDoc = HTMLSetValue(VarBuildDoc, "#NDoc", VarDoc)

        'Grava impressão
        Dim _varDescontos As String = txtDesconto.Text
        ' A positive discount shows the discount and final total. Otherwise the whole
        ' #OutrosValores block is hidden through its style.
        If CDbl(_varDescontos) * 1 > 0 Then
            VarBuildDoc = HTMLSetValue(VarBuildDoc, "#Descontos", _varDescontos)
            VarBuildDoc = HTMLSetValue(VarBuildDoc, "#TotalFinal", lblTotalFinal.Text)
        Else
            VarBuildDoc = HTML_Tag_Set_Style(VarBuildDoc, "#OutrosValores", "display:none;")

        End If

        '--Define se imprime pagamentos ou apenas dinheiro
        'complementa montando os itens (pagamentos)
        Dim VarItens As String = ""
        ' Payment rows are listed only when the payment grid has more than one row, and then every
        ' row is read, skipping those with a blank description. With zero or one row, a single
        ' "Dinheiro" line carrying the final total is written instead.
        If f_Pagamentos.grdPgtos.Rows.Count - 1 > 0 Then
            For varLinha = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
                If f_Pagamentos.grdPgtos.Rows(varLinha).Cells("Descricao").FormattedValue.ToString <> "" Then
                    Dim VarC1 As String = f_Pagamentos.grdPgtos.Rows(varLinha).Cells("Descricao").FormattedValue.ToString
                    ' Payment values are reparsed and reformatted to two decimals, for example
                    ' 12,5 becomes 12,50 under a comma-decimal culture.
                    Dim VarC2 As String = Format(CDbl(f_Pagamentos.grdPgtos.Rows(varLinha).Cells("Valor").FormattedValue.ToString), "0.00")
                    VarItens &= "<tr><td align='left'>" & VarC1 & "</td>"
                    VarItens &= "<td align='right'>" & VarC2 & "</td></tr>"
                End If
            Next
        Else
            'Em branco, não havendo nada escreve no minimo uma linha em dinehiro
            VarItens &= "<tr><td align='left'>Dinheiro</td>"
            VarItens &= "<td align='right'>" & lblTotalFinal.Text & "</td></tr>"
        End If
        'Aqui mais uma linha pra informar troco qdo existir
        If IsNumeric(f_Pagamentos.lblTroco.Text) = False Then f_Pagamentos.lblTroco.Text = "0,00"
        ' A non-numeric change label is first reset to "0,00" on the payment form itself, so CDbl
        ' here cannot see text. A change row is added only when the amount is positive.
        If CDbl(f_Pagamentos.lblTroco.Text) * 1 > 0 Then
            Dim VarTroco As String = f_Pagamentos.lblTroco.Text
            VarItens &= "<tr><td align='left'>Troco</td>"
            VarItens &= "<td align='right'>" & VarTroco & "</td></tr>"
        End If

        'Finalização do arquivo html
        VarBuildDoc = VarBuildDoc.Replace("(#pagamentos)", VarItens)
        ' Write errors are shown in a message box and nothing is printed.
        Try
            ' The existing rendered file is deleted before the rewrite. On any failure the message
            ' is shown and WebPrint is not called.
            If File.Exists(Path_Local(VarArquivo)) Then
                Kill(Path_Local(VarArquivo))
            End If
            File.WriteAllText(VarArquivo, VarBuildDoc, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message)
            Exit Sub
        End Try

        'Chama a impressão
        WebPrint(Me, App_Path() & "\Relatorios\Fiscal\Rel-CupomMEI.html")

    End Sub

    Sub Imprime_Doc_N_Fiscal_CompRetirada() ' Imprime recibo item aqui
        ' Builds the pickup slip. It has one table row per product (gift flag, code, description,
        ' quantity) and a document number made of the sale number and the NFC-e series.
        Dim VarArquivo, VarArquivoPrint, VarProdutos, VarBuildDoc, varNumeroCupom As String
        VarArquivo = App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html"
        'Monta o arquivo com base no modelo
        Form_to_HTML(Me, App_Path() & "\Relatorios\Fiscal\CompRetirada.html", VarArquivo, "", "")
        'Pega os itens
        For varLinha As Integer = 0 To grdProd.Rows.Count - 2
            Dim VarCodigo As String = grdProd.Rows(varLinha).Cells("CodigoProduto").FormattedValue.ToString
            Dim VarPresente As String = grdProd.Rows(varLinha).Cells("Presente").FormattedValue.ToString
            Dim VarDescricao As String = grdProd.Rows(varLinha).Cells("Descricao").FormattedValue.ToString
            Dim VarQuantidade As String = grdProd.Rows(varLinha).Cells("Quantidade").FormattedValue.ToString
            Dim VarUnidade As String = grdProd.Rows(varLinha).Cells("Unidade").FormattedValue.ToString
            Dim VarValorUnitario As String = grdProd.Rows(varLinha).Cells("ValorUnitario").FormattedValue.ToString
            Dim VarTotal As String = grdProd.Rows(varLinha).Cells("Total").FormattedValue.ToString

            VarProdutos &= "<tr><td align='center'>" & VarPresente & "</td>"
            VarProdutos &= "<td align='center'>" & VarCodigo & "</td>"
            VarProdutos &= "<td align='left'>" & VarDescricao & "</td>" & _
                "<td align='right'>" & VarQuantidade & "</td>"
            VarProdutos &= "</tr>"

        Next

        ' Same template-then-read sequence as the MEI receipt: Form_to_HTML renders
        ' CompRetirada.html into Rel-CompRetirada.html, and the product rows are then inserted at
        ' "(#produtos)".
        VarBuildDoc = File.ReadAllText(VarArquivo, System.Text.Encoding.Default)
        VarBuildDoc = VarBuildDoc.Replace("(#produtos)", VarProdutos)

        'Identifica proximo id de impressao
        Dim VarDoc As String = "1"
        ' The suffix stays "1" unless varGSerieNFCe is numeric and greater than 1. For example, a
        ' series of 3 with LblNumeroDoc showing 450 gives "450.3", while a series of 0, 1 or text
        ' gives "450.1".
        If IsNumeric(varGSerieNFCe) = True Then
            If CDbl(varGSerieNFCe) * 1 > 1 Then VarDoc = CDbl(varGSerieNFCe) * 1
        End If
        'Grava impressão
        varNumeroCupom = LblNumeroDoc.Text & "." & VarDoc
        VarBuildDoc = HTMLSetValue(VarBuildDoc, "#varNFCe", varNumeroCupom)

        'Finalização do arquivo html
        Try
            ' As in the MEI receipt, a write failure shows the error and returns before printing.
            If File.Exists(Path_Local(VarArquivo)) Then
                Kill(Path_Local(VarArquivo))
            End If
            File.WriteAllText(VarArquivo, VarBuildDoc, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message)
            Exit Sub
        End Try

        'Chama a impressão
        If Me.Visible = True Then
            'Interno.
            WebPrint(Me, App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html")
        Else
            'Externo, sendo outra janela.
            WebPrint(f_Principal, App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html")
            ' When this form is hidden, f_Principal is used as the owner for WebPrint, so the
            ' print can run while the sale form is invisible.
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Entrega o resultado do documento ao lote de NF-e (f_Vendas_ConsE), que aguarda enquanto
    ''' LblLoteStatus diz "Enviando...": "OK" quando autorizado, senão o motivo.
    ''' </summary>
    Private Sub Resultado_Lote(ByVal varResultado As String)
        ' The label is overwritten only while it still reads "Enviando...", so the first result
        ' reported after a send is kept and later calls leave it unchanged.
        If Application.OpenForms("f_Vendas_ConsE") IsNot Nothing AndAlso f_Vendas_ConsE.LblLoteStatus.Text = "Enviando..." Then f_Vendas_ConsE.LblLoteStatus.Text = varResultado
    End Sub

    ''' <summary>
    ''' Returns True only when the end is reached. Every early exit returns False; those for an
    ''' issued document without its PDF or in contingency re-enable cmdImprimir and the controls.
    ''' </summary>
    Function ImprimeDocumento() As Boolean

        ' The result is False until the final line, so every Exit Function reports failure.
        ImprimeDocumento = False

        cmdImprimir.Enabled = False
        DesabilitaControles(False, True)

        varSEFAZ_DataAutorizacao = ""
        ' The form is shown and pumped before the long fiscal work, so its disabled state and
        ' status labels are painted.
        Me.Show()
        Application.DoEvents()

        'Conferir se esta em testes
        Do While f_Sobre.LblModo.Text = "-"

            ' A mode of "-" is treated as production. The assignment ends the loop after at most
            ' one pass.
            f_Sobre.LblModo.Text = "Produção"

        Loop

        If f_Sobre.LblModo.Text <> "Testes" Then
            ' Outside test mode, an empty stored NF-e access key triggers Empresa_Chave_Acesso
            ' before any document is issued.
            Dim VarCodigo As String = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
            If VarCodigo = "" Then
                Empresa_Chave_Acesso()
            End If
        End If

        If cboTipoNF.SelectedIndex = 3 Then
            'O disparo da impressão vai para a classe de impressão da NFCe
            'Automático, não pede parametros
            If File.Exists(Path_Local(App_Path() & "\RelatoriosXML\ReciboServicoA4.xml")) = True Then
                ' When the service receipt XML exists, printing is handed off and the function
                ' exits False with the controls still disabled. When the XML is missing, none of
                ' the later type checks match index 3, so the function reaches the end and returns
                ' True.
                Imprime_PDF2PRN(App_Path() & "\RelatoriosXML\ReciboServicoA4.xml", 1, Me, "")
                Exit Function
            End If
        End If

        If cboTipoNF.SelectedIndex = 2 Then ' NFSe 
            If IsNumeric(lblTotalServicos.Text) = False Then lblTotalServicos.Text = "0"
            ' A non-numeric service total is forced to "0" so CDbl cannot fail. With no service
            ' value, nothing is issued. The NFS-e branch always exits False, whatever the outcome.
            If CDbl(lblTotalServicos.Text) * 1 > 0 Then 'Não precisa imprimir aqui NFS-e, verifica ainda 
                If Config_VeltaTia("NFSe-Modulo", "0", False, False, varVG_Empresa.CodigoLoja, "") = "1" Then
                    'Validações já foram feitas na tela anterior e também confere se tem dados.
                    If Imprime_NFSe() = True Then
                        Grava_Atualizacao_SEFAZ()
                        Cancelar()
                    Else
                        ' The SEFAZ update is recorded on failure too. Only a successful issue
                        ' goes on to Cancelar.
                        Grava_Atualizacao_SEFAZ()
                    End If
                Else
                    MsgBox("Módulo não configurado." & vbCrLf & "Solicite instalação", MsgBoxStyle.Information, "Aviso")
                End If
            End If
            Exit Function
        End If

        If cboTipoNF.SelectedIndex = 1 Then 'NF-e 

            ' Data is validated before the already-issued check, so incomplete data blocks both
            ' reprinting and issuing.
            If Confere_Dados("NF") = False Then ' Deixar por Ultimo, pois ja deve saber se a NF-e foi gerada
                LblStatus.Text = "-"
                Resultado_Lote("Dados da venda incompletos")
                cmdImprimir.Enabled = True
                DesabilitaControles(True, True)
                Exit Function
            End If

            If InStr(LblNFeEmitida.Text, "-e já emitida : ") <> 0 Then
                ' The PDF is looked up by name: the digits of the company CNPJ, then "000", then
                ' the last six characters of the label. For a number of 001234 the search is the
                ' digits followed by "000001234*.pdf".
                Dim Varnumero As String = AFuncoes.RigthPN(LblNFeEmitida.Text, 6)
                Dim DirInfo As DirectoryInfo
                Dim FInfo() As FileInfo
                Dim varNome As String = Somente_Numero(varVG_Empresa.CNPJ) & "000" & Varnumero
                Dim varWait = Date.Now
                ' Polls the PDF folder, keeping the UI responsive, until a match appears or more
                ' than two seconds pass. The first match is opened.
                While True ' Para aguardar download em processamento
                    DirInfo = New DirectoryInfo(Path_Local(varVGPastaMigrate & "Arquivos\PDF\"))
                    FInfo = DirInfo.GetFiles(varNome & "*.pdf")
                    If FInfo.Count > 0 Then
                        varNome = FInfo(0).FullName
                        Exit While
                    Else
                        LblStatus.Text = "Processando impressão...j.e."
                        Application.DoEvents()
                        If DateDiff(DateInterval.Second, varWait, Date.Now) > 2 Then
                            ' Status "09" or "NT" on timeout jumps back into issuing. Status "02"
                            ' first shows the cancelled notice and then still shows the
                            ' PDF-not-found warning.
                            If LblSituacaoNF.Text = "09" Or LblSituacaoNF.Text = "NT" Then
                                'Documento cancelado pode imprimir.
                                GoTo EmiteNFe
                            End If
                            'Não encontrou  o PDF não disponibilizado download do XML ou PDF via Email ou Nuvem  
                            If LblSituacaoNF.Text = "02" Then MsgBox("Esta nota fiscal já foi cancelada.", MsgBoxStyle.Information, "Aviso") : LblStatus.Text = "" '08.05.2023 - legenda 
                            MsgBox("Esta nota já foi gerada e o PDF não foi encontrado." & vbCrLf & _
                                   "Você deve tentar baixar os arquivos para corrigir esta situação." & vbCrLf & _
                                   "(NUVEM)", MsgBoxStyle.Critical, "Aviso para baixar por 'NUVEM'")
                            LblStatus.Text = ""
                            Resultado_Lote("NF-e já emitida, PDF não encontrado")
                            cmdImprimir.Enabled = True
                            ' Controls are re-enabled only if the sale has not been saved, as
                            ' shown by LblGravada.
                            DesabilitaControles(Not LblGravada.Visible, True)
                            Exit Function
                        End If
                    End If
                End While
                ' After the PDF is found, execution falls through to the common ending, so
                ' reprinting an issued NF-e returns True.
                LblStatus.Text = "Imprimindo NF-e..."
                PDF_Open(varNome)
                Resultado_Lote("NF-e já emitida")
            Else
EmiteNFe:
                'Aqui deve ser proibido nota que foi criada localmente com defeito.
                If Imprime_NFe() = True Then
                    Resultado_Lote("OK")
                    Grava_Atualizacao_SEFAZ()
                    Cancelar()
                Else
                    Grava_Atualizacao_SEFAZ()
                    Resultado_Lote("Retorno " & varSEFAZ_Retorno & " " & varSEFAZ_Mensagem)
                End If

            End If
        End If

        If cboTipoNF.SelectedIndex = 0 Then 'NFC-e

            If InStr(LblNFeEmitida.Text, "-e já emitida : ") <> 0 Then
                ' Status "09" or "NT" lets an already-issued NFC-e be issued again. Any other
                ' status stops with the warning, and "02" also shows the cancelled notice.
                If LblSituacaoNF.Text = "09" Or LblSituacaoNF.Text = "NT" Then ' Cupom não fiscal
                    'Emite cupom não fiscal
                Else
                    If LblSituacaoNF.Text = "02" Then MsgBox("Esta cupom fiscal foi cancelado.", MsgBoxStyle.Information, "Aviso") : LblStatus.Text = "" '08.05.2023 - legenda 
                    MsgBox("Este cupom fiscal já foi gerado e o PDF não foi encontrado." & vbCrLf & _
                           "Você deve tentar baixar os arquivos para corrigir esta situação." & vbCrLf & _
                           "(NUVEM)", MsgBoxStyle.Critical, "Aviso para baixar por 'NUVEM'")
                    LblStatus.Text = ""
                    cmdImprimir.Enabled = True
                    DesabilitaControles(Not LblGravada.Visible, True)
                    Exit Function
                End If
            ElseIf InStr(LblNFeEmitida.Text, "contigência") <> 0 Then
                ' A contingency document is not reprinted here. The status must first be refreshed
                ' from the fiscal documents screen.
                MsgBox("Operação em contigência, baixe a atualização do status sefaz pela tela " & _
                       "consulta documentos fiscais.", MsgBoxStyle.Information, "Aviso")
                cmdImprimir.Enabled = True
                DesabilitaControles(Not LblGravada.Visible, True)
                Exit Function
            End If

            If Confere_Dados("NF") = True Then

                ' An attempt is logged before issuing, with the final total and the internet
                ' state, so a failed issue still leaves a trace.
                Grava_Log_M("Faturamento", "NFCe", LblProximaNFCe.Text, "a imprimir : " & lblTotalFinal.Text & " Net:" & varInternetOn)
                ' The flag starts True. The contingency print runs only when Imprime_NFCe fails
                ' and the flag is still True after the call.
                Dim VarModoConting As Boolean = True
                If Imprime_NFCe("", VarModoConting) = True Then '0=autoimpressao
                    Grava_Atualizacao_SEFAZ()
                    Cancelar()
                Else

                    If VarModoConting = True Then

                        LblStatus.Text = "Auto impressão em contigência..."
                        Application.DoEvents()
                        Grava_Log_M("Faturamento", "NFCe", LblProximaNFCe.Text, "a imprimir contigencia : " & lblTotalFinal.Text)
                        Imprime_NFCe_Cont()

                    End If

                End If

            End If

        End If

        ' The common ending resets the status, re-enables the controls unless the sale was saved,
        ' and returns True. The NF-e paths that did not exit early reach this point too.
        LblStatus.Text = "-"
        cmdImprimir.Enabled = True
        DesabilitaControles(Not LblGravada.Visible, True)

        ImprimeDocumento = True

    End Function

End Class
