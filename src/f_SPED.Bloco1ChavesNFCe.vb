' Extends the f_SPED form with four jobs. It writes the closing block 1 and block 9 records of the
' SPED text file. It links sales rows in VendaC to NFC-e access keys read from XML files. It
' generates a SPED file through cSPED, and it updates product groups from an Excel workbook.
' Grava_1000 writes through the shared varArqTXT writer and varLinha buffer. It relies on counters
' (varT0150, varT0190, varT0200, varTC170, varTC190, varT0999) and grids filled before it runs,
' and it adds its own lines to varT0999. Confere_NFCe_Chave finds sales lacking a key, requests
' missing XMLs, then calls ImportaNFCe, which hands each XML file name to Processa_Chave_NFCe to
' match and update the sale.
Imports System.Windows.Forms
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Object
Imports System.IO
Imports System.Xml
Imports System.Math

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

#Region "Dados da empresa"

    ''' <summary>
    ''' Writes block 1, the 9001 opening, one 9900 record per record type with its line count, then
    ''' 9990 and 9999. varSPED chooses the layout: "PVA" or "PC". The variable counts come from
    ''' grids and counters, so these must already be filled when it runs.
    ''' </summary>
    Private Sub Grava_1000()

        Dim varQuantidade As Long

        ' PVA writes 1001 with 0, a 1010 of all N flags and 1990 with 3 (1001, 1010, 1990). PC
        ' writes 1001 with 1 and 1990 with 2.
        If varSPED = "PVA" Then
            varLinha = "|1001|0|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|1010|N|N|N|N|N|N|N|N|N|N|N|N|N|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|1990|3|"
            varArqTXT.Write(varLinha + vbNewLine)
        Else
            varLinha = "|1001|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|1990|2|"
            varArqTXT.Write(varLinha + vbNewLine)
        End If

        varLinha = "|9001|0|"
        varArqTXT.Write(varLinha + vbNewLine)
        ' Record types that occur once get a fixed count of 1. Only the counts below taken from
        ' counters or grids vary.
        varLinha = "|9900|0000|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0005|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0100|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        If varSPED = "PC" Then
            varLinha = "|9900|0110|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|0140|1|"
            varArqTXT.Write(varLinha + vbNewLine)
        End If

        varLinha = "|9900|0150|" & varT0150 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0190|" & varT0190 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0200|" & varT0200 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|0990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|1001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|1010|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|1990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|9001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|9990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|9999|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|B001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|B990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|C001|1|"
        varArqTXT.Write(varLinha + vbNewLine)

        ' The C100 count is the row count of both the entries and exits grids. For example, 40
        ' plus 25 rows writes |9900|C100|65|.
        varQuantidade = grdC100E.Rows.Count
        varQuantidade = varQuantidade + grdC100S.Rows.Count

        varLinha = "|9900|C100|" & varQuantidade & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        If varSPED = "PC" Then
            varLinha = "|9900|C010|1|"
            varArqTXT.Write(varLinha + vbNewLine)
        End If
        varLinha = "|9900|C170|" & varTC170 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        If varSPED = "PC" Then
            varLinha = "|9900|C175|4545|"
            varArqTXT.Write(varLinha + vbNewLine)
        End If

        varLinha = "|9900|C190|" & varTC190 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|C990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|D001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|D990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E100|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E110|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E116|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        ' E200 and E210 both take their count from grdE210's rows.
        varLinha = "|9900|E200|" & grdE210.Rows.Count & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E210|" & grdE210.Rows.Count & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|E990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        If varSPED = "PC" Then
            varLinha = "|9900|F001|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|F990|1|"
            varArqTXT.Write(varLinha + vbNewLine)
        End If
        varLinha = "|9900|G001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|G990|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|H001|1|"
        varArqTXT.Write(varLinha + vbNewLine)
        ' With chkEstoque unchecked, H005 and H010 are declared with 0. When checked, H010 uses
        ' grdH010's row count.
        If chkEstoque.Checked = False Then
            varLinha = "|9900|H005|0|"
        Else
            varLinha = "|9900|H005|1|"
        End If

        varArqTXT.Write(varLinha + vbNewLine)
        If chkEstoque.Checked = False Then
            varLinha = "|9900|H010|0|"
        Else
            varLinha = "|9900|H010|" & grdH010.Rows.Count & "|"
        End If
        varArqTXT.Write(varLinha + vbNewLine)
        varLinha = "|9900|H990|1|"
        varArqTXT.Write(varLinha + vbNewLine)

        ' K001 and K990 are declared only in PVA mode for a period year of 2016 or later. That
        ' same condition drives the extra counts further down.
        If varSPED = "PVA" Then
            If cmdMesAno.Value.Year >= 2016 Then
                varLinha = "|9900|K001|1|"
                varArqTXT.Write(varLinha + vbNewLine)
                varLinha = "|9900|K990|1|"
                varArqTXT.Write(varLinha + vbNewLine)
            End If
        End If

        If varSPED = "PC" Then
            varLinha = "|9900|I001|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|I990|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M001|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M100|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M105|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M200|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M205|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M210|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M400|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M410|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M500|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M505|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M600|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M605|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M610|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M800|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M810|1|"
            varArqTXT.Write(varLinha + vbNewLine)
            varLinha = "|9900|M990|1|"
            varArqTXT.Write(varLinha + vbNewLine)

        End If


        ' This literal must equal the number of 9900 lines written, including this one. PVA has 36
        ' above plus itself for 37, or 39 with the K pair. PC has 61: the PVA 37 plus 0110, 0140,
        ' C010, C175, F001, F990, I001, I990 and the 16 M lines. Adding or removing a 9900 line
        ' means changing these numbers and the totals below.
        Dim varContador9900 As Integer
        varContador9900 = 37
        If varSPED = "PVA" Then
            If cmdMesAno.Value.Year >= 2016 Then
                ' The two K 9900 lines raise the file total by 2.
                varT0999 = varT0999 + 2
                varContador9900 = 39
            End If
        End If
        If varSPED = "PC" Then
            varContador9900 = 61
        End If
        varLinha = "|9900|9900|" & varContador9900 & "|"
        varArqTXT.Write(varLinha + vbNewLine)

        ' 43 is 1001, 1010 and 1990, plus 9001, the 37 9900 lines, 9990 and 9999. The PVA 9990
        ' value of 40 counts 9001, 37 9900 lines, 9990 and 9999.
        If varSPED = "PVA" Then
            varT0999 = varT0999 + 43
            varLinha = "|9990|40|"
        End If

        ' 66 is 1001 and 1990, plus 9001, 61 9900 lines, 9990 and 9999. The block 9 count is 1 +
        ' 61 + 1 + 1 = 64.
        If varSPED = "PC" Then
            varT0999 = varT0999 + 66
            varLinha = "|9990|64|"
        End If

        ' Overrides the PVA 9990 count to 42 when the K pair exists. The total got its +2 earlier.
        If varSPED = "PVA" Then
            If cmdMesAno.Value.Year >= 2016 Then
                varLinha = "|9990|42|"
            End If
        End If

        varArqTXT.Write(varLinha + vbNewLine)
        ' varT0999 is only added to here, so it already holds the lines written before this
        ' method. The sum is the file's total line count.
        varLinha = "|9999|" & varT0999 & "|"
        varArqTXT.Write(varLinha + vbNewLine)

    End Sub

#End Region

    ''' <summary>
    ''' Looks up the selected month's sales that have a cupom number but no NFC-e key. For each one,
    ''' it checks whether a matching XML exists and asks for it when absent. If any sale lacked a
    ''' key, it then imports keys from every XML in the folder.
    ''' </summary>
    Private Sub Confere_NFCe_Chave()

        LblStatus.Text = "Pesquisando NFC-e ... "
        Application.DoEvents()

        Dim Tabela As DataTable = New DataTable
        Dim tAdapter As MySqlDataAdapter
        Dim varNomeTabela As String
        Dim I As Integer
        Dim varpsWhere As String
        Dim varMeses As String
        Dim varNFCe As String

        ' Only sales with both an id and a cupom number are considered.
        varpsWhere = " Where vendac.id <> '' and vendac.N_CupomFiscal <> ''  "

        ' The first seven characters of Data are compared as text with "yyyy-MM", such as
        ' "2016-03". This relies on Data starting in that format.
        varMeses = Format(cmdMesAno.Value, "yyyy-MM")
        varpsWhere = varpsWhere & " and mid(Data, 1, 7) = @Mes "

        varpsWhere = varpsWhere + " Order by Data, Id"

        varNomeTabela = "Select vendac.*, Clientes.nome as cliente " &
                        "from vendac left join Clientes on clientes.codigo = vendac.codigocliente " & varpsWhere

        tAdapter = New MySqlDataAdapter(varNomeTabela, ADOCom)
        tAdapter.SelectCommand.Parameters.AddWithValue("@Mes", varMeses)
        tAdapter.Fill(Tabela)

        Dim varPesquisou As Boolean = False
        Dim varCNPJ As String

        For I = 0 To Tabela.Rows.Count - 1

            LblStatus.Text = "Pesquisando vendas ... " & Tabela.Rows(I).Item("Data").ToString
            Application.DoEvents()

            ' A key counts as missing when it has no digits at all, which covers null, blank and
            ' non-numeric text.
            If Somente_Numero(Tabela.Rows(I).Item("N_ChaveNFCe").ToString) = "" Then

                varPesquisou = True

                ' Obtem o caminho do arquivo
                varNFCe = Tabela.Rows(I).Item("N_CupomFiscal").ToString

                ' The search text is the company CNPJ digits, then "000", then the cupom number.
                ' It is matched as a substring of the XML file names.
                varCNPJ = Somente_Numero(varVG_Empresa.CNPJ) & "000" & varNFCe

                Dim varArquivo As New DirectoryInfo(Path_Local(varVGPastaMigrate & "Arquivos\XML\"))
                Dim varPesquisa As FileInfo() = varArquivo.GetFiles()
                Dim varTrabalho_Arquivo As FileInfo
                Dim varAchou As Boolean = False


                ' Compara os arquivos
                For Each varTrabalho_Arquivo In varPesquisa

                    ' InStr returns a nonzero position when the name contains the text, and the
                    ' first matching file ends the scan.
                    If InStr(varTrabalho_Arquivo.Name, varCNPJ) <> 0 Then
                        varCNPJ = varTrabalho_Arquivo.FullName
                        varAchou = True
                        Exit For
                    End If

                Next

                ' With no matching file, Gera_Consulta_NFCeNum is called with the cupom number and
                ' three empty strings.
                If varAchou = False Then
                    Gera_Consulta_NFCeNum(varNFCe, "", "", "")
                End If


            End If

        Next

        ' Importa autmomaticamente as chaves
        If varPesquisou = True Then
            ' The import runs once after the loop and processes every XML in the folder, not only
            ' the ones just looked for.
            ImportaNFCe()
        End If

    End Sub


    ''' <summary>
    ''' Lists the XML folder and passes each .xml file name, without its path, to
    ''' Processa_Chave_NFCe. That method rebuilds the full path itself.
    ''' </summary>
    Private Sub ImportaNFCe()

        Dim varArquivoNFCe As FileInfo
        Dim dirInfo As DirectoryInfo
        Dim dirInfoArray As FileInfo()
        Dim FilePath As String

        FilePath = "*.xml"

        ' Pesquisa arquivos XML
        dirInfo = New DirectoryInfo(Path_Local(varVGPastaMigrate & "Arquivos\XML"))
        dirInfoArray = dirInfo.GetFiles("*.xml")

        For Each varArquivoNFCe In dirInfoArray
            Processa_Chave_NFCe(varArquivoNFCe.Name)
        Next

        LblStatus.Text = ""

    End Sub

    ''' <summary>
    ''' Reads one NFC-e XML and takes its cupom number, access key and totals. It then searches
    ''' VendaC for an unkeyed sale with that cupom number whose TotalVenda equals the XML total. The
    ''' search steps through nearby cupom numbers when needed. On a match, the key, ICMS base and
    ''' ICMS value are written back to the row.
    ''' </summary>
    Private Sub Processa_Chave_NFCe(ByVal varArquivoXML As String)

        ' Files whose names contain this text are skipped.
        If InStr(varArquivoXML, "011101.xml") <> 0 Then Exit Sub

        LblStatus.Text = varArquivoXML
        Application.DoEvents()

        Dim XmlDoc As XmlDocument = New XmlDocument
        ' With no resolver, the loader will not fetch external DTDs or entities referenced by the
        ' file.
        XmlDoc.XmlResolver = Nothing
        Dim nsManager As XmlNamespaceManager = New XmlNamespaceManager(XmlDoc.NameTable)

        nsManager.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        ' Load XML file
        XmlDoc.Load(varVGPastaMigrate & "Arquivos\XML\" & varArquivoXML)

        ' Handles both layouts: the nfeProc wrapper first, then a bare NFe root. The prefix that
        ' worked is reused for every later query.
        Dim prefix As String = "nfe:nfeProc/"
        Dim node As XmlNode = XmlDoc.SelectSingleNode(prefix & "nfe:NFe/nfe:infNFe/nfe:ide", nsManager)

        If node Is Nothing Then
            prefix = ""
            node = XmlDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", nsManager)
        End If
        If node Is Nothing Then Exit Sub


        Dim varCupomFiscal As String
        Dim varCupomFiscalCaixaLocal As String
        Dim varCupomFiscalMaxi As String
        ' The cupom numbers are read by child position under ide, so this depends on the element
        ' order in the XML.
        varCupomFiscal = node.ChildNodes(6).InnerText
        varCupomFiscalCaixaLocal = node.ChildNodes(6).InnerText

        varCupomFiscalMaxi = node.ChildNodes(5).InnerText

        ' OBtem dados da chave
        Dim varNFe As XmlNode
        varNFe = XmlDoc.SelectSingleNode(prefix & "nfe:NFe/nfe:infNFe", nsManager)


        Dim varChaveNFe As String
        ' The key is the second attribute of infNFe, taken by position. "NFe" in it is later
        ' replaced with "NFCe-".
        varChaveNFe = varNFe.Attributes.Item(1).Value


        ' OBtendo o valor total e ICMS
        node = XmlDoc.SelectSingleNode(prefix & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", nsManager)

        Dim varTotalNF As String

        ' vNF is only used to confirm the match. vBC and vICMS are the values that get stored.
        varTotalNF = node.InnerText

        node = XmlDoc.SelectSingleNode(prefix & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBC", nsManager)

        Dim varBaseICMS As String

        varBaseICMS = node.InnerText


        node = XmlDoc.SelectSingleNode(prefix & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vICMS", nsManager)

        Dim varValorICMS As String

        varValorICMS = node.InnerText

        ' OBtem a venda pelos totais, cupom fiscal e valor da venda

        Dim varRepete As Integer = 0

        ' Anda o cupom varCupomFiscal 10 cupons para cima e para baixo
RepeteCupomFiscal:

        ' OLha cupom fiscal caixa LOCAL - ProduÁ„o
        Dim varComandoSQL As String
        ' Only sales without a key can match, so a sale that already has a key is never
        ' overwritten.
        varComandoSQL = "Select * from VendaC Where N_CupomFiscal = @CupomFiscal and " &
                        "( N_ChaveNFCe = '' or N_ChaveNFCe is null) ;"
        Dim DataAdapterVendac As New MySqlDataAdapter(varComandoSQL, ADOCom)
        ' Multiplying by 1 makes the text numeric, and the format pads it to six digits: "123"
        ' becomes "000123".
        DataAdapterVendac.SelectCommand.Parameters.AddWithValue("@CupomFiscal", Format(varCupomFiscalCaixaLocal * 1, "000000"))
        Dim dtVendac As New DataTable

        Dim objCommandBuilder As MySqlCommandBuilder
        objCommandBuilder = New MySqlCommandBuilder(DataAdapterVendac)

        DataAdapterVendac.Fill(dtVendac)

        Dim varAlterou As Boolean = False

        ' Obtem dados da venda
        Dim varRow As DataRow

        ' No unkeyed sale with this number jumps to Continuar, which tries the next number in the
        ' window.
        If dtVendac.Rows.Count > 0 Then
            varRow = dtVendac.Rows(0)
        Else
            GoTo Continuar
        End If


        ' The XML uses a dot for decimals. Replacing it with a comma makes CDbl parse correctly
        ' only under a culture with comma decimals.
        If varRow.Item("TotalVenda") * 1 <>
            CDbl(varTotalNF.Replace(".", ",")) Then

            ' On the first miss, the candidate drops by 5 (not below 0), then each retry adds 1.
            ' From cupom 100 this tries 100, then 96, 97 and so on up to 105, over 10 retries.
            If varRepete = 0 Then
                varCupomFiscalCaixaLocal = varCupomFiscalCaixaLocal - 5
                If varCupomFiscalCaixaLocal < 0 Then
                    varCupomFiscalCaixaLocal = 0
                End If

            End If

            If varRepete < 10 Then
                varRepete = varRepete + 1
                varCupomFiscalCaixaLocal = varCupomFiscalCaixaLocal + 1
                GoTo RepeteCupomFiscal
            Else
                ' Encerra sem gravar
                MsgBox("erro n")
                ' A total mismatch after the tenth retry shows a message and leaves the XML
                ' unmatched.
                Exit Sub

            End If
        End If

        ' Null and empty keys are handled the same way. Only then are the fields changed.
        If IsDBNull(varRow.Item("N_ChaveNFCe")) Then
            ' The cupom number written is the one from the XML, not the stepped candidate. So a
            ' sale matched at a neighbouring number takes the XML's number.
            varRow.Item("N_CupomFiscal") = Format(varCupomFiscal * 1, "000000")
            varRow.Item("N_ChaveNFCe") = varChaveNFe.Replace("NFe", "NFCe-")
            varRow.Item("BaseCalculoICMS") = CDbl(varBaseICMS.Replace(".", ","))
            varRow.Item("ValorICMS") = CDbl(varValorICMS.Replace(".", ","))

            ' The command builder makes the UPDATE from the select, and Update writes the changed
            ' row back.
            objCommandBuilder.GetUpdateCommand()
            DataAdapterVendac.Update(dtVendac)
        Else
            If varRow.Item("N_ChaveNFCe") = "" Then
                varRow.Item("N_CupomFiscal") = Format(varCupomFiscal * 1, "000000")
                varRow.Item("N_ChaveNFCe") = varChaveNFe.Replace("NFe", "NFCe-")
                varRow.Item("BaseCalculoICMS") = CDbl(varBaseICMS.Replace(".", ","))
                varRow.Item("ValorICMS") = CDbl(varValorICMS.Replace(".", ","))

                objCommandBuilder.GetUpdateCommand()
                DataAdapterVendac.Update(dtVendac)
            End If
        End If


' When no row came back, the candidate steps the same way. After the tenth retry the method ends
' without a message.
Continuar:

        ' if n„o cai na primeira SQL busca outros N venda
        If dtVendac.Rows.Count = 0 Then
            If varRepete = 0 Then
                varCupomFiscalCaixaLocal = varCupomFiscalCaixaLocal - 5
                If varCupomFiscalCaixaLocal < 0 Then
                    varCupomFiscalCaixaLocal = 0
                End If

            End If

            If varRepete < 10 Then
                varRepete = varRepete + 1
                varCupomFiscalCaixaLocal = varCupomFiscalCaixaLocal + 1
                GoTo RepeteCupomFiscal
            End If
        End If

    End Sub


    ''' <summary>
    ''' Switches to the first tab, loads the company's identity into a cSPED, and reads the XMLs
    ''' from a fixed folder. It then writes the SPED text to a fixed file, showing progress in
    ''' LblStatus.
    ''' </summary>
    Private Sub cmdSPED_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSPED.Click

        tab1.SelectedIndex = 0
        LblStatus.Text = "Gerando...SPD "
        Application.DoEvents()
        Dim spd As New cSPED

        spd.vEmitente.CNPJ = varVG_Empresa.CNPJ
        spd.vEmitente.CodigoMunicipio = varVG_Empresa.CodigoMunicipio
        spd.vEmitente.InscricaoEstadual = varVG_Empresa.InscricaoEstadual
        spd.vEmitente.RazaoSocial = varVG_Empresa.Nome

        LblStatus.Text = "Lendo...SPD "
        Application.DoEvents()

        spd.Le_XML_Path("C:\SPED\XMLs\")

        LblStatus.Text = "Gravando...SPD "
        Application.DoEvents()

        spd.GeraSPED("C:\SPED\SPED.TXT")

        MsgBox("OK")

    End Sub

    Private Sub cmdEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEmail.Click

        ' Shows the sixth tab.
        tab1.SelectedIndex = 5

    End Sub

    Private Sub picIcone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picIcone.Click
        Importa_ExcelNorveRio()
    End Sub

    ''' <summary>
    ''' Opens a fixed Excel workbook hidden and sets GrupoF to '002' for products listed on two
    ''' sheets. The first sheet takes every code in column 1. The second sheet takes codes in column
    ''' 2 only where column 6 holds "18".
    ''' </summary>
    Private Sub Importa_ExcelNorveRio()

        cmdNFCeExcel.Enabled = False

        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        Dim I As Integer
        Dim varCodigoProduto As String
        Dim varResultado As Integer

        app.Visible = False
        wb = app.Workbooks.Open("C:\produtos.xlsx")
        ws = wb.Worksheets("BRINQUEDO 18 %")

        For I = 1 To 3000


            Try

                ' Stops at the first empty cell. An empty cell can also give a value of Nothing,
                ' whose ToString throws, and the catch ends the loop there too.
                If ws.Cells(I, 1).value.ToString = "" Then Exit For
            Catch ex As Exception

                Exit For
            End Try

            ' Codes are padded to six digits to match CodigoPRoduto, so 42 becomes "000042".
            varCodigoProduto = Format((ws.Cells(I, 1).value * 1), "000000")

            LblPesquisa.Text = "Procurando ... " & I & " - " & varCodigoProduto
            Application.DoEvents()



            varResultado = Comando_SQL("Update produtos set GrupoF = '002' Where CodigoPRoduto = '" & varCodigoProduto & "'", False)
            ' A zero result from Comando_SQL beeps and the loop goes on.
            If varResultado = 0 Then
                Beep()
            End If

        Next


        'NOVOS PRODUTOS
        ws = wb.Worksheets("DUVIDAS")

        For I = 1 To 3000


            Try
                If ws.Cells(I, 2).value.ToString = "" Then Exit For
            Catch ex As Exception

                Exit For
            End Try


            varCodigoProduto = ws.Cells(I, 6).value
            ' Rows whose column 6 is not "18" are skipped.
            If varCodigoProduto <> "18" Then Continue For

            varCodigoProduto = Format((ws.Cells(I, 2).value * 1), "000000")

            LblPesquisa.Text = "Procurando ... " & I & " - " & varCodigoProduto

            Application.DoEvents()

            varResultado = Comando_SQL("Update produtos set GrupoF = '002' Where CodigoPRoduto = '" & varCodigoProduto & "'", False)
            If varResultado = 0 Then
                Beep()
            End If

        Next

        ' The workbook is saved on close, Excel is quit, and the COM objects are released through
        ' releaseObject.
        wb.Close(True)

        app.Quit()

        releaseObject(app)
        releaseObject(wb)
        releaseObject(ws)

        LblPesquisa.Text = ""
        LblStatus.Text = ""

        Exit Sub

    End Sub

End Class
