' Imports one electronic invoice (NF-e) XML file into the MySQL sales tables: a header row in
' VendaC and one VendaI row per product, all through the shared ADOCom connection. Processa_XML
' loads the file, works out whether the document is wrapped in nfeProc, reads the ide, dest and
' total groups, then finds or creates the header and saves it before walking the det elements in
' order. Procura_Cliente turns the recipient's CPF or CNPJ into a client code for that header.
' Text in f_Sobre.lblPadraoBD picks between two column layouts in several places, and LblStatus is
' refreshed with DoEvents so the form keeps repainting during long imports.
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    Private Sub Processa_XML(varArquivoXML As String)

        ' Any path containing this text is skipped before anything is read or written.
        If InStr(varArquivoXML, "011101.xml") Then
            Exit Sub
        End If
        Me.LblStatus.Text = varArquivoXML
        Application.DoEvents()

        Dim xmlDoc As New XmlDocument
        Dim ns As New XmlNamespaceManager(xmlDoc.NameTable)
        ns.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Dim xmlNode As XmlNode
        Dim patchNotas As String

        Dim patchSave As String
        patchSave = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' A non-empty setting means the argument is loaded as given; otherwise it is a file name
        ' under the migrate folder's Arquivos\XML subfolder.
        If patchSave <> "" Then
            xmlDoc.Load(varArquivoXML)
        Else
            xmlDoc.Load(varVGPastaMigrate & "Arquivos\XML\" & varArquivoXML)
        End If
        ' patchNotas becomes the prefix of every later XPath: it is tried first as the nfeProc
        ' envelope and emptied when the NFe element is the root itself. If neither path matches,
        ' xmlNode stays Nothing and the next read raises an exception.
        patchNotas = "nfe:nfeProc/"
        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:ide", ns)

        If xmlNode Is Nothing Then
            patchNotas = ""
            xmlNode = xmlDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", ns)
        End If

        Dim varVG_NumeroNota As String
        Dim varVG_Serie As String
        Dim varVG_DataEmissao As String
        Dim varTipoNotaEntradaSaida As String


        ' Reads nNF and serie under ide by element name, so their position does not matter.
        varVG_NumeroNota = xmlNode.SelectSingleNode("nfe:nNF", ns).InnerText
        varVG_Serie = xmlNode.SelectSingleNode("nfe:serie", ns).InnerText

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", ns)
        varVG_DataEmissao = xmlNode.InnerText

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpNF", ns)
        varTipoNotaEntradaSaida = xmlNode.InnerText

        If varTipoNotaEntradaSaida = "0" Then
        End If

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe", ns)
        Dim varChNFe As String
        ' Takes the access key by attribute name on infNFe, so the attribute order does not matter.
        varChNFe = xmlNode.Attributes("Id").Value

        Me.LblStatus.Text = varVG_NumeroNota & "  -  " & varArquivoXML
        Application.DoEvents()

        ' The late-bound multiply turns the text into a number, dropping leading zeros before
        ' padding to six digits: "0001234" becomes "001234", while numbers longer than six digits
        ' stay whole.
        varVG_NumeroNota = Format((varVG_NumeroNota * 1), "000000")
        If (varVG_NumeroNota * 1) = 42 Then
            Beep()
        End If
        Dim tipoVenda As String = ""

        Dim SQL As String
        ' The header is matched on the padded number first; the fallback matches on emission date
        ' and total among rows that have no invoice number yet, and only if both fail is a new row
        ' added and Novo set, which later allows missing items to be inserted.
        SQL = "Select * from VendaC Where N_NFe = @N_NFe;"
        Dim da As New MySqlDataAdapter(SQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@N_NFe", varVG_NumeroNota)
        Dim dt As New DataTable
        Dim cb As New MySqlCommandBuilder(da)
        da.Fill(dt)

        Dim Novo As Boolean = False
        Dim tr As DataRow
        If dt.Rows.Count > 0 Then
            tr = dt.Rows.Item(0)
        Else
            Dim vVG_Total As String = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", ns).InnerText

            SQL = "Select * from VendaC Where DataIND = @DataIND and TotalVenda = @TotalVenda and N_NFe is null  ;"
            da = New MySqlDataAdapter(SQL, ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@DataIND", Format(CDate(LeftPN(varVG_DataEmissao, 10)), "yyyyMMdd"))
            da.SelectCommand.Parameters.AddWithValue("@TotalVenda", vVG_Total)
            ' The same DataTable is refilled, and the command builder is rebuilt on the new
            ' adapter so the later Update writes through whichever query actually produced the
            ' row.
            dt.Clear()
            cb = New MySqlCommandBuilder(da)
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                tr = dt.Rows.Item(0)
            Else
                tr = dt.NewRow
                dt.Rows.Add(tr)

                tr.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                tr.Item("Cabin_Loja") = "000001"
                Novo = True
            End If
        End If

        'New Gera ID Chave 09-02-2018
        Static vMyGeraID As New Random
        Dim varId_Chave As String
        ' The key is yyMMdd, HHmmss, the millisecond and Random.Next(0, 999) (0–998), both padded
        ' to three digits, so it is always 18 characters.
        varId_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(vMyGeraID.Next(0, 999), "000")
        '------------------------------------
        tr.Item("Id_Chave") = varId_Chave

        '-----------------------NOVO
        tr.Item("CodigoLoja") = varVG_Empresa.CodigoLoja

        tr.Item("Situacao") = "1"
        tr.Item("SituacaoNF") = "00"
        tr.Item("CodigoTipoVenda") = "999"

        Dim varCNPJ_CPF As String
        Dim varNomeCliente As String
        Dim varData As String

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", ns)
        If xmlNode Is Nothing Then
            xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", ns)
        End If
        varCNPJ_CPF = xmlNode.InnerText

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", ns)
        varNomeCliente = xmlNode.InnerText

        tr.Item("CodigoCliente") = Procura_Cliente(varCNPJ_CPF)
        tr.Item("NomeCliente") = varNomeCliente

        'o trecho abaixo altera no dia 12/02/2016
        varData = LeftPN(varVG_DataEmissao, 10)
        ' Only the first ten characters of this text are used below, so the time part appended
        ' here never reaches Data.
        varData = Format(CDate(varData), "dd/MM/yyyy") & " - " & Mid(varVG_DataEmissao, 12, 8)

        ' With the "nfe" layout the Data column is not written at all; DataIND is written for both
        ' layouts.
        If f_Sobre.lblPadraoBD.Text <> "nfe" Then
            tr.Item("Data") = Format(CDate(LeftPN(varData, 10)), "yyyy-MM-dd")
        End If

        varData = LeftPN(varVG_DataEmissao, 10)
        tr.Item("DataIND") = Format(CDate(LeftPN(varData, 10)), "yyyyMMdd")

        ' Characters 12 to 19 of dhEmi are the hh:mm:ss that follow the 'T' in the NF-e date-time
        ' format.
        tr.Item("HoraTXT") = Mid(varVG_DataEmissao, 12, 8)
        tr.Item("N_NFe") = varVG_NumeroNota

        ' The hyphen is inserted only once, after the "NFe" prefix, so "NFe3519..." is stored as
        ' "NFe-3519..."; a key that already holds a hyphen is kept as is.
        If InStr(varChNFe, "-") = 0 Then
            varChNFe = varChNFe.Replace("NFe", "NFe-")
        End If
        tr.Item("N_ChaveNFe") = varChNFe

        tr.Item("Desconto") = "0"

        xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", ns)
        Dim varValorTotal As String
        varValorTotal = xmlNode.InnerText
        ' The XML always uses a dot for decimals and CDbl follows the current culture, so the dot
        ' is swapped for a comma first: "150.75" becomes "150,75" and reads as 150.75 under a
        ' comma-decimal culture.
        tr.Item("TotalVenda") = CDbl(Replace(varValorTotal, ".", ","))

        tr.Item("observacao") = ""
        'Grava Tabela Venda
        '********************
        cb.GetUpdateCommand()
        ' The header must be stored before BD_Id_Chave runs, because the value it returns for this
        ' key is what each item stores after "VDC-" in Id_Referencia and what the sale-type update
        ' matches against Id_Chave.
        da.Update(dt)


        'Grava tabela de itens
        Dim quantidadeProduto As Integer
        Dim tiRef As DataRow
        Dim varId_ChaveVendaI As String

        varId_ChaveVendaI = BD_Id_Chave("VendaC", varId_Chave)

        quantidadeProduto = 1
        ' XPath det positions start at 1, so quantidadeProduto is both the element index and the
        ' Item number stored; the loop ends at the first position without an xProd.
        Do While True
            'Descrição
            xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:xProd", ns)
            If xmlNode Is Nothing Then
                Exit Do
            End If
            Me.LblStatus.Text = xmlNode.InnerText
            Application.DoEvents()

            'Código do produto
            xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:cProd", ns)
            Dim varProduto As String
            varProduto = xmlNode.InnerText

            ' An item is matched by sale reference, product code and position, so the same product
            ' on two det lines gives two separate rows.
            SQL = "Select * from VendaI Where Id_Referencia = @Id_Referencia and CodigoProduto = @CodigoProduto and Item = @Item"
            da = New MySqlDataAdapter(SQL, ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & varId_ChaveVendaI)
            da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProduto)
            da.SelectCommand.Parameters.AddWithValue("@Item", CStr(quantidadeProduto))
            dt = New DataTable
            cb = New MySqlCommandBuilder(da)
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                tiRef = dt.Rows.Item(0)
            Else
                ' For a header that already existed, a missing item is only reported and skipped,
                ' never inserted. The counter must be advanced before Continue Do, or the same
                ' position would be read forever.
                If Novo = False Then
                    MsgBox("Erro ao localizar produto da nota fiscal : " & varVG_NumeroNota & vbNewLine & "Produto : " & varProduto, MsgBoxStyle.Information, "Aviso")
                    quantidadeProduto = quantidadeProduto + 1
                    Continue Do
                End If
                tiRef = dt.NewRow
                dt.Rows.Add(tiRef)

                'New Gera ID Chave 09-02-2018
                varId_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(vMyGeraID.Next(0, 999), "000")
                '------------------------------------
                tiRef.Item("Id_Chave") = varId_Chave

                tiRef.Item("Cabin_Loja") = "000001"
                tiRef.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

                tiRef.Item("Id_Referencia") = "VDC-" & varId_ChaveVendaI
                tiRef.Item("Item") = quantidadeProduto
                tiRef.Item("CodigoProduto") = varProduto

                'Quantidade
                xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:qCom", ns)
                tiRef.Item("Quantidade") = CDbl(Replace(xmlNode.InnerText, ".", ","))

                tiRef.Item("DescricaoComplemento") = ""
                tiRef.Item("TipoES") = "S"

                'Unidade
                xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:uCom", ns)

                If f_Sobre.lblPadraoBD.Text <> "nfe" Then
                    tiRef.Item("Unidade") = xmlNode.InnerText
                Else
                    tiRef.Item("Embalagem") = xmlNode.InnerText
                End If

                tiRef.Item("Tabela") = ""
                'Valor Unitario
                xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:vUnCom", ns)
                tiRef.Item("ValorUnitario") = CDbl(Replace(xmlNode.InnerText, ".", ","))

                tiRef.Item("PDesconto") = "0"
                tiRef.Item("Desconto") = "0"

                'SubTotal
                xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:vProd", ns)
                tiRef.Item("Subtotal") = CDbl(Replace(xmlNode.InnerText, ".", ","))

                xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:vDesc", ns)

                If Not IsNothing(xmlNode) Then
                    ' A positive discount is taken off the subtotal and the unit price is
                    ' recomputed from it: vProd 100.00, vDesc 10.00 and qCom 4 give Subtotal 90
                    ' and ValorUnitario 22.50.
                    Dim varVGDesc As Double = Replace(xmlNode.InnerText, ".", ",")
                    If (varVGDesc > 0) Then
                        tiRef.Item("Subtotal") = tiRef.Item("Subtotal") - varVGDesc
                        tiRef.Item("ValorUnitario") = Format(tiRef.Item("Subtotal") / tiRef.Item("Quantidade"), "0.00")
                    End If
                End If
            End If
            'CFOP
            xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:prod/nfe:CFOP", ns)
            tiRef.Item("CFOP") = xmlNode.InnerText


            'CST
            xmlNode = xmlDoc.SelectSingleNode(patchNotas & "nfe:NFe/nfe:infNFe/nfe:det[" & quantidadeProduto & "]/nfe:imposto/nfe:ICMS", ns)
            ' InnerText of the ICMS group joins the text of all its descendants, starting with
            ' orig and then CST or CSOSN, so the first three characters are kept; for orig "0" and
            ' CST "00" this gives "000".
            tiRef.Item("CST") = LeftPN(xmlNode.InnerText, 3)
            If xmlNode.InnerText.Length > 3 Then
                Beep()
            End If
            ' A failed save only beeps; the loop carries on with the next det position.
            Try
                cb.GetUpdateCommand()
                da.Update(dt)
            Catch ex As Exception
                Beep()
            End Try

            Dim varId_ItemVenda As String

            varId_ItemVenda = BD_Id_Chave("VendaI", varId_Chave)

            ' When more than one row matched, CFOP is copied to every row of this product in the
            ' same sale, not just the one just saved.
            If dt.Rows.Count > 1 Then
                Dim myItens As New MySqlCommand("Update VendaI Set CFOP = @CFOP Where Id_Referencia = @Id_Referencia and CodigoProduto = @CodigoProduto", ADOCom)
                myItens.Parameters.AddWithValue("@CFOP", tiRef.Item("CFOP").ToString)
                myItens.Parameters.AddWithValue("@Id_Referencia", "VDC-" & varId_ChaveVendaI)
                myItens.Parameters.AddWithValue("@CodigoProduto", varProduto)
                myItens.ExecuteNonQuery()
            End If

            ' Under the "nfe" layout only the first item's CFOP picks the sale type, matched
            ' against any of the four CFOP columns of tipovenda and taking the first row found;
            ' with no match the header keeps "999".
            If quantidadeProduto = 1 And f_Sobre.lblPadraoBD.Text = "nfe" Then
                Dim varSQL As String = "SELECT Codigo" &
                        " FROM tipovenda" &
                        " Where CodigoCFOP = @CFOP" &
                        " or CodigoCFOPST = @CFOP" &
                        " or CodigoICFOP = @CFOP " &
                        " or CodigoICFOPST = @CFOP "
                Dim da1 As New MySqlDataAdapter(varSQL, ADOCom)
                da1.SelectCommand.Parameters.AddWithValue("@CFOP", tiRef.Item("CFOP").ToString)
                Dim dt1 As New DataTable
                da1.Fill(dt1)

                If dt1.Rows.Count > 0 Then
                    tipoVenda = dt1.Rows(0).Item("Codigo").ToString
                    Dim myVenda As New MySqlCommand("Update VendaC Set CodigoTipoVenda = @CodigoTipoVenda Where Id_Chave = @Id_Chave", ADOCom)
                    myVenda.Parameters.AddWithValue("@CodigoTipoVenda", tipoVenda)
                    myVenda.Parameters.AddWithValue("@Id_Chave", varId_ChaveVendaI)
                    myVenda.ExecuteNonQuery()
                End If
            End If
            quantidadeProduto = quantidadeProduto + 1
        Loop
    End Sub

    ''' <summary>
    ''' Returns "999999" for an empty document or one with no matching client. Digits are counted
    ''' through Somente_Numero, but the mask is cut from the raw text with Mid, so the input is
    ''' expected to be bare digits.
    ''' </summary>
    Function Procura_Cliente(varCPF As String) As String
        Dim resultado As String
        resultado = "999999"
        If varCPF = "" Then
            '999999
        Else
            Dim varTX As String

            ' Eleven digits are masked as a CPF: "12345678901" becomes "123.456.789-01". The
            ' masked text still has eleven digits, so the CNPJ branch below cannot also fire.
            If Len(Somente_Numero(varCPF)) = 11 Then
                varTX = Mid(varCPF, 1, 3) & "."
                varTX = varTX & Mid(varCPF, 4, 3) & "."
                varTX = varTX & Mid(varCPF, 7, 3) & "-"
                varTX = varTX & Mid(varCPF, 10, 2)
                varCPF = varTX
            End If
            ' Fourteen digits are masked as a CNPJ: "12345678000199" becomes "12.345.678/0001-99".
            If Len(Somente_Numero(varCPF)) = 14 Then
                varTX = Mid(varCPF, 1, 2) & "."
                varTX = varTX & Mid(varCPF, 3, 3) & "."
                varTX = varTX & Mid(varCPF, 6, 3) & "/"
                varTX = varTX & Mid(varCPF, 9, 4) & "-"
                varTX = varTX & Mid(varCPF, 13, 2)
                varCPF = varTX
            End If

            ' Outside the "nfe" layout the dots of the mask are replaced by commas before lookup,
            ' so "123.456.789-01" is searched as "123,456,789-01".
            If f_Sobre.lblPadraoBD.Text <> "nfe" Then
                varCPF = varCPF.Replace(".", ",")
            End If

            Dim SQL As String = "Select Codigo from Clientes Where CPF = @CPF;"
            Dim da As New MySqlDataAdapter(SQL, ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@CPF", varCPF)
            Dim dt As New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                resultado = dt.Rows.Item(0).Item("Codigo").ToString
            End If
        End If
        Return resultado
    End Function

    Private Sub cmdTabCancelar_Click(sender As Object, e As EventArgs) Handles cmdTabCancelar.Click
        ' Returns the form to its first tab without touching any data.
        tab1.SelectedIndex = 0
    End Sub
End Class
