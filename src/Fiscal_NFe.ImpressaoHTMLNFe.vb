' Writes an NFC-e cancellation event to an XML file, builds the 44-character access key with its
' check digit, and renders an NF-e XML into an HTML report from a template. Gera_Cancelamento_NFCe
' and DFe_Gera_Chave stand alone and share no state with the printer. Imprime_NFe_HTML reads
' company data from varVG_Empresa and sale data from open forms. It fills placeholder tags in the
' template one after another, then replaces the product and payment blocks with generated table
' rows. It writes the finished page next to the template.
Imports System.Xml
Imports System.Text
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.IO


Partial Module Fiscal_NFe


#Region "Evento"
    Public Function Gera_Cancelamento_NFCe(varCupomFical As String, varSerie As String, varChaveNFCe As String, varNProtocolo As String,
                                     Optional varJustificativa As String = "estou cancelando este documento para testes") As Boolean

        Dim varXD As String
        Dim varDHEvento As String

        ' The folder is created if absent; the empty Catch makes an existing folder, or any other
        ' MkDir error, silently ignored.
        Try : MkDir(Path_Local("C:\PNXML")) : Catch ex As Exception : End Try

        ' The path is fixed, so each cancellation overwrites the previous file. Passing Nothing as
        ' the encoding makes the writer use UTF-8.
        Dim varxArquivo As New XmlTextWriter("C:\PNXML\NFe-Cancel.xml", Nothing)
        varxArquivo.WriteStartDocument()
        varxArquivo.Formatting = Formatting.Indented
        varxArquivo.WriteStartElement("EnvioEvento")

        varxArquivo.WriteElementString("ModeloDocumento", "NFCe")
        varxArquivo.WriteElementString("Versao", "4.00")
        varxArquivo.WriteElementString("ChaveParceiro", "<CHAVE_PARCEIRO>")

        ' The access key comes from the configuration store for the current store code. The local
        ' test branch below may replace it.
        varXD = BancoDados.Config_VeltaTia("NFe-ChaveAcesso", "", False, False, BancoDados.varVG_Empresa.CodigoLoja, "")

        If f_Sobre.LblModo.Text = "Testes" Then
        End If

        ' In local test mode the key and the company's CNPJ, state registration and CRT are
        ' overwritten in the shared varVG_Empresa. The change is not undone, so later code in the
        ' session sees these values too.
        If varVeltaTiaLocal = True Then
            varXD = "<CHAVE_ACESSO_TESTES>"
            varVG_Empresa.CNPJ = "11.222.333/0001-81"
            varVG_Empresa.InscricaoEstadual = "000/0000000"
            varVG_Empresa.CRT = "3"
        End If

        varxArquivo.WriteElementString("ChaveAcesso", varXD)


        varxArquivo.WriteStartElement("Evento")
        varxArquivo.WriteElementString("NtfCnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        varxArquivo.WriteElementString("NtfNumero", varCupomFical)
        varxArquivo.WriteElementString("NtfSerie", varSerie)

        ' The document key and, further down, the protocol are only written when non-blank, so
        ' callers may pass empty strings to omit them.
        If Trim(varChaveNFCe) <> "" Then varxArquivo.WriteElementString("DocChaAcesso", varChaveNFCe)

        ' tpAmb follows the same flag as the test credentials: 2 for local testing, 1 otherwise.
        If varVeltaTiaLocal = True Then
            varxArquivo.WriteElementString("tpAmb", "2")
        Else
            varxArquivo.WriteElementString("tpAmb", "1")
        End If

        ' Builds a local "yyyy-MM-ddTHH:mm:ss" stamp with no offset. The offset is sent separately
        ' in EveFusoHorario. The date and time come from two separate reads of the clock.
        varDHEvento = Format(Date.Now, "yyyy-MM-dd") & "T" & Format(TimeOfDay.AddMinutes(0), "HH:mm:ss")

        varxArquivo.WriteStartElement("EveInf")

        varxArquivo.WriteElementString("EveDh", varDHEvento)

        ' The offset is picked by comparing today with a fixed cutoff date. Any run after the
        ' cutoff always writes -03:00.
        If Date.Now > CDate("2019-02-16") Then
            varxArquivo.WriteElementString("EveFusoHorario", "-03:00")
        Else
            varxArquivo.WriteElementString("EveFusoHorario", "-02:00")
        End If

        varxArquivo.WriteElementString("EveTp", "110111")
        varxArquivo.WriteElementString("EvenSeq", "1")

        varxArquivo.WriteStartElement("Evedet")

        varxArquivo.WriteElementString("EveDesc", "Cancelamento")

        If Trim(varNProtocolo) <> "" Then varxArquivo.WriteElementString("EvenProt", varNProtocolo)

        ' The justification passes through ASCII_Puro before being written. The default text is
        ' used when the caller supplies none.
        varxArquivo.WriteElementString("EvexJust", ASCII_Puro(varJustificativa))

        ' End elements must close in reverse order of opening: Evedet, EveInf, Evento, then the
        ' root. WriteFullEndElement forces an explicit closing tag on the root.
        varxArquivo.WriteEndElement() 'Evedet
        varxArquivo.WriteEndElement() 'EveInf
        varxArquivo.WriteEndElement() 'Evento
        varxArquivo.WriteFullEndElement() 'EnvioEvento
        varxArquivo.Close()

        ' True is returned whenever the file is written. Any I/O or XML failure throws out of the
        ' function instead of returning False.
        Return True

    End Function
#End Region


#Region "Chave de Acesso da NF-e e da NFC-e"
    ''' <summary>
    ''' Concatenates the key fields and appends a modulo-11 check digit. The concatenation must have
    ''' at least 43 digits: positions 1 to 43 are each read with Mid and CDbl, and an empty or
    ''' non-digit character makes CDbl throw.
    ''' </summary>
    Function DFe_Gera_Chave(varUF As String, varAAMM As String, varCNPJ As String,
                            varMod As String, varSerie As String, varNumeroNF As String,
                            varForma As String, varCodNF As String) As String
        Dim varX As String
        Dim varI, varS As Integer

        ' Series is zero-padded to 3 digits and the number to 9, so "1" becomes "001" and "123"
        ' becomes "000000123". Both must be numeric for CDbl.
        varSerie = Format(CDbl(varSerie) * 1, "000")
        varNumeroNF = Format(CDbl(varNumeroNF) * 1, "000000000")
        varCNPJ = Somente_Numero(varCNPJ)

        varX = varUF & varAAMM & varCNPJ & varMod & varSerie & varNumeroNF & varForma & varCodNF
        varS = 2
        varI = 0
        ' Weights run from the rightmost digit: position 43 gets 2, 42 gets 3, up to 36 with 9.
        ' Position 35 restarts at 2, and so on cyclically.
        For iP = 43 To 1 Step -1
            varI = varI + (CDbl(Mid(varX, iP, 1)) * varS)
            varS = varS + 1
            If varS > 9 Then varS = 2
        Next
        ' Repeated subtraction brings the sum to 1..11 rather than 0..10. For a sum of 130 it goes
        ' 130 → 20 → 9, giving 11 − 9 = 2. For 121 it stops at 11, giving 0. For 122 it stops at
        ' 1, giving 10, which becomes 0.
        Do While varI > 11
            varI = varI - 11
        Loop
        varI = 11 - varI
        If varI = 10 Then varI = 0
        Return varX & varI
    End Function
#End Region

    ''' <summary>
    ''' Only runs when varPath is non-empty. The XML at that path must contain dest, enderDest
    ''' (xLgr, nro, xBairro, xMun, UF, CEP) and complete det/prod and pag/vPag nodes, because those
    ''' are read without a Nothing check.
    ''' </summary>
    Public Sub Imprime_NFe_HTML(varPath As String, Optional varVisualizar As Boolean = False)
        ' Status text plus DoEvents lets the sales form repaint before the slower file and XML
        ' work starts.
        f_Vendas_Add.LblStatus.Text = "impressão h-xml ... 1" : Application.DoEvents()
        If varPath = "" Then Exit Sub

        Dim varArquivo As String
        Dim varArquivoImpresso As String
        varArquivo = App_Path() & "\Relatorios\Fiscal\NFe.html"
        varArquivoImpresso = App_Path() & "\Relatorios\Fiscal\Rel-NFe.html"

        ' The template and, later, the output are read and written with Encoding.Default, so both
        ' stay in the machine's ANSI code page.
        Dim varHTMLOriginal = IO.File.ReadAllText(varArquivo, System.Text.Encoding.Default)
        Dim varHTML = varHTMLOriginal
        Dim varGrd_HTML As String = ""

        ' The path is stored in the module-level varPatchXML, and the load loop below reads from
        ' that shared variable.
        varPatchXML = varPath

        Dim varXMLDOC As New XmlDocument
        ' With no resolver, external DTDs or entities referenced by the XML are not fetched during
        ' Load.
        varXMLDOC.XmlResolver = Nothing
        Dim varXMLnsm As New XmlNamespaceManager(varXMLDOC.NameTable)
        ' The prefix is required because XPath in XmlDocument does not match elements in a default
        ' namespace without one. Every query below uses "nfe:".
        varXMLnsm.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Dim varNode As XmlNode
        Dim varX, varCancelado As String
        Dim varI As Integer

        ' Tries the load up to six times with 500 ms pauses. If every attempt fails the document
        ' stays empty, and the Attributes access on varNodeSelec below throws.
        For varKKj = 0 To 5
            Try
                varXMLDOC.Load(varPatchXML)
                Exit For
            Catch ex As Exception
                Application.DoEvents()
                System.Threading.Thread.Sleep(500)
            End Try
        Next

        ' varX becomes the prefix for every later query. It keeps "nfe:nfeProc/" when the NFe is
        ' wrapped in a processing envelope and is empty when NFe is the root.
        varX = "nfe:nfeProc/"
        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:ide", varXMLnsm)
        If IsNothing(varNode) = True Then
            varX = ""
            varNode = varXMLDOC.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", varXMLnsm)
        End If

        varI = 1

        Dim varNodeSelec As XmlNode
        varNodeSelec = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe", varXMLnsm)
        Dim varIdNFe, varX5, varNF1, varSerie, varNF2, varDH As String
        ' Takes whichever of the first two attributes contains "nfe" in any case, then strips
        ' "NFe" to leave the numeric key. Only attributes 0 and 1 are checked.
        varIdNFe = varNodeSelec.Attributes(0).InnerText
        If InStr(LCase(varIdNFe), "nfe") = 0 Then
            varIdNFe = varNodeSelec.Attributes(1).InnerText
        End If
        varIdNFe = varIdNFe.Replace("NFe", "")

        varX5 = ""
        ' Splits the key into eleven 4-character groups with a leading space that Mid(…, 2, 100)
        ' then drops. A key starting "35201234…" becomes "3520 1234 …".
        For varI5 = 0 To 10
            varX5 = varX5 & " " & Mid(varIdNFe, varI5 * 4 + 1, 4)
            '0000 0000 0000 0000 0000 0000 0000 0000 0000 0000 
        Next : varX5 = Mid(varX5, 2, 100)

        Dim varLinkQRCode As String
        varLinkQRCode = "https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?&chNFe=" & Somente_Numero(varX5) & "&nVersao=100&tpAmb=1"


        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:ide", varXMLnsm)
        If IsNothing(varNode) = True Then
            varX = ""
            varNode = varXMLDOC.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", varXMLnsm)
        End If
        ' The ide child at position 2 is read by position, so it depends on the element order in
        ' the file; serie and nNF are read by name. Whitespace is not counted as nodes because the document does not preserve it.
        varNF1 = varNode.ChildNodes(2).InnerText
        varSerie = varNode.SelectSingleNode("nfe:serie", varXMLnsm).InnerText
        varNF2 = varNode.SelectSingleNode("nfe:nNF", varXMLnsm).InnerText
        ' The number is reformatted to six digits, so "87" prints as "000087"; longer numbers keep
        ' all their digits.
        varNF2 = Format(CDbl(varNF2) * 1, "000000")
        ' The printed emission time is the current clock, not a value taken from the XML.
        varDH = Format(Date.Now, "dd/MM/yy") & " " & Format(Date.Now, "HH:mm")

        ' Each placeholder substitution is assigned back to varHTML, so the tags accumulate into
        ' one page.
        varHTML = HTMLSetValue(varHTML, "#Empresa.Nome", varVG_Empresa.Nome)
        varHTML = HTMLSetValue(varHTML, "#Empresa.NomeFantasia", varVG_Empresa.NomeFantasia)
        varHTML = HTMLSetValue(varHTML, "#Empresa.Endereco", varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero)
        varHTML = HTMLSetValue(varHTML, "#Empresa.Municipio", varVG_Empresa.Municipio & " - " & varVG_Empresa.UF & " - " & varVG_Empresa.CEP)
        varHTML = HTMLSetValue(varHTML, "#Empresa.CNPJ", varVG_Empresa.CNPJ)
        varHTML = HTMLSetValue(varHTML, "#Empresa.IE", varVG_Empresa.InscricaoEstadual)
        varHTML = HTMLSetValue(varHTML, "#Empresa.Email", varVG_Empresa.E_mail)
        varHTML = HTMLSetValue(varHTML, "#Empresa.Telefone", varVG_Empresa.Telefone.Replace("··", "<br>"))

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:natOp", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#ide.natOp", varNode.InnerText)
        End If


        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhSaiEnt", varXMLnsm)
        If IsNothing(varNode) = False Then
            Dim varX2 As String
            varX2 = varNode.InnerText
            ' The first 10 characters are taken as the date and characters 12–19 as HH:mm:ss. This
            ' assumes the "yyyy-MM-ddTHH:mm:ss" shape, with the 'T' at position 11 skipped.
            varHTML = HTMLSetValue(varHTML, "#ide.dhSaiEnt.d", Format(CDate(Mid(varX2, 1, 10)), "dd/MM/yyyy"))
            varHTML = HTMLSetValue(varHTML, "#ide.dhSaiEnt.t", Mid(varX2, 12, 8))
        End If


        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe", varXMLnsm)
        If IsNothing(varNode) = False Then
            Dim varCodigoBarra As String
            varCodigoBarra = Somente_Numero(varIdNFe)

            If IsNumeric(Somente_Numero(varCodigoBarra)) = True Then
                ' Encodes the key's digits as Interleaved 2 of 5 at 400×50 and saves a BMP beside
                ' the template. That symbology needs an even digit count, which a 44-digit key
                ' meets.
                Dim Barcode As New BarcodeLib.Barcode()
                Barcode.Encode(BarcodeLib.TYPE.Interleaved2of5,
                           Somente_Numero(varCodigoBarra),
                           400, 50)
                Barcode.SaveImage(App_Path() & "\Relatorios\Fiscal\NFe-CBarras.bmp",
                              BarcodeLib.SaveTypes.BMP)

                TempoMilisec(100, True) : Application.DoEvents()
            End If
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", varXMLnsm)
        ' CPF is read after CNPJ, so CPF wins if both exist. If neither exists, varCancelado stays
        ' Nothing when substituted.
        If IsNothing(varNode) = False Then varCancelado = varNode.InnerText

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", varXMLnsm)
        If IsNothing(varNode) = False Then varCancelado = varNode.InnerText


        varHTML = HTMLSetValue(varHTML, "#dest.CPFCNPJ", varCancelado)


        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", varXMLnsm)
        varHTML = HTMLSetValue(varHTML, "#dest.xNome", varNode.InnerText)

        Dim varLogradouroCliente As String
        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:xLgr", varXMLnsm)
        varLogradouroCliente = varNode.InnerText

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:nro", varXMLnsm)
        ' Street and number are joined as "street, number" into one placeholder.
        varLogradouroCliente = varLogradouroCliente & ", " & varNode.InnerText

        varHTML = HTMLSetValue(varHTML, "#dest.enderDest.xLgr", varLogradouroCliente)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:xBairro", varXMLnsm)
        varHTML = HTMLSetValue(varHTML, "#dest.enderDest.xBairro", varNode.InnerText)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:xMun", varXMLnsm)
        varHTML = HTMLSetValue(varHTML, "#dest.enderDest.xMun", varNode.InnerText)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:UF", varXMLnsm)
        varHTML = HTMLSetValue(varHTML, "#dest.enderDest.UF", varNode.InnerText)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:CEP", varXMLnsm)
        varHTML = HTMLSetValue(varHTML, "#dest.enderDest.CEP", varNode.InnerText)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:fone", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#dest.enderDest.fone", varNode.InnerText)
        End If




        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBC", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vBC", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vICMS", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vICMS", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBCST", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vVCST", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vProd", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vProd", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vFrete", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vFrete", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vDesc", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vDesc", varNode.InnerText)
        End If

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#total.ICMSTot.vNF", varNode.InnerText)
        End If


        varHTML = HTMLSetValue(varHTML, "#NFe", varNF2)
        varHTML = HTMLSetValue(varHTML, "#Serie", varSerie)
        varHTML = HTMLSetValue(varHTML, "#DataEmissao", varDH)
        varHTML = HTMLSetValue(varHTML, "#ChaveAcesso", varX5)
        varHTML = HTMLSetValue(varHTML, "#operador", f_Principal.lblUsuarioNome.Text)
        varHTML = HTMLSetValue(varHTML, "#caixa", f_Vendas_Add.LblCaixa.Text)
        ' The seller shown is the combo text before the "◘" marker, trimmed; "Vendor A ◘ 7" prints
        ' "Vendor A". Without the marker the tag is cleared.
        If InStr(f_Vendas_Add.cboVendedor.Text, "◘") <> 0 Then
            varHTML = HTMLSetValue(varHTML, "#vendedor", Trim(Mid(f_Vendas_Add.cboVendedor.Text, 1,
                                                                  InStr(f_Vendas_Add.cboVendedor.Text, "◘") - 1)))

        Else
            varHTML = HTMLSetValue(varHTML, "#vendedor", "")
        End If


        ' Walks det[1], det[2], … with a 1-based XPath index until an item has no xProd. Each
        ' item's other prod fields are then read without Nothing checks.
        varI = 1
        Do While True

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:xProd", varXMLnsm)
            If varNode Is Nothing Then : Exit Do : End If

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:cProd", varXMLnsm)
            Dim varProduto_Codigo As String = varNode.InnerText

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:xProd", varXMLnsm)
            Dim varProduto_Nome As String = varNode.InnerText


            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:qCom", varXMLnsm)
            Dim varProduto_Qtde As String = varNode.InnerText
            ' Swapping "." for "," assumes a comma-decimal culture. Multiplying and storing back
            ' into a String drops trailing zeros, so "2.0000" prints as "2".
            varProduto_Qtde = (CDbl(Replace(varProduto_Qtde, ".", ",")) * 1)

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:uCom", varXMLnsm)
            Dim varProduto_Unidade As String = varNode.InnerText
            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:vUnCom", varXMLnsm)
            Dim varProduto_Valor_Unitario As String = varNode.InnerText
            ' Unit price and total are fixed to two decimals in the current culture, so "10.5000"
            ' prints "10,50".
            varProduto_Valor_Unitario = Format(CDbl(Replace(varProduto_Valor_Unitario, ".", ",")) * 1, "0.00")
            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:vProd", varXMLnsm)
            Dim varProduto_Valor_Total As String = varNode.InnerText
            varProduto_Valor_Total = Format(CDbl(Replace(varProduto_Valor_Total, ".", ",")) * 1, "0.00")

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:NCM", varXMLnsm)
            Dim varNCM As String = varNode.InnerText
            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:prod/nfe:CFOP", varXMLnsm)
            Dim varCFOP As String = varNode.InnerText

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]/nfe:infAdProd", varXMLnsm)
            Dim varObservacao As String
            If IsNothing(varNode) = False Then : varObservacao = varNode.InnerText : Else : varObservacao = "" : End If


            varGrd_HTML = varGrd_HTML & "<tr>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Codigo & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Nome & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varNCM & "</td>"
            ' These columns hold fixed literal text rather than values from the XML.
            varGrd_HTML = varGrd_HTML & "<td>" & "CST" & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varCFOP & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Unidade & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Qtde & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Valor_Unitario & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & varProduto_Valor_Total & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & "bicms" & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & "vicms" & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & "vipi" & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & "%icms" & "</td>"
            varGrd_HTML = varGrd_HTML & "<td>" & "%ipi" & "</td>"
            varGrd_HTML = varGrd_HTML & "</tr>"

            varI = varI + 1
        Loop

        ' The finished item rows replace the "(#produtos)" marker in a single Replace.
        varHTML = varHTML.Replace("(#produtos)", varGrd_HTML)

        Dim varPAG_Formas_pgto As String = ""
        varI = 1
        Do While True
            ' Payment groups are walked the same way. When none remain, a change row is added from
            ' the payment form's troco label, which is first reset to "0,00" if it is not numeric.
            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:pag[" & varI & "]/nfe:tPag", varXMLnsm)
            If varNode Is Nothing Then
                If IsNumeric(f_Pagamentos.lblTroco.Text) = False Then f_Pagamentos.lblTroco.Text = "0,00"
                If CDbl(f_Pagamentos.lblTroco.Text) * 1 > 0 Then
                    Dim varPAG_Troco As String
                    varPAG_Troco = f_Pagamentos.lblTroco.Text
                    varPAG_Formas_pgto = varPAG_Formas_pgto & "<tr><td align='left'>Troco</td>"
                    varPAG_Formas_pgto = varPAG_Formas_pgto & "<td align='right'>" & varPAG_Troco & "</td></tr>"
                End If

                Exit Do
            End If

            Dim varPAG_Forma As String = "Outros"
            ' Code "01" prints as cash and "03" as card; any other code prints "Outros".
            If varNode.InnerText = "01" Then varPAG_Forma = "Dinheiro"
            If varNode.InnerText = "03" Then varPAG_Forma = "Cartão"

            varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:pag[" & varI & "]/nfe:vPag", varXMLnsm)
            Dim varPAG_Valor As String
            varPAG_Valor = varNode.InnerText
            varPAG_Valor = Format(CDbl(Replace(varPAG_Valor, ".", ",")) * 1, "0.00")

            varPAG_Formas_pgto = varPAG_Formas_pgto & "<tr><td align='left'>" & varPAG_Forma & "</td>"
            varPAG_Formas_pgto = varPAG_Formas_pgto & "<td align='right'>" & varPAG_Valor & "</td></tr>"

            varI = varI + 1
        Loop
        varHTML = varHTML.Replace("(#pagamentos)", varPAG_Formas_pgto)

        varNode = varXMLDOC.SelectSingleNode(varX & "nfe:NFe/nfe:infNFe/nfe:infAdic/nfe:infCpl", varXMLnsm)
        If IsNothing(varNode) = False Then
            varHTML = HTMLSetValue(varHTML, "#observacao", varNode.InnerText)
        End If

        ' Written to Rel-NFe.html, leaving the NFe.html template unchanged for the next print. The
        ' file is not opened here, whatever varVisualizar is.
        File.WriteAllText(varArquivoImpresso, varHTML, System.Text.Encoding.Default)

        f_Vendas_Add.LblStatus.Text = "" : Application.DoEvents()

    End Sub


End Module
