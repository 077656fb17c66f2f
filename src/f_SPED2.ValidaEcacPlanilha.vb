' Handles several actions of the SPED form: it upserts one pipe-delimited item line into the
' fiscali table, keeps the month picker and the period dates in step, opens an HTML report, checks
' products whose NCM row marks TributaPC as "N" for PIS/COFINS values, and reconciles an Excel
' NFC-e extract against VendaC. In the reconciliation, every VendaC sale of each date in the sheet
' is first marked SituacaoNF '99' and only matched sales are set back to '00'. Unmatched numbers
' are queried through Fiscal_NFe, and the sheet rows that stay unmatched are highlighted and saved
' to a new workbook.
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports system.text.RegularExpressions

Partial Public Class f_SPED2
    Inherits Form

    ''' <summary>
    ''' Upserts one item into fiscali, keyed by Id_referencia "NFC-" &amp; varIDChave plus the item
    ''' number, so importing the same line twice updates the row instead of adding a second one.
    ''' </summary>
    Private Sub Importa_C170(ByVal varLinha As String, ByVal varIDChave As String)
        Dim varPosicao As Integer
        Dim varString As String

        Dim ADODigita1 As MySqlDataAdapter
        Dim varTexto1 As String
        Dim db1 As DataTable
        Dim ACBr1 As MySqlCommandBuilder
        '----------------------------------------------------
        varLinha = Microsoft.VisualBasic.Mid(varLinha, 7, 999)
        ' Each field is read the same way: InStr finds the next pipe, the text before it becomes
        ' the field, and Mid drops the field and its pipe. The first six characters were cut just
        ' above, so a line such as "|C170|3|ABC|..." is now "3|ABC|..." and the first field read
        ' is the item number "3".
        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        '----------------------------------------------------
        db1 = New DataTable
        ADODigita1 = New MySqlDataAdapter
        '----------------------------------------------------
        varTexto1 = "Select * from fiscali Where Id_referencia = @IdReferencia" &
                    " and Item = @Item;"
        ' The builder created from this adapter supplies the INSERT or UPDATE used by Update, so
        ' the SELECT must return the table's key columns; "Select *" does this.
        ADODigita1 = New MySqlDataAdapter(varTexto1, ADOCom)
        ADODigita1.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varIDChave)
        ADODigita1.SelectCommand.Parameters.AddWithValue("@Item", varString)
        db1.Clear()
        ACBr1 = New MySqlCommandBuilder(ADODigita1)
        ADODigita1.Fill(db1)

        Dim drDigita1 As DataRow

        ' The first matching row is reused if one exists; otherwise a new row is added, and Update
        ' inserts it.
        If db1.Rows.Count > 0 Then
            drDigita1 = db1.Rows(0)
        Else
            drDigita1 = db1.NewRow
            db1.Rows.Add(drDigita1)
        End If

        drDigita1("Cabin_Loja") = varVG_Empresa.CodigoLoja
        drDigita1("Id_referencia") = "NFC-" & varIDChave
        drDigita1("Item") = varString
        drDigita1("TipoES") = "E"

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        drDigita1("CodigoProduto") = varString
        drDigita1("Descricao") = "Importado do SPED"

        ' The third field is skipped; Descricao is set to a fixed text instead.
        varPosicao = InStr(varLinha, "|")
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        drDigita1("Quantidade") = varString

        drDigita1("QuantidadeEmbalagem") = "1"

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        drDigita1("Unidade") = varString

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        drDigita1("Subtotal") = varString

        drDigita1("ValorTotalFinal") = varString
        ' Unit price is the line value over the quantity already stored in the row, e.g. Subtotal
        ' 30.00 with Quantidade 4 gives "7.50".
        drDigita1("ValorUnitario") = Format((CDbl(varString) * 1) / (drDigita1("Quantidade")), "0.00")

        ' Skips one field, then reads one more into varString that no column receives.
        varPosicao = InStr(varLinha, "|")
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        drDigita1("CST_ICMS") = varString

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        Dim varCFOP As String = varString
        drDigita1("CFOP") = varString

        ' Reads a field after the CFOP without storing it; the next field is the ICMS base.
        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        ' Non-numeric ICMS base and value fields are left out, so an existing row keeps its old
        ' values and a new row keeps its defaults.
        If IsNumeric(varString) Then drDigita1("Base_ICMS_Normal") = varString  'BC ICMS

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)

        varPosicao = InStr(varLinha, "|")
        varString = LeftPN(varLinha, varPosicao - 1)
        varLinha = Microsoft.VisualBasic.Mid(varLinha, varPosicao + 1, 999)
        If IsNumeric(varString) Then drDigita1("ICMS_Normal") = varString 'Valor ICMS

        ' Update writes the single row as an INSERT or an UPDATE, depending on whether it was
        ' added or came from the SELECT.
        ACBr1.GetUpdateCommand()
        ADODigita1.Update(db1)

    End Sub

    Private Sub cmdMesAno_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdMesAno.MouseDown
        ' Forces the day to 20 while the user operates the picker, a day that exists in every
        ' month, so moving to another month never produces an invalid date. The string is
        ' day-first, so the conversion relies on a day-first culture. Setting Value also raises
        ' ValueChanged.
        cmdMesAno.Value = CDate("20/" & Format(cmdMesAno.Value, "MM/yyyy"))
    End Sub

    Private Sub cmdRelatorios_Click(sender As Object, e As EventArgs) Handles cmdRelatorios.Click

        tab1.SelectedIndex = 7

    End Sub


    'HTML

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click

        Dim varHTML As String
        Dim varHTMLtemp As String

        Dim varHTMLfinal As String
        Dim varHTMLpag As String


        ' The template and the generated report live under the application folder; the viewer is
        ' given the generated file, not the template.
        varHTML = App_Path() & "\Relatorios\SPED\NFeEPS.html"
        varHTMLtemp = App_Path() & "\Relatorios\SPED\Rel-NFeEPS.html"

        ' The lines that follow read varHTMLpag and varHTMLfinal after this call, so Form_to_HTML
        ' is expected to fill them.
        Form_to_HTML(Me, varHTML, varHTMLtemp, varHTMLpag, varHTMLfinal)

        '-------------------------------------------------------------------
        If varHTMLfinal <> "" Then

            ' Margins from varHTMLMargens are passed to the viewer only when a final HTML was
            ' produced; otherwise the viewer keeps its current labels.
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right

        End If
        '-------------------------------------------------------------------
        f_Relatorio.LblPaginas.Text = "01"
        ' The page count defaults to "01" when none is returned.
        If varHTMLpag <> "" Then
            f_Relatorio.LblPaginas.Text = varHTMLpag
        End If

        f_Relatorio.varArquivo = varHTMLtemp
        f_Relatorio.Show()
        f_Relatorio.Select()

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

        f_SPED.Pesquisa_C100E()


    End Sub

    Private Sub cmdVerificaNCM_Click(sender As Object, e As EventArgs) Handles cmdVerificaNCM.Click

        Dim varString As String

        Dim ADODigita As MySqlDataAdapter
        Dim varTexto As String
        Dim db As New DataTable
        Dim ACBr As MySqlCommandBuilder
        '----------------------------------------------------

        '----------------------------------------------------
        If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then '0 = Consulta notas

            ' Mode "0" checks the items of each purchase note; any other value checks the ticked
            ' products of the product grid. The first mode does not clear grdErros, so earlier
            ' messages stay visible.
            f_SPED.Pesquisa_C100E()
            '---------------------------------------------------- 
            For i = 0 To grdC100E.Rows.Count - 1 '
                ' Makes note i the current row before Pesquisa_C170E runs; the inner loop then
                ' reads grdC170E as that note's items and reports errors with that note's ENumero.
                grdC100E.CurrentCell = grdC100E.Rows(i).Cells(1)

                Pesquisa_C170E()

                For x = 0 To grdC170E.Rows.Count - 1 '

                    Dim varCodProd As String

                    varCodProd = grdC170E.Rows(x).Cells("ECodProduto").FormattedValue.ToString

                    varString = "Verificando NCM x CST PC : " & varCodProd
                    LblStatus.Text = VarString
                    Application.DoEvents()

                    Dim varSQL1 As String
                    varSQL1 = " Where CodigoProduto = @CodigoProduto "

                    db.Clear()
                    ' Left join through ncm_sh: a product with no NCM row returns a null
                    ' TributaPC, which is not "N", so it is never flagged.
                    ADODigita = New MySqlDataAdapter("Select produtos_ncm.TributaPC from produtos left join produtos_ncm on produtos.ncm_sh = produtos_ncm.codigo " & varSQL1, ADOCom)
                    ADODigita.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodProd)
                    ADODigita.Fill(db)

                    If db.Rows.Count > 0 Then

                        Dim varStatPIS As String = db.Rows(0)("TributaPC").ToString
                        If varStatPIS = "N" Then

                            ' Blank or non-numeric PIS base and COFINS cells are set to "0" first,
                            ' so the CDbl calls below never receive text.
                            If Not IsNumeric(grdC170E.Rows(x).Cells("EBasePIS").FormattedValue.ToString) Then
                                grdC170E.Rows(x).Cells("EBasePIS").Value = "0"
                            End If

                            If Not IsNumeric(grdC170E.Rows(x).Cells("EpValorCofins").FormattedValue.ToString) Then
                                grdC170E.Rows(x).Cells("EpValorCofins").Value = "0"
                            End If

                            ' An item is flagged when its NCM says "N" and either the PIS base or
                            ' the COFINS value is above zero, e.g. a base of 15.00 with a COFINS
                            ' of 0 still raises an error.
                            If CDbl(grdC170E.Rows(x).Cells("EBasePIS").FormattedValue.ToString) * 1 > 0 Or CDbl(grdC170E.Rows(x).Cells("EpValorCofins").FormattedValue.ToString) * 1 > 0 Then
                                grdErros.Visible = True
                                grdErros.Rows.Add("", "- CST de PIS divergente do NCM no produto : " & grdC170E.Rows(x).Cells("ECodProduto").FormattedValue.ToString)
                                grdErros.Rows.Add("", "        na NF de Compra : " & grdC100E.Rows(i).Cells("ENumero").FormattedValue.ToString)
                            End If

                        End If
                    End If

                Next


            Next

        Else

            f_SPED.Pesquisa_0200()
            f_SPED.Pesquisa_C100E()

            grdErros.Visible = False
            grdErros.Rows.Clear()
            '   Verifica NCM x PIS CST

            For i = 0 To grd200.Rows.Count - 1
                If grd200.Rows(i).Cells("chk200").FormattedValue = True Then
                    ' The WHERE on produtos_ncm.TributaPC makes the left join behave as an inner
                    ' join, so only products with a matching NCM row marked "N" come back. These
                    ' are flagged when their ISENTOPIS column holds "NAO".
                    Dim varWHERE = " Where produtos.Descricao <> '' and produtos_ncm.TributaPC = 'N' and Produtos.codigoproduto = @CodigoProduto "

                    varString = "Pesquisando ... " & grd200.Rows(i).Cells("CodigoProduto").FormattedValue
                    LblStatus.Text = VarString
                    Application.DoEvents()


                    db.Clear()
                    ADODigita = New MySqlDataAdapter("Select produtos_ncm.TributaPC, produtos.* from produtos left join produtos_ncm on produtos.ncm_sh = produtos_ncm.codigo " & varWHERE, ADOCom)
                    ADODigita.SelectCommand.Parameters.AddWithValue("@CodigoProduto", Convert.ToString(grd200.Rows(i).Cells("CodigoProduto").FormattedValue))
                    ADODigita.Fill(db)

                    For x = 0 To db.Rows.Count - 1
                        If db.Rows(x)("ISENTOPIS").ToString = "NAO" Then
                            grdErros.Visible = True
                            grdErros.Rows.Add("", "- CST de PIS divergente do NCM no produto : " & db.Rows(x)("CodigoProduto").ToString)
                        End If
                    Next
                End If
            Next

        End If
        LblStatus.Text = "Ok, verificação concluída."

    End Sub

    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged

        ' The period always spans the whole selected month: from day 1 to the date UltimoDia
        ' returns for it.
        cmdDataIni.Value = CDate("01/" & Format(cmdMesAno.Value, "MM/yyyy"))
        cmdDataFim.Value = UltimoDia(cmdDataIni.Value)

        If varVeltaTiaLocal Then Pasta_VeltaTia()
    End Sub

    ''' <summary>
    ''' Reads sheet rows from row 2 until column 6 is blank or row 99000 is passed. Grid row l - 2
    ''' mirrors sheet row l, because the grid is cleared here and gets exactly one row per sheet
    ''' row.
    ''' </summary>
    Private Sub ValidaEcac()

        Dim varString As String

        Dim ADODigita As MySqlDataAdapter
        Dim varTexto As String
        Dim db As DataTable
        Dim ACBr As MySqlCommandBuilder
        '----------------------------------------------------
        Dim varXML_NFe As String
        '----------------------------------------------------
        Dim varCodNF As String
        Dim varCodSerie As String

        Dim varSituacaoNF As String
        Dim varXMLrec As String
        Dim varMsgRetorno As String

        Dim varVendaC As String
        Dim varVendaD As String

        Dim varDataNF As Date

        grdEcac.Visible = False
        grdEcac.Rows.Clear()

        Dim varPAth As String
        varPAth = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        ' Excel runs hidden through COM; the Finally block below quits it and releases the
        ' application, workbook and sheet objects whether or not processing fails.
        Dim app As New Microsoft.Office.Interop.Excel.Application
        app.Visible = False

        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        wb = app.Workbooks.Open("C:\ExtratoNFce.xlsx")

        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        ws = wb.Worksheets("ExtratoNFce")
        Try

        '----------------------------------------------------
        Dim varDatas As String
        Dim varData As Date

        varData = Date.Now.AddDays(-1000)

        '----------------------------------------------------

        Dim varDataX As String
        Dim varCupom As String
        Dim varSerie As String
        Dim varChave As String

        Dim varNF_Chave As String = "0000"

        LblEcacQtd.Text = "0"
        LblEcacTotal.Text = "0"
        '----------------------------------------------------
        Dim varCupomF As String
        Dim varSerieF As String
        Dim varTotal As String

        Dim varCupomBD As String
        Dim varSerieBD As String
        Dim varTotalBD As String


        Dim l As Integer = 2
        Do While l <= 99000
            Dim varOK As Boolean = False
            If ws.Cells(l, 6).value = "" Then Exit Do

            ' Sheet columns used: 1 date, 12 series, 13 number, 14 total. Multiplying by 1 turns
            ' the cell values into numbers, so leading zeros and text formatting are dropped.
            varDataX = ws.Cells(l, 1).value.ToString
            varCupom = ws.Cells(l, 13).value * 1
            varSerie = ws.Cells(l, 12).value * 1
            varTotal = ws.Cells(l, 14).value * 1

            grdEcac.Rows.Add()
            grdEcac.Rows(l - 2).Cells("EcacData").Value = varDataX
            grdEcac.Rows(l - 2).Cells("EcacSerie").Value = varSerie
            grdEcac.Rows(l - 2).Cells("EcacNumero").Value = varCupom
            grdEcac.Rows(l - 2).Cells("EcacValor").Value = varTotal
            grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "Verificando..."

            ' The count and total labels are re-parsed and updated for every sheet row, matched or
            ' not.
            LblEcacQtd.Text = (CDbl(LblEcacQtd.Text) * 1) + 1
            LblEcacTotal.Text = Format((CDbl(LblEcacTotal.Text) * 1) + (CDbl(varTotal) * 1), "#,##0.00")
            '----------------------------------------------------
            varCupomF = Format(ws.Cells(l, 13).value * 1, "000000")
            varSerieF = ws.Cells(l, 12).value * 1

            ' varCupomF was padded to six digits just above, e.g. 4521 becomes "004521". varDatas
            ' holds one "|yyyyMMdd|" token per date already seen and starts as Nothing, which
            ' InStr treats as empty.
            varData = ws.Cells(l, 1).value
            If InStr(varDatas, Format(varData, "|yyyyMMdd|")) = 0 Then 'Valida se é a primeira vez em que passa por essa data

                ' Before any sheet row of this date is matched, every non-contingency sale of the
                ' day is set to SituacaoNF '99'. Matched rows are set back to '00' below, so sales
                ' absent from the sheet stay at '99'.
                Comando_SQL("Update VendaC Set SituacaoNF = '99' Where (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and  DAY(Data) = " & Format(varData, "dd") & " AND  MONTH(Data) = " & Format(varData, "MM") & " AND YEAR(Data) = " & Format(varData, "yyyy") & " ", False)
                ' Pads stored numbers shorter than six digits so they compare with varCupomF, e.g.
                ' 4521 becomes 004521; longer numbers stay as they are.
                Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6) where LENGTH(n_Cupomfiscal) < 6 and (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and  DAY(Data) = " & Format(varData, "dd") & " AND  MONTH(Data) = " & Format(varData, "MM") & " AND YEAR(Data) = " & Format(varData, "yyyy") & " ", False)

                varDatas = varDatas & Format(varData, "|yyyyMMdd|")

            End If
            '----------------------------------------------------
            Do
                ' The loop repeats the lookup until it finds a row whose total equals the sheet
                ' total or until no row remains.
                varString = "Processando ... " & l & " " & varData & " " & varCupomF
                LblStatus.Text = varString
                Application.DoEvents()

                ' mid(Data, 1, 7) is compared with "yyyy-MM" of the picker, so only sales in the
                ' picker's month match, whatever the sheet date says.
                varVendaC = "Select * from VendaC Where N_CupomFiscal = @Cupom and NumeroSerie = @Serie and mid(Data, 1, 7) = @MesAno "

                ADODigita = New MySqlDataAdapter(varVendaC, ADOCom)
                ADODigita.SelectCommand.Parameters.AddWithValue("@Cupom", varCupomF)
                ADODigita.SelectCommand.Parameters.AddWithValue("@Serie", varSerieF)
                ADODigita.SelectCommand.Parameters.AddWithValue("@MesAno", Format(cmdMesAno.Value, "yyyy-MM"))
                db = New DataTable

                ACBr = New MySqlCommandBuilder(ADODigita)
                ADODigita.Fill(db)

                If db.Rows.Count > 0 Then
                    varCupomBD = db.Rows(0)("N_CupomFiscal").ToString
                    varSerieBD = db.Rows(0)("NumeroSerie").ToString
                    varTotalBD = CDbl(db.Rows(0)("TotalVenda").ToString) * 1
                    ' Both totals were converted to numbers and back to strings, so this compares,
                    ' e.g., "12.5" with "12.5" rather than raw database text.
                    If varTotal = varTotalBD Then
                        Exit Do
                    Else
                        ' A row with the same number and series but a different total is logged
                        ' and deleted, and the lookup runs again. If the only such row differs, it
                        ' is deleted and the sale falls through to the XML query path below.
                        GravaLogTXT("c:\NFCe-BD-Ecac.TXT", varCupomBD & "." & varSerieBD & " Dif. valor : " & varTotalBD & " " & varTotal)
                        varTotalBD = db.Rows(0)("id_Chave").ToString
                        Comando_SQL("Delete from vendac where id_Chave = '" & varTotalBD & "'", False)

                    End If
                Else
                    Exit Do
                End If

            Loop

            If db.Rows.Count > 0 Then

                grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "Validando..."
                Application.DoEvents()

                '----------------------------------------------------
                varOK = True
                ' The matched sale gets Situacao "1" and SituacaoNF "00". A contingency key is
                ' replaced with "NFCe-" & varNF_Chave, which is always "0000" here.
                With db.Rows(0)
                    .Item("Situacao") = "1"
                    .Item("SituacaoNF") = "00"
                    If .Item("N_ChaveNFCe").ToString = "Contigencia" Then .Item("N_ChaveNFCe") = "NFCe-" & varNF_Chave
                End With
                ' Update uses the UPDATE that the builder produced for this adapter; the grid row
                ' is then hidden, so only problem rows remain visible.
                ACBr.GetUpdateCommand()
                ADODigita.Update(db)
                grdEcac.Rows(l - 2).Visible = False
                '----------------------------------------------------

            Else

                Dim varResultado As Boolean
                Dim varSituacao_O_Cod As String
                Dim varErroCod As String
                Dim varErroDesc As String
                Dim varXML_NCSt, varXML_NCNome, varXML_NCCPF As String

                Dim varTexto_Obs As String
                '----------------------------------------------------
                grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "Baixando XML..."
                Application.DoEvents()
                LblStatus.Text = "Atualizando NFC-e ... " & varCupomF
                Application.DoEvents()
                ' A sale missing from VendaC is queried by "number.series". The reply is then
                ' expected in a file named from the six-digit number, e.g. "Consulta-004521.xml".
                Call Fiscal_NFe.Limpa_Migrate(True, False)
                Call Fiscal_NFe.Gera_Consulta_NFCeNum(varCupomF & "." & varSerieF, "", "", "")

                Dim varArquivoXMLBase As String = "Consulta-" & Format(CDbl(varCupomF) * 1, "000000") & ".xml"
                Dim varRetorno As String

                If Fiscal_NFe.Verifica_Retorno(varCupomF, 30, varArquivoXMLBase, "nuvem", varSituacao_O_Cod, varErroCod, False, varRetorno, "") Then

                    Grava_Log_M("Ecac", "Consulta", varCupomF & "." & varSerieF, "Retorno : " & varSituacao_O_Cod)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", varCupomF & "." & varSerieF & " Retorno : " & varSituacao_O_Cod)
                    '----------------------------------------------------
                    Dim varArquivoNFCe As String = "NFCe-" & Format(CDbl(varCupomF) * 1, "000000") & "-" & varSerieF & ".xml"
                    ' The date read from the reply sets where Guarda_Copia_XML keeps its copy,
                    ' renamed to "NFCe-<number>-<series>.xml".
                    Call Fiscal_NFe.XML_DadosNF(varArquivoXMLBase, varDataNF, "", "", "", "", "", "", "", "", "", "", "")

                    Call Fiscal_NFe.Guarda_Copia_XML(varDataNF, "NFCe", varArquivoXMLBase, varArquivoNFCe, "")

                    ' Status "100" shows "XML importado."; any other code is shown in the grid as
                    ' the returned value. Both cases, and a failed check, are logged.
                    If varSituacao_O_Cod = "100" Then
                        grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "importando XML..."
                        grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "XML importado."
                    Else
                        grdEcac.Rows(l - 2).Cells("EcacSituacao").Value = "Retorno : " & varSituacao_O_Cod

                    End If

                Else

                    Grava_Log_M("Ecac", "Consulta", varCupomF & "." & varSerieF, "Retorno : " & varSituacao_O_Cod)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", varCupomF & "." & varSerieF & " Retorno ERRO : " & varSituacao_O_Cod)

                End If

            End If

            ' Every row that needed the XML path, whatever the query returned, is marked in the
            ' workbook with a red number cell and a taller row.
            If varOK = False Then
                ws.Cells(l, 13).Interior.Color = Color.FromArgb(200, 10, 10)
                ws.Rows(l).RowHeight = 150

            End If
            l = l + 1
        Loop

        ' Saves to a new file named from the digits of the current time, so the source workbook is
        ' not overwritten. On any error the workbook is closed unsaved and the exception is
        ' rethrown after Excel is shut down.
        wb.SaveAs("c:\NFCe-" & Somente_Numero(Date.Now) & ".XLSX")
        wb.Close(True)
        Catch
            wb.Close(False)
            Throw
        Finally
            app.Quit()

            releaseObject(app)
            releaseObject(wb)
            releaseObject(ws)
        End Try

        LblStatus.Text = "OK, arquivo e-cac processado."

    End Sub


End Class
