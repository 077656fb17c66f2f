' Fills a read-only Excel template with data from an NFe XML file, then prints the sheet or
' exports it as a PDF. The XML is loaded with retries. The code then detects whether the invoice
' is wrapped in nfeProc and keeps that path prefix for every later query. It writes the header,
' issuer, recipient, totals and note cells, then puts up to 20 item rows on each sheet. When a
' sheet fills up, it is printed, a fresh copy of the template is opened, and control jumps back to
' DoNovoItem to rewrite the header and continue from the next item.
Imports System.IO
Imports BarcodeLib.Barcode
Imports PdfSharp
Imports PdfSharp.Pdf
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports BarcodeLib
Imports System.Security.Cryptography.X509Certificates
Imports Bunifu


Partial Module Fiscal_NFe

    ''' <summary>
    ''' When varVisualizar is True, the last sheet is exported as a PDF that Excel opens after
    ''' publishing; otherwise it is sent to the printer. PrintOut(1, 1, 1, ...) prints page 1 only,
    ''' one copy, collated.
    ''' </summary>
    Sub Imprime_XML_NFe(varPath As String, Optional varVisualizar As Boolean = False)
        'Abre o padrão Excel e receita que é emitido
        Dim excel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application()
        ' The Excel instance stays hidden; the Finally block quits and releases it.
        excel.Visible = False
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        ' Whatever stops the print (a missing tag, a read error), Excel is closed and released in
        ' the Finally below.
        Try
        ' The template is opened read-only and later closed with SaveChanges False, so the cells
        ' written here never change the file on disk.
        oWB = excel.Workbooks.Open(App_Path() & "\docs\NFe.xlsx", , True) 'seu arquivo -- relative path
        oSheet = oWB.Worksheets("sheet1")

        ' The path is stored in the module-level varPatchXML, and the load below reads from that
        ' field.
        varPatchXML = varPath

        Dim xmlToApplication As New Xml.XmlDocument
        Dim namespaceManager As New XmlNamespaceManager(xmlToApplication.NameTable)
        namespaceManager.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
        Dim strCamDefault As String
        Dim noeXML As Xml.XmlNode

        'Carrega o XML da NFe buscando com varios laços para evitar bloqueio de arq
        For nt As Integer = 0 To 5
            Try
                xmlToApplication.Load(varPatchXML)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next

        ' The wrapped form nfeProc/NFe is tried first. If ide is not found there, NFe is taken as
        ' the root and the prefix becomes empty, which every later query uses.
        strCamDefault = "nfe:nfeProc/"
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:ide", namespaceManager)
        If IsNothing(noeXML) Then
            strCamDefault = ""
            noeXML = xmlToApplication.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", namespaceManager)
        End If
        'Início - Impressão Principal ----------------------------

        Dim ivez As Integer = 1
        Dim nSoma As Integer = 0
' Jump target used after each full page. Everything from here on runs again against the newly
' opened sheet, with ivez reset to 1 and nSoma advanced by 20.
DoNovoItem:
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe", namespaceManager)
        ' infNFe carries the Id and versao attributes. Whichever of the first two contains "nfe"
        ' (case-insensitive) is taken as the Id, and its "NFe" prefix is stripped, leaving the
        ' digits of the key.
        Dim varChaveNFe As String = noeXML.Attributes(0).InnerText
        If InStr(LCase(varChaveNFe), "nfe") = 0 Then
            varChaveNFe = noeXML.Attributes(1).InnerText
        End If
        varChaveNFe = varChaveNFe.Replace("NFe", "")

        Dim strChave As String = ""
        ' The key is split into 11 blocks of 4 characters separated by spaces, so 44 digits give
        ' "dddd dddd ... dddd". Mid returns an empty string past the end, and the leading space is
        ' dropped by Mid(strChave, 2, 100).
        For nt As Integer = 0 To 10
            strChave = strChave & " " & Mid(varChaveNFe, nt * 4 + 1, 4)
        Next
        strChave = Mid(strChave, 2, 100)


        oSheet.Cells(12, 36) = " " & strChave


        'Impressão do códico de barra
        Dim b As New Barcode()
        ' The barcode is built from the spaced key after Somente_Numero, saved as a JPG under
        ' App_Path, and inserted at a fixed spot (left 320, top 68, 220×40 points). Each page
        ' overwrites the same image file.
        b.Encode(TYPE.CODE128B, Somente_Numero(strChave), 800, 150)
        b.SaveImage(App_Path() & "\NFe-codBar.jpg", SaveTypes.JPG)
        oSheet.Shapes.AddPicture(App_Path() & "\NFe-codBar.jpg", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 320, 68, 220, 40)
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:ide", namespaceManager)
        If IsNothing(noeXML) Then
            strCamDefault = ""
            noeXML = xmlToApplication.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", namespaceManager)
        End If

        ' The ide fields are read by child position (2, 4, 5, 6 in layout 4.00, which has no
        ' indPag), so this depends on the element order in the XML.
        Dim varNaturezaOperacao As String = noeXML.ChildNodes(2).InnerText  'Natureza da Operacao
        Dim varSerie As String = noeXML.ChildNodes(4).InnerText  'Serie
        Dim varNumeroNFe As String = noeXML.ChildNodes(5).InnerText  'NumeroNota
        ' The number is converted and zero-padded to nine digits, so "123" becomes "000000123".
        varNumeroNFe = Format(CDbl(varNumeroNFe) * 1, "000000000")
        oSheet.Cells(3, 54) = " " & varNumeroNFe
        oSheet.Cells(13, 29) = " " & varNumeroNFe
        oSheet.Cells(17, 2) = " " & varNaturezaOperacao
        Dim varDataEmissao As String = LeftPN(noeXML.ChildNodes(6).InnerText, 10) 'Data de Emissão
        oSheet.Cells(22, 50) = " " & varDataEmissao

        ' dhSaiEnt is optional, and its cell stays blank when the tag is absent.
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhSaiEnt", namespaceManager)
        If Not IsNothing(noeXML) Then
            Dim varDataSaida As String = LeftPN(noeXML.InnerText, 10) 'Data de Saída/Entrada
            oSheet.Cells(24, 50) = " " & varDataSaida
        End If


        'Dados do Emitente ----------------------------------
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:CNPJ", namespaceManager)
        ' Unlike dhSaiEnt and the recipient's CNPJ/CPF, the issuer and recipient tags are read
        ' with no Nothing check, so a missing tag throws here and ends the print through the
        ' Finally block.
        Dim varCnpjEmitente As String = noeXML.InnerText
        oSheet.Cells(19, 43) = " " & varCnpjEmitente

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:IE", namespaceManager)
        Dim varIEEmitente As String = noeXML.InnerText
        oSheet.Cells(19, 3) = " " & varIEEmitente

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:xNome", namespaceManager)
        Dim varRazaoSocial As String = noeXML.InnerText 'RazaoSocial
        oSheet.Cells(8, 3) = " " & varRazaoSocial

        ' Receipt stub text at the top of the template, naming the issuer.
        oSheet.Cells(2, 2) = " Recebemos de " & varRazaoSocial & " os produtose/ou serviços constantes desta nota fiscal eletrônica."

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:xLgr", namespaceManager)
        Dim varEnderoCompletoEmitente As String = noeXML.InnerText
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:nro", namespaceManager)
        varEnderoCompletoEmitente = varEnderoCompletoEmitente & " " & noeXML.InnerText
        oSheet.Cells(10, 15) = " " & varEnderoCompletoEmitente

        'Dados do Destinatario --------------------------------
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", namespaceManager)
        Dim varRazaoDestinatario As String = noeXML.InnerText
        oSheet.Cells(22, 2) = " " & varRazaoDestinatario
        oSheet.Cells(4, 27) = " " & varRazaoDestinatario
        oSheet.Cells(4, 35) = " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", namespaceManager)
        ' The recipient has a CNPJ, a CPF or, a foreign buyer, neither. The CPF is looked up only
        ' when no CNPJ exists.
        If Not IsNothing(noeXML) Then 'Buscar o CNPJ
            Dim varCNPJ_CPFDestinatario As String = noeXML.InnerText
            oSheet.Cells(22, 39) = " " & varCNPJ_CPFDestinatario
        Else
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", namespaceManager)
            If Not IsNothing(noeXML) Then
                Dim varCNPJ_CPFDestinatario As String = noeXML.InnerText 'buscar o CPF
                oSheet.Cells(22, 39) = " " & varCNPJ_CPFDestinatario
            End If

        End If

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:xLgr", namespaceManager)
        Dim varEnderoLogDestinatario As String = noeXML.InnerText
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:nro", namespaceManager)
        varEnderoLogDestinatario = varEnderoLogDestinatario & " " & noeXML.InnerText
        oSheet.Cells(24, 2) = " " & varEnderoLogDestinatario

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:enderDest/nfe:xMun", namespaceManager)
        Dim varMunDestinatario As String = noeXML.InnerText
        oSheet.Cells(26, 2) = " " & varMunDestinatario

        'Totalizadores -------------------------------------------------------------
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vProd", namespaceManager)
        ' XML amounts use "." as the decimal point; it is swapped for "," before FormatMoeda, so
        ' "1234.50" is passed as "1234,50", which matches a comma-decimal culture.
        Dim varTotal As String = FormatMoeda(noeXML.InnerText.Replace(".", ","))  'Buscar o Valor Total 
        oSheet.Cells(29, 58) = " " & varTotal

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", namespaceManager)
        Dim varTotalNF As String = FormatMoeda(noeXML.InnerText.Replace(".", ","))  'Buscar o Valor Total 
        oSheet.Cells(31, 58) = " " & varTotalNF
        oSheet.Cells(4, 46) = " " & varTotalNF & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBC", namespaceManager)
        Dim val As String = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(29, 10) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vICMS", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(29, 20) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBCST", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(29, 31) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vST", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(29, 43) = " " & val & " "
        'Frete

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vFrete", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(31, 9) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vSeg", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(31, 19) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vDesc", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(31, 27) = " " & val & " "

        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vOutro", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(31, 34) = " " & val & " "

        'Ipi
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vIPI", namespaceManager)
        val = FormatMoeda(noeXML.InnerText.Replace(".", ","))
        oSheet.Cells(31, 43) = " " & val & " "

        'Mensagem nota 
        noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:infAdic/nfe:infCpl", namespaceManager)
        ' The complementary information is cut into up to four 150-character lines in rows 68 to
        ' 71. A 320-character text fills rows 68 and 69 and puts 20 characters in row 70; anything
        ' past 600 characters is not shown.
        If Not IsNothing(noeXML) Then
            val = noeXML.InnerText
            oSheet.Cells(68, 3) = Mid(val, 1, 150)
            If val.Length > 150 Then oSheet.Cells(69, 3) = Mid(val, 151, 150)
            If val.Length > 300 Then oSheet.Cells(70, 3) = Mid(val, 301, 150)
            If val.Length > 450 Then oSheet.Cells(71, 3) = Mid(val, 451, 150)
        End If


        ' The item index in XPath is 1-based and equals nSoma + ivez; on the second page with ivez
        ' = 3 it reads det[23]. The loop stops at the first det without xProd.
        Do While True
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:xProd", namespaceManager)
            If noeXML Is Nothing Then Exit Do

            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:cProd", namespaceManager)
            Dim varItem As String = noeXML.InnerText
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:xProd", namespaceManager)
            Dim varDescricaoItem As String = noeXML.InnerText
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:qCom", namespaceManager)
            Dim varQuantidade As String = noeXML.InnerText
            ' "2.5000" becomes "2,5000", then the Double 2.5, which the implicit conversion back
            ' to String writes without trailing zeros.
            varQuantidade = CDbl(Replace(varQuantidade, ".", ",")) * 1
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:uCom", namespaceManager)
            Dim varUnidade As String = noeXML.InnerText
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:vUnCom", namespaceManager)
            Dim varValorUnitario As String = noeXML.InnerText
            ' "10.5" becomes 10.5 and is formatted with two decimals, giving "10,50" under a
            ' comma-decimal culture.
            varValorUnitario = Format(CDbl(Replace(varValorUnitario, ".", ",")) * 1, "0.00")

            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:vProd", namespaceManager)
            Dim varValorTotalItem As String = noeXML.InnerText
            varValorTotalItem = Format(CDbl(Replace(varValorTotalItem, ".", ",")) * 1, "0.00")

            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:NCM", namespaceManager)
            Dim varNcm As String = noeXML.InnerText
            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:prod/nfe:CFOP", namespaceManager)
            Dim varCfop As String = noeXML.InnerText

            noeXML = xmlToApplication.SelectSingleNode(strCamDefault & "nfe:NFe/nfe:infNFe/nfe:det[" & nSoma + ivez & "]/nfe:imposto/nfe:ICMS", namespaceManager)
            ' The name of the first child under ICMS tells the regime: elements starting with
            ' ICMSSN are Simples Nacional, and any other is the regular scheme.
            Dim varCST As String = noeXML.ChildNodes(0).Name
            If UCase(LeftPN(varCST, 6)) = "ICMSSN" Then
                varCST = "SN"
            Else
                varCST = "EG"
            End If
            ' In the standard layout, the ICMS group's InnerText starts with orig followed by CST
            ' (2 digits) or CSOSN (3 digits). So orig 0 with CST 00 gives "000", and orig 0 with
            ' CSOSN 102 gives "0102".
            If varCST = "EG" Then
                varCST = LeftPN(noeXML.InnerText, 3)
            Else
                varCST = LeftPN(noeXML.InnerText, 4)
            End If
            ' Item rows begin at row 41, so the 20 items per page use rows 41 to 60.
            oSheet.Cells(40 + ivez, 2) = " " & varItem  'Cod Item 
            oSheet.Cells(40 + ivez, 6) = varDescricaoItem  'Descrição Item 
            oSheet.Cells(40 + ivez, 24) = " " & varNcm  'NCM 
            oSheet.Cells(40 + ivez, 28) = " " & varCST  'varCST
            oSheet.Cells(40 + ivez, 30) = " " & varCfop  'CFOP 
            oSheet.Cells(40 + ivez, 32) = varUnidade  'Unidade
            oSheet.Cells(40 + ivez, 35) = " " & varQuantidade  'Quantidade 
            oSheet.Cells(40 + ivez, 39) = " " & varValorUnitario  'Valor Unitário 
            oSheet.Cells(40 + ivez, 44) = " " & varValorTotalItem  'Valor Total 
            ivez = ivez + 1
            ' After the 20th row, the page is printed and the workbook and Excel are closed and
            ' released. A fresh copy of the template is then opened so old item rows do not carry
            ' over, and the header, barcode and totals are written again after the jump. Pages
            ' printed here go to the printer even when varVisualizar is True.
            If ivez > 20 Then
                nSoma = nSoma + 20
                ivez = 1
                oSheet.PrintOut(1, 1, 1, , , , True)
                oWB.Close(False)
                excel.Quit()
                releaseObject(excel)
                releaseObject(oWB)
                releaseObject(oSheet)
                excel = New Microsoft.Office.Interop.Excel.Application()
                excel.Visible = False
                oWB = excel.Workbooks.Open(App_Path() & "\docs\NFe.xlsx", , True) 'seu arquivo -- relative path
                oSheet = oWB.Worksheets("sheet1")
                GoTo DoNovoItem
            End If

        Loop

        If varVisualizar = True Then
            ' The PDF goes to a fixed file in the root of C:, covers pages 1 to 99, ignores print
            ' areas, and leaves out document properties.
            oSheet.ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, "c:\DocEmitidos.PDF", Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
        Else
            oSheet.PrintOut(1, 1, 1, , , , True)
        End If
        Finally
        ' oWB and oSheet are still Nothing if opening the template failed, so they are only closed
        ' and released when they were set; Excel itself is always quit and released.
        If oWB IsNot Nothing Then oWB.Close(False)
        excel.Quit()
        releaseObject(excel)
        If oWB IsNot Nothing Then releaseObject(oWB)
        If oSheet IsNot Nothing Then releaseObject(oSheet)
        End Try

    End Sub


End Module
