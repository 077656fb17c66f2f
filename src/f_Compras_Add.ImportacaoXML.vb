' Fills the purchase-entry form from an NF-e XML file. Processa_XML loads the file, checks that it
' is an NF-e addressed to the company's CNPJ, and copies the header data into the form's controls:
' number, series, supplier, payment type, issue date and access key. The det items, in document
' order, become rows of grdProd. Each row is matched to an own product by supplier code and then
' by barcode, and gets values from the item's ICMS, ICMS-ST, IPI, PIS and COFINS groups. Each
' cobr/dup becomes a row of grdVencimentos, and Calcula_Total and Calcula_DifICMS run only after
' both grids are filled. Every grdProd write goes through CurrentRow, so the current cell is the
' state that links each item's steps.
Partial Public Class f_Compras_Add
    Inherits Form

    Private Sub Processa_XML(varArquivoXML As String)
        Dim varTagPIS As String

        ' A path containing this fixed name returns here, before the form is touched or the file
        ' is opened.
        If InStr(varArquivoXML, "011101.xml") <> 0 Then Exit Sub

        ' The Cancel button's click handler runs before anything is read, so it acts even when the
        ' file later turns out unreadable or not an NF-e.
        cmdCancelar.PerformClick()

        ' DoEvents lets the status label repaint while the import keeps the UI thread busy; the
        ' same is done before each item and duplicate below.
        LblStatus.Text = varArquivoXML
        Application.DoEvents()

        Dim varXML As New Xml.XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities the file may reference.
        varXML.XmlResolver = Nothing
        Dim varNamespaceManager As New Xml.XmlNamespaceManager(varXML.NameTable)
        ' NF-e elements live in this namespace, so every XPath below must use the nfe prefix bound
        ' here or it finds nothing.
        varNamespaceManager.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
        Dim xNode As Xml.XmlNode
        Dim varTag As String
        Dim Node1 As Xml.XmlNode
        Dim Node2 As Xml.XmlNode
        Dim varNotaFiscal As String
        Dim varSerieFiscal As String
        Dim varDataEmissao As String
        Dim varTipoNotaFiscalXML As String
        Dim varChaveNFe As String
        Dim varCnpjFornecedor As String
        Dim varNomeFornecedor As String
        Dim varValorTotalNotaFiscal As String
        Dim varSequenciaProduto As Integer
        Dim varDescricaoProduto As String
        Dim varCodigoFornecedor As String
        Dim varCodigoProduto As String
        Dim varTipoTributacao As String
        Dim varCST As String
        Dim varCSTCadastro As String
        Dim varCST1 As String
        Dim varCSTProd As String
        Dim varNumeroVencimento As String
        Dim varDataVencimento As Date
        Dim varValorVencimento As String

        ' A file that fails to parse shows a message and returns; the form has already been reset
        ' by the Cancel click above.
        Try
            varXML.Load(varArquivoXML)
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." & vbCrLf & "Solicite outro arquivo.", MsgBoxStyle.Information, "Arquivo corrompido")
            Exit Sub
        End Try

        ' An NF-e is either wrapped in an nfeProc root (authorised document) or starts at NFe;
        ' varTag holds the prefix that matched and is put in front of every later path.
        varTag = "nfe:nfeProc/"
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide", varNamespaceManager)
        If xNode Is Nothing Then
            varTag = ""
            xNode = varXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", varNamespaceManager)
        End If
        If xNode Is Nothing Then
            MsgBox("XML não reconhecido como Nota Fiscal Eletronica.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' The recipient check runs only when dest has a CNPJ element; a recipient identified some
        ' other way skips it. Digits-only comparison makes "12.345.678/0001-90" equal
        ' "12345678000190".
        Node1 = XML_SelectNode(varXML, "dest", 1)
        Node2 = XML_SelectNode(Node1, "CNPJ", 1)
        If Not IsNothing(Node2) Then
            If cFormat.Somente_Numero(Node2.InnerText, "") <> cFormat.Somente_Numero(vgEmpresaDados.CNPJ, "") Then
                MsgBox("O destinatário deste XML não confere com o cadastro da empresa." & vbCrLf & "CNPJ dest xml : " & Node2.InnerText, MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        End If

        varNotaFiscal = xNode.ChildNodes.Item(6).InnerText
        varSerieFiscal = xNode.ChildNodes.Item(5).InnerText
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:nNF", varNamespaceManager)
        varNotaFiscal = xNode.InnerText
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:serie", varNamespaceManager)
        varSerieFiscal = xNode.InnerText

        ' The invoice number comes from nNF and the series from serie, both looked up by name.
        txtNotaFiscal.Text = varNotaFiscal

        ' The first child of emit is taken as the supplier document and looked up through txtCPF.
        ' If lblCliente stays empty, the supplier is registered from this same file and looked up
        ' again, and LblAutoForn marks the automatic registration.
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:emit", varNamespaceManager)
        If Not IsNothing(xNode) Then
            varCnpjFornecedor = xNode.ChildNodes(0).InnerText
            txtCPF.Text = varCnpjFornecedor
            Procura_ClienteCNPJ()
            If lblCliente.Text = "" Then
                Auto_Cadastro_Fornecedor(varArquivoXML, False)
                varCnpjFornecedor = xNode.ChildNodes(0).InnerText
                txtCPF.Text = varCnpjFornecedor
                Procura_ClienteCNPJ()
                LblAutoForn.Visible = True
            End If
        End If

        'Procura Tipo de Nota Fiscal
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:indPag", varNamespaceManager)
        ' indPag is a digit string that VB converts to the combo index, so "0", "1" and "2" select
        ' the first, second and third entries; the combo must list them in that order.
        If Not IsNothing(xNode) Then cboTipoNF.SelectedIndex = xNode.InnerText

        ' Newer layouts carry the issue date and time in dhEmi, older ones only the date in dEmi;
        ' whichever exists is converted implicitly when assigned to the picker.
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", varNamespaceManager)
        If xNode Is Nothing Then
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dEmi", varNamespaceManager)
        End If
        varDataEmissao = xNode.InnerText
        cmdDataEmissao.Value = varDataEmissao

        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpNF", varNamespaceManager)
        varTipoNotaFiscalXML = xNode.InnerText
        If varTipoNotaFiscalXML = "0" Then
        End If

        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe", varNamespaceManager)
        ' The key is taken from the infNFe attribute whose text holds "nfe" but not "/nfe". If the
        ' first attribute is versao="4.00" or the namespace URI ending in /nfe, the second
        ' attribute (Id, e.g. "NFe3519…") is used instead.
        varChaveNFe = xNode.Attributes.Item(0).InnerText
        If InStr(LCase(varChaveNFe), "nfe") = 0 Or InStr(LCase(varChaveNFe), "/nfe") <> 0 Then
            varChaveNFe = xNode.Attributes.Item(1).InnerText
        End If
        LblChaveNFe.Text = varChaveNFe

        ' The status line shows the invoice number next to the file path while the items load.
        LblStatus.Text = varNotaFiscal & "  -  " & varArquivoXML
        Application.DoEvents()

        If varNotaFiscal = "002665" Then Beep()

        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", varNamespaceManager)
        If xNode Is Nothing Then
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", varNamespaceManager)
        End If
        varCnpjFornecedor = xNode.InnerText
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", varNamespaceManager)
        varNomeFornecedor = xNode.InnerText
        xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", varNamespaceManager)
        varValorTotalNotaFiscal = xNode.InnerText

        ' Items are read by 1-based position det[n], in document order. The loop ends at the first
        ' position without xProd. The edit the screen opened on the new row is undone first: under
        ' Mono, leaving it would turn the new row into a blank row between the items.
        If grdProd.IsCurrentCellInEditMode Then grdProd.CancelEdit() : grdProd.EndEdit()
        varSequenciaProduto = 1
        Do While True
            ' Each XPath uses det[n] with the same n for the whole item, so every value read in
            ' one pass of the loop belongs to one item.
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:xProd", varNamespaceManager)
            If xNode Is Nothing Then Exit Do
            LblStatus.Text = xNode.InnerText
            Application.DoEvents()

            varDescricaoProduto = xNode.InnerText
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:cProd", varNamespaceManager)
            varCodigoFornecedor = xNode.InnerText
            ' The supplier's own product code is translated to this system's code before the row
            ' is created; Procura_Produto then fills the row from that code.
            varCodigoProduto = Procura_Prod_Forn(varCodigoFornecedor)
            Dim varLinhaXML As Integer = grdProd.Rows.Add()
            ' This selects the row just added (by the index Add returns: the Mono grid does not move
            ' the current row down when a row is inserted above it). Every write below goes through
            ' CurrentRow, so the current row must not move until this item is finished.
            grdProd.CurrentCell = grdProd.Rows(varLinhaXML).Cells(1)
            ' Procura_Produto works on the current row, so CodigoProduto must be written before it
            ' runs. DescricaoXML and CodigoFornecedor keep the supplier's text and code whatever
            ' the match.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varCodigoProduto
            Procura_Produto()
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("DescricaoXML").Value = varDescricaoProduto
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoFornecedor").Value = varCodigoFornecedor
            grdProd.Refresh()

            ' An empty Descricao after the lookup means the supplier code matched no product. The
            ' cEAN barcode is tried next, and only a non-empty barcode triggers a second lookup.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:cEAN", varNamespaceManager)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = AFuncoes.Somente_Numero(xNode.InnerText)
                If xNode.InnerText <> "" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(xNode.InnerText)
                    Procura_Produto()
                End If
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                    xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:xProd", varNamespaceManager)
                    ' When neither code nor barcode matched, the XML description is shown in
                    ' firebrick italic so unregistered items stand out in the grid.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = xNode.InnerText
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.ForeColor = Color.Firebrick
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                End If
            End If

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:CFOP", varNamespaceManager)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CFOP").Value = xNode.InnerText

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:NCM", varNamespaceManager)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM_XML").Value = xNode.InnerText

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:qCom", varNamespaceManager)
            ' XML decimals use a point. Replacing it with a comma and multiplying by 1 converts
            ' the text using the current culture, so "12.50" becomes 12.5 only where the comma is
            ' the decimal separator. The same conversion is used for every amount below.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vUnCom", varNamespaceManager)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vProd", varNamespaceManager)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vDesc", varNamespaceManager)
            ' vDesc, vOutro and vFrete are optional in an item, so their cells are written only
            ' when the element exists and keep whatever they held otherwise.
            If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vProd", varNamespaceManager)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vOutro", varNamespaceManager)
            If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Despesa").Value = xNode.InnerText.Replace(".", ",") * 1

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:vFrete", varNamespaceManager)
            If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Frete").Value = xNode.InnerText.Replace(".", ",") * 1

            'ICMS
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS", varNamespaceManager)
            ' The first child of ICMS is the tax group element, e.g. ICMS00 or ICMSSN102. A name
            ' starting with ICMSSN marks a Simples Nacional item (SN); any other name is treated
            ' as the normal regime (EG).
            varTipoTributacao = xNode.ChildNodes.Item(0).Name
            If UCase(LeftPN(varTipoTributacao, 6)) = "ICMSSN" Then
                varTipoTributacao = "SN"
            Else
                varTipoTributacao = "EG"
            End If

            If varTipoTributacao = "EG" Then
                ' The ICMS element's InnerText joins its children's text, origin digit first. The
                ' leading 3 characters are origin plus CST ("0"+"00" gives "000"); for SN the
                ' leading 4 are origin plus CSOSN ("0"+"102" gives "0102").
                varCST = LeftPN(xNode.InnerText, 3)
            Else
                varCST = LeftPN(xNode.InnerText, 4)
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Value = varCST

            ' The full code, origin included, goes to CST_ICMS and is used for the description
            ' lookup; an empty description leaves CSTICMSDesc untouched.
            varCSTProd = Fiscal_NFe.Procura_CSTDesc(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").FormattedValue)
            If varCSTProd <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("CSTICMSDesc").Value = varCSTProd

            ' Mid from position 2 drops the origin digit: "000" becomes "00" and "0201" becomes
            ' "201". The cases below match these shortened codes and also name the XML group, e.g.
            ' ICMS00 or ICMSSN202.
            varCST = Mid(varCST, 2, 9)

            ' CSTs 00, 20 and 51 carry their own base, rate and value in the ICMS<CST> group.
            If varCST = "00" Or varCST = "20" Or varCST = "51" Then
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:vBC", varNamespaceManager)
                If Not IsNothing(xNode) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSNormal").Value = xNode.InnerText.Replace(".", ",") * 1
                    xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:pICMS", varNamespaceManager)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSNormal").Value = xNode.InnerText.Replace(".", ",") * 1
                    xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:vICMS", varNamespaceManager)
                    If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSNormal").Value = xNode.InnerText.Replace(".", ",") * 1
                Else
                    ' A missing base is reported with the item number and description, and the
                    ' three normal-ICMS cells are set to zero so the totals can still be computed.
                    MsgBox("CST " & varCST & " deveria conter base de cálculo e não foi informada na nota fiscal." & vbCrLf & "Item : " & varSequenciaProduto & " " & varDescricaoProduto, MsgBoxStyle.Critical, "Aviso de erro de informação")
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSNormal").Value = "0"
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSNormal").Value = "0"
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSNormal").Value = "0"
                End If
            End If

            ' CSTs 10, 30, 70 and 90 carry substitution (ST) values; each of the three fields is
            ' written only if present.
            If varCST = "10" Or varCST = "30" Or varCST = "70" Or varCST = "90" Then
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:vBCST", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSST").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:pICMSST", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSST").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:vICMSST", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varCST & "/nfe:vFCPST", varNamespaceManager)
                ' FCP-ST is added to the ST value already in the cell, so ValorICMSST holds both:
                ' 10,00 of vICMSST plus 2,00 of vFCPST shows 12,00.
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").FormattedValue * 1 + xNode.InnerText.Replace(".", ",") * 1
            End If

            If varCST = "201" Or varCST = "202" Or varCST = "203" Then
                varCST1 = varCST
                ' CSOSN 203 items are read from the ICMSSN202 group, since the NF-e layout uses
                ' that one group for both 202 and 203.
                If varCST1 = "203" Then varCST1 = "202"
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varCST1 & "/nfe:vBCST", varNamespaceManager)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSST").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varCST1 & "/nfe:pICMSST", varNamespaceManager)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSST").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varCST1 & "/nfe:vICMSST", varNamespaceManager)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = xNode.InnerText.Replace(".", ",") * 1
            End If

            ' A 3-character CST (origin plus two digits) means a normal-regime item. Its last two
            ' digits are compared with the CST in the product registration (CSTCadProd), and
            ' mismatches between taxed (00) and substitution (60 or 10) are shown in bold
            ' firebrick with a message.
            If Len(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").FormattedValue.ToString) = 3 Then
                If Len(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CSTCadProd").FormattedValue.ToString) = 3 Then
                    varCST1 = RigthPN(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").FormattedValue.ToString, 2)
                    varCSTCadastro = RigthPN(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CSTCadProd").FormattedValue.ToString, 2)
                    If varCST1 = "00" And varCSTCadastro = "60" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Style.ForeColor = Color.Firebrick
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
                        MsgBox("Mercadoria tributada no XML e substituição no cadastro." & vbCrLf & grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString, MsgBoxStyle.Information, "Aviso")
                    End If

                    If (varCST1 = "60" Or varCST1 = "10") And varCSTCadastro = "00" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Style.ForeColor = Color.Firebrick
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
                        MsgBox("Mercadoria substituição no XML e tributada no cadastro." & vbCrLf & grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString, MsgBoxStyle.Information, "Aviso")
                    End If
                End If
            End If

            'IPI
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:IPI", varNamespaceManager)
            ' Only the IPITrib group is read; an IPI element with any other child leaves PercIPI
            ' and ValorIPI as they were.
            If Not IsNothing(xNode) Then
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:IPI/nfe:IPITrib/nfe:pIPI", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercIPI").Value = xNode.InnerText.Replace(".", ",") * 1

                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:IPI/nfe:IPITrib/nfe:vIPI", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = xNode.InnerText.Replace(".", ",") * 1
            End If

            'PIS
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:PIS", varNamespaceManager)
            If Not IsNothing(xNode) Then
                ' The first child of PIS (e.g. PISAliq) gives both the CST and the group name used
                ' to reach vPIS; COFINS is resolved the same way from its own first child.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = xNode.ChildNodes.Item(0).Item("CST").InnerText
                varTagPIS = xNode.ChildNodes.Item(0).Name
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:PIS/nfe:" & varTagPIS & "/nfe:vPIS", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorPIS").Value = xNode.InnerText.Replace(".", ",") * 1

                ' COFINS is read inside the PIS branch, so an item without a PIS element gets no
                ' COFINS value either.
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:COFINS", varNamespaceManager)
                varTagPIS = xNode.ChildNodes.Item(0).Name
                xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:imposto/nfe:COFINS/nfe:" & varTagPIS & "/nfe:vCOFINS", varNamespaceManager)
                If Not IsNothing(xNode) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCofins").Value = xNode.InnerText.Replace(".", ",") * 1
                ' Procura_DescPIS runs after CST_PIS is set, still on this item's current row.
                Procura_DescPIS()
            End If

            'Para Aparecer Produto por Produto que foi inserido no Grid
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:det[" & varSequenciaProduto & "]/nfe:prod/nfe:CFOP", varNamespaceManager)

            ' Moving to the next det position; an item lacking xProd at this position ends the
            ' loop.
            varSequenciaProduto = varSequenciaProduto + 1

        Loop

        ' Previous due dates are cleared before the duplicates are read; an invoice without
        ' cobr/dup leaves the grid empty.
        grdVencimentos.Rows.Clear()
        varSequenciaProduto = 1
        Do While True
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:cobr/nfe:dup[" & varSequenciaProduto & "]", varNamespaceManager)
            If xNode Is Nothing Then Exit Do
            LblStatus.Text = xNode.InnerText
            Application.DoEvents()

            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:cobr/nfe:dup[" & varSequenciaProduto & "]/nfe:nDup", varNamespaceManager)
            ' These variables are declared outside the loop, so a dup that lacks nDup, dVenc or
            ' vDup reuses the value from the previous dup.
            If Not IsNothing(xNode) Then varNumeroVencimento = xNode.InnerText
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:cobr/nfe:dup[" & varSequenciaProduto & "]/nfe:dVenc", varNamespaceManager)
            If Not IsNothing(xNode) Then varDataVencimento = xNode.InnerText
            xNode = varXML.SelectSingleNode(varTag & "nfe:NFe/nfe:infNFe/nfe:cobr/nfe:dup[" & varSequenciaProduto & "]/nfe:vDup", varNamespaceManager)
            ' vDup is converted like the item amounts and stored back as text: "150.5" becomes
            ' 150,5, then "150,5" in the string.
            If Not IsNothing(xNode) Then varValorVencimento = xNode.InnerText.Replace(".", ",") * 1

            ' Each row gets an empty first column, the number, the date as dd/MM/yyyy and the
            ' value with two decimals, e.g. 150,5 shows as 150,50.
            grdVencimentos.Rows.Add("", varNumeroVencimento,
                    Format(varDataVencimento, "dd/MM/yyyy"), Format(varValorVencimento * 1, "0.00"))
            ' The check follows the Add, so at most 1000 due-date rows are added from one file.
            If varSequenciaProduto > 999 Then Exit Do
            varSequenciaProduto = varSequenciaProduto + 1
        Loop

        ' Totals and the ICMS difference are computed once, after both grids are complete, so they
        ' cover every imported item and due date.
        Calcula_Total(True)
        Calcula_DifICMS()

        ' Clearing the status label after a normal run; the early exits above return with the
        ' label still holding the file path.
        LblStatus.Text = ""

    End Sub

End Class
