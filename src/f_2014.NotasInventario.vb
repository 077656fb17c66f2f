Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    Private Sub PN_BotaoFlat35_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat35.Click
        Dim path As String = "C:\AdPM"

        Dim di As DirectoryInfo = New DirectoryInfo(Path_Local(path))

        Dim rgFiles As FileInfo() = di.GetFiles("*.xml")
        Dim fi As FileInfo
        ' Every note built below gets this same number, since nothing in the loop changes it.
        Dim varNumeroNota As Integer = 7659
        For Each fi In rgFiles

            ' A fresh NFe_VeltaTia is created on each pass, so the items and reference of one file
            ' do not carry over to the next file.
            Dim i_NotaFiscal As New NFe_VeltaTia

            i_NotaFiscal.NFeEmitente = BancoDados.varVG_Empresa
            Dim _NFeDestinatario As New NFeDestinatario

            Dim _NFeIDE As New NFeIDE

            i_NotaFiscal.NFeIDE.NumeroNFe = varNumeroNota
            i_NotaFiscal.Conector.ChaveMigrateComunicacao = "YOUR_MIGRATE_KEY"
            i_NotaFiscal.NFeIDE.Referencia_TipoDoc = "NFCe"
            ' The reference number is derived from the file's full path, folder included, through
            ' Somente_Numero, rather than from the XML contents.
            i_NotaFiscal.NFeIDE.Referencia_Numero = AFuncoes.Somente_Numero(fi.FullName)
            i_NotaFiscal.NFeIDE.NaturezaOp = "999 - Estorno de NF-e não cancelada no prazo legal"
            i_NotaFiscal.NFeIDE.InformacoesComplementares = "Estorno por envio em duplicidade."
            i_NotaFiscal.NFeIDE.IndPagamento = "0"
            i_NotaFiscal.NFeIDE.TipoES = "E"
            i_NotaFiscal.NFeIDE.FinalidadeNFe = "4"
            i_NotaFiscal.NFeIDE.DataHoraEmissao = Date.Now


            ' The recipient is the company itself. Its CNPJ goes into the CPF field, and the
            ' address fields are copied one to one from the same company record.
            _NFeDestinatario.CPF = BancoDados.varVG_Empresa.CNPJ
            _NFeDestinatario.Nome = BancoDados.varVG_Empresa.Nome
            _NFeDestinatario.InscricaoEstadual = BancoDados.varVG_Empresa.InscricaoEstadual
            _NFeDestinatario.Logradouro = BancoDados.varVG_Empresa.End_Rua
            _NFeDestinatario.Numero = BancoDados.varVG_Empresa.End_Numero
            _NFeDestinatario.Bairro = BancoDados.varVG_Empresa.End_Bairro
            _NFeDestinatario.CEP = BancoDados.varVG_Empresa.CEP
            _NFeDestinatario.CodigoMunicipio = BancoDados.varVG_Empresa.CodigoMunicipio
            _NFeDestinatario.Municipio = BancoDados.varVG_Empresa.Municipio
            _NFeDestinatario.UF = BancoDados.varVG_Empresa.UF


            i_NotaFiscal.NFeDestinatario = _NFeDestinatario

            ' The file is read as text and loaded with LoadXml, so a malformed file throws here
            ' and the remaining files are not processed.
            Dim xmlString As String = System.IO.File.ReadAllText(fi.FullName)
            Dim xmlDoc As New XmlDocument
            Dim _nodo As XmlNode
            Dim _node As XmlNode
            xmlDoc.LoadXml(xmlString)
            ' The NF-e elements live in the portal's default namespace, so every XPath step needs
            ' the nfe prefix registered here; unprefixed names would match nothing.
            Dim nsmgr As New XmlNamespaceManager(xmlDoc.NameTable)
            nsmgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")


            Dim _xpath As String = ""
            Dim _Local As String
            Dim varI As Integer = 1
            ' Walks the det items by their 1-based XPath position (det[1], det[2] and so on) until
            ' a position returns Nothing. With _xpath empty the path is evaluated from the
            ' document node, so the file's root element must be NFe itself; if it is wrapped in
            ' another element, the first lookup fails and the note gets no items. The counter is
            ' also capped at 9999.
            Do
                _nodo = xmlDoc.SelectSingleNode(_xpath & "nfe:NFe/nfe:infNFe/nfe:det[" & varI & "]", nsmgr)
                If _nodo Is Nothing Then Exit Do
                _node = _nodo
                Dim i_NFeProduto As New NFeProduto
                i_NFeProduto.TipoItem = "0"

                ' The sale CFOP is mapped to the entry CFOP used for the reversal: 5102 becomes
                ' 1202 and 5405 becomes 1411. Any other value shows a message box, but the item is
                ' still added with an empty CFOP.
                _node = AFuncoes.XML_SelectNode(_nodo, "CFOP", 1)
                Dim varCFOP As String = ""
                If _node.InnerText = "5102" Then varCFOP = "1202"
                If _node.InnerText = "5405" Then varCFOP = "1411"
                If varCFOP = "" Then MsgBox("Erro CFOP estorno " & _node.InnerText)

                i_NFeProduto.CFOP = varCFOP

                _node = AFuncoes.XML_SelectNode(_nodo, "cProd", 1)
                i_NFeProduto.CodigoProduto = _node.InnerText

                _node = AFuncoes.XML_SelectNode(_nodo, "xProd", 1)
                i_NFeProduto.Descricao = _node.InnerText

                Dim _node_imposto As XmlNode = AFuncoes.XML_SelectNode(_nodo, "ICMS", 1)

                ' The stored CST is the ICMS orig value followed by the CST value; for example,
                ' orig "0" and CST "00" give "000".
                _node = AFuncoes.XML_SelectNode(_node_imposto, "orig", 1)
                i_NFeProduto.CST = _node.InnerText

                _node = AFuncoes.XML_SelectNode(_node_imposto, "CST", 1)
                i_NFeProduto.CST += _node.InnerText

                ' _node now holds the CST element, so base, rate and ICMS value are set here only
                ' for items taxed with CST "00"; for the others these fields are not touched.
                If _node.InnerText = "00" Then
                    _node = AFuncoes.XML_SelectNode(_node_imposto, "vBC", 1)
                    ' XML decimals use a point. Swapping it for a comma and multiplying by 1
                    ' forces a numeric conversion that relies on the current culture using the
                    ' comma as decimal separator; for example, "159.90" becomes "159,90" and then
                    ' 159.9.
                    i_NFeProduto.ICMS_Normal_BaseValor = _node.InnerText.Replace(".", ",") * 1


                    _node = AFuncoes.XML_SelectNode(_node_imposto, "pICMS", 1)
                    i_NFeProduto.ICMS_Normal_Perc = _node.InnerText.Replace(".", ",") * 1

                    _node = AFuncoes.XML_SelectNode(_node_imposto, "vICMS", 1)
                    i_NFeProduto.ICMS_Normal_ValorICMS = _node.InnerText.Replace(".", ",") * 1
                End If

                _node = AFuncoes.XML_SelectNode(_nodo, "NCM", 1)
                i_NFeProduto.NCM = _node.InnerText

                _node = AFuncoes.XML_SelectNode(_nodo, "uCOM", 1)
                i_NFeProduto.Unidade = _node.InnerText

                _node = AFuncoes.XML_SelectNode(_nodo, "qCOM", 1)
                ' Unlike the other amounts, the quantity is assigned as the comma-formatted
                ' string, without the numeric conversion.
                i_NFeProduto.Quantidade = _node.InnerText.Replace(".", ",")

                _node = AFuncoes.XML_SelectNode(_nodo, "vUnCom", 1)
                i_NFeProduto.ValorUnitario = _node.InnerText.Replace(".", ",") * 1

                _node = AFuncoes.XML_SelectNode(_nodo, "vProd", 1)
                i_NFeProduto.ValorTotal = _node.InnerText.Replace(".", ",") * 1

                Dim _node_imposto_PIS As XmlNode = AFuncoes.XML_SelectNode(_nodo, "PIS", 1)

                ' Only the PIS CST is read from the PIS group.
                _node = AFuncoes.XML_SelectNode(_node_imposto_PIS, "CST", 1)
                i_NFeProduto.CSTPIS = _node.InnerText

                i_NotaFiscal.NFeProdutos.Add(i_NFeProduto)
                varI = varI + 1

                If varI > 9999 Then Exit Do
            Loop

            ' Freight, discount and note total are set to "0" regardless of the item values read
            ' above.
            i_NotaFiscal.NFeTotalizador.ValorFrete = "0"
            i_NotaFiscal.NFeTotalizador.ValorDesconto = "0"
            i_NotaFiscal.NFeTotalizador.ValorTotalNota = "0"

            _Local = ""

        Next
    End Sub

    ''' <summary>
    ''' Loads an existing NF-e from a fixed XML path with LeiaXML and builds a complementary note in
    ''' memory that reuses its issuer and recipient and references it by access key. The issuer gets
    ''' CRT "3" and RegimeApuracao "LR", and a single zero-quantity item carrying only ICMS amounts
    ''' is added.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim _NotaFiscal As New NFe_VeltaTia
        _NotaFiscal.Conector.Path_DocumentoXML = "C:\Intel\nfe-342.xml"
        _NotaFiscal.LeiaXML("")


        Dim i_NotaFiscal As New NFe_VeltaTia

        i_NotaFiscal.NFeEmitente = _NotaFiscal.NFeEmitente
        i_NotaFiscal.NFeEmitente.CRT = "3"
        i_NotaFiscal.NFeEmitente.RegimeApuracao = "LR"

        i_NotaFiscal.NFeDestinatario = _NotaFiscal.NFeDestinatario

        i_NotaFiscal.Conector.ChaveMigrateComunicacao = "YOUR_MIGRATE_KEY"
        ' The reference is the loaded note's access key (ChaveDocumento), not its number, paired
        ' with Referencia_TipoDoc "NFe" below.
        i_NotaFiscal.NFeIDE.Referencia_Numero = _NotaFiscal.NFeIDE.ChaveDocumento

        i_NotaFiscal.NFeIDE.NumeroNFe = "21"
        i_NotaFiscal.NFeIDE.SerieNFe = "2"
        i_NotaFiscal.NFeIDE.NaturezaOp = "Nota Complementar"
        i_NotaFiscal.NFeIDE.FinalidadeNFe = 2 ' complementar

        i_NotaFiscal.NFeIDE.Referencia_TipoDoc = "NFe"

        i_NotaFiscal.NFeIDE.IndPagamento = "9" ' sem informação ...

        ' Builds text such as "Referente a NF-e 100.1 de " followed by the emission date-time,
        ' where 100 is the loaded note's number and 1 its series.
        i_NotaFiscal.NFeIDE.InformacoesComplementares = "Referente a NF-e " & _NotaFiscal.NFeIDE.NumeroNFe & "." & _NotaFiscal.NFeIDE.SerieNFe &
            " de " & _NotaFiscal.NFeIDE.DataHoraEmissao


        ' The item has no quantity or value (indTot "0", totals "0,00"), so only the tax fields
        ' add to the original. For example, 18% of a base of 159,90 is 28,782, stored as 28,78.
        Dim ii_NFeProduto As New NFeProduto
        ii_NFeProduto.CFOP = "6102"
        ii_NFeProduto.CodigoProduto = "000040"
        ii_NFeProduto.CST = "000"

        Dim _xPath As String
        Dim varAlterar As Boolean

        varAlterar = True
        ii_NFeProduto.TipoItem = "0"
        ii_NFeProduto.Descricao = "NOTA COMPLEMENTAR"
        ii_NFeProduto.NCM = "00000000"
        ii_NFeProduto.Unidade = "UN"
        ii_NFeProduto.Quantidade = "0"
        ii_NFeProduto.ValorUnitario = "0,00"

        ii_NFeProduto.ValorTotal = "0,00"
        ii_NFeProduto.indTot = "0"
        ii_NFeProduto.ICMS_Normal_BaseValor = "159,90"
        ii_NFeProduto.ICMS_Normal_Perc = "18"
        ii_NFeProduto.ICMS_Normal_ValorICMS = "28,78"
        ii_NFeProduto.ICMS_ST_BaseValor = "0,00"
        ii_NFeProduto.ICMS_ST_ValorICMS = "0,00"

        i_NotaFiscal.NFeProdutos.Add(ii_NFeProduto)

        _xPath = ""
        MsgBox("OK")
    End Sub

    ''' <summary>
    ''' Copies the fiscal cost of every NFCompras stock movement into the matching product's
    ''' UCusto_NotaFiscalGeral. Rows are processed in id order, so when a product has several
    ''' purchase movements, each later one overwrites the earlier. The value left is the CustoFiscal
    ''' of its highest-id movement.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim _BancoDados As cBancoDados
        Dim _SQL As String
        Dim _TabelaProdutos_NotaFiscalGeral As DataTable
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)
        _SQL = "Select * from produtos_movestoquef where CodigoHistorico = 'NFCompras' Order by id "
        _TabelaProdutos_NotaFiscalGeral = _BancoDados.FillTable(_SQL)
        For varI As Integer = 0 To _TabelaProdutos_NotaFiscalGeral.Rows.Count - 1
            Dim _CodigoProduto As String = _TabelaProdutos_NotaFiscalGeral.Rows(varI)("CodigoProduto")
            ' FindRow and the UpdateRow call below are used as a pair on the same _BancoDados
            ' instance; the update is meant for the product row found here.
            Dim _DataRowProdutos As DataRow = _BancoDados.FindRow("Produtos", "CodigoProduto = '" & _CodigoProduto & "'")
            If _CodigoProduto = "018245" Then
                Beep()
            End If
            ' The label shows the product code and how many movement rows remain, and DoEvents
            ' lets it repaint during the long loop.
            LblStatus.Text = "Atuali custo..." & _CodigoProduto & " " & _TabelaProdutos_NotaFiscalGeral.Rows.Count - varI
            Application.DoEvents()
            ' The values are compared as strings, so the same cost written in two formats, such as
            ' "10.5" and "10.50", counts as a difference and is rewritten.
            If _DataRowProdutos("UCusto_NotaFiscalGeral").ToString = _TabelaProdutos_NotaFiscalGeral.Rows(varI)("CustoFiscal").ToString Then
            Else
                _DataRowProdutos("UCusto_NotaFiscalGeral") = _TabelaProdutos_NotaFiscalGeral.Rows(varI)("CustoFiscal").ToString
                _BancoDados.UpdateRow()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Renumbers the Clientes table so that each row's ID equals its numeric Codigo, in three
    ''' passes: validate the codes, move every ID into a high range, then set ID = Codigo.
    ''' Afterwards the auto-increment counter is aligned and the configuration entry ClienteIDCodigo
    ''' is set to "1".
    ''' </summary>
    Private Sub PN_BotaoFlat36_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat36.Click

        Dim _BancoDados As cBancoDados
        Dim _SQL As String
        Dim _TbCliente As DataTable
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)
        _SQL = "Select * from Clientes Order by Codigo Desc"
        _TbCliente = _BancoDados.FillTable(_SQL)

        ' Starting sentinel for the strictly decreasing check; the first row passes only if its
        ' code is below 9999999.
        Dim _Codigo As Integer = 9999999

        For varI As Integer = 0 To _TbCliente.Rows.Count - 1
            LblStatus.Text = "Pesquisando clientes..." & _TbCliente.Rows.Count - varI
            Application.DoEvents()
            If Not IsNumeric(_TbCliente.Rows(varI)("Codigo")) Then
                MsgBox("Codificação não numerica encontada")
                Exit Sub
            Else
                ' Rows come ordered by Codigo descending, so each numeric code must be strictly
                ' smaller than the one before it. An equal value or a larger one stops the whole
                ' run before any update; for example, codes 120, 119, 119 stop at the third row
                ' with "Codigo duplicado : 119".
                If (_Codigo <> _TbCliente.Rows(varI)("Codigo") * 1) And (_Codigo > _TbCliente.Rows(varI)("Codigo") * 1) Then
                    _Codigo = _TbCliente.Rows(varI)("Codigo") * 1
                Else
                    MsgBox("Codigo duplicado : " & _Codigo)
                    Exit Sub
                End If
            End If
        Next


        ' The highest Codigo is read before any ID changes, and it is converted with *1 inside the
        ' first update pass.
        _SQL = "Select max(Codigo) as maxid from Clientes"
        Dim _Maxi As DataTable = _BancoDados.FillTable(_SQL)
        Dim _CodigoMAX As String = _Maxi.Rows(0)("maxid")

        For varI As Integer = 0 To _TbCliente.Rows.Count - 1
            LblStatus.Text = "Atualizando 1 clientes..." & _TbCliente.Rows.Count - varI
            Application.DoEvents()
            ' Moves every ID above all current codes. With a maximum Codigo of 1500, row 0 gets
            ' 9001500, row 1 gets 9001501 and so on, so the next pass can set ID = Codigo without
            ' hitting an ID that still exists.
            _SQL = "update Clientes set ID = " & _CodigoMAX * 1 + varI + 9000000 & " Where Id = " & _TbCliente.Rows(varI)("ID")
            Dim _ID As Long = _BancoDados.Comando_SQL(_SQL, False)
            ' Each single-row update is expected to return 1; any other result only beeps, and the
            ' loop continues.
            If Not _ID = 1 Then
                Beep()
            End If
        Next

        ' This pass matches rows by Codigo, not by ID, because every ID was changed in the pass
        ' above.
        For varI As Integer = 0 To _TbCliente.Rows.Count - 1
            LblStatus.Text = "Atualizando 2 clientes..." & _TbCliente.Rows.Count - varI
            Application.DoEvents()
            _SQL = "update Clientes set ID = " & _TbCliente.Rows(varI)("Codigo") & " Where Codigo = '" & _TbCliente.Rows(varI)("Codigo") & "'"
            Dim _ID As Long = _BancoDados.Comando_SQL(_SQL, False)
            If Not _ID = 1 Then
                Beep()
            End If
        Next

        _SQL = "Select max(id) as maxid from Clientes"
        _Maxi = _BancoDados.FillTable(_SQL)
        _CodigoMAX = _Maxi.Rows(0)("maxid")

        ' MySQL raises an AUTO_INCREMENT value that is at or below the current maximum id to
        ' max+1, so new clients continue right after the highest code.
        _SQL = "ALTER TABLE Clientes AUTO_INCREMENT = " & _CodigoMAX
        _BancoDados.Comando_SQL(_SQL, False)

        BancoDados.Config_VeltaTia("ClienteIDCodigo", "1", False, True, "*", "")
        LblStatus.Text = "OK"


    End Sub

    ''' <summary>
    ''' Scans all VendaC sales grouped by customer name and, within each name, watches for the
    ''' customer code changing between sales. Every change is appended to Log-TrocaCodigo.TXT under
    ''' App_Path. The method only reads tables and writes the log.
    ''' </summary>
    Private Sub Verifica_VendasxContas()
        Dim _BancoDados As cBancoDados
        Dim _SQL As String
        Dim _TbVenda As DataTable
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)
        _SQL = "Select * from VendaC Order by NomeCliente, CodigoCliente, id"
        _TbVenda = _BancoDados.FillTable(_SQL)

        Dim _varCodigo As String = ""
        Dim _vaNomeCliente As String = ""

        For varI As Integer = 0 To _TbVenda.Rows.Count - 1
            ' Sales without a customer name are skipped and do not reset the current name or code.
            If _TbVenda.Rows(varI)("NomeCliente").ToString = "" Then Continue For

            ' A new name starts a new group and records its first code without logging. For
            ' example, rows Ana/001, Ana/001, Ana/002 log once, at the third row, as "001 -> 002".
            If Not _vaNomeCliente = _TbVenda.Rows(varI)("NomeCliente").ToString Then
                _varCodigo = _TbVenda.Rows(varI)("CodigoCliente").ToString
                _vaNomeCliente = _TbVenda.Rows(varI)("NomeCliente").ToString
            Else

                If Not _varCodigo = _TbVenda.Rows(varI)("CodigoCliente").ToString Then
                    Dim vaRow1 As DataTable = _BancoDados.FillTable("Clientes", "Codigo = '" & _varCodigo & "'")
                    Dim vaRow2 As DataTable = _BancoDados.FillTable("Clientes", "Codigo = '" & _TbVenda.Rows(varI)("CodigoCliente").ToString & "'")
                    Dim vaLog As String = ""

                    ' When either code has no Clientes record, the change is logged as a code
                    ' swap; when both exist, it is logged as a similar registration.
                    If (vaRow1.Rows.Count = 0) Or (vaRow2.Rows.Count = 0) Then
                        vaLog = vaLog + "*** Trocou código : " & _varCodigo & " -> " & _TbVenda.Rows(varI)("CodigoCliente").ToString
                        vaLog = vaLog + " : " & _TbVenda.Rows(varI)("DataOperacao").ToString & " " & _vaNomeCliente
                        ' Open accounts (Situacao '00') are counted for the code that lacks a
                        ' client record: the new code when it is missing, otherwise the previous
                        ' one.
                        Dim vaPesNOVO As String = _varCodigo
                        If vaRow2.Rows.Count = 0 Then
                            vaPesNOVO = _TbVenda.Rows(varI)("CodigoCliente").ToString
                        End If
                        Dim vaRowContasAberTemp As DataTable = _BancoDados.FillTable("contas_rp", "CodigoParticipante = '" & vaPesNOVO & "' and Situacao = '00'")
                        vaLog = vaLog + vbNewLine & "     contas em aberto (" & vaPesNOVO & ") -> " & vaRowContasAberTemp.Rows.Count


                    Else
                        vaLog = vaLog + "(cadastro semelhante) código : " & _varCodigo & " -> " & _TbVenda.Rows(varI)("CodigoCliente").ToString
                        vaLog = vaLog + " : " & _TbVenda.Rows(varI)("DataOperacao").ToString & " " & _vaNomeCliente
                    End If
                    AFuncoes.GravaLogTXT(AFuncoes.App_Path & "\Log-TrocaCodigo.TXT", vaLog)
                    ' The new code becomes the reference, so a later switch back to the old code
                    ' is logged again.
                    _varCodigo = _TbVenda.Rows(varI)("CodigoCliente").ToString
                End If
            End If
            LblStatus.Text = "Procurando... " & _vaNomeCliente
            Application.DoEvents()
        Next
        LblStatus.Text = "OK"

    End Sub

    Private Sub PN_BotaoFlat37_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat37.Click
        Verifica_VendasxContas()
    End Sub

    ''' <summary>
    ''' Runs XLS2Sql on every .xlsx in the folder resolved from C:\Excel, then lists the folder
    ''' again and runs CSV2XLSX on every .csv.
    ''' </summary>
    Private Sub PN_BotaoFlat38_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat38.Click

        Dim varpath As String = "C:\Excel"

        Dim varNewDirectoryData As DirectoryInfo = New DirectoryInfo(Path_Local(varpath))
        Dim rgFiles As FileInfo() = varNewDirectoryData.GetFiles("*.xlsx")
        Dim fx As FileInfo
        For Each fx In rgFiles
            LblStatus.Text = "Convertendo.. " & fx.Name
            Application.DoEvents()
            cExcel.XLS2Sql(fx.FullName)

        Next

        varNewDirectoryData = New DirectoryInfo(Path_Local(varpath))
        rgFiles = varNewDirectoryData.GetFiles("*.csv")
        For Each fx In rgFiles
            LblStatus.Text = "Convertendo.. " & fx.Name
            Application.DoEvents()
            cExcel.CSV2XLSX(fx.FullName)

        Next

        LblStatus.Text = "OK"
        MsgBox("OK")
    End Sub

    Private Sub PN_BotaoFlat39_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat39.Click
        Dim _BancoDados As cBancoDados
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)

        Dim _caminho As String = "C:\Intel\Inventario.xlsx"
        Dim nObjExcel As New cExcel
        nObjExcel.Open(_caminho)
        Dim _Linha As Integer = nObjExcel.GetLastRow(2, True, 10)

        For varY As Integer = 6 To _Linha
            LblStatus.Text = "Processando..." & _Linha - varY
            Application.DoEvents()

            Dim vaCodigo As String = cFormat.Digito6(nObjExcel.CellGetValue(varY, 2))
            Dim vaquant As String = nObjExcel.CellGetValue(varY, 10)
            Dim custo As String = nObjExcel.CellGetValue(varY, 11)

            ' Lines whose formatted code is not numeric, such as headers or totals, are skipped.
            If Not IsNumeric(vaCodigo) Then Continue For
            If Not cmdDataEstoque.Checked Then
                Dim vaRowProduto As DataRow = _BancoDados.FindRow("Produtos", "CodigoProduto = '" & vaCodigo & "'")
                ' Continues only when vIDNew is false after FindRow, and only when both the stored
                ' cost and the sheet cost are numeric and differ.
                If Not _BancoDados.vIDNew Then
                    If IsNumeric(vaRowProduto("UCusto_NotaFiscalGeral")) Then
                        If IsNumeric(custo) AndAlso vaRowProduto("UCusto_NotaFiscalGeral") <> custo * 1 Then
                            Dim _PodeAlterarNotaCompra As Boolean = True
                            Dim _SQLProduto_ComprasF As String = "SELECT * FROM produtos_movestoquef WHERE CodigoHistorico = 'NFCompras' and codigoproduto = '" & vaCodigo & "' order by DataMovimento Desc Limit 1"
                            Dim _Tabela_ComprasF As DataTable = _BancoDados.FillTable(_SQLProduto_ComprasF)
                            If _Tabela_ComprasF.Rows.Count > 0 Then
                                ' A product whose latest NFCompras movement is after this fixed
                                ' cutoff keeps its cost; a product with no purchase movement stays
                                ' eligible.
                                If _Tabela_ComprasF.Rows(0)("DataMovimento") > "2021-03-31" Then _PodeAlterarNotaCompra = False
                            End If

                            If _PodeAlterarNotaCompra Then
                                ' The statement is written to the file for later execution; it is
                                ' not sent to the database here.
                                Dim _SQL As String = "update produtos set UCusto_NotaFiscalGeral = '" & cFormat.MoedaMySQL(custo, "") & "' Where codigoproduto = '" & vaCodigo & "'; "
                                AFuncoes.GravaLogTXT("c:\intel\up.sql", _SQL)
                            End If
                        End If
                    End If
                End If
            Else

                ' Each spreadsheet line gets its own record from this FindRow with Id = 'Add',
                ' filled below as open (Fechado "A") for the current store and chosen date, then
                ' saved with UpdateRow.
                Dim _SQL1 As String = "Select * from produtos_inventario Where Id = 'Add' ;"
                Dim vaDRInventario As DataRow = _BancoDados.FindRow(_SQL1)
                vaDRInventario("CodigoLoja") = BancoDados.varVG_Empresa.CodigoLoja
                vaDRInventario("DataInventario") = cmdDataEstoque.Value
                ' DataInventarioIND keeps the same date as eight digits in yyyyMMdd order.
                vaDRInventario("DataInventarioIND") = Format(cmdDataEstoque.Value, "yyyyMMdd")
                vaDRInventario("Fechado") = "A"
                vaDRInventario("CodigoProduto") = vaCodigo
                vaDRInventario("Unidade") = nObjExcel.CellGetValue(varY, 5)
                ' A blank or non-numeric quantity cell makes this conversion throw and ends the
                ' loop, while the cost is set only when it is numeric.
                vaDRInventario("EstoqueContado") = vaquant * 1
                If IsNumeric(custo) Then vaDRInventario("Custo_NF") = custo * 1
                _BancoDados.UpdateRow()

            End If

        Next
        LblStatus.Text = "OK"
        Application.DoEvents()
        MsgBox("OK, pronto")

    End Sub

    ''' <summary>
    ''' Delegates inventory generation for the date in cmdDataEstoque to cBDEstoque.Gera_Inventario,
    ''' using a fresh cBancoDados.
    ''' </summary>
    Private Sub PN_BotaoFlat40_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat40.Click
        Dim _BancoDados As cBancoDados
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)
        cBDEstoque.Gera_Inventario(_BancoDados, cmdDataEstoque.Value)
        MsgBox("OK, pronto")
    End Sub

    ''' <summary>
    ''' For every open inventory record of the current store and chosen date, looks up the product's
    ''' Inventario stock movement on that same date. When the movement's Calc_SaldoEstoque differs
    ''' from the counted stock, both Quantidade and Calc_SaldoEstoque are overwritten with the
    ''' count.
    ''' </summary>
    Private Sub PN_BotaoFlat41_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat41.Click
        Dim _BancoDados As cBancoDados
        Dim _cn As MySqlConnection = Nothing
        _BancoDados = New cBancoDados(_cn)
        Dim _SQL As String = ""

        _SQL = "Select * from produtos_inventario Where Fechado = 'A' and CodigoLoja = '" & BancoDados.varVG_Empresa.CodigoLoja & "' and DataInventario = '" &
            Format(cmdDataEstoque.Value, "yyyy-MM-dd") & "'"
        Dim _RowInventario As DataTable = _BancoDados.FillTable(_SQL)
        For varI As Integer = 0 To _RowInventario.Rows.Count - 1
            Dim _CodigoProduto As String = _RowInventario.Rows(varI)("CodigoProduto")
            _SQL = "Select * from produtos_movestoquef Where CodigoLoja = '" & BancoDados.varVG_Empresa.CodigoLoja & "' and CodigoProduto = '" & _CodigoProduto &
                "' and CodigoHistorico = 'Inventario' and DataMovimento = '" &
                Format(cmdDataEstoque.Value, "yyyy-MM-dd") & "' "
            Dim vardrFechamento As DataRow = _BancoDados.FindRow(_SQL)
            ' The movement is changed only when vIDNew is false after the lookup; nothing here
            ' adds a movement.
            If Not _BancoDados.vIDNew Then
                If vardrFechamento("Calc_SaldoEstoque") <> _RowInventario.Rows(varI)("EstoqueContado") * 1 Then
                    vardrFechamento("Quantidade") = _RowInventario.Rows(varI)("EstoqueContado")
                    vardrFechamento("Calc_SaldoEstoque") = _RowInventario.Rows(varI)("EstoqueContado")
                    _BancoDados.UpdateRow()
                End If
            End If

            ' Status shows how many records remain to check.
            LblStatus.Text = _RowInventario.Rows.Count - varI
            Application.DoEvents()
        Next
        LblStatus.Text = "OK"

        Application.DoEvents()
        MsgBox("OK, pronto")
    End Sub

    ''' <summary>
    ''' Removes duplicate open inventory records for the current store and date, keeping one per
    ''' product. The query groups by product and returns the count and the highest id, and every
    ''' other row of that product is deleted. For example, ids 10, 12 and 15 give qtd 3 and id 15,
    ''' so 10 and 12 are deleted. This runs on vgADOComLoc rather than a new cBancoDados.
    ''' </summary>
    Private Sub PN_BotaoFlat42_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat42.Click
        Dim _SQL As String = ""

        _SQL = "SELECT COUNT(*) AS qtd, MAX(id) AS id, codigoproduto FROM produtos_inventario WHERE Fechado = 'A' and CodigoLoja = '" & BancoDados.varVG_Empresa.CodigoLoja & "' and datainventario = '" & Format(cmdDataEstoque.Value, "yyyy-MM-dd") & "' GROUP BY codigoproduto ORDER BY COUNT(*)"
        Dim _Tabela As DataTable = vgADOComLoc.FillTable(_SQL)
        For varI As Integer = 0 To _Tabela.Rows.Count - 1
            ' Products with a single record are left alone.
            If _Tabela.Rows(varI)("qtd").ToString * 1 > 1 Then
                _SQL = "Delete from produtos_inventario WHERE Fechado = 'A' and CodigoLoja = '" & BancoDados.varVG_Empresa.CodigoLoja & "' and datainventario = '" & Format(cmdDataEstoque.Value, "yyyy-MM-dd") &
                    "' and codigoproduto = '" & _Tabela.Rows(varI)("codigoproduto").ToString & "' and id <> '" & _Tabela.Rows(varI)("Id").ToString & "' "
                vgADOComLoc.Comando_SQL(_SQL, False)
            End If
            LblStatus.Text = _Tabela.Rows.Count - varI
            Application.DoEvents()
        Next
        LblStatus.Text = "OK"
        Application.DoEvents()
        MsgBox("OK, pronto")

    End Sub
End Class
