Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

' Geracao dos PDFs do documento lido por LeiaXML: o DANFE da NF-e (A4) e o cupom da NFC-e
' (bobina de 80 mm). O arquivo gerado fica em Conector.Path_DocumentoPDF.
Partial Public Class NFe_VeltaTia

    ''' <summary>
    ''' These three fonts are shared by Escreve, Campo, Escreve_Par and the callers that pass them
    ''' to Linha_Itens. GeraNFCePDF and Desenha_DANFE each assign their own sizes before drawing
    ''' anything, so the helpers only work after one of them has set the fonts.
    ''' </summary>
    Private vFonteTitulo As XFont
    Private vFonteValor As XFont
    Private vFonteNegrito As XFont

    ''' <summary>
    ''' DANFE ao lado do XML (mesmo nome, extensao .pdf).
    ''' </summary>
    Public Sub GeraNFePDF()
        ' Path.ChangeExtension keeps the folder and file name and swaps only the extension, so
        ' "notas/123.xml" becomes "notas/123.pdf". The result is stored in Conector because
        ' Desenha_DANFE reads it from there when it saves.
        Conector.Path_DocumentoPDF = Path.ChangeExtension(Conector.Path_DocumentoXML, ".pdf")
        Desenha_DANFE()
    End Sub

    ''' <summary>
    ''' DANFE gravado em varPathPDF.
    ''' </summary>
    Public Sub GeraNFePDF2(ByVal varPathPDF As String)
        ' The given path is stored as is, without any extension change, and Desenha_DANFE saves to
        ' it through Path_Local.
        Conector.Path_DocumentoPDF = varPathPDF
        Desenha_DANFE()
    End Sub

    ''' <summary>
    ''' Cupom da NFC-e ao lado do XML (extensao .pdf). varCabecalho poe o logo (PathLogoCliente) a
    ''' esquerda dos dados do emitente ou centralizado acima deles; varVisualizar abre o PDF.
    ''' </summary>
    Public Sub GeraNFCePDF(ByVal varCabecalho As TipoCabechalhoNFCe, ByVal varVisualizar As Boolean)
        Conector.Path_DocumentoPDF = Path.ChangeExtension(Conector.Path_DocumentoXML, ".pdf")
        ' The fonts are registered before any XFont is built, which is why this call comes ahead
        ' of the three assignments.
        Fonte_Reserva()
        ' The cupom uses 6 and 7 point fonts, smaller than the DANFE's 8, because the whole page
        ' is only 80 mm wide.
        vFonteTitulo = New XFont("Arial", 6, XFontStyleEx.Regular)
        vFonteValor = New XFont("Arial", 7, XFontStyleEx.Regular)
        vFonteNegrito = New XFont("Arial", 7, XFontStyleEx.Bold)

        ' O primeiro passo mede a altura do cupom numa pagina longa; o segundo desenha na altura certa.
        Dim vAltura As Double = 5000
        Dim vDoc As PdfDocument = Nothing
        ' Pass 1 draws on a 5000-point page only to learn the final Y returned by Desenha_NFCe.
        ' That Y depends only on the text and the widths, never on the page height. Pass 2 builds
        ' a new document with height Y + 8, so a cupom ending at Y = 412 gets a 420-point page.
        ' Only the pass-2 document remains in vDoc and is saved.
        For vPasso As Integer = 1 To 2
            vDoc = New PdfDocument
            Dim vPagina As PdfPage = vDoc.AddPage
            ' 80 mm is about 226.8 points. Desenha_NFCe receives this width in points and derives
            ' its margins from it.
            vPagina.Width = XUnit.FromMillimeter(80)
            vPagina.Height = XUnit.FromPoint(vAltura)
            Dim gfx As XGraphics = XGraphics.FromPdfPage(vPagina)
            ' The extra 8 points give a bottom margin equal to the 8-point top margin that
            ' Desenha_NFCe starts from.
            vAltura = Desenha_NFCe(gfx, varCabecalho, vPagina.Width.Point) + 8
            gfx.Dispose()
        Next
        ' Only the saved file goes through Path_Local. Conector keeps the unconverted path, and
        ' that unconverted path is what AFuncoes.PDF_Open receives.
        vDoc.Save(Path_Local(Conector.Path_DocumentoPDF))
        If varVisualizar = True Then AFuncoes.PDF_Open(Conector.Path_DocumentoPDF)
    End Sub

    ' Desenha o cupom e devolve o Y final.
    Private Function Desenha_NFCe(ByVal gfx As XGraphics, ByVal varCabecalho As TipoCabechalhoNFCe, ByVal vLarguraPagina As Double) As Double
        ' There are 8 points of margin on each side, and MargemEsquerda shifts the left edge and
        ' shrinks the width by the same amount, so the right margin stays at 8. With a 226.8-point
        ' page and MargemEsquerda = 4, vX = 12 and vL = 206.8.
        Dim vX As Double = 8 + MargemEsquerda
        Dim vL As Double = vLarguraPagina - 16 - MargemEsquerda
        Dim vY As Double = 8

        '--Emitente e logo--------------------------------------------------------------------
        Dim vLogo As XImage = Carrega_Logo()
        Dim vTextoX As Double = vX
        Dim vTextoL As Double = vL
        Dim vAlinha As XStringFormat = XStringFormats.TopCenter
        ' When there is no logo, the emitter lines keep the full width and the centred alignment
        ' set above.
        If Not vLogo Is Nothing Then
            ' O logo cabe em 50 pontos de altura (e na largura do cupom), mantendo a proporcao.
            Dim vEscala As Double = Math.Min(vL / vLogo.PixelWidth, 50 / vLogo.PixelHeight)
            ' In the centred layout the logo sits above the text, and vY moves past it plus a
            ' 4-point gap, so the text starts below the image.
            If varCabecalho = TipoCabechalhoNFCe.LogoCenter Then
                gfx.DrawImage(vLogo, vX + (vL - vLogo.PixelWidth * vEscala) / 2, vY, vLogo.PixelWidth * vEscala, vLogo.PixelHeight * vEscala)
                vY += vLogo.PixelHeight * vEscala + 4
            Else
                ' In the left layout the logo is also held to 50 points of width, because the text
                ' begins 54 points to the right. A 400x200 logo gets min(0.125, 0.25) = 0.125 and
                ' is drawn 50x25.
                vEscala = Math.Min(50 / vLogo.PixelWidth, vEscala)
                gfx.DrawImage(vLogo, vX, vY, vLogo.PixelWidth * vEscala, vLogo.PixelHeight * vEscala)
                vTextoX = vX + 54
                vTextoL = vL - 54
                vAlinha = XStringFormats.TopLeft
            End If
        End If
        ' The text gets its own Y so that, in the left layout, it starts level with the top of the
        ' logo instead of below it.
        Dim vYTexto As Double = vY
        vYTexto = Escreve(gfx, NFeEmitente.Nome, vFonteNegrito, vTextoX, vYTexto, vTextoL, vAlinha)
        vYTexto = Escreve(gfx, "CNPJ: " & NFeEmitente.CNPJ & "  IE: " & NFeEmitente.InscricaoEstadual, vFonteValor, vTextoX, vYTexto, vTextoL, vAlinha)
        vYTexto = Escreve(gfx, Endereco_Emitente(), vFonteValor, vTextoX, vYTexto, vTextoL, vAlinha)
        ' In the left layout the separator goes under whichever is lower, the text or the full
        ' 50-point logo box, so short text cannot pull the line up across the image.
        If varCabecalho = TipoCabechalhoNFCe.LogoEsquerdo And Not vLogo Is Nothing Then vYTexto = Math.Max(vYTexto, vY + 50)
        vY = Linha(gfx, vX, vYTexto + 2, vL)

        vY = Escreve(gfx, "Documento Auxiliar da Nota Fiscal de Consumidor Eletrônica", vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
        ' A tpAmb value of "2" adds the no-fiscal-value warning just below the title.
        If varAmbiente = "2" Then vY = Escreve(gfx, "EMITIDA EM AMBIENTE DE HOMOLOGAÇÃO - SEM VALOR FISCAL", vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
        vY = Linha(gfx, vX, vY + 2, vL)

        '--Itens------------------------------------------------------------------------------
        gfx.DrawString("Código  Descrição", vFonteNegrito, XBrushes.Black, New XRect(vX, vY, vL, 9), XStringFormats.TopLeft)
        gfx.DrawString("Qtde UN x Vl Unit = Vl Total", vFonteNegrito, XBrushes.Black, New XRect(vX, vY, vL, 9), XStringFormats.TopRight)
        vY += 10
        For Each vProd As NFeProduto In NFeProdutos
            ' Each product takes two rows: code and description on the left, wrapping if long,
            ' then "quantity unit x unit price = total" on the right. The quantity shows up to
            ' three decimals without trailing zeros, so 2 prints as "2".
            vY = Escreve(gfx, vProd.CodigoProduto & "  " & vProd.Descricao, vFonteValor, vX, vY, vL, XStringFormats.TopLeft)
            vY = Escreve(gfx, Format(vProd.Quantidade, "0.###") & " " & vProd.Unidade & " x " & Format(vProd.ValorUnitario, "#,##0.00") & " = " & Format(vProd.ValorTotal, "#,##0.00"), vFonteValor, vX, vY, vL, XStringFormats.TopRight)
        Next
        vY = Linha(gfx, vX, vY + 2, vL)

        '--Totais e pagamentos----------------------------------------------------------------
        vY = Escreve_Par(gfx, "Qtde. total de itens", NFeProdutos.Count, vFonteValor, vX, vY, vL)
        vY = Escreve_Par(gfx, "Valor total R$", Format(NFeTotalizador.ValorProdutos, "#,##0.00"), vFonteValor, vX, vY, vL)
        ' The discount line and the additions line appear only when positive. Additions are
        ' freight plus other expenses, so 5.00 and 2.50 print as 7.50.
        If NFeTotalizador.ValorDesconto > 0 Then vY = Escreve_Par(gfx, "Desconto R$", Format(NFeTotalizador.ValorDesconto, "#,##0.00"), vFonteValor, vX, vY, vL)
        If NFeTotalizador.ValorFrete + NFeTotalizador.ValorOutrasDespesas > 0 Then vY = Escreve_Par(gfx, "Acréscimos R$", Format(NFeTotalizador.ValorFrete + NFeTotalizador.ValorOutrasDespesas, "#,##0.00"), vFonteValor, vX, vY, vL)
        vY = Escreve_Par(gfx, "Valor a pagar R$", Format(NFeTotalizador.ValorTotalNota, "#,##0.00"), vFonteNegrito, vX, vY, vL)
        vY = Escreve_Par(gfx, "FORMA PAGAMENTO", "VALOR PAGO R$", vFonteNegrito, vX, vY, vL)
        ' One row is printed per detPag, in XML order. The tPag code is shown as the name returned
        ' by Forma_Pagamento.
        For Each vPag As KeyValuePair(Of String, Double) In varPagamentos
            vY = Escreve_Par(gfx, Forma_Pagamento(vPag.Key), Format(vPag.Value, "#,##0.00"), vFonteValor, vX, vY, vL)
        Next
        If varTroco > 0 Then vY = Escreve_Par(gfx, "Troco R$", Format(varTroco, "#,##0.00"), vFonteValor, vX, vY, vL)
        vY = Linha(gfx, vX, vY + 2, vL)

        '--Consulta, consumidor e identificacao------------------------------------------------
        vY = Escreve(gfx, "Consulte pela Chave de Acesso em", vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
        ' If varUrlChave is empty, Quebra_Texto returns no lines, so nothing is drawn and vY does
        ' not move.
        vY = Escreve(gfx, varUrlChave, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
        vY = Escreve(gfx, Chave_Formatada(), vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
        vY = Linha(gfx, vX, vY + 2, vL)
        ' The consumer counts as unidentified only when both the CPF field (which may also hold a
        ' CNPJ or foreign id) and the name are empty.
        If NFeDestinatario.CPF = "" And NFeDestinatario.Nome = "" Then
            vY = Escreve(gfx, "CONSUMIDOR NÃO IDENTIFICADO", vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
        Else
            vY = Escreve(gfx, "CONSUMIDOR", vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
            If NFeDestinatario.CPF <> "" Then vY = Escreve(gfx, "CPF/CNPJ: " & NFeDestinatario.CPF, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
            If NFeDestinatario.Nome <> "" Then vY = Escreve(gfx, NFeDestinatario.Nome, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
            ' Trim removes only the outer spaces left by missing parts. A missing middle part
            ' leaves a double space, and an all-empty address skips the line.
            Dim vEndereco As String = Trim(NFeDestinatario.Logradouro & " " & NFeDestinatario.Numero & " " & NFeDestinatario.Bairro & " " & NFeDestinatario.Municipio)
            If vEndereco <> "" Then vY = Escreve(gfx, vEndereco, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
            ' The phone number comes from NFeConfig, which the caller sets, not from the XML.
            If NFeConfig.NFCe_ClienteTelefone <> "" Then vY = Escreve(gfx, "Telefone: " & NFeConfig.NFCe_ClienteTelefone, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
        End If
        vY = Linha(gfx, vX, vY + 2, vL)
        vY = Escreve(gfx, "NFC-e nº " & NFeIDE.NumeroNFe & "  Série " & NFeIDE.SerieNFe & "  " & Format(NFeIDE.DataHoraEmissao, "dd/MM/yyyy HH:mm:ss"), vFonteNegrito, vX, vY, vL, XStringFormats.TopCenter)
        vY = Escreve(gfx, "Protocolo de autorização: " & varProtocolo, vFonteValor, vX, vY, vL, XStringFormats.TopCenter)
        ' Data_Autorizacao returns "" when there is no receipt date, so the label is printed
        ' alone.
        vY = Escreve(gfx, "Data de autorização: " & Data_Autorizacao(), vFonteValor, vX, vY, vL, XStringFormats.TopCenter)

        '--QR Code----------------------------------------------------------------------------
        If varQRCode <> "" Then
            Dim vEncoder As New MessagingToolkit.QRCode.Codec.QRCodeEncoder
            Dim vBitmap As Bitmap = vEncoder.Encode(varQRCode)
            Dim vQR As XImage = Af_PDF.XImagem(vBitmap)
            gfx.DrawImage(vQR, vX + (vL - 110) / 2, vY + 4, 110, 110)
            vY += 118
        End If

        '--Informacoes adicionais-------------------------------------------------------------
        If varValorTributos > 0 Then vY = Escreve(gfx, "Tributos totais incidentes (Lei Federal 12.741/2012) R$ " & Format(varValorTributos, "#,##0.00"), vFonteTitulo, vX, vY, vL, XStringFormats.TopCenter)
        If NFeIDE.InformacoesComplementares <> "" Then vY = Escreve(gfx, NFeIDE.InformacoesComplementares, vFonteTitulo, vX, vY, vL, XStringFormats.TopLeft)

        ' This Y becomes the page height in GeraNFCePDF, after adding the 8-point bottom margin.
        Return vY
    End Function

    ' DANFE retrato A4: cabecalho, emitente, destinatario, impostos, itens, dados adicionais.
    Private Sub Desenha_DANFE()
        ' The fonts are registered before the XFont objects below are created.
        Fonte_Reserva()
        vFonteTitulo = New XFont("Arial", 5.5, XFontStyleEx.Regular)
        vFonteValor = New XFont("Arial", 8, XFontStyleEx.Regular)
        vFonteNegrito = New XFont("Arial", 8, XFontStyleEx.Bold)
        ' The 6.5-point font is used only for the product rows. The column titles use
        ' vFonteTitulo.
        Dim vFonteItem As New XFont("Arial", 6.5, XFontStyleEx.Regular)

        Dim vDoc As New PdfDocument
        Dim vPagina As PdfPage = vDoc.AddPage
        ' A4 is 595 x 842 points, so with 20-point margins vL = 555.
        vPagina.Size = PdfSharp.PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(vPagina)
        Dim vX As Double = 20
        Dim vL As Double = vPagina.Width.Point - 40
        Dim vY As Double = 20

        '--Cabecalho: emitente | DANFE | chave------------------------------------------------
        gfx.DrawRectangle(XPens.Black, vX, vY, vL, 100)
        Dim vLogo As XImage = Carrega_Logo()
        Dim vTextoX As Double = vX + 4
        If Not vLogo Is Nothing Then
            ' Cabe em 70 x 92 mantendo a proporcao.
            Dim vEscala As Double = Math.Min(70 / vLogo.PixelWidth, 92 / vLogo.PixelHeight)
            gfx.DrawImage(vLogo, vX + 4, vY + 4, vLogo.PixelWidth * vEscala, vLogo.PixelHeight * vEscala)
            vTextoX = vX + 78
        End If
        Dim vYT As Double = vY + 6
        ' A width of vX + 230 - vTextoX keeps the emitter text clear of the DANFE box at x + 235.
        ' That gives 226 points without a logo and 152 with one.
        vYT = Escreve(gfx, NFeEmitente.Nome, vFonteNegrito, vTextoX, vYT, vX + 230 - vTextoX, XStringFormats.TopLeft)
        vYT = Escreve(gfx, Endereco_Emitente(), vFonteTitulo, vTextoX, vYT, vX + 230 - vTextoX, XStringFormats.TopLeft)
        If NFeEmitente.Telefone <> "" Then Escreve(gfx, "Fone: " & NFeEmitente.Telefone, vFonteTitulo, vTextoX, vYT, vX + 230 - vTextoX, XStringFormats.TopLeft)

        gfx.DrawRectangle(XPens.Black, vX + 235, vY, 100, 100)
        Dim vYD As Double = vY + 4
        vYD = Escreve(gfx, "DANFE", New XFont("Arial", 12, XFontStyleEx.Bold), vX + 235, vYD, 100, XStringFormats.TopCenter)
        vYD = Escreve(gfx, "Documento Auxiliar da Nota Fiscal Eletrônica", vFonteTitulo, vX + 240, vYD, 90, XStringFormats.TopCenter)
        ' The tpNF value read from the XML is printed inside the brackets after the legend.
        vYD = Escreve(gfx, "0 - Entrada   1 - Saída   [ " & NFeIDE.TipoES & " ]", vFonteTitulo, vX + 235, vYD + 4, 100, XStringFormats.TopCenter)
        vYD = Escreve(gfx, "Nº " & NFeIDE.NumeroNFe, vFonteNegrito, vX + 235, vYD + 4, 100, XStringFormats.TopCenter)
        vYD = Escreve(gfx, "Série " & NFeIDE.SerieNFe, vFonteNegrito, vX + 235, vYD, 100, XStringFormats.TopCenter)
        ' This is the Y under the series line. The "Folha 1/N" line is drawn here at the end, once
        ' the page count is known.
        Dim vItemFolha As Integer = vYD

        ' The access key fills the upper 50 points of the right column and the consultation text
        ' the lower 50.
        Campo(gfx, vX + 335, vY, vL - 335, 50, "CHAVE DE ACESSO", Chave_Formatada())
        Campo(gfx, vX + 335, vY + 50, vL - 335, 50, "Consulta de autenticidade no portal nacional da NF-e", "www.nfe.fazenda.gov.br/portal")
        If varAmbiente = "2" Then gfx.DrawString("SEM VALOR FISCAL - HOMOLOGAÇÃO", vFonteNegrito, XBrushes.Black, New XRect(vX + 335, vY + 85, vL - 335, 12), XStringFormats.TopCenter)
        vY += 100

        ' Every row is 22 points tall and reuses the column offsets 335 and 455, so the boxes line
        ' up from row to row.
        Campo(gfx, vX, vY, 335, 22, "NATUREZA DA OPERAÇÃO", NFeIDE.NaturezaOp)
        Campo(gfx, vX + 335, vY, vL - 335, 22, "PROTOCOLO DE AUTORIZAÇÃO DE USO", Trim(varProtocolo & " " & Data_Autorizacao()))
        vY += 22
        Campo(gfx, vX, vY, 185, 22, "INSCRIÇÃO ESTADUAL", NFeEmitente.InscricaoEstadual)
        Campo(gfx, vX + 185, vY, 185, 22, "INSCRIÇÃO MUNICIPAL", NFeEmitente.InscricaoMunicipal)
        Campo(gfx, vX + 370, vY, vL - 370, 22, "CNPJ", NFeEmitente.CNPJ)
        ' Advancing 30 instead of 22 leaves room for the next section title. DrawString with a
        ' point places that title on its baseline, just above the boxes that start 2 points lower.
        vY += 30

        '--Destinatario-----------------------------------------------------------------------
        gfx.DrawString("DESTINATÁRIO / REMETENTE", vFonteNegrito, XBrushes.Black, vX, vY)
        vY += 2
        Campo(gfx, vX, vY, 335, 22, "NOME / RAZÃO SOCIAL", NFeDestinatario.Nome)
        Campo(gfx, vX + 335, vY, 120, 22, "CNPJ / CPF", NFeDestinatario.CPF)
        Campo(gfx, vX + 455, vY, vL - 455, 22, "DATA DA EMISSÃO", Format(NFeIDE.DataHoraEmissao, "dd/MM/yyyy"))
        vY += 22
        Campo(gfx, vX, vY, 275, 22, "ENDEREÇO", Trim(NFeDestinatario.Logradouro & ", " & NFeDestinatario.Numero))
        Campo(gfx, vX + 275, vY, 180, 22, "BAIRRO / DISTRITO", NFeDestinatario.Bairro)
        Campo(gfx, vX + 455, vY, vL - 455, 22, "CEP", NFeDestinatario.CEP)
        vY += 22
        Campo(gfx, vX, vY, 275, 22, "MUNICÍPIO", NFeDestinatario.Municipio)
        Campo(gfx, vX + 275, vY, 60, 22, "UF", NFeDestinatario.UF)
        Campo(gfx, vX + 335, vY, vL - 335, 22, "INSCRIÇÃO ESTADUAL", NFeDestinatario.InscricaoEstadual)
        vY += 30

        '--Calculo do imposto-----------------------------------------------------------------
        gfx.DrawString("CÁLCULO DO IMPOSTO", vFonteNegrito, XBrushes.Black, vX, vY)
        vY += 2
        ' The six columns are equal, 555 / 6 = 92.5 points on A4. The last box of the first row
        ' spans two columns, so both rows end at the same right edge.
        Dim vW As Double = vL / 6
        Campo(gfx, vX, vY, vW, 22, "BASE DE CÁLC. DO ICMS", Format(NFeTotalizador.BaseICMS, "#,##0.00"), True)
        Campo(gfx, vX + vW, vY, vW, 22, "VALOR DO ICMS", Format(NFeTotalizador.ValorICMS, "#,##0.00"), True)
        Campo(gfx, vX + vW * 2, vY, vW, 22, "BASE DE CÁLC. ICMS S.T.", Format(NFeTotalizador.BaseICMSSubs, "#,##0.00"), True)
        Campo(gfx, vX + vW * 3, vY, vW, 22, "VALOR DO ICMS SUBST.", Format(NFeTotalizador.ValorICMSSubs, "#,##0.00"), True)
        Campo(gfx, vX + vW * 4, vY, vW * 2, 22, "VALOR TOTAL DOS PRODUTOS", Format(NFeTotalizador.ValorProdutos, "#,##0.00"), True)
        vY += 22
        Campo(gfx, vX, vY, vW, 22, "VALOR DO FRETE", Format(NFeTotalizador.ValorFrete, "#,##0.00"), True)
        Campo(gfx, vX + vW, vY, vW, 22, "VALOR DO SEGURO", Format(NFeTotalizador.ValorSeguro, "#,##0.00"), True)
        Campo(gfx, vX + vW * 2, vY, vW, 22, "DESCONTO", Format(NFeTotalizador.ValorDesconto, "#,##0.00"), True)
        Campo(gfx, vX + vW * 3, vY, vW, 22, "OUTRAS DESPESAS", Format(NFeTotalizador.ValorOutrasDespesas, "#,##0.00"), True)
        Campo(gfx, vX + vW * 4, vY, vW, 22, "VALOR TOTAL DO IPI", Format(NFeTotalizador.ValorIPI, "#,##0.00"), True)
        Campo(gfx, vX + vW * 5, vY, vW, 22, "VALOR TOTAL DA NOTA", Format(NFeTotalizador.ValorTotalNota, "#,##0.00"), True)
        vY += 30

        '--Itens------------------------------------------------------------------------------
        ' Colunas: largura e titulo; a descricao ocupa o que sobra da largura util.
        Dim vTitulos() As String = {"CÓDIGO", "DESCRIÇÃO DO PRODUTO / SERVIÇO", "NCM", "CST", "CFOP", "UN", "QUANT.", "V.UNIT.", "V.TOTAL", "BC ICMS", "V.ICMS", "V.IPI", "%ICMS"}
        ' The 0 at index 1 is a placeholder. The loop sums the fixed widths (399), and the
        ' description gets what is left, 555 - 399 = 156 points on A4.
        Dim vLarguras() As Double = {45, 0, 38, 22, 24, 20, 38, 40, 42, 40, 34, 30, 26}
        Dim vSoma As Double = 0
        For Each vLarg As Double In vLarguras
            vSoma += vLarg
        Next
        vLarguras(1) = vL - vSoma
        ' This counts the pages so the first page can later show "Folha 1/N".
        Dim vPaginas As Integer = 1
        gfx.DrawString("DADOS DOS PRODUTOS / SERVIÇOS", vFonteNegrito, XBrushes.Black, vX, vY)
        ' The header row draws the column titles, and Linha_Itens returns the Y below it.
        vY = Linha_Itens(gfx, vX, vY + 2, vLarguras, vTitulos, vFonteTitulo)
        For Each vProd As NFeProduto In NFeProdutos
            ' The check runs before each item. Once Y has passed 120 points from the bottom (722
            ' on A4), a new A4 page opens and repeats the title row at Y = 20.
            If vY > vPagina.Height.Point - 120 Then
                gfx.Dispose()
                vPagina = vDoc.AddPage
                vPagina.Size = PdfSharp.PageSize.A4
                gfx = XGraphics.FromPdfPage(vPagina)
                vPaginas += 1
                vY = Linha_Itens(gfx, vX, 20, vLarguras, vTitulos, vFonteTitulo)
            End If
            ' The values follow the same order as vTitulos. Only index 1 wraps. The quantity shows
            ' up to 4 decimals, and the unit price shows 2 to 4.
            Dim vValores() As String = {vProd.CodigoProduto, vProd.Descricao, vProd.NCM, vProd.CST, vProd.CFOP, vProd.Unidade,
                Format(vProd.Quantidade, "#,##0.####"), Format(vProd.ValorUnitario, "#,##0.00##"), Format(vProd.ValorTotal, "#,##0.00"),
                Format(vProd.ICMS_Normal_BaseValor, "#,##0.00"), Format(vProd.ICMS_Normal_ValorICMS, "#,##0.00"), Format(vProd.ValorIPI, "#,##0.00"), Format(vProd.ICMS_Normal_Perc, "0.##")}
            vY = Linha_Itens(gfx, vX, vY, vLarguras, vValores, vFonteItem)
        Next

        '--Dados adicionais-------------------------------------------------------------------
        Dim vYAdic As Double = vPagina.Height.Point - 80
        gfx.DrawString("DADOS ADICIONAIS", vFonteNegrito, XBrushes.Black, vX, vYAdic - 2)
        gfx.DrawRectangle(XPens.Black, vX, vYAdic, vL, 60)
        gfx.DrawString("INFORMAÇÕES COMPLEMENTARES", vFonteTitulo, XBrushes.Black, New XRect(vX + 2, vYAdic + 1, vL, 8), XStringFormats.TopLeft)
        Dim vYInf As Double = vYAdic + 9
        ' Lines are 7 points apart starting at +9, and the loop stops once Y passes +52. At most
        ' seven lines fit (+9 through +51), and any further lines are not printed.
        For Each vTexto As String In Quebra_Texto(gfx, NFeIDE.InformacoesComplementares, vFonteTitulo, vL - 4)
            If vYInf > vYAdic + 52 Then Exit For
            gfx.DrawString(vTexto, vFonteTitulo, XBrushes.Black, New XRect(vX + 2, vYInf, vL - 4, 7), XStringFormats.TopLeft)
            vYInf += 7
        Next
        gfx.Dispose()

        ' Folha N/M no cabecalho da primeira pagina, agora que o total e conhecido.
        gfx = XGraphics.FromPdfPage(vDoc.Pages(0))
        ' Only the first page gets this line, for example "Folha 1/3" when the items used three
        ' pages.
        gfx.DrawString("Folha 1/" & vPaginas, vFonteTitulo, XBrushes.Black, New XRect(vX + 235, vItemFolha + 2, 100, 8), XStringFormats.TopCenter)
        gfx.Dispose()

        ' The file is written through Path_Local, using the path that GeraNFePDF or GeraNFePDF2
        ' stored in Conector.
        vDoc.Save(Path_Local(Conector.Path_DocumentoPDF))
    End Sub

    ' Sem as fontes do Windows (Mono no Linux) o PDFsharp usa as fontes da maquina (Af_Fontes).
    Private Sub Fonte_Reserva()
        ' The font setup runs at the start of each generator, before any XFont is created.
        Af_Fontes.Fontes_PDF()
    End Sub

    ' Caixa com titulo pequeno no alto e o valor abaixo (a direita quando vDireita).
    Private Sub Campo(ByVal gfx As XGraphics, ByVal vX As Double, ByVal vY As Double, ByVal vW As Double, ByVal vH As Double,
                      ByVal vTitulo As String, ByVal vValor As String, Optional ByVal vDireita As Boolean = False)
        ' The title goes in a 7-point strip at the top. The value starts 9 points down and prints
        ' line by line while each line's bottom stays within the box bottom + 1, so a 22-point box
        ' with the 8-point font holds about one line.
        gfx.DrawRectangle(XPens.Black, vX, vY, vW, vH)
        gfx.DrawString(vTitulo, vFonteTitulo, XBrushes.Black, New XRect(vX + 2, vY + 1, vW - 4, 7), XStringFormats.TopLeft)
        Dim vYL As Double = vY + 9
        For Each vLinha As String In Quebra_Texto(gfx, vValor, vFonteValor, vW - 4)
            If vYL + vFonteValor.Height > vY + vH + 1 Then Exit For
            gfx.DrawString(vLinha, vFonteValor, XBrushes.Black, New XRect(vX + 2, vYL, vW - 4, vFonteValor.Height),
                           If(vDireita, XStringFormats.TopRight, XStringFormats.TopLeft))
            vYL += vFonteValor.Height
        Next
    End Sub

    ' Uma linha da tabela de itens; a descricao (coluna 1) quebra em varias linhas.
    Private Function Linha_Itens(ByVal gfx As XGraphics, ByVal vX As Double, ByVal vY As Double, ByVal vLarguras() As Double,
                                 ByVal vTextos() As String, ByVal vFonte As XFont) As Double
        ' The row height is the number of description lines (at least 1, even when empty) times
        ' the font height, plus 3. Every cell uses this height, so all borders in the row line up.
        ' Three lines give 3 × Height + 3.
        Dim vAltura As Double = vFonte.Height
        Dim vDescricao As List(Of String) = Quebra_Texto(gfx, vTextos(1), vFonte, vLarguras(1) - 4)
        Dim vH As Double = Math.Max(1, vDescricao.Count) * vAltura + 3
        Dim vXC As Double = vX
        For i As Integer = 0 To vLarguras.Length - 1
            gfx.DrawRectangle(XPens.Black, vXC, vY, vLarguras(i), vH)
            ' Only the description is drawn wrapped. The other columns print one line each:
            ' indexes 6 onward (the quantities and values) right-aligned, the earlier ones
            ' centred.
            If i = 1 Then
                For j As Integer = 0 To vDescricao.Count - 1
                    gfx.DrawString(vDescricao(j), vFonte, XBrushes.Black, New XRect(vXC + 2, vY + 1.5 + j * vAltura, vLarguras(i) - 4, vAltura), XStringFormats.TopLeft)
                Next
            Else
                gfx.DrawString(vTextos(i), vFonte, XBrushes.Black, New XRect(vXC + 1, vY + 1.5, vLarguras(i) - 2, vAltura),
                               If(i >= 6, XStringFormats.TopRight, XStringFormats.TopCenter))
            End If
            vXC += vLarguras(i)
        Next
        ' Returning the row's bottom lets the caller stack the next row directly below.
        Return vY + vH
    End Function

    ' Escreve o texto quebrado na largura vL e devolve o Y abaixo dele.
    Private Function Escreve(ByVal gfx As XGraphics, ByVal vTexto As String, ByVal vFonte As XFont, ByVal vX As Double, ByVal vY As Double,
                             ByVal vL As Double, ByVal vAlinha As XStringFormat) As Double
        ' Each wrapped line moves Y down by one font height. Nothing or blank text draws nothing
        ' and returns vY unchanged.
        For Each vLinha As String In Quebra_Texto(gfx, vTexto, vFonte, vL)
            gfx.DrawString(vLinha, vFonte, XBrushes.Black, New XRect(vX, vY, vL, vFonte.Height), vAlinha)
            vY += vFonte.Height
        Next
        Return vY
    End Function

    ' Descricao a esquerda e valor a direita na mesma linha.
    Private Function Escreve_Par(ByVal gfx As XGraphics, ByVal vDescricao As String, ByVal vValor As String, ByVal vFonte As XFont,
                                 ByVal vX As Double, ByVal vY As Double, ByVal vL As Double) As Double
        ' Both strings share the same full-width rectangle, left- and right-aligned, and Y
        ' advances by a single line.
        gfx.DrawString(vDescricao, vFonte, XBrushes.Black, New XRect(vX, vY, vL, vFonte.Height), XStringFormats.TopLeft)
        gfx.DrawString(vValor, vFonte, XBrushes.Black, New XRect(vX, vY, vL, vFonte.Height), XStringFormats.TopRight)
        Return vY + vFonte.Height
    End Function

    ''' <summary>
    ''' This draws a full-width separator and returns a Y 3 points below it.
    ''' </summary>
    Private Function Linha(ByVal gfx As XGraphics, ByVal vX As Double, ByVal vY As Double, ByVal vL As Double) As Double
        gfx.DrawLine(XPens.Black, vX, vY, vX + vL, vY)
        Return vY + 3
    End Function

    ' Quebra por palavras para caber em vLargura.
    Private Function Quebra_Texto(ByVal gfx As XGraphics, ByVal vTexto As String, ByVal vFonte As XFont, ByVal vLargura As Double) As List(Of String)
        Dim vLinhas As New List(Of String)
        ' Nothing, empty or all-space text gives an empty list, which callers treat as zero lines.
        If vTexto Is Nothing OrElse vTexto.Trim = "" Then Return vLinhas
        Dim vAtual As String = ""
        ' Words are split only on spaces, so a single word wider than vLargura stays whole on its
        ' own line.
        For Each vPalavra As String In vTexto.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' The first word of a line is always accepted because vAtual is empty, so no empty
            ' lines are produced.
            If vAtual <> "" AndAlso gfx.MeasureString(vAtual & " " & vPalavra, vFonte).Width > vLargura Then
                vLinhas.Add(vAtual)
                vAtual = vPalavra
            Else
                vAtual = If(vAtual = "", vPalavra, vAtual & " " & vPalavra)
            End If
        Next
        ' The last line is added after the loop. It is never empty, because the text had at least
        ' one non-space word.
        vLinhas.Add(vAtual)
        Return vLinhas
    End Function

    Private Function Carrega_Logo() As XImage
        ' There is no logo when the path is empty or the file is missing. Path_Local converts the
        ' path both for the existence check and for loading.
        If PathLogoCliente = "" OrElse File.Exists(Path_Local(PathLogoCliente)) = False Then Return Nothing
        Try
            Return XImage.FromFile(Path_Local(PathLogoCliente))
        Catch ex As Exception
            ' logo ilegivel: o documento sai sem ele
            Return Nothing
        End Try
    End Function

    ' O PDFsharp desta versao nao converte System.Drawing.Image: passa por PNG em memoria.
    Private Function Endereco_Emitente() As String
        ' The result has the form "rua, número [complemento] - bairro - município/UF - CEP cep".
        ' The complement and its space appear only when present.
        Dim vTexto As String = NFeEmitente.End_Rua & ", " & NFeEmitente.End_Numero
        If NFeEmitente.End_Complemento <> "" Then vTexto &= " " & NFeEmitente.End_Complemento
        Return vTexto & " - " & NFeEmitente.End_Bairro & " - " & NFeEmitente.Municipio & "/" & NFeEmitente.UF & " - CEP " & NFeEmitente.CEP
    End Function

    ' Chave em grupos de quatro digitos.
    Private Function Chave_Formatada() As String
        Dim vChave As String = ""
        ' The key is cut into 4-character groups, so a 44-digit key becomes 11 groups separated by
        ' spaces. The first group's leading space is trimmed, and an empty key returns "".
        For i As Integer = 0 To NFeIDE.ChaveDocumento.Length - 1 Step 4
            vChave &= " " & Mid(NFeIDE.ChaveDocumento, i + 1, 4)
        Next
        Return vChave.Trim
    End Function

    Private Function Data_Autorizacao() As String
        ' dhRecbto carries an offset, and .DateTime keeps the clock time as written without
        ' converting it. An absent date returns "".
        If varDataAutorizacao = "" Then Return ""
        Return Format(DateTimeOffset.Parse(varDataAutorizacao, Globalization.CultureInfo.InvariantCulture).DateTime, "dd/MM/yyyy HH:mm:ss")
    End Function

    ' Meio de pagamento (tPag) pela tabela do layout.
    Private Function Forma_Pagamento(ByVal vCodigo As String) As String
        ' Any code not listed, including an empty one, falls to "Outros".
        Select Case vCodigo
            Case "01" : Return "Dinheiro"
            Case "02" : Return "Cheque"
            Case "03" : Return "Cartão de Crédito"
            Case "04" : Return "Cartão de Débito"
            Case "05" : Return "Crédito Loja"
            Case "10" : Return "Vale Alimentação"
            Case "11" : Return "Vale Refeição"
            Case "12" : Return "Vale Presente"
            Case "13" : Return "Vale Combustível"
            Case "15" : Return "Boleto Bancário"
            Case "16" : Return "Depósito Bancário"
            Case "17" : Return "PIX"
            Case "18" : Return "Transferência"
            Case "19" : Return "Programa de Fidelidade"
            Case "90" : Return "Sem pagamento"
            Case Else : Return "Outros"
        End Select
    End Function

End Class
