' Builds a printable receipt for an NFC-e from its XML and from the values still on the sales and
' payment forms. Imprime_NFCe_HTML loads the XML, reads the access key, totals, items and
' payments, and fills placeholders in the NFCe.html template. The result is written to
' Rel-NFCe.html and, if asked, shown and printed through f_WebKit. The PDF routines render fixed
' HTML files through Af_PDF and then print the matching PDF. These routines read f_Vendas_Add and
' f_Pagamentos directly, so they must run while those forms still hold the sale being printed.
Imports System.IO
Imports System.Xml

Partial Module Fiscal_NFe
    Public Sub Imprime_NFCe_HTML(ByVal varPath As String, Optional ByVal varVisualizar As Boolean = False)
        ' The status label is updated and DoEvents is called so the label repaints, because this
        ' work runs on the UI thread.
        f_Vendas_Add.LblStatus.Text = "impressão h-xml ... 1"
        Application.DoEvents()
        ' An empty path stops here, but a path to a missing file is only logged and processing
        ' goes on.
        If varPath = "" Then Exit Sub
        If File.Exists(Path_Local(varPath)) = False Then
            BancoDados.Grava_Log_M("ImpressaoNFCe", "Path", varPath, "Arquivo XML não encontrado.")
        End If
        ' The template is read fresh on every call and is never written to. The filled copy goes
        ' to the separate Rel-NFCe.html. Both files use Encoding.Default, so accented text
        ' round-trips in the same code page.
        Dim varPathArq As String = AFuncoes.App_Path & "\Relatorios\Fiscal\NFCe.html"
        Dim varArquivoCont As String = AFuncoes.App_Path & "\Relatorios\Fiscal\Rel-NFCe.html"
        Dim varConteudo As String = IO.File.ReadAllText(varPathArq, System.Text.Encoding.Default)
        Dim vONFCe As String = varConteudo
        Dim varItens As String = ""
        Dim varNodo As XmlNode
        ' varPatchXML is module-level state, so it keeps the last printed path after this call
        ' returns.
        varPatchXML = varPath

        Dim vDoc As XmlDocument = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities referenced by the XML.
        vDoc.XmlResolver = Nothing
        Dim varNameSpace As XmlNamespaceManager = New XmlNamespaceManager(vDoc.NameTable)
        ' Every XPath below uses the "nfe" prefix, because NF-e elements sit in this default
        ' namespace and unprefixed paths would match nothing.
        varNameSpace.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        ' Up to six load attempts are made, 500 ms apart, and the loop exits on the first success.
        ' If all six fail, the loop ends without raising, and the document stays empty.
        For varTentativa As Integer = 0 To 5
            Try
                vDoc.Load(varPatchXML)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next

        ' An authorised file wraps NFe in nfeProc, while a bare NFe sits at the root. varComplem
        ' records which layout was found and prefixes every later XPath.
        Dim varComplem As String = "nfe:nfeProc/"
        varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:ide", varNameSpace)
        If varNodo Is Nothing Then
            varComplem = ""
            varNodo = vDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", varNameSpace)
        End If

        Dim varI As Integer

        '--Chave Acesso--------------------------------------------------------------------------
        varI = 1
        Dim varNode As XmlNode = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe", varNameSpace)
        ' The key is taken from whichever of the first two attributes of infNFe contains "nfe".
        ' InStr returns 0 (Nothing for Integer) when the text is absent, so the second attribute
        ' is tried.
        Dim varTexto As String = varNode.Attributes.Item(0).InnerText
        If InStr(LCase(varTexto), "nfe") = Nothing Then
            varTexto = varNode.Attributes.Item(1).InnerText
        End If
        ' An Id such as "NFe" followed by 44 digits becomes 44 digits here. The loop then cuts 11
        ' groups of 4 with a space before each, and Mid drops the leading space, giving "1234 5678
        ' ... 9012".
        varTexto = varTexto.Replace("NFe", "")
        Dim varChave As String = ""
        For varX As Integer = 0 To 10
            varChave &= " " & Mid(varTexto, varX * 4 + 1, 4)
        Next
        varChave = Mid(varChave, 2, 100)
        '--QRCode--------------------------------------------------------------------------
        Dim varStrLink As String = "https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?&chNFe=" & Somente_Numero(varChave) & "&nVersao=100&tpAmb=1"

        Dim varQrCode As MessagingToolkit.QRCode.Codec.QRCodeEncoder = New MessagingToolkit.QRCode.Codec.QRCodeEncoder
        Dim varimagem As Bitmap = varQrCode.Encode(varStrLink)
        ' One fixed file name is reused for every note.
        varimagem.Save(Path_Local(AFuncoes.App_Path & "\Relatorios\Fiscal\NFCe-QRCode.bmp"), Imaging.ImageFormat.Bmp)
        '----------------------------------------------------------------------------------
        varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:ide", varNameSpace)

        If varNodo Is Nothing Then
            varComplem = ""
            varNodo = vDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", varNameSpace)
        End If

        ' These fields are read by child position inside ide, not by name. An extra or optional
        ' element placed before them shifts every one of these reads.
        ' Lidos pelo nome: no leiaute 4.00 (sem indPag) as posições mudam.
        Dim varDocumento As String = varNodo("natOp").InnerText

        Dim varSerie As String = varNodo("serie").InnerText
        Dim varNFCe As String = varNodo("nNF").InnerText
        ' Multiplying by 1 after CDbl forces a number, so "123" is printed as "000123".
        varNFCe = Format(CDbl(varNFCe) * 1, "000000")

        ' The printed emission time is the moment of printing, not a value read from the XML.
        Dim varDataEmissao As String = Format(Date.Now, "dd/MM/yy") & " " & Format(Date.Now, "HH:mm")

        '-- valores--------------------------------------------------------------------------
        varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vProd", varNameSpace)
        ' The XML uses a point as decimal separator. Replacing it with a comma lets FormatMoeda
        ' and the later CDbl calls read "10.50" as ten and a half.
        Dim varTotal As String = FormatMoeda(varNodo.InnerText.Replace(".", ","), "")
        varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vDesc", varNameSpace)
        Dim varDescontos As String = FormatMoeda(varNodo.InnerText.Replace(".", ","), "")

        ' HTMLSetValue returns the updated text, so every substitution is chained through
        ' varConteudo.
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.Nome", varVG_Empresa.Nome)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.NomeFantasia", varVG_Empresa.NomeFantasia)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.Endereco", varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.Municipio", varVG_Empresa.Municipio & " - " & varVG_Empresa.UF & " - " & varVG_Empresa.CEP)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.CNPJ", "CNPJ : " & varVG_Empresa.CNPJ)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.IE", "Insc.Est.: " & varVG_Empresa.InscricaoEstadual)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.Email", varVG_Empresa.E_mail)
        ' Phone numbers stored with "··" between them are printed on separate lines.
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Empresa.Telefone", varVG_Empresa.Telefone.Replace("··", "<br>"))

        ' #Total is the product sum vProd. When there is a discount, the net vNF goes to
        ' #TotalFinal.
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Total", varTotal)
        ' With no discount, the #OutrosValores element is hidden by style instead of being filled.
        If CDbl(varDescontos) * 1 > 0 Then
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#Descontos", varDescontos)
            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", varNameSpace)
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#TotalFinal", FormatMoeda(varNodo.InnerText.Replace(".", ","), ""))
        Else
            Dim varTag As String = "display:none;"
            varConteudo = Af_html.HTML_Tag_Set_Style(varConteudo, "#OutrosValores", varTag)
        End If

        If Config_VeltaTia("VendaTribAproximado", "0", False, False, "*", "") <> "0" Then
            Dim varTributos As Double = 0
            varTributos = Config_VeltaTia("VendaTribAproximado", "0", False, False, "*", "") * 1
            ' The setting is a percentage of the product total, for example 50,00 at 10 gives
            ' 5,00. The formatted text is assigned back to a Double before being placed in
            ' #tributos.
            varTributos = Format(CDbl(varTotal) * varTributos / 100, "0.00")
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#tributos", varTributos)
        Else
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#tributos", "-")
        End If

        varConteudo = Af_html.HTMLSetValue(varConteudo, "#NFCe", varNFCe)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#Serie", varSerie)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#DataEmissao", varDataEmissao)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#ChaveAcesso", varChave)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#operador", f_Principal.lblUsuarioNome.Text)
        varConteudo = Af_html.HTMLSetValue(varConteudo, "#caixa", f_Vendas_Add.LblCaixa.Text)

        If InStr(f_Vendas_Add.cboVendedor.Text, "◘") Then
            ' Only the part of the combo text before the "◘" marker is shown, so "ABC ◘ 7" prints
            ' "ABC".
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#vendedor", Trim(Mid(f_Vendas_Add.cboVendedor.Text, 1, InStr(f_Vendas_Add.cboVendedor.Text, "◘") - 1)))
        Else
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#vendedor", "")
        End If

        ' There are three cases. With no client and no CPF, the consumer block is hidden. With a
        ' CPF only, placeholder name and address are used. With a selected client, the data comes
        ' from varTyCliente.
        If f_Vendas_Add.lblCliente.Text = "" Then
            If Somente_Numero(f_Vendas_Add.txtCPF.Text) = "" Then
                Dim varTag As String = "display:none;"
                varConteudo = Af_html.HTML_Tag_Set_Style(varConteudo, "#consumidor", varTag)
            Else
                varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.CPF", f_Vendas_Add.txtCPF.Text)
                varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.nome", "Cliente não identificado")
                varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.endereco", "S/E")
                varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.municipio", "S/M")
            End If
        Else
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.CPF", f_Vendas_Add.txtCPF.Text)
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.nome", f_Vendas_Add.lblCliente.Text)
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.endereco", f_Vendas_Add.varTyCliente.Endereco & ", " & f_Vendas_Add.varTyCliente.End_Numero & " " & f_Vendas_Add.varTyCliente.End_Bairro)
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cliente.municipio", f_Vendas_Add.varTyCliente.End_Municipio & " / " & f_Vendas_Add.varTyCliente.End_UF)
        End If

        If IsNumeric(f_Pagamentos.lblDisponivel.Text) = True Then
            ' The credit figures are projected past this sale. With 200,00 available, 50,00 used
            ' and a total of 30,00, the receipt shows 170,00 available and 80,00 used.
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cred.disponivel", FormatCurrency(CDbl(f_Pagamentos.lblDisponivel.Text) * 1 - CDbl(varTotal)))
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#cred.utilizado", FormatCurrency(CDbl(f_Pagamentos.lblCredUtilizado.Text) * 1 + CDbl(varTotal)))
        Else
            Dim varTag As String = "display:none;"
            varConteudo = Af_html.HTML_Tag_Set_Style(varConteudo, "#financeiro", varTag)
        End If

        ' varI is still 1 from the key section, and XPath positions start at 1. The loop stops at
        ' the first det without xProd, so items after a gap are never printed.
        Do While True
            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:xProd", varNameSpace)
            If varNodo Is Nothing Then
                Exit Do
            End If
            '-- produtos -----------------------------------------------------------
            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:cProd", varNameSpace)
            Dim varCodigo As String = varNodo.InnerText

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:xProd", varNameSpace)
            Dim varDescProduto As String = varNodo.InnerText

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:qCom", varNameSpace)
            Dim varQtde As String = varNodo.InnerText
            ' A quantity of "2.5000" becomes 2.5 and is stored back into the String as "2,5",
            ' which drops the trailing zeros.
            varQtde = CDbl(Replace(varQtde, ".", ",")) * 1

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:uCom", varNameSpace)
            Dim varUnidade As String = varNodo.InnerText

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:vUnCom", varNameSpace)
            Dim varValorUnit As String = varNodo.InnerText
            varValorUnit = Format(CDbl(Replace(varValorUnit, ".", ",")) * 1, "0.00")

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:vProd", varNameSpace)
            Dim varValorTotal As String = varNodo.InnerText
            varValorTotal = Format(CDbl(Replace(varValorTotal, ".", ",")) * 1, "0.00")

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:NCM", varNameSpace)
            Dim varNCM As String = varNodo.InnerText

            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:CFOP", varNameSpace)
            Dim varCFOP As String = varNodo.InnerText

            ' infAdProd is optional. When it has text, an extra row holding it is inserted between
            ' the description row and the values row.
            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:infAdProd", varNameSpace)
            Dim varJustificativa As String
            If Not IsNothing(varNodo) Then
                varJustificativa = varNodo.InnerText
            Else
                varJustificativa = ""
            End If

            ' Each item's row starts with its position padded to two digits, for example "01".
            varItens &= "<tr><td align='center'>" & Format(varI, "00") & "</td>"
            varItens &= "<td align='center'>" & varCodigo & "</td>"
            varItens &= "<td align='left' colspan=3>" & varDescProduto & "</td>"
            varItens &= "</tr><tr>"

            If varJustificativa <> "" Then
                varItens &= "<td></td>"
                varItens &= "<td align='left' colspan=4>" & varJustificativa & "</td>"
                varItens &= "</tr><tr>"
            End If

            varItens &= "<td align='right' colspan=2>" & varQtde & "</td>"
            varItens &= "<td align='center'>" & varUnidade & "</td>"
            varItens &= "<td align='right'>" & varValorUnit & "</td>"
            varItens &= "<td align='right'>" & varValorTotal & "</td></tr>"

            varI = varI + 1
        Loop

        ' The item rows replace a literal "(#produtos)" marker in one plain string replace, not
        ' through HTMLSetValue.
        varConteudo = varConteudo.Replace("(#produtos)", varItens)

        '-- Pagamentos -----------------------------------------------------------
        Dim varFormaPgto As String = ""
        Dim varPagamentos As String = ""
        ' lblTroco is forced to a number and written back to the form, because the next line does
        ' arithmetic on its text.
        If IsNumeric(f_Pagamentos.lblTroco.Text) = False Then f_Pagamentos.lblTroco.Text = "0,00"
        ' When there is change, payments are listed from the on-screen grid. Rows with an empty
        ' description and rows already labelled "Troco" are skipped. A single change row from
        ' lblTroco is then appended.
        If f_Pagamentos.lblTroco.Text * 1 > 0 Then
            varFormaPgto = "Outros"
            Dim varValorPgto As String = ""
            Dim varX As Integer
            For varX = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
                If f_Pagamentos.grdPgtos.Rows(varX).Cells("Descricao").FormattedValue.ToString <> "" Then
                    varFormaPgto = f_Pagamentos.grdPgtos.Rows(varX).Cells("Descricao").FormattedValue.ToString
                    varValorPgto = Format(CDbl(f_Pagamentos.grdPgtos.Rows(varX).Cells("Valor").FormattedValue.ToString), "0.00")
                    If varFormaPgto = "Troco" Then Continue For
                    varPagamentos &= "<tr><td align='left'>" & varFormaPgto & "</td>"
                    varPagamentos &= "<td align='right'>" & varValorPgto & "</td></tr>"
                End If
            Next
            Dim varTroco As String = f_Pagamentos.lblTroco.Text
            varPagamentos &= "<tr><td align='left'>Troco</td>"
            varPagamentos &= "<td align='right'>" & varTroco & "</td></tr>"
        Else
            ' With no change, payments come from the XML pag entries. tPag "01" is shown as
            ' Dinheiro, "03" as Cartão, and any other code as Outros.
            varI = 1
            Do While True
                varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:pag[" & varI & "]/nfe:tPag", varNameSpace)
                If varNodo Is Nothing Then
                    If IsNumeric(f_Pagamentos.lblTroco.Text) = False Then f_Pagamentos.lblTroco.Text = "0,00"
                    ' A change row is added only if the label holds a positive amount when the
                    ' list ends.
                    If CDbl(f_Pagamentos.lblTroco.Text) * 1 > 0 Then
                        Dim varValor As String
                        varValor = f_Pagamentos.lblTroco.Text
                        varPagamentos &= "<tr><td align='left'>Troco</td>"
                        varPagamentos &= "<td align='right'>" & varValor & "</td></tr>"
                    End If
                    Exit Do
                End If
                varFormaPgto = "Outros"
                If varNodo.InnerText = "01" Then varFormaPgto = "Dinheiro"
                If varNodo.InnerText = "03" Then varFormaPgto = "Cartão"

                varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:pag[" & varI & "]/nfe:vPag", varNameSpace)
                Dim varValorPgto As String = varNodo.InnerText
                varValorPgto = Format(CDbl(Replace(varValorPgto, ".", ",")) * 1, "0.00")

                varPagamentos &= "<tr><td align='left'>" & varFormaPgto & "</td>"
                varPagamentos &= "<td align='right'>" & varValorPgto & "</td></tr>"

                varI = varI + 1
            Loop
        End If
        varConteudo = varConteudo.Replace("(#pagamentos)", varPagamentos)
        If f_Vendas_Add.txtObservacao.Text <> "" Then
            ' The form's observation, cut to 500 characters with carriage returns turned into line
            ' breaks, takes priority. Otherwise infCpl from the XML is used. If neither exists,
            ' #observacao is left as it stands in the template.
            Dim varObs As String = Trim(Mid(f_Vendas_Add.txtObservacao.Text, 1, 500))
            varObs = varObs.Replace(vbCr, "<br>")
            varConteudo = Af_html.HTMLSetValue(varConteudo, "#observacao", varObs)
        Else
            varNodo = vDoc.SelectSingleNode(varComplem & "nfe:NFe/nfe:infNFe/nfe:infAdic/nfe:infCpl", varNameSpace)
            If Not IsNothing(varNodo) Then
                varConteudo = Af_html.HTMLSetValue(varConteudo, "#observacao", varNodo.InnerText)
            End If
        End If

        IO.File.WriteAllText(varArquivoCont, varConteudo, System.Text.Encoding.Default)

        f_Vendas_Add.LblStatus.Text = ""
        Application.DoEvents()

        ' Rel-NFCe.html is always written. Showing it and calling Imprimir happen only on request.
        If varVisualizar = True Then
            f_WebKit.varArquivo = varArquivoCont
            f_WebKit.Show()
            f_WebKit.Imprimir(True)
        End If

    End Sub

    ''' <summary>
    ''' The contingency PDF is rendered from PDF-NFCeCont.html. When varVisualizar is False, the
    ''' generated PDF-NFCeCont.PDF is sent to PDF_Print2, and any print error is swallowed.
    ''' </summary>
    Public Sub Imprime_NFCeCont_PDF(ByVal varVisualizar As Boolean)
        f_Vendas_Add.LblStatus.Text = "impressão contigência PDF... 1"
        Application.DoEvents()
        Af_PDF.GeraPDF(f_Vendas_Add, AFuncoes.App_Path & "\Relatorios\Fiscal\PDF-NFCeCont.html", varVisualizar)
        If varVisualizar = False Then
            f_Vendas_Add.LblStatus.Text = "impressão contigência PDF... OK"
            Application.DoEvents()
            Try
                PDF_Print2(AFuncoes.App_Path & "\Relatorios\Fiscal\PDF-NFCeCont.PDF", "")
            Catch ex As Exception
            End Try

        End If
        f_Vendas_Add.LblStatus.Text = ""
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The PDF is always generated without viewing. It is printed only when varImprimir is True,
    ''' and unlike the contingency routine, a print error is reported in a message box.
    ''' </summary>
    Public Sub Imprime_NFCe_PDF(ByVal varImprimir As Boolean)
        f_Vendas_Add.LblStatus.Text = "impressão PDF... 1"
        Application.DoEvents()
        Af_PDF.GeraPDF(f_Vendas_Add, AFuncoes.App_Path & "\Relatorios\Fiscal\PDF-NFCe.html", False)
        f_Vendas_Add.LblStatus.Text = "impressão PDF... 2 " & varImprimir
        Application.DoEvents()
        If varImprimir = True Then
            f_Vendas_Add.LblStatus.Text = "impressão PDF... OK"
            Application.DoEvents()
            Try
                PDF_Print2(AFuncoes.App_Path & "\Relatorios\Fiscal\PDF-NFCe.PDF", "")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        f_Vendas_Add.LblStatus.Text = ""
        Application.DoEvents()
    End Sub

    Public Sub Imprime_XML_NFCeContigencia(ByVal varNumeroNF As String)
        ' When varVeltaTiaLocal is set, the contingency PDF is first generated for viewing, then
        ' generated again and printed if its template exists.
        If varVeltaTiaLocal = True Then Imprime_NFCeCont_PDF(True)

        ' Printing happens only when the contingency template exists. With no template, nothing is
        ' printed, even after the viewing pass above.
        If File.Exists(Path_Local(AFuncoes.App_Path & "\Relatorios\Fiscal\PDF-NFCeCont.html")) Then
            Imprime_NFCeCont_PDF(False)
        Else

        End If
    End Sub

End Module
