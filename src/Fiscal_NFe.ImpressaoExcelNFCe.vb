' Fills a receipt template workbook from an NFC-e XML file, then prints it or exports it to PDF.
' Imprime_XML_NFCe opens the template read-only in a hidden Excel instance and loads the XML,
' retrying if the load fails. It writes the access key, QR code, emitter, recipient, totals, items
' and payments into the first sheet. Some values come from the XML and others from the open sale
' and payment forms and the company record varVG_Empresa. Rows are inserted as content grows, so
' cells already filled move down with each insert, and the order of writes decides where later
' text lands.
Imports System.Xml

Partial Module Fiscal_NFe

    Public Sub Imprime_XML_NFCe(ByVal varPath As String, Optional ByVal varVisualizar As Boolean = False)

        ' Exits quietly when the XML file is missing, so no Excel instance is started for it.
        If Not IO.File.Exists(Path_Local(varPath)) Then Exit Sub

        f_Vendas_Add.LblStatus.Text = "impressão xml ... 1"
        ' DoEvents lets the status label repaint before the slow Excel start-up blocks the UI
        ' thread.
        Application.DoEvents()

        If varPath = "" Then Exit Sub

        'Carrega o dataset da XML
        Dim xcel As New Microsoft.Office.Interop.Excel.Application
        Dim xbook As Microsoft.Office.Interop.Excel.Workbook
        Dim xsheet As Microsoft.Office.Interop.Excel.Worksheet
        ' The Finally block closes the workbook without saving, quits Excel and releases the COM
        ' objects, even when a lookup or the print call throws.
        Try
        xcel.Visible = False
        ' The template is opened read-only and closed with Close(False), so the edits below never
        ' change NFCe.xlsx on disk.
        xbook = xcel.Workbooks.Open(App_Path() & "\docs\NFCe.xlsx", ReadOnly:=True)
        xsheet = xbook.Worksheets("sheet1")

        '>> Carrega o XML
        f_Vendas_Add.LblStatus.Text = "impressão xml ... 2"
        Application.DoEvents()
        ' Keeps the path in the module variable varPatchXML, which the load loop below reads.
        varPatchXML = varPath
        Dim xml As New Xml.XmlDocument
        Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(xml.NameTable)
        nsmgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        ' Identifica o namespace - versão/ambiente
        If True Then
            Dim No As XmlNode
            Dim NoInfNFe As XmlNode
            Dim NameSpace_Col As String = "nfe:nfeProc/"
            Dim Cont_col As Integer
            Dim Cont_col_col As Integer

            ' Tries the load up to six times (Count 0 to 5). A failure waits 500 ms and jumps to
            ' Proximo for the next try. Exit For stops the loop after the first load that
            ' succeeds.
            For Count As Integer = 0 To 5
                Try
                    xml.Load(varPatchXML)
                Catch ex As Exception
                    Application.DoEvents()
                    Threading.Thread.Sleep(500)
                    GoTo Proximo
                End Try
                Exit For
Proximo:
            Next

            ' Looks for the NFe under an nfeProc wrapper first. If it is absent, the prefix is
            ' cleared, so every later XPath built from NameSpace_Col addresses a bare NFe root
            ' instead.
            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:ide", nsmgr)
            If IsNothing(No) Then
                NameSpace_Col = ""
                No = xml.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", nsmgr)
            End If
            Cont_col_col = 1

            NoInfNFe = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe", nsmgr)
            ' Takes the first attribute of infNFe as the Id. If that attribute does not contain
            ' "nfe", it takes the second one instead. Removing "NFe" leaves the bare key digits.
            Dim varNumeroNFCe As String = NoInfNFe.Attributes.ItemOf(0).InnerText
            If InStr(LCase(varNumeroNFCe), "nfe") = 0 Then varNumeroNFCe = NoInfNFe.Attributes.ItemOf(1).InnerText
            varNumeroNFCe = varNumeroNFCe.Replace("NFe", "")
            Dim varChaveDeAcesso As String = ""
            ' Splits the key into 11 groups of 4 characters, each preceded by a space. Mid then
            ' drops the leading space, so 44 digits become 11 groups separated by single spaces,
            ' 54 characters in all.
            For x = 0 To 10
                varChaveDeAcesso = varChaveDeAcesso & " " & Mid(varNumeroNFCe, (x * 4) + 1, 4)
            Next
            varChaveDeAcesso = Mid(varChaveDeAcesso, 2, 100)
            xsheet.Cells(35, 2) = " " & varChaveDeAcesso

            Dim NoTpAmb As XmlNode = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpAmb", nsmgr)
            ' The QR payload uses the spaced key after Somente_Numero and the tpAmb value from
            ' ide. When tpAmb is absent, it falls back to "2".
            Dim varURL As String = "https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?&chNFe=" & Somente_Numero(varChaveDeAcesso) & "&nVersao=100&tpAmb=" & If(IsNothing(NoTpAmb), "2", NoTpAmb.InnerText)
            Dim BarcodeEncoder As New MessagingToolkit.QRCode.Codec.QRCodeEncoder
            Dim img As Bitmap = BarcodeEncoder.Encode(varURL)
            ' The QR bitmap goes through a file, because the picture is placed from a path by
            ' ExcelFindandReplacePicture, using the marker text QRCode.
            img.Save(Path_Local(App_Path() & "\NFCe-QRCode.jpg"))

            ExcelFindandReplacePicture(xsheet, "QRCode", App_Path() & "\NFCe-QRCode.jpg")

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:ide", nsmgr)
            If IsNothing(No) Then
                NameSpace_Col = ""
                No = xml.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", nsmgr)
            End If

            ' The ide child at position 2 is read by position; serie and nNF are read by name, so
            ' layout 4.00 (without indPag) reads the same.
            Dim varSerie As String = No.ChildNodes.Item(2).InnerText
            Dim varNumero As String = No.SelectSingleNode("nfe:serie", nsmgr).InnerText
            Dim varCCF As String = No.SelectSingleNode("nfe:nNF", nsmgr).InnerText
            ' Multiplying by 1 coerces nNF to a number before zero-padding, so "123" prints as
            ' "000123".
            varCCF = Format(varCCF * 1, "000000")

            xsheet.Cells(31, 6) = " " & varCCF
            xsheet.Cells(31, 9) = " " & varNumero
            ' The printed date and time are the current clock, not a date read from the XML.
            Dim varData As String = Format(Now, "dd/MM/yy") & " " & Format(Now, "HH:mm")
            xsheet.Cells(31, 13) = " " & varData

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhSaiEnt", nsmgr)
            If Not IsNothing(No) Then
                Dim varDataSaida As String = LeftPN(No.InnerText, 10)
            End If


            ' A logo returned by Mostra_Foto overwrites Logo_NFCe.JPG. The existence check that
            ' follows runs either way, so a logo saved on an earlier run is still placed when none
            ' is returned now.
            If Not IsNothing(Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "NFCe48C")) Then
                Dim Logo As New Bitmap(Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "NFCe48C"))
                Logo.Save(Path_Local(App_Path() & "\docs\Logo_NFCe.JPG"))
            End If
            If IO.File.Exists(Path_Local(App_Path() & "\docs\Logo_NFCe.JPG")) Then
                ' Places the logo at 2,2 with a size of 165 by 60 points, and raises row 8 to 65
                ' so the picture fits. Without a logo file, row 8 shows the trade name as text.
                xsheet.Shapes.AddPicture(App_Path() & "\docs\Logo_NFCe.JPG", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 2, 2, 165, 60)
                xsheet.Rows(8).RowHeight = 65
            Else
                xsheet.Cells(8, 2) = varVG_Empresa.NomeFantasia
            End If


            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:xNome", nsmgr)
            Dim varRazaoSocial As String = No.InnerText
            xsheet.Cells(9, 2) = " " & varRazaoSocial

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:IE", nsmgr)
            Dim varIE As String = No.InnerText

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:CNPJ", nsmgr)
            Dim varCNPJ As String = No.InnerText

            xsheet.Cells(10, 2) = "CNPJ : " & varCNPJ & "   IE : " & varIE

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:xLgr", nsmgr)
            Dim varLogradouro As String = No.InnerText

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:nro", nsmgr)
            varLogradouro = varLogradouro & ", " & No.InnerText & " - Fone : " & LeftPN(varVG_Empresa.Telefone, 10)
            xsheet.Cells(11, 2) = " " & varLogradouro

            ' The city line comes from the company record, not from the XML address.
            varLogradouro = varVG_Empresa.CEP & "  " & varVG_Empresa.Municipio & " - " & varVG_Empresa.UF

            xsheet.Cells(12, 2) = " " & varLogradouro

            ' The recipient block is written only when dest/xNome exists. Each Rows(n).Insert
            ' pushes the template rows below it down, so the footer rows written later shift with
            ' it.
            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", nsmgr)
            If Not IsNothing(No) Then
                Dim varRazaoSocialDest As String = No.InnerText
                xsheet.Cells(37, 2) = " " & varRazaoSocialDest
                xsheet.Rows(38).Insert()

                ' A CNPJ is preferred. A CPF is printed only when no CNPJ node exists, and row 38
                ' stays blank when neither exists.
                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", nsmgr)
                If Not IsNothing(No) Then
                    Dim varCNPJDest As String = No.InnerText
                    xsheet.Cells(38, 2) = " CNPJ :" & " " & varCNPJDest
                Else
                    No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", nsmgr)
                    If Not IsNothing(No) Then
                        Dim varCNPJDest As String = No.InnerText
                        xsheet.Cells(38, 2) = " CPF :" & " " & varCNPJDest
                    End If
                End If

                xsheet.Rows(39).Insert()
                xsheet.Cells(39, 2) = " End.:" & " " & f_Vendas_Add.varTyCliente.Endereco & ", " & f_Vendas_Add.varTyCliente.End_Numero & " " & f_Vendas_Add.varTyCliente.End_Bairro

                ' Both credit lines are inserted at row 39, so each pushes the row below it down.
                ' The final order is "utilizado" on 39, "disponível" on 40 and the address on 41.
                If IsNumeric(f_Pagamentos.lblDisponivel.Text) Then
                    xsheet.Rows(39).Insert()
                    xsheet.Cells(39, 2) = "Créd. disponível : " & f_Pagamentos.lblDisponivel.Text
                    xsheet.Rows(39).Insert()
                    xsheet.Cells(39, 2) = "Créd. utilizado (até " & Format(Now.AddMonths(1), "dd/MM/yyyy") & ") : " & f_Pagamentos.lblCredUtilizado.Text
                End If

            End If

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", nsmgr)
            ' The XML uses a point as the decimal mark, and it is swapped for a comma before
            ' formatting. Rows 25 and 26 are hidden by default.
            Dim varVendaValor As String = FormatMoeda(No.InnerText.Replace(".", ","), "")
            xsheet.Cells(22, 18) = " " & varVendaValor
            xsheet.Rows(25).RowHeight = 0
            xsheet.Rows(26).RowHeight = 0

            If IsNumeric(f_Vendas_Add.txtDesconto.Text) Then
                If f_Vendas_Add.txtDesconto.Text * 1 > 0 Then
                    ' With a positive discount, row 22 shows the gross amount, row 25 the discount
                    ' and row 26 the net total, and the hidden rows are shown again at height 15.
                    ' For example, vNF 90.00 with a discount of 10 prints 100,00 / 10 / 90,00.
                    xsheet.Cells(22, 18) = " " & Format(varVendaValor * 1 + f_Vendas_Add.txtDesconto.Text * 1, "0.00")
                    xsheet.Rows(25).RowHeight = 15
                    xsheet.Cells(25, 18) = " " & f_Vendas_Add.txtDesconto.Text
                    xsheet.Rows(26).RowHeight = 15
                    xsheet.Cells(26, 18) = " " & varVendaValor
                End If
            End If

            xsheet.Cells(49, 6) = " " & f_Principal.lblUsuarioCod.Text & "-" & f_Principal.lblUsuarioNome.Text

            If f_Vendas_Add.cboVendedor.Visible And InStr(f_Vendas_Add.cboVendedor.Text, "◘") <> 0 Then
                ' Prints the seller text before the "◘" separator. It runs only when the seller
                ' combo is visible and its text contains that separator, so InStr never returns 0
                ' inside Mid.
                xsheet.Cells(50, 2) = "Vend.:" & " " & Trim(Mid(f_Vendas_Add.cboVendedor.Text, 1, InStr(f_Vendas_Add.cboVendedor.Text, "◘") - 1))
            End If

            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vDesc", nsmgr)
            Dim varVendaValorDesc As String = FormatMoeda(No.InnerText.Replace(".", ","), "")


            ' Prints infCpl in up to five 30-character slices on rows 51 to 55, so any text beyond
            ' 150 characters is not printed. This replaces the vDesc value read just above.
            No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:infAdic/nfe:infCpl", nsmgr)
            If Not IsNothing(No) Then
                varVendaValorDesc = No.InnerText
                xsheet.Cells(51, 2) = Mid(varVendaValorDesc, 1, 30)
                xsheet.Cells(51, 18) = "'"
                varVendaValorDesc = Mid(varVendaValorDesc, 31, 999)
                xsheet.Cells(52, 2) = Mid(varVendaValorDesc, 1, 30)
                xsheet.Cells(52, 18) = "'"
                varVendaValorDesc = Mid(varVendaValorDesc, 31, 999)
                xsheet.Cells(53, 2) = Mid(varVendaValorDesc, 1, 30)
                xsheet.Cells(53, 18) = "'"
                varVendaValorDesc = Mid(varVendaValorDesc, 31, 999)
                xsheet.Cells(54, 2) = Mid(varVendaValorDesc, 1, 30)
                xsheet.Cells(54, 18) = "'"
                varVendaValorDesc = Mid(varVendaValorDesc, 31, 999)
                xsheet.Cells(55, 2) = Mid(varVendaValorDesc, 1, 30)
                xsheet.Cells(55, 18) = "'"
                varVendaValorDesc = Mid(varVendaValorDesc, 31, 999)
            End If


            ' Items start at row 21. Each step inserts a blank row at Cont_col and writes into
            ' Cont_col - 1, which always keeps one blank row ahead. The first item line lands on
            ' row 20 and Cont_col becomes 22.
            Cont_col = 21
            Do While True
                ' det[] is 1-based in XPath. The loop ends at the first index with no prod/xProd.
                ' It then writes the item count (index minus 1) in column 18 and a dashed line in
                ' the last blank row.
                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:xProd", nsmgr)
                If IsNothing(No) Then
                    xsheet.Cells(Cont_col, 18) = " " & CStr(Cont_col_col - 1)
                    xsheet.Cells(Cont_col - 1, 2) = "'---------------------------------------------------------------------"
                    Exit Do
                End If

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:cProd", nsmgr)
                Dim varProduto As String = No.InnerText

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:xProd", nsmgr)
                Dim varProdutoDescricao As String = No.InnerText

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:qCom", nsmgr)
                Dim varQtde As String = No.InnerText
                ' After the point is swapped for a comma, multiplying by 1 turns the quantity into
                ' a number and drops trailing zeros. For example, "2.0000" prints as "2" under a
                ' culture whose decimal mark is a comma.
                varQtde = Replace(varQtde, ".", ",") * 1

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:uCom", nsmgr)
                Dim varUnid As String = No.InnerText

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:vUnCom", nsmgr)
                Dim varVunitario As String = No.InnerText
                varVunitario = Format(Replace(varVunitario, ".", ",") * 1, "0.00")

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:vProd", nsmgr)
                Dim varValor As String = No.InnerText
                varValor = Format(Replace(varValor, ".", ",") * 1, "0.00")

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:NCM", nsmgr)
                Dim varNCM As String = No.InnerText

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:prod/nfe:CFOP", nsmgr)
                Dim varCFOP As String = No.InnerText

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:infAdProd", nsmgr)
                Dim varInfAdicProd As String
                If Not IsNothing(No) Then
                    varInfAdicProd = No.InnerText
                Else : varInfAdicProd = ""
                End If

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:det[" & Cont_col_col & "]/nfe:imposto/nfe:ICMS", nsmgr)
                ' The name of the first child of ICMS decides the group. For an ICMSSN name,
                ' InnerText starts with orig plus the 3-digit CSOSN, so 4 characters are kept (for
                ' example "0102"). Otherwise orig plus a 2-digit CST gives 3 characters (for
                ' example "000").
                Dim varCST As String = No.ChildNodes(0).Name
                If UCase(LeftPN(varCST, 6)) = "ICMSSN" Then
                    varCST = "SN"
                Else
                    varCST = "EG"
                End If

                If varCST = "EG" Then
                    varCST = LeftPN(No.InnerText, 3)
                Else
                    varCST = LeftPN(No.InnerText, 4)
                End If

                ' The VendaNFCeDescricao setting "0" prints the whole description in one cell. Any
                ' other value wraps it at 30 characters, one inserted row per slice, so a
                ' 70-character description uses three rows (30, 30, 10).
                If Config_VeltaTia("VendaNFCeDescricao", "0", False, False, varVG_Empresa.CodigoLoja, "") = "0" Then
                    xsheet.Rows(Cont_col).Insert()
                    xsheet.Cells(Cont_col - 1, 2) = " " & varProduto
                    xsheet.Cells(Cont_col - 1, 5) = " " & varProdutoDescricao
                    xsheet.Cells(Cont_col - 1, 19) = "'"
                    Cont_col += 1
                Else
                    xsheet.Rows(Cont_col).Insert()
                    xsheet.Cells(Cont_col - 1, 2) = " " & varProduto
                    xsheet.Cells(Cont_col - 1, 5) = " " & Mid(varProdutoDescricao, 1, 30)
                    xsheet.Cells(Cont_col - 1, 19) = "'"
                    Cont_col += 1
                    varProdutoDescricao = Mid(varProdutoDescricao, 31, 999)
                    Do Until varProdutoDescricao = ""
                        xsheet.Rows(Cont_col).Insert()
                        xsheet.Cells(Cont_col - 1, 5) = " " & Mid(varProdutoDescricao, 1, 30)
                        xsheet.Cells(Cont_col - 1, 19) = "'"
                        Cont_col += 1
                        varProdutoDescricao = Mid(varProdutoDescricao, 31, 999)
                    Loop
                End If


                If varInfAdicProd <> "" Then
                    xsheet.Rows(Cont_col).Insert()
                    xsheet.Cells(Cont_col - 1, 2) = " " & varInfAdicProd
                    Cont_col += 1
                End If

                ' Each item ends with a row holding the unit, quantity, unit price and line total.
                xsheet.Rows(Cont_col).Insert()
                xsheet.Cells(Cont_col - 1, 2) = " " & varUnid
                xsheet.Cells(Cont_col - 1, 7) = " " & varQtde
                xsheet.Cells(Cont_col - 1, 14) = " " & varVunitario
                xsheet.Cells(Cont_col - 1, 18) = " " & varValor
                Cont_col += 1
                Cont_col_col += 1
            Loop


            ' Skips the 8 template rows between the item block and the payment block before
            ' payment rows are inserted.
            Cont_col += 8
            Cont_col_col = 1
            Do While True
                ' Payment entries use 1-based pag[] indexes. tPag "01" and "03" map to the labels
                ' shown, and any other code prints "Outros".
                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:pag[" & Cont_col_col & "]/nfe:tPag", nsmgr)
                If IsNothing(No) Then
                    ' A non-numeric change label is reset to "0,00" on the form itself. A change
                    ' row is added only when the amount is above zero.
                    If Not IsNumeric(f_Pagamentos.lblTroco.Text) Then f_Pagamentos.lblTroco.Text = "0,00"
                    If f_Pagamentos.lblTroco.Text * 1 > 0 Then
                        Dim varTrocoValor As String = f_Pagamentos.lblTroco.Text
                        xsheet.Rows(Cont_col).Insert()
                        xsheet.Cells(Cont_col - 1, 2) = "TROCO"
                        xsheet.Cells(Cont_col - 1, 18) = " " & varTrocoValor
                        Cont_col += 1
                    End If
                    ' After the last payment, the row above Cont_col is hidden with height 0 and
                    ' given the literal text shown.
                    xsheet.Rows(Cont_col - 1).RowHeight = 0
                    xsheet.Cells(Cont_col - 1, 2) = "AAAAAAAAAAAAA"
                    Exit Do
                End If
                xsheet.Rows(Cont_col).Insert()

                Dim varFPgto As String = "Outros"
                If No.InnerText = "01" Then varFPgto = "Dinheiro"
                If No.InnerText = "03" Then varFPgto = "Cartão"

                No = xml.SelectSingleNode(NameSpace_Col & "nfe:NFe/nfe:infNFe/nfe:pag[" & Cont_col_col & "]/nfe:vPag", nsmgr)
                Dim varPgtoValor As String = No.InnerText
                varPgtoValor = Format(Replace(varPgtoValor, ".", ",") * 1, "0.00")

                xsheet.Cells(Cont_col - 1, 2) = varFPgto
                xsheet.Cells(Cont_col - 1, 18) = " " & varPgtoValor
                Cont_col += 1
                Cont_col_col += 1
            Loop

        End If
        f_Vendas_Add.LblStatus.Text = "impressão xml ... 3"
        Application.DoEvents()
        TempoMilisec(500, True)
        If varVisualizar Then
            ' In preview mode, the sheet is exported to DocEmitidos.PDF in the temp folder. The
            ' export covers pages 1 to 99, ignores print areas and opens the file when done.
            ' Otherwise the sheet prints one collated copy on the default printer.
            xsheet.ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, IO.Path.Combine(IO.Path.GetTempPath(), "DocEmitidos.PDF"), Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, False, True, 1, 99, True)
        Else
            xsheet.PrintOut(, , 1, , , , True)
        End If
        f_Vendas_Add.LblStatus.Text = "impressão xml ... 4"
        Application.DoEvents()
        Finally
        ' xbook and xsheet are still Nothing if Open or the sheet lookup failed, so they are
        ' closed and released only when they were set.
        If xbook IsNot Nothing Then xbook.Close(False)
        xcel.Quit()
        releaseObject(xcel)
        If xbook IsNot Nothing Then releaseObject(xbook)
        If xsheet IsNot Nothing Then releaseObject(xsheet)
        End Try

    End Sub

End Module
