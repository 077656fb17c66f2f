' Produces two spreadsheet-style reports for the form. The first turns each H010 line of a SPED
' text file into a semicolon-separated row, enriched with the product description and NCM from the
' MySQL Produtos table. The second reads one year's NFC-e and NF-e XML files month by month. For
' each document it sums item values by ICMS group and writes one row into that month's sheet of an
' Excel workbook, plus a monthly total. The remaining handlers switch tabs, mirror a label into
' the main menu, show elapsed time and start reports.
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads c:\SpedEFD.txt line by line and handles only lines containing "H010" anywhere in the
    ''' text. Each one appends to C:\Estoque.csv through GravaLogTXT a row of
    ''' code;description;NCM;field1;field2;field3.
    ''' </summary>
    Private Sub Gera_XLS_Estoque_H10()

        Dim P_Qtd As String
        Dim TxtLin As String

        Dim p_Posicao As Integer
        Dim p_Lin As Integer
        Dim PW_Sql As String

        p_Lin = 6
        Dim PW_Estoque As New MySqlDataAdapter
        Dim PW_Dt As New DataTable

        For Each linha As String In IO.File.ReadLines("c:\SpedEFD.txt")
            If InStr(linha, "H010") <> 0 Then
                ' The product code is the six characters starting at position 7, and it also
                ' serves as the query parameter.
                TxtLin = Mid(linha, 7, 6) & ";"

                P_Qtd = Mid(linha, 7, 6)

                PW_Sql = "Select * from Produtos Where CodigoProduto = @CodigoProduto;"
                PW_Estoque = New MySqlDataAdapter(PW_Sql, ADOCom)
                PW_Estoque.SelectCommand.Parameters.AddWithValue("@CodigoProduto", P_Qtd)
                ' Fill appends to an existing table, so clearing it first keeps Rows(0) from being
                ' a previous product's row.
                PW_Dt.Clear()

                If P_Qtd = "038747" Then
                    Beep()
                End If
                PW_Estoque.Fill(PW_Dt)


                If PW_Dt.Rows.Count > 0 Then
                    ' Semicolons in the description become spaces so they cannot add extra CSV
                    ' columns.
                    TxtLin += PW_Dt.Rows(0)("Descricao").ToString.Replace(";", " ") & ";" & PNFormataNCM(PW_Dt.Rows(0)("NCM_SH")) & ";"
                Else
                    ' A missing product still yields the same column count, with "x" and "ncm" in
                    ' place of description and NCM.
                    TxtLin += "x" & ";ncm;"
                End If

                ' From position 18 the next three pipe-delimited fields are cut one at a time:
                ' find the first "|" at p, keep the p-1 characters before it, then continue after
                ' the pipe. For example, "10,000|5,00|50,00|" gives "10,000", "5,00" and "50,00".
                linha = Mid(linha, 18, 999)
                p_Posicao = InStr(linha, "|")
                P_Qtd = LeftPN(linha, p_Posicao - 1)
                TxtLin += P_Qtd & ";"

                linha = Mid(linha, p_Posicao + 1, 999)
                p_Posicao = InStr(linha, "|")
                P_Qtd = LeftPN(linha, p_Posicao - 1)
                TxtLin += P_Qtd & ";"

                linha = Mid(linha, p_Posicao + 1, 999)
                p_Posicao = InStr(linha, "|")
                P_Qtd = LeftPN(linha, p_Posicao - 1)
                TxtLin += P_Qtd & ";"

                GravaLogTXT("C:\Estoque.csv", TxtLin)

            End If
        Next

    End Sub


    ''' <summary>
    ''' Opens C:\ncmrevisado.xlsx hidden and fills sheets "01" to "11" from the XML folders of each
    ''' month of the year in cmdMesAno. NFC-e files are handled first, then NF-e files, into the
    ''' same sheet. A workbook copy is saved under a timestamped name. Excel is quit and the COM
    ''' objects are released in every case.
    ''' </summary>
    Public Sub Gera_InfoTributacao()

        Dim p_Lin As Integer
        Dim P1_nfce As Double
        Dim P_F2 As Double
        Dim P_F1 As Double
        Dim P_F4 As Double
        Dim P_F3 As Double

        p_Lin = 4

        MsgBox("Conferir nfce com desconto")

        Dim XmlFile As String

        Dim xDoc As New System.Xml.XmlDocument
        Dim xNsimgr As New System.Xml.XmlNamespaceManager(xDoc.NameTable)
        xNsimgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Dim xNo As System.Xml.XmlNode
        Dim i As Integer = 1
        Dim xNomeArquivos As String
        Dim c_OP, c_vnf, c_numnfe As String
        Dim c_CodigoLegenda As String

        xNomeArquivos = "nfe:nfeProc/"

        Dim wbExcel As Excel.Workbook
        Dim wsExcel As Excel.Worksheet
        Dim wspad As Excel.Worksheet

        Dim appXcel As Excel.Application
        Dim wsmensal As Excel.Worksheet = Nothing
        'Abre o Excel
        appXcel = New Excel.Application
        Try
        appXcel.Visible = False

        wbExcel = appXcel.Workbooks.Open("C:\ncmrevisado.xlsx")
        ' Plan1 is the NCM lookup table used for NFC-e items, and Mensal receives one total per
        ' month.
        wsExcel = wbExcel.Worksheets.Item("Plan1")
        wsmensal = wbExcel.Worksheets.Item("Mensal")

        ' The XML root folder comes from the NFe-PatchSave setting, and the "mibera" version uses
        ' a Mibera subfolder.
        Dim P_Pool As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        If varSistemaVersao = "mibera" Then
            P_Pool = P_Pool & "\Mibera"
            Try
                ' Any MkDir failure, such as the folder already existing, is swallowed.
                MkDir(P_Pool)

            Catch ex As Exception

            End Try

        End If


        For i_mes As Integer = 1 To 11

            P_F1 = 0
            wspad = wbExcel.Worksheets.Item(Format(i_mes, "00"))
            p_Lin = 4
            ' The month number is inserted as literal text into the date format, so month 3 gives
            ' P_Pool\<year>-03\NFCe. A missing folder makes GetFiles throw, which reaches the
            ' outer Catch.
            Dim MinhaPasta As New System.IO.DirectoryInfo(P_Pool & "\" & Format(cmdMesAno.Value, "yyyy-" & Format(i_mes, "00")) & "\NFCe")

            Dim MeusArquivos() As System.IO.FileInfo = MinhaPasta.GetFiles("*.xml")

            For Each Arquivo As System.IO.FileInfo In MeusArquivos

                Dim numNFE As String
                Dim v_Legenda As String
                Dim v_Ano_Mes_Dia As String
                numNFE = ""
                v_Legenda = ""
                P1_nfce = 0

                XmlFile = Arquivo.FullName
                Dim xt As Integer = 0
                ' Up to six load attempts are made, with xt from 0 to 5, pausing 500 ms and
                ' pumping UI messages between tries. This tolerates a file that is briefly
                ' unreadable.
                While xt <= 5
                    Try
                        xDoc.Load(XmlFile)
                        Exit While
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(500)
                    End Try
                    xt = xt + 1
                End While

                xNomeArquivos = "nfe:nfeProc/"
                ' Documents may be wrapped in nfeProc or start at NFe. The prefix found here is
                ' reused by every later query on this document.
                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide", xNsimgr)

                If xNo Is Nothing Then
                    xNomeArquivos = ""
                    xNo = xDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", xNsimgr)
                End If

                If xNo Is Nothing Then
                    MsgBox("Erro no xml : " & XmlFile)
                    Continue For
                End If

                ' Fields are read by child position inside ide, so this depends on the element
                ' order in the XML.
                c_OP = xNo.ChildNodes(2).InnerText
                c_CodigoLegenda = xNo.ChildNodes(5).InnerText
                c_numnfe = xNo.ChildNodes(6).InnerText
                ' The number is converted to a number and zero-padded, so "123" becomes "000123"
                ' and the legend reads "NFC-e.000123-" plus child 5's text.
                c_numnfe = Format(c_numnfe * 1, "000000")

                v_Legenda = "NFC-e." & c_numnfe & "-" & c_CodigoLegenda

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", xNsimgr)
                v_Ano_Mes_Dia = ""
                If Not IsNothing(xNo) Then
                    ' Keeps only the first ten characters of dhEmi, which is the yyyy-mm-dd part
                    ' of the timestamp.
                    v_Ano_Mes_Dia = LeftPN(xNo.InnerText, 10)
                End If

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:natOp", xNsimgr)
                Dim v_NatOP = ""
                If Not IsNothing(xNo) Then
                    v_NatOP = xNo.InnerText
                End If

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", xNsimgr)
                ' Dots become commas before FormatMoeda, and later arithmetic relies on implicit
                ' string-to-number conversion with a comma decimal separator.
                c_vnf = FormatMoeda(xNo.InnerText.Replace(".", ","), "")

                LblPesquisa.Text = v_Legenda & " " & v_Ano_Mes_Dia & "  " & p_Lin

                ' The three ICMS group totals restart for each document: F4 for ICMS40, F3 for
                ' ICMS60 and F2 for ICMS00.
                P_F3 = 0
                P_F4 = 0
                P_F2 = 0

                i = 1
                While True

                    ' The det index is 1-based, and the item loop ends at the first index without
                    ' an xProd.
                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:xProd", xNsimgr)
                    If xNo Is Nothing Then Exit While

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:cProd", xNsimgr)
                    Dim c_cProd = xNo.InnerText

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vProd", xNsimgr)
                    Dim c_vProd_total = xNo.InnerText
                    ' The net item value is vProd minus vDesc when present. For example, "10.50"
                    ' and "0.50" give 10,50 - 0,50 = 10. The variable is an inferred String, so
                    ' the subtraction and later *1 depend on late-bound conversion.
                    c_vProd_total = Format(Replace(c_vProd_total, ".", ",") * 1, "0.00")

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vDesc", xNsimgr)
                    If Not IsNothing(xNo) Then

                        Dim xc_vDesc = xNo.InnerText
                        c_vProd_total -= Format(Replace(xc_vDesc, ".", ",") * 1, "0.00")

                    End If

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:NCM", xNsimgr)
                    Dim c_NCM = xNo.InnerText

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:imposto/nfe:ICMS", xNsimgr)
                    ' The ICMS group is the element name of the first child under ICMS, such as
                    ' ICMS60. Any other name shows "Trib" and the item's value is added to no
                    ' total.
                    Dim c_CST_Prod = xNo.ChildNodes(0).Name
                    If c_CST_Prod = "ICMS60" Then
                        Dim v_Trib_mapa As Boolean
                        v_Trib_mapa = False
                        P_F3 += (c_vProd_total * 1)

                        Dim ic As Integer = 3
                        ' Scans Plan1 rows 3 to 270 for the first row whose column-2 digits equal
                        ' the item NCM. Only a match whose column 4 is "18" adds the value to
                        ' P1_nfce.
                        While ic <= 270
                            Dim v_NCM_mv As String
                            v_NCM_mv = Somente_Numero(wsExcel.Cells(ic, 2).value)
                            If c_NCM = v_NCM_mv Then

                                If wsExcel.Cells(ic, 4).value = "18" Then
                                    P1_nfce += (c_vProd_total * 1)
                                End If
                                v_Trib_mapa = True
                                Exit While
                            End If

                            ic = ic + 1
                        End While

                        If Not v_Trib_mapa Then

                        End If

                    ElseIf c_CST_Prod = "ICMS40" Then
                        P_F4 += (c_vProd_total * 1)

                    ElseIf c_CST_Prod = "ICMS00" Then
                        P_F2 += (c_vProd_total * 1)
                    Else
                        MsgBox("Trib")
                    End If

                    i = i + 1
                End While

                If v_Legenda <> "" Then
                    wspad.Cells(p_Lin, 3).value = v_Legenda
                    wspad.Cells(p_Lin, 2).value = v_Ano_Mes_Dia
                    wspad.Cells(p_Lin, 4).value = v_NatOP
                    wspad.Cells(p_Lin, 5).value = c_vnf * 1
                    wspad.Cells(p_Lin, 6).value = P_F4
                    wspad.Cells(p_Lin, 7).value = P_F3
                    wspad.Cells(p_Lin, 8).value = P_F2
                    wspad.Cells(p_Lin, 12).value = P1_nfce

                    ' P_F1 accumulates the column-12 values of every NFC-e and NF-e row written
                    ' for the month.
                    P_F1 += P1_nfce
                    p_Lin = p_Lin + 1
                End If

                Application.DoEvents()

            Next


            ' Arquivos NF-e
            MinhaPasta = New System.IO.DirectoryInfo(P_Pool & "\" & Format(cmdMesAno.Value, "yyyy-" & Format(i_mes, "00")) & "\NFe")

            MeusArquivos = MinhaPasta.GetFiles("*.xml")

            For Each Arquivo As System.IO.FileInfo In MeusArquivos

                Dim numNFE As String
                Dim v_Legenda As String
                Dim v_Ano_Mes_Dia As String
                numNFE = ""
                v_Legenda = ""
                P1_nfce = 0
                XmlFile = Arquivo.FullName
                Dim xt As Integer = 0
                While xt <= 5
                    Try
                        xDoc.Load(XmlFile)
                        Exit While
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(500)
                    End Try
                    xt = xt + 1
                End While

                xNomeArquivos = "nfe:nfeProc/"
                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide", xNsimgr)

                If xNo Is Nothing Then
                    xNomeArquivos = ""
                    xNo = xDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", xNsimgr)
                End If

                If xNo Is Nothing Then
                    MsgBox("Erro no xml : " & XmlFile)
                    Continue For
                End If

                c_OP = xNo.ChildNodes(2).InnerText
                ' Only NF-e whose third ide child is exactly "Venda de Mercadorias" are written,
                ' and other files produce no row.
                If c_OP <> "Venda de Mercadorias" Then
                    Continue For
                End If

                c_CodigoLegenda = xNo.ChildNodes(5).InnerText
                c_numnfe = xNo.ChildNodes(6).InnerText
                c_numnfe = Format(c_numnfe * 1, "000000")

                v_Legenda = "NF-e." & c_numnfe & "-" & c_CodigoLegenda

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", xNsimgr)
                v_Ano_Mes_Dia = ""
                If Not IsNothing(xNo) Then
                    v_Ano_Mes_Dia = LeftPN(xNo.InnerText, 10)
                End If

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:natOp", xNsimgr)
                Dim v_NatOP = ""
                If Not IsNothing(xNo) Then
                    v_NatOP = xNo.InnerText
                End If

                xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", xNsimgr)
                c_vnf = FormatMoeda(xNo.InnerText.Replace(".", ","), "")

                LblPesquisa.Text = v_Legenda & " " & v_Ano_Mes_Dia & "  " & p_Lin

                P_F3 = 0
                P_F4 = 0
                P_F2 = 0

                i = 1
                While True

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:xProd", xNsimgr)
                    If xNo Is Nothing Then Exit While

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:cProd", xNsimgr)
                    Dim c_cProd = xNo.InnerText

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vProd", xNsimgr)
                    Dim c_vProd_total = xNo.InnerText
                    c_vProd_total = Format(Replace(c_vProd_total, ".", ",") * 1, "0.00")

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vDesc", xNsimgr)
                    If Not IsNothing(xNo) Then

                        Dim xc_vDesc = xNo.InnerText
                        c_vProd_total -= Format(Replace(xc_vDesc, ".", ",") * 1, "0.00")

                    End If

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:NCM", xNsimgr)
                    Dim c_NCM = xNo.InnerText

                    xNo = xDoc.SelectSingleNode(xNomeArquivos & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:imposto/nfe:ICMS", xNsimgr)
                    Dim c_CST_Prod = xNo.ChildNodes(0).Name
                    If c_CST_Prod = "ICMS60" Then
                        Dim v_Trib_mapa As Boolean
                        v_Trib_mapa = False
                        P_F3 += (c_vProd_total * 1)

                        Dim v1_cfop As String
                        v1_cfop = "9503"
                        ' For NF-e, ICMS60 items are counted in column 12 when the first four NCM
                        ' digits are "9503", instead of using the Plan1 lookup.
                        If LeftPN(c_NCM, 4) = v1_cfop Then
                            P1_nfce += (c_vProd_total * 1)
                            v_Trib_mapa = True
                        End If

                        If Not v_Trib_mapa Then

                        End If

                    ElseIf c_CST_Prod = "ICMS40" Then
                        P_F4 += (c_vProd_total * 1)

                    ElseIf c_CST_Prod = "ICMS00" Then
                        P_F2 += (c_vProd_total * 1)
                    Else
                        MsgBox("Trib")
                    End If

                    i = i + 1
                End While

                If v_Legenda <> "" Then
                    wspad.Cells(p_Lin, 3).value = v_Legenda
                    wspad.Cells(p_Lin, 2).value = v_Ano_Mes_Dia
                    wspad.Cells(p_Lin, 4).value = v_NatOP
                    wspad.Cells(p_Lin, 5).value = c_vnf * 1
                    wspad.Cells(p_Lin, 6).value = P_F4
                    wspad.Cells(p_Lin, 7).value = P_F3
                    wspad.Cells(p_Lin, 8).value = P_F2
                    wspad.Cells(p_Lin, 12).value = P1_nfce

                    P_F1 += P1_nfce
                    p_Lin = p_Lin + 1
                End If

                Application.DoEvents()

            Next

            ' The monthly sum goes two rows below the last written row, in column 12.
            wspad.Cells(p_Lin + 2, 12).value = P_F1

            ' Mensal is offset by two rows, so month 1 goes to row 3 and month 11 to row 13.
            wsmensal.Cells(i_mes + 2, 3).value = P_F1

        Next
        ' The file name uses the digits of the current date and time, so each run creates a new
        ' file.
        wbExcel.SaveAs("c:\NCMs-" & Somente_Numero(Date.Now) & ".XLSX")
        wbExcel.Close(True)
        Catch
            ' On any error the workbook closes without saving and the exception is rethrown after
            ' Finally releases Excel.
            If wbExcel IsNot Nothing Then wbExcel.Close(False)
            Throw
        Finally
        'Finaliza o Excel
        appXcel.Quit()
        ' Releasing every COM reference after Quit lets the hidden Excel process end.
        releaseObject(appXcel)
        If wbExcel IsNot Nothing Then releaseObject(wbExcel)
        If wsExcel IsNot Nothing Then releaseObject(wsExcel)
        If wspad IsNot Nothing Then releaseObject(wspad)
        If wsmensal IsNot Nothing Then releaseObject(wsmensal)
        End Try

        MsgBox("OK")

    End Sub

    Private Sub PN_BotaoFlat18_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat18.Click
        ' Returns tabEcac to its first tab.
        tabEcac.SelectedIndex = 0
    End Sub

    Private Sub LblEcac_TextChanged(sender As Object, e As EventArgs) Handles LblEcac.TextChanged
        ' rodape

        If varSistemaVersao = "mibera" Then
            ' In the "mibera" version, every change to LblEcac is copied to the main menu status
            ' label.
            f_MenuHome.LblStatus.Text = LblEcac.Text

        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Shows the time elapsed since varTempoINI. The seconds count is immediately replaced by
        ' the same interval formatted as HH:mm:ss.
        LblTempo.Text = DateDiff(DateInterval.Second, varTempoINI, Date.Now)

        Dim vl_tempo = Date.Now.Subtract(varTempoINI)
        LblTempo.Text = Format(CDate(vl_tempo.ToString), "HH:mm:ss")

    End Sub

    Private Sub PN_BotaoFlat19_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat19.Click
        ' Delegates to the C100E search of the f_SPED form.
        f_SPED.Pesquisa_C100E()
    End Sub

    Private Sub PN_BotaoFlat3_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat3.Click
        ' Builds a PDF from the HTML report template under the application's Relatorios\Fiscal
        ' folder.
        GeraPDF(Me, App_Path() & "\Relatorios\Fiscal\PDF-SPED-EntrCFOP.html", True)
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub
End Class
