' Prints the sales form's documents. Non-fiscal receipts are built from HTML templates, and fiscal
' NFC-e notes are emitted and their returned XML checked. Each receipt routine passes its template
' and a Rel- output path to Form_to_HTML, then reads that output path. It swaps the (#produtos)
' and (#pagamentos) placeholders and HTMLSetValue markers, deletes and rewrites the file, and
' hands it to WebPrint. ImprimeDocumento locks the controls, makes sure a SEFAZ access key exists
' outside test mode, checks earlier emission state and falls back to contingency printing.
' Trata_Duplicidade resolves a 539 rejection by querying the note, archiving its XML and updating
' VendaC, while LogNFeTXT records each stage.
Imports System.IO
Imports System.Text
Imports System.Net.Mail
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports BarcodeLib
Imports BarcodeLib.Barcode
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates

Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

#Region "Imprimir Documentos Não Fiscais"

    '** doc não fiscal para mei com cnpj
    Public Sub Imprime_Doc_N_Fiscal_MEI()
        Dim varArquivo As String
        varArquivo = App_Path() & "\Relatorios\Fiscal\PDF2-DocMEI.html"
        ' When PDF2-DocMEI.html exists (checked through Path_Local), the document goes out as a
        ' PDF and the whole HTML-building branch below is skipped.
        If System.IO.File.Exists(Path_Local(varArquivo)) Then
            Dim Relatorio_PDF As New Veltatia_PDF_Form
            Relatorio_PDF.GeraPDF(Me, varArquivo)
            PDF_Print2(varArquivo, "")
        Else
            Dim varArq As String
            Dim varHtml As String = ""
            Dim varProdutos As String = ""

            varArq = App_Path() & "\Relatorios\Fiscal\Rel-CupomMEI.html"
            Form_to_HTML(Me, App_Path() & "\Relatorios\Fiscal\CupomMEI.html", varArq, "", "")
            ' The loop stops at Rows.Count - 2, so the grid's final row is never printed. A grid
            ' with 3 rows emits items 01 and 02.
            For loop1 As Integer = 0 To grdProd.Rows.Count - 2
                Dim cCodigo As String = grdProd.Rows(loop1).Cells("CodigoProduto").FormattedValue.ToString
                Dim cDesc As String = grdProd.Rows(loop1).Cells("Descricao").FormattedValue.ToString
                Dim cQtde As String = grdProd.Rows(loop1).Cells("Quantidade").FormattedValue.ToString
                Dim cUnid As String = grdProd.Rows(loop1).Cells("Unidade").FormattedValue.ToString
                Dim cVUnit As String = grdProd.Rows(loop1).Cells("ValorUnitario").FormattedValue.ToString
                Dim cTot As String = grdProd.Rows(loop1).Cells("Total").FormattedValue.ToString
                ' Each product takes two table rows: sequence, code and a three-column description
                ' first, then quantity, unit, unit price and total. The sequence is formatted
                ' "00", so item 1 prints "01" and item 100 prints "100".
                varProdutos = varProdutos & "<tr><td align='center'>" & Format(loop1 + 1, "00") & "</td>"    ' id
                varProdutos = varProdutos & "<td align='center'>" & cCodigo & "</td>"    ' Codigo
                varProdutos = varProdutos & "<td align='left' colspan=3>" & cDesc & "</td>" ' Produto
                varProdutos = varProdutos & "</tr><tr>"
                varProdutos = varProdutos & "<td align='right' colspan=2>" & cQtde & "</td>" & ""  ' qtde
                varProdutos = varProdutos & "<td align='center'>" & cUnid & "</td>" & ""  ' unidade
                varProdutos = varProdutos & "<td align='right'>" & cVUnit & "</td>"    ' V.Unit
                varProdutos = varProdutos & "<td align='right'>" & cTot & "</td></tr>"    ' V.Tot Liqui
            Next
            ' The file is read and later rewritten with Encoding.Default, so accented text in the
            ' template keeps the same system code page on both sides.
            varHtml = IO.File.ReadAllText(varArq, Encoding.Default)
            varHtml = varHtml.Replace("(#produtos)", varProdutos)

            Dim valordatahora3 As String
            'emissao 
            valordatahora3 = Format(Date.Now, "dd/MM/yy") & " " & Format(Date.Now, "HH:mm")
            varHtml = HTMLSetValue(varHtml, "#DataEmissao", valordatahora3)

            Dim cTemp As Long : cTemp = 0
            ' pega o ultimo do documento 
            Dim varSql As String = "Select Id from VendaC Order by id desc limit 1"
            Dim myData As New MySqlDataAdapter(varSql, ADOCom)
            Dim myTable As New DataTable
            myData.Fill(myTable)
            If myTable.Rows.Count > 0 Then
                ' The Id is turned into a number by late-bound string multiplication, which relies
                ' on the column text being numeric.
                cTemp = myTable.Rows(0)("Id").ToString * 1
            End If
            cTemp += 1
            varHtml = HTMLSetValue(varHtml, "#NDoc", cTemp)

            'pega o desconto
            Dim cDeconto As String = txtDesconto.Text
            ' The discount text is converted implicitly to a number. Zero or less hides the
            ' #OutrosValores block through an inline display:none style instead of filling
            ' discount and final total.
            If cDeconto * 1 > 0 Then
                'descontos
                varHtml = HTMLSetValue(varHtml, "#Descontos", cDeconto)
                varHtml = HTMLSetValue(varHtml, "#TotalFinal", lblTotalFinal.Text)
            Else
                Dim texto1 As String = "display:none;"
                varHtml = HTML_Tag_Set_Style(varHtml, "#OutrosValores", texto1)
            End If

            'pagamentos 
            Dim vv1 As String
            vv1 = ""
            ' Rows.Count - 1 > 0 needs at least two payment rows. With fewer, the whole
            ' lblTotalFinal amount is printed as a single Dinheiro line.
            If f_Pagamentos.grdPgtos.Rows.Count - 1 > 0 Then
                For loop2 As Integer = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
                    ' Here every row up to Count - 1 is visited, but rows whose Descricao is empty
                    ' are skipped, so a blank trailing row adds nothing.
                    If f_Pagamentos.grdPgtos.Rows(loop2).Cells("Descricao").FormattedValue.ToString <> "" Then
                        Dim vDescPg As String = f_Pagamentos.grdPgtos.Rows(loop2).Cells("Descricao").FormattedValue.ToString
                        ' Values pass through CDbl and are re-formatted to two decimals, e.g.
                        ' "12,5" becomes "12,50" under a comma-decimal culture.
                        Dim vValor As String = Format(CDbl(f_Pagamentos.grdPgtos.Rows(loop2).Cells("Valor").FormattedValue.ToString), "0.00")
                        vv1 = vv1 & "<tr><td align='left'>" & vDescPg & "</td>" & ""
                        vv1 = vv1 & "<td align='right'>" & vValor & "</td></tr>"
                    End If
                Next
            Else
                vv1 = vv1 & "<tr><td align='left'>Dinheiro</td>"
                vv1 = vv1 & "<td align='right'>" & lblTotalFinal.Text & "</td></tr>"
            End If

            'troco
            If IsNumeric(f_Pagamentos.lblTroco.Text) = False Then
                ' A non-numeric change label is overwritten on the payments form itself, so the
                ' multiplication below always has a number. Only positive change adds a Troco row.
                f_Pagamentos.lblTroco.Text = "0,00"
            End If
            If (f_Pagamentos.lblTroco.Text * 1) > 0 Then
                Dim vtroco As String = f_Pagamentos.lblTroco.Text
                vv1 = vv1 & "<tr><td align='left'>Troco</td>" & ""
                vv1 = vv1 & "<td align='right'>" & vtroco & "</td></tr>"
            End If
            varHtml = varHtml.Replace("(#pagamentos)", vv1)

            ' The old file is removed before writing. If writing fails, the error is shown
            ' and nothing is printed.
            Try
                If System.IO.File.Exists(varArq) = True Then
                    Kill(varArq)
                End If
                IO.File.WriteAllText(varArq, varHtml, Encoding.Default)
            Catch ex As Exception
                MsgBox("Erro : " & ex.Message)
                Exit Sub
            End Try

            WebPrint(Me, App_Path() & "\Relatorios\Fiscal\Rel-CupomMEI.html")
        End If
    End Sub

    ' documento não fiscal 
    Public Sub Imprime_Doc_N_Fiscal_CompRetirada()
        ' Builds a pickup receipt whose item rows carry the gift flag, code, description and
        ' quantity, with no prices or payments, then prints it like the other receipt.
        Dim varArq As String
        varArq = App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html"

        Dim varHtml As String
        Dim varProdutos As String = ""

        Form_to_HTML(Me, App_Path() & "\Relatorios\Fiscal\CompRetirada.html", varArq, "", "")
        For loop1 As Integer = 0 To grdProd.Rows.Count - 2
            Dim cCodigo As String = grdProd.Rows(loop1).Cells("CodigoProduto").FormattedValue.ToString
            Dim cPresente As String = grdProd.Rows(loop1).Cells("Presente").FormattedValue.ToString
            Dim cDesc As String = grdProd.Rows(loop1).Cells("Descricao").FormattedValue.ToString
            Dim cQtde As String = grdProd.Rows(loop1).Cells("Quantidade").FormattedValue.ToString
            Dim cUnid As String = grdProd.Rows(loop1).Cells("Unidade").FormattedValue.ToString
            Dim cVUnit As String = grdProd.Rows(loop1).Cells("ValorUnitario").FormattedValue.ToString
            Dim cTot As String = grdProd.Rows(loop1).Cells("Total").FormattedValue.ToString
            varProdutos = varProdutos & "<tr><td align='center'>" & cPresente & "</td>"    ' presente
            varProdutos = varProdutos & "<td align='center'>" & cCodigo & "</td>"    ' Codigo
            varProdutos = varProdutos & "<td align='left'>" & cDesc & "</td>" ' Produto
            varProdutos = varProdutos & "<td align='right'>" & cQtde & "</td>"    ' qtde
            varProdutos = varProdutos & "</tr>"
        Next
        varHtml = IO.File.ReadAllText(varArq, Encoding.Default)
        varHtml = varHtml.Replace("(#produtos)", varProdutos)

        ' numero do documento
        Dim cTempNC As String = "1"

        ' The suffix is the NFC-e series only when it is numeric and above 1, otherwise "1".
        ' Document "123" with series "3" prints "123.3"; with series "0" or blank it prints
        ' "123.1".
        If IsNumeric(varGSerieNFCe) Then
            If varGSerieNFCe * 1 > 1 Then
                cTempNC = varGSerieNFCe * 1
            End If
        End If
        Dim cTempCF As String = LblNumeroDoc.Text & "." & cTempNC
        varHtml = HTMLSetValue(varHtml, "#varNFCe", cTempCF)

        Try
            If System.IO.File.Exists(varArq) = True Then
                Kill(varArq)
            End If
            IO.File.WriteAllText(varArq, varHtml, Encoding.Default)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message)
            Exit Sub
        End Try

        ' Printing is owned by this form while it is visible, and by f_Principal otherwise, so the
        ' receipt can still print when the sales form is hidden.
        If Me.Visible = True Then
            WebPrint(Me, App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html")
        Else
            WebPrint(f_Principal, App_Path() & "\Relatorios\Fiscal\Rel-CompRetirada.html")
        End If
    End Sub
#End Region


#Region "Imprimir Documentos Fiscais"

    ''' <summary>
    ''' The early exits return False before the closing block runs, after re-enabling cmdImprimir
    ''' and restoring the controls.
    ''' </summary>
    Public Function ImprimeDocumento() As Boolean
        ImprimeDocumento = False
        cmdImprimir.Enabled = False
        DesabilitaControles(False, True)
        varSEFAZ_DataAutorizacao = ""

        ' Showing the form and pumping messages lets the disabled state paint before the long
        ' emission work starts.
        Me.Show()
        Application.DoEvents()
        ' A "-" mode label is replaced by "Produção". The loop runs at most once, because the
        ' assignment ends its condition.
        While f_Sobre.LblModo.Text = "-"
            f_Sobre.LblModo.Text = "Produção"
        End While
        ' Outside test mode, a store with no NFe-ChaveAcesso setting triggers Empresa_Chave_Acesso
        ' before any emission.
        If f_Sobre.LblModo.Text <> "Testes" Then
            ' pega o token para ir para a sefaz
            Dim cEmitente As String = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
            If cEmitente = "" Then
                Empresa_Chave_Acesso()
            End If
        End If
        ' Only the first document type runs the emission path. Any other selection goes straight
        ' to the reset block and still returns True.
        If cboTipoNF.SelectedIndex = 0 Then

            'nf-e 

            If InStr(LblNFeEmitida.Text, "-e já emitida : ") <> 0 Then
                ' An already-emitted note proceeds only with situation "09" or "NT". Any other
                ' situation, "02" cancelled included, shows the download-from-cloud message and
                ' returns False.
                If LblSituacaoNF.Text = "09" Or LblSituacaoNF.Text = "NT" Then
                    'encontrado OK
                Else
                    If LblSituacaoNF.Text = "02" Then
                        ' cancelada 
                        MsgBox("Esta cupom fiscal foi cancelado.", MsgBoxStyle.Information, "Aviso")
                        LblStatus.Text = ""
                    End If
                    MsgBox("Este cupom fiscal já foi gerado e o PDF não foi encontrado." & vbNewLine &
                           "Você deve tentar baixar os arquivos para corrigir esta situação." & vbNewLine & "(NUVEM)", MsgBoxStyle.Critical, "Aviso para baixar por 'NUVEM'")
                    LblStatus.Text = ""
                    cmdImprimir.Enabled = True
                    DesabilitaControles(Not LblGravada.Visible, True)
                    Exit Function
                End If
            ElseIf InStr(LblNFeEmitida.Text, "contigência") <> 0 Then
                MsgBox("Operação em contigência, baixe a atualização do status sefaz pela tela consulta documentos fiscais.", MsgBoxStyle.Information, "Aviso")
                cmdImprimir.Enabled = True
                DesabilitaControles(Not LblGravada.Visible, True)
                Exit Function
            End If

            If Confere_Dados("NF") = True Then
                ' emitir nf-e
                Grava_Log_M("Faturamento", "NFCe", LblProximaNFCe.Text, "a imprimir : " & lblTotalFinal.Text & " Net:" & varInternetOn)
                Dim cCont As Boolean = True

                ' cCont starts True. On success the SEFAZ update is saved before Cancelar clears
                ' the sale. On failure, contingency printing runs only if cCont is still True
                ' afterwards.
                If Imprime_NFCe("", cCont) = True Then
                    Grava_Atualizacao_SEFAZ()
                    Cancelar()
                Else

                    If cCont = True Then
                        LblStatus.Text = "Auto impressão em contigência..."
                        Application.DoEvents()
                        Grava_Log_M("Faturamento", "NFCe", LblProximaNFCe.Text, "a imprimir contigencia : " & lblTotalFinal.Text)
                        Imprime_NFCe_Cont()
                    End If

                End If

            End If
        End If

        LblStatus.Text = "-"
        cmdImprimir.Enabled = True
        DesabilitaControles(Not LblGravada.Visible, True)
        ' True here only means the routine reached its end. A failed Confere_Dados or emission
        ' also ends up returning True.
        ImprimeDocumento = True
    End Function

    ' confere o retorno
    Private Function Confere_Saida(ByVal varArquivoXML As String) As Boolean

        Dim strNFe As String = "PN"
        Dim nDOC As String
        Dim vDescr As String
        Dim doc As New XmlDocument()
        Dim loop1 As Integer

        ' Up to six load attempts are made, 500 ms apart after each failure, so a return file that
        ' is missing or locked at first can still be read. If all fail, the document stays empty
        ' and the node lookup below finds nothing.
        For loop1 = 0 To 5
            Try
                doc.Load(varArquivoXML)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                GoTo proxi
            End Try
            Exit For
proxi:
        Next
        Dim chnode As XmlNode
        chnode = doc.SelectSingleNode("/Documento/Situacao")
        If IsNothing(chnode) Then
            ' Leaving without setting a value returns False.
            Exit Function
        End If
        nDOC = chnode("SitCodigo").InnerText & ""
        vDescr = chnode("SitDescricao").InnerText & ""

        Dim varCAMINHO As String = ""
        ' Any code other than 100 ends in Return Nothing, which a Boolean function turns into
        ' False.
        If nDOC <> "100" Then
            ' sistema em manutenção e lote recebido
            Dim vAviso As Boolean = False
            ' For 105, and for 108 or 109 below, six one-second TempoMilisec waits show a
            ' timestamped status for about six seconds before returning.
            If nDOC = "105" Then
                vAviso = True
                For loop2 As Integer = 0 To 5
                    LblStatus.Text = "Documento pendente ... " & Date.Now
                    TempoMilisec(1000, False)
                    Application.DoEvents()
                Next
            End If

            If nDOC = "108" Or nDOC = "109" Then
                vAviso = True
                For loop2 As Integer = 0 To 5
                    LblStatus.Text = "Fazenda em contigência ... " & Date.Now
                    TempoMilisec(1000, False)
                    Application.DoEvents()
                Next
            End If

            If nDOC = "204" Then
                vAviso = True
            End If
            If nDOC = "205" Then
                vAviso = True
            End If
            If nDOC = "539" Then
                vAviso = True
            End If


            LblStatus.Text = ""
            Return Nothing
        Else
            ' nota autorizada 
            If strNFe = "5" Then
                chnode = doc.SelectSingleNode("/Documento/CaminhoArquivos")
            Else
                chnode = doc.SelectSingleNode("/Documento")
            End If

            ' CaminhoXML gives the authorised XML path, whose fields XML_DadosNF reads into the
            ' locals below.
            varCAMINHO = chnode("CaminhoXML").InnerText

            Dim varDtEmissao As Date
            Dim varNota As String
            Dim vfNota As String
            Dim vfValor As String
            Dim varDESTINATARIO_CPF As String
            Dim vfChaveNFe As String

            XML_DadosNF(varCAMINHO, varDtEmissao, varNota, vfNota, vfChaveNFe, "",
                        vfValor, varDESTINATARIO_CPF,
                        "", "", "", "", "")

            ' An authorised note counts only when the recipient CPF digits match txtCPF and the
            ' note number equals LblNumeroDoc numerically, so "000123" and "123" match.
            If Somente_Numero(varDESTINATARIO_CPF) = Somente_Numero(txtCPF.Text) And (varNota * 1) = (LblNumeroDoc.Text * 1) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Handles a 539 duplicate rejection. It queries the note by number, archives the returned XML,
    ''' and updates the matching VendaC row when recipient and total agree with this sale.
    ''' </summary>
    Private Sub Trata_Duplicidade(ByVal varNumeroNFDp As String)

        ' The archive root comes from the NFe-PatchSave setting, read with "*" as the store
        ' argument.
        Dim varCaminhoMDF As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        Dim vCast2 As String = "NFe"
        Dim varNomeArq As String = "Consulta-" & varNumeroNFDp & ".xml"

        'Consulta Documento pelo numero sefaz 
        LogNFeTXT("Duplicidade-539-Gerar Consulta (Nuvem)", varNumeroNFDp)
        Gera_Consulta_NFeNum(varNumeroNFDp, "", "", "")

        Dim TentaFazerNovamente As Integer = 30
        Dim varData As Date
        Dim varNota As String
        Dim vfNota As String
        Dim vfValor As String
        Dim varDESTINATARIO_CPF As String
        Dim vfChaveNFe As String

        ' Verifica_Retorno is given 30 as its count and the Consulta file name. A False result, or
        ' any code besides 100, 101 or 110, ends the routine with nothing archived or updated.
        If Verifica_Retorno(varNumeroNFDp, TentaFazerNovamente, varNomeArq,
                            "", varNFeCodigoRetorno, "", True, "", "") = True Then
            LogNFeTXT("Duplicidade-539-Retorno : " & varNFeCodigoRetorno, varNumeroNFDp)

            If varNFeCodigoRetorno <> "100" And varNFeCodigoRetorno <> "101" And varNFeCodigoRetorno <> "110" Then
                Exit Sub
            End If

        Else
            ' erro estrutural 
            Exit Sub
        End If
        Dim varCAMINHO As String = varNomeArq
        ' The note data is read straight from the Consulta-<number>.xml file name, a relative
        ' path.
        XML_DadosNF(varCAMINHO, varData, varNota, vfNota, vfChaveNFe, "",
                    vfValor, varDESTINATARIO_CPF,
                    "", "", "", "", "")

        LblStatus.Text = "Guardando cópia de sua NF-e ..."
        Application.DoEvents()
        ' MkDir errors are swallowed, so folders that already exist do not stop the copy.
        Try
            MkDir(varCaminhoMDF & "\" & Format(varData, "yyyy-MM"))
        Catch ex As Exception
        End Try
        Try
            MkDir(varCaminhoMDF & "\" & Format(varData, "yyyy-MM") & "\" & vCast2)
        Catch ex As Exception
        End Try
        Try
            ' The name uses the six-digit note number and vfNota, e.g. note 45 gives
            ' NFe-000045-<vfNota>.xml. Code 101 renames it Cancel-… and 110 CancelD-…, while the
            ' folder stays NFe.
            Dim varNomeY As String = vCast2 & "-" & Format(varNota * 1, "000000") & "-" & vfNota & ".xml"
            If varNFeCodigoRetorno = "101" Then
                varNomeY = varNomeY.Replace(vCast2, "Cancel")
            End If
            If varNFeCodigoRetorno = "110" Then
                varNomeY = varNomeY.Replace(vCast2, "CancelD")
            End If
            FileCopy(varNomeArq, varCaminhoMDF & "\" & Format(varData, "yyyy-MM") & "\" & vCast2 & "\" & varNomeY)
        Catch ex As Exception
            ' A failed copy only shows a message; the VendaC update below still runs.
            MsgBox("Não foi possível copiar os arquivos desta NF-e para o caminho." & vbNewLine & varCaminhoMDF & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Aviso")
        End Try

        'Conta de XML gravada com sucesso , atualiza a venda para NF-e.
        If Somente_Numero(varDESTINATARIO_CPF) = Somente_Numero(txtCPF.Text) And Somente_Numero(vfValor) = Somente_Numero(lblTotalFinal.Text) Then

            ' Reached only when CPF digits and total digits both match, e.g. "1.234,50" and
            ' "1234,50" both reduce to "123450".
            LogNFeTXT("Duplicidade-539-Comparou = " & varDESTINATARIO_CPF, varNumeroNFDp)

            ' The sale is found by N_NFe padded to six digits ("45" becomes "000045"), and that
            ' column is then rewritten with the unpadded number.
            Dim vVendaId As String = Format(varNumeroNFDp * 1, "000000")
            Dim lsSql As String = "Select * from VendaC Where N_NFe = '" & vVendaId & "';"
            Dim lDrVenda As New MySqlDataAdapter(lsSql, ADOCom)
            Dim dsDadosVenda As New DataTable
            ' The command builder generates the UPDATE used by lDrVenda.Update, which needs the
            ' selected columns to include the table's primary key.
            Dim Cb2 As New MySqlCommandBuilder(lDrVenda)
            lDrVenda.Fill(dsDadosVenda)
            If dsDadosVenda.Rows.Count > 0 Then
                LogNFeTXT("Duplicidade-539-Encontrou VendaC : OK", varNumeroNFDp)

                Dim rowA As DataRow = dsDadosVenda.Rows(0)
                rowA("N_NFe") = varNumeroNFDp
                rowA("N_ChaveNFe") = vfChaveNFe
                ' não auto imprimir
                ' 110 (uso denegado) marks the sale denied and 101 cancelled; only 100 marks it
                ' authorised.
                If varNFeCodigoRetorno = "110" Then
                    rowA("Situacao") = "5"
                ElseIf varNFeCodigoRetorno = "101" Then
                    rowA("Situacao") = "2"
                Else
                    rowA("Situacao") = "1"
                End If
                Cb2.GetUpdateCommand()
                ' Only the first matching row was changed, so only that row is written back.
                lDrVenda.Update(dsDadosVenda)
            Else
                LogNFeTXT("Duplicidade-539-Nao encontrou vendaC Original", varNumeroNFDp)
            End If

        Else
            LogNFeTXT("Duplicidade-539-Comparou <> " & varDESTINATARIO_CPF, varNumeroNFDp)
        End If

    End Sub

    Private Sub LogNFeTXT(ByVal varEtapa As String, ByVal varNFe As String,
                                          Optional ByVal varTempoEspera As String = "0")
        Dim varNomeARQ As String = App_Path() & "\Nfe-Log.TXT"
        ' AppendText creates Nfe-Log.TXT if it is missing. Each call adds one line: timestamp,
        ' stage, note number and wait time, which defaults to "0".
        Dim sw As IO.StreamWriter = IO.File.AppendText(varNomeARQ)
        ' Write to the file:
        Dim varLinha1 As String
        varLinha1 = Date.Now & " - " & varEtapa & " - " & varNFe & " - " & varTempoEspera
        sw.Write(varLinha1 & vbNewLine)
        ' Flush and close.
        sw.Flush()
        sw.Close()
    End Sub

#End Region


End Class
