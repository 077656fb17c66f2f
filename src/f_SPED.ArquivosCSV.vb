' Reconciles the form's NFC-e grid against an Excel extract and exports database data to
' semicolon-separated CSV files under C:\SPED, which a cSPED instance then reads with the XML
' files to write the SPED text file. Several handlers query MySQL through ADOCom or vgADOComLoc
' and write each CSV line through GravaLogTXT, after deleting any earlier copy of the file.
' Product and inventory exports share one ten-field layout, which is why the SPED button reads
' both with Le_CSV_Produtos. Another handler checks purchase items or products for PIS taxation
' that disagrees with the NCM's TributaPC flag and lists the findings in lstErros. Running the
' export buttons before the SPED button is what supplies the CSV input, and each CSV is skipped
' when absent.
Imports MySql.Data.MySqlClient
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button is disabled at the start and re-enabled in Finally, so it cannot be clicked again
    ''' while the loop yields through DoEvents.
    ''' </summary>
    Private Sub cmdNFCeExcel_Click(sender As Object, e As EventArgs) Handles cmdNFCeExcel.Click
        cmdNFCeExcel.Enabled = False

        ' The Excel instance is created before Try, so the Finally block can always call Quit and
        ' releaseObject on it, even when opening the workbook fails and wb and PlanExcel are still
        ' Nothing.
        Dim appxls As New Microsoft.Office.Interop.Excel.Application
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim PlanExcel As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try

        appxls.Visible = False
        wb = appxls.Workbooks.Open("C:\ExtratoNFCe.xlsx")

        PlanExcel = wb.Worksheets("ExtratoNFce")

        Dim vCodigoCNPJ As String
        Dim VNumero As String
        Dim vSerie As String
        Dim Achou As Boolean
        Dim vAchouValor As Boolean

        ' Data starts at row 2, after a header row, and the scan stops at the first row whose
        ' column 6 is empty, or at row 99000 at the latest.
        Dim y As Integer = 2
        Do While y <= 99000

            If PlanExcel.Cells(y, 6).value = "" Then Exit Do

            ' Multiplying by 1 turns the cell text into a number and back into a string, which
            ' drops leading zeros; for example "000123" becomes "123". The grid values below go
            ' through the same step, so both sides compare in the same form.
            vCodigoCNPJ = PlanExcel.Cells(y, 13).value * 1
            VNumero = PlanExcel.Cells(y, 12).value * 1
            vSerie = PlanExcel.Cells(y, 14).value * 1
            LblPesquisa.Text = "Procurando ... " & y & " - " & vCodigoCNPJ
            Application.DoEvents()

            ' For each spreadsheet row, column 13 is matched to the grid's number, column 12 to
            ' its series and column 14 to its total value; only the first matching grid row
            ' counts, because of Exit For.
            Achou = False
            For x As Integer = 0 To grdNFCe.Rows.Count - 1
                Dim Numero As String = grdNFCe.Rows(x).Cells("NFCeNumero").FormattedValue * 1
                Dim Serie As String = grdNFCe.Rows(x).Cells("NFCeSerie").FormattedValue * 1
                Dim ValorTotal As String = grdNFCe.Rows(x).Cells("NFCeValorTotal").FormattedValue * 1

                If vCodigoCNPJ = Numero And VNumero = Serie Then
                    If ValorTotal = vSerie Then
                        vAchouValor = True
                        ' The DarkGreen fore colour marks a grid row as matched with an equal
                        ' total, and the pass after the loop depends on this mark to find the rows
                        ' that were never matched.
                        grdNFCe.Rows(x).Cells("NFCeNumero").Style.ForeColor = Color.DarkGreen
                        grdNFCe.Rows(x).Cells("NFCeNumero").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                    Else
                        vAchouValor = False
                        GravaLogTXT("c:\NFCe-BD-Ecac.TXT", Numero & "." & Serie & " Dif. valor : " & ValorTotal & " " & vSerie)
                        ' ValorTotal is reused here to hold the row's id_Chave, and that key
                        ' selects the vendac row to delete when the totals differ.
                        ValorTotal = grdNFCe.Rows(x).Cells("NFCeIdChave").FormattedValue
                        Comando_SQL("Delete from vendac where id_Chave = '" & MySqlHelper.EscapeString(ValorTotal) & "'", False)
                    End If
                    Achou = True
                    Exit For
                End If
            Next

            ' A spreadsheet row with no grid match gets a red column 13 and a 150-point row
            ' height, is logged, and has its vendac rows deleted by N_CupomFiscal and numeroserie.
            If Achou = False Then
                ' NÂO achou Meu BD é maior - deletar da tabela venda e vendac o registro de VNumero & VValor
                PlanExcel.Cells(y, 13).Interior.Color = Color.FromArgb(200, 10, 10)
                PlanExcel.Rows(y).RowHeight = 150
                GravaLogTXT("c:\NFCe-BD-Ecac.TXT", vCodigoCNPJ & "." & VNumero & " NFC-e não encontrado no BD.")

                ' N_CupomFiscal is compared as six zero-padded digits; for example 123 becomes
                ' "000123".
                Dim SQL As String = " Where vendac.id <> '' and vendac.N_CupomFiscal = '" & Format(vCodigoCNPJ * 1, "000000") & "' "
                SQL += " and vendac.numeroserie = '" & VNumero & "' "
                Comando_SQL("Delete from vendac " & SQL, False)

            ElseIf vAchouValor = False Then
                PlanExcel.Cells(y, 14).Interior.Color = Color.Orange
                PlanExcel.Rows(y).RowHeight = 150
            End If

            y += 1
        Loop

        ' Every grid row without the DarkGreen mark is logged, including rows with a differing
        ' total and any second row with the same number and series.
        For I As Integer = 0 To grdNFCe.Rows.Count - 1
            If grdNFCe.Rows(I).Cells("NFCeNumero").Style.ForeColor <> Color.DarkGreen Then
                Dim Numero As String = grdNFCe.Rows(I).Cells("NFCeNumero").FormattedValue * 1
                Dim Serie As String = grdNFCe.Rows(I).Cells("NFCeSerie").FormattedValue * 1
                Dim ValorTotal As String = grdNFCe.Rows(I).Cells("NFCeValorTotal").FormattedValue * 1
                GravaLogTXT("c:\NFCe-BD-Ecac.TXT", Numero & "." & Serie & " - " & ValorTotal & " NFC-e duplicada ou não está no e-cac.")
            End If
        Next

        LblPesquisa.Text = ""

        ' The workbook is saved under a new name before Finally closes it with SaveChanges False,
        ' so the colours and row heights are kept only in this copy.
        wb.SaveAs("c:\NFCe-" & AFuncoes.Somente_Numero(Date.Now) & ".XLSX")
        Finally
        If wb IsNot Nothing Then wb.Close(False)
        appxls.Quit()

        releaseObject(appxls)
        If wb IsNot Nothing Then releaseObject(wb)
        If PlanExcel IsNot Nothing Then releaseObject(PlanExcel)

        LblStatus.Text = ""
        cmdNFCeExcel.Enabled = True
        End Try
    End Sub


    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Pesquisa_C100S()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Pesquisa_C100S_NFe()
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Pesquisa_C100E()
    End Sub

    Private Sub cmdVerificaNCM_Click(sender As Object, e As EventArgs) Handles cmdVerificaNCM.Click
        ' Verificar NCM x CST
        Dim Tabela As New DataTable

        ' When the configuration value is "0", each purchase invoice's items are checked against
        ' the NCM. Otherwise, the checked products of the 0200 grid are checked against their own
        ' ISENTOPIS field.
        If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then
            Pesquisa_C100E()
            For y = 0 To grdC100E.Rows.Count - 1
                ' Moving CurrentCell to invoice row y before calling Pesquisa_C170E is what ties
                ' the items read next from grdC170E to that invoice in the error messages.
                grdC100E.CurrentCell = grdC100E.Rows(y).Cells(1)
                Pesquisa_C170E()
                For x = 0 To grdC170E.Rows.Count - 1
                    Dim CodigoProduto As String = grdC170E.Rows(x).Cells.Item("ECodProduto").FormattedValue.ToString
                    LblStatus.Text = "Verificando NCM x CST PC : " & CodigoProduto
                    Application.DoEvents()

                    Dim sql1 As String = " Where CodigoProduto = '" & MySqlHelper.EscapeString(CodigoProduto) & "' "
                    ' Fill adds rows to the existing table, so clearing it first keeps Rows(0)
                    ' from showing a previous product's result.
                    Tabela.Clear()

                    Dim adProdutosNCM As New MySqlDataAdapter("Select produtos_ncm.TributaPC from produtos left join produtos_ncm on produtos.ncm_sh = produtos_ncm.codigo " & sql1, ADOCom)
                    adProdutosNCM.Fill(Tabela)

                    If Tabela.Rows.Count > 0 Then
                        If Tabela.Rows(0)("TributaPC").ToString = "N" Then
                            ' A non-numeric base or COFINS cell is set to "0" first, so the CDbl
                            ' calls below do not throw on it.
                            If Not IsNumeric(grdC170E.Rows(x).Cells.Item("EBasePIS").FormattedValue.ToString) Then grdC170E.Rows(x).Cells.Item("EBasePIS").Value = "0"
                            If Not IsNumeric(grdC170E.Rows(x).Cells.Item("EpValorCofins").FormattedValue.ToString) Then grdC170E.Rows(x).Cells.Item("EpValorCofins").Value = "0"
                            ' An item whose NCM has TributaPC "N" is reported when it still has a
                            ' positive PIS base or COFINS value. In this branch lstErros is not
                            ' cleared, so entries add to any already shown.
                            If CDbl(grdC170E.Rows(x).Cells.Item("EBasePIS").FormattedValue.ToString) * 1 > 0 Or CDbl(grdC170E.Rows(x).Cells.Item("EpValorCofins").FormattedValue.ToString) * 1 > 0 Then
                                LblErros.Visible = True
                                lstErros.Items.Add("- CST de PIS divergente do NCM no produto : " & grdC170E.Rows(x).Cells.Item("ECodProduto").FormattedValue.ToString)
                                lstErros.Items.Add("        na NF de Compra : " & grdC100E.Rows(y).Cells.Item("ENumero").FormattedValue.ToString)
                            End If
                        End If
                    End If
                Next
            Next
        Else

            Pesquisa_0200()
            Pesquisa_C100E()

            LblErros.Visible = False
            lstErros.Items.Clear()

            For x = 0 To grd200.Rows.Count - 1
                ' Only products ticked in chk200 are checked; the query returns rows only when the
                ' product's NCM has TributaPC 'N', and those with ISENTOPIS "NAO" are reported.
                If grd200.Rows(x).Cells("chk200").FormattedValue = True Then
                    Dim sql1 As String = " Where produtos.Descricao <> '' and produtos_ncm.TributaPC = 'N' and Produtos.codigoproduto = '" & MySqlHelper.EscapeString(grd200.Rows(x).Cells("CodigoProduto").FormattedValue.ToString) & "' "
                    LblStatus.Text = "Pesquisando ... " & grd200.Rows(x).Cells("CodigoProduto").FormattedValue
                    Application.DoEvents()

                    Tabela.Clear()
                    Dim adProdutosNCM As New MySqlDataAdapter("Select produtos_ncm.TributaPC, produtos.* from produtos left join produtos_ncm on produtos.ncm_sh = produtos_ncm.codigo " & sql1, ADOCom)
                    adProdutosNCM.Fill(Tabela)
                    For j = 0 To Tabela.Rows.Count - 1
                        If Tabela.Rows(j)("ISENTOPIS").ToString = "NAO" Then
                            LblErros.Visible = True
                            lstErros.Items.Add("- CST de PIS divergente do NCM no produto : " & Tabela.Rows(j)("CodigoProduto").ToString)
                        End If
                    Next
                End If
            Next
        End If

        LblStatus.Text = "Ok, verificação concluída."
    End Sub

    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged
        ' The period is set from the chosen month: the start date is its first day, and the end
        ' date comes from UltimoDia applied to that start.
        cmdDataIni.Value = "01/" & Format(cmdMesAno.Value, "MM/yyyy")
        cmdDataFim.Value = UltimoDia(cmdDataIni.Value)
    End Sub

    Private Sub PN_BotaoFlat5_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat5.Click
        ' Gerar Arquivo FISCAL para SPED
        Dim cSped As cSPED = New cSPED
        ' Fields on cSped are set before any reader runs, and GeraSPED runs last, after all CSV
        ' and XML input has been loaded.
        cSped.vGerarC180C185 = True
        cSped.vDataReferencia = cmdMesAno.Value

        cSped.vEmitente.CNPJ = varVG_Empresa.CNPJ
        cSped.vEmitente.CodigoMunicipio = varVG_Empresa.CodigoMunicipio
        cSped.vEmitente.InscricaoEstadual = varVG_Empresa.InscricaoEstadual
        cSped.vEmitente.RazaoSocial = varVG_Empresa.Nome

        LblStatus.Text = "Processando CSV : - Produtos"
        Application.DoEvents()
        If IO.File.Exists(Path_Local("C:\SPED\Produtos.CSV")) Then
            cSped.Le_CSV_Produtos("C:\SPED\Produtos.CSV")
        End If

        LblStatus.Text = "Processando CSV : - Inventario"
        Application.DoEvents()
        ' Inventario.CSV has the same ten fields as Produtos.CSV, with counted quantity and NF
        ' cost in the stock and cost positions, so the same reader handles both.
        If IO.File.Exists(Path_Local("C:\SPED\Inventario.CSV")) Then
            cSped.Le_CSV_Produtos("C:\SPED\Inventario.CSV")
        End If

        LblStatus.Text = "Processando CSV : - Prodforn"
        Application.DoEvents()
        If IO.File.Exists(Path_Local("C:\SPED\Prodforn.CSV")) Then
            cSped.Le_CSV_ProdForn("C:\SPED\Prodforn.CSV")
        End If

        LblStatus.Text = "Processando CSV : - Chaves"
        Application.DoEvents()
        If IO.File.Exists(Path_Local("C:\SPED\Chaves.CSV")) Then
            cSped.Le_CSV_Chaves("C:\SPED\Chaves.CSV")
        End If

        LblStatus.Text = "Processando XMLs..."
        Application.DoEvents()
        cSped.Le_XML_Path(IO.Path.GetFullPath("C:\SPED\XMLs\"))

        LblStatus.Text = "Gerando arquivo SPED..."
        Application.DoEvents()
        cSped.GeraSPED("C:\SPED\SPED.TXT")

        LblStatus.Text = "OK"
        Application.DoEvents()

        MsgBox("OK")
    End Sub

    Private Sub PN_BotaoFlat6_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat6.Click
        ' Any existing file is deleted first, and errors are ignored, including the case where the
        ' file does not exist. Lines are then written one per row through GravaLogTXT.
        Try : Kill(Path_Local("C:\SPED\Produtos.CSV")) : Catch ex As Exception : End Try

        Dim WHERE As String = " Where produtos.Id <> '' "
        ' The group filter is applied when lblGrupoFiscal shows text, and its value is taken from
        ' txtGrupoFiscal.
        If lblGrupoFiscal.Text <> "" Then
            WHERE += " and produtos.grupof = '" & MySqlHelper.EscapeString(txtGrupoFiscal.Text) & "' "
        End If

        Dim vSQL As String = "SELECT grupo_fiscal.ICMS_Aliquota, grupo_fiscal.ICMS_ST, produtos.*" _
            & " FROM produtos LEFT JOIN grupo_fiscal ON grupo_fiscal.Codigo = produtos.GrupoF " & WHERE

        Dim Tabela As DataTable = vgADOComLoc.FillTable(vSQL)

        If Not IsNothing(Tabela) Then
            Dim Linha As String = ""

            For i = 0 To Tabela.Rows.Count - 1
                LblStatus.Text = "Gravando..." & Tabela.Rows.Count - 1 - i
                Application.DoEvents()

                If Tabela.Rows(i)("CodigoProduto").ToString = "017723" Then Beep()
                ' The layout is code; barcode; description; unit; NCM; "00"; "0" plus ICMS_ST;
                ' ICMS rate; stock; last cost, and every field ends with a semicolon. CR and LF
                ' are removed from text fields so that each record stays on one line.
                Linha = Tabela.Rows(i)("CodigoProduto").ToString & ";"
                Linha += Tabela.Rows(i)("CodigoBarras").ToString.Replace(vbLf, "").Replace(vbCr, "") & ";"
                Linha += Tabela.Rows(i)("Descricao").ToString.Replace(vbLf, "").Replace(vbCr, "") & ";"
                ' An empty unit is written as "UN", and other units pass through ASCII_Puro.
                If Tabela.Rows(i)("Unidade").ToString <> "" Then Linha += ASCII_Puro(Tabela.Rows(i)("Unidade").ToString) & ";" Else Linha += "UN;"
                Linha += Tabela.Rows(i)("NCM_SH").ToString & ";"
                Linha += "00;"
                ' The leading "0" is plain concatenation, so an empty ICMS_ST is written as "0".
                Linha += "0" & Tabela.Rows(i)("ICMS_ST").ToString & ";"
                Linha += Tabela.Rows(i)("ICMS_Aliquota").ToString & ";"
                ' Stock is read from the column for the current company, for example
                ' EstQuantidade_1 when vgEmpresaCodigo is 1, unless chkZerarEstoque forces it to
                ' 0.
                If chkZerarEstoque.Checked Then Linha += "0;" Else Linha += Tabela.Rows(i)("EstQuantidade_" & vgEmpresaCodigo).ToString & ";"
                Linha += Tabela.Rows(i)("UCusto_NotaFiscalGeral").ToString & ";"
                GravaLogTXT("C:\SPED\Produtos.CSV", Linha)
            Next
        End If

        LblStatus.Text = "OK"
    End Sub

    Private Sub PN_BotaoFlat7_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat7.Click
        '  REG: I010 *****************************************************************************************************************


        Try : Kill(Path_Local("C:\SPED\Inventario.CSV")) : Catch ex As Exception : End Try

        ' The loop tries days from 28 upward and stops at the first one that is not a valid date,
        ' which leaves the month's last day. For February 2023, day 28 is accepted and day 29
        ' fails, giving 28/02/2023. For a 31-day month, it ends at 31.
        Dim DataInventario As Date = Nothing
        Dim vDia As Integer = 28
        Do While IsDate(vDia & "/" & cmdDataEstoque.Value.Month & "/" & cmdDataEstoque.Value.Year)
            DataInventario = vDia & "/" & Format(cmdDataEstoque.Value.Month, "00") & "/" & cmdDataEstoque.Value.Year
            vDia += 1
        Loop

        ' Only open inventories (Fechado = 'A') for this store on that exact date are exported,
        ' and only items with a counted quantity above zero, sorted by description.
        Dim WHERE As String = " Where Fechado = 'A' and produtos_inventario.Id <> '' and CodigoLoja = '" & MySqlHelper.EscapeString(varVG_Empresa.CodigoLoja) & "' "
        If lblGrupoFiscal.Text <> "" Then
            WHERE += " and produtos.grupof = '" & MySqlHelper.EscapeString(txtGrupoFiscal.Text) & "' "
        End If
        Dim DataInv As String = Format(DataInventario, "yyyy-MM-dd")
        WHERE += " and DataInventario = '" & DataInv & "' and EstoqueContado > 0 "

        WHERE += " Order by produtos.descricao "

        Dim vSQL As String = "Select grupo_fiscal.ICMS_Aliquota, grupo_fiscal.ICMS_ST, produtos_inventario.*, produtos.grupof, produtos.descricao, produtos.NCM_SH, " _
             & "(produtos_inventario.estoquecontado * produtos_inventario.custo_nf) as custototal " _
             & " from produtos_inventario left join produtos on produtos.codigoproduto = produtos_inventario.codigoproduto LEFT JOIN grupo_fiscal ON grupo_fiscal.Codigo = produtos.GrupoF " & WHERE

        Dim Tabela As DataTable = vgADOComLoc.FillTable(vSQL)

        If Not IsNothing(Tabela) Then
            Dim Linha As String = ""

            For i = 0 To Tabela.Rows.Count - 1
                LblStatus.Text = "Gravando..." & Tabela.Rows.Count - 1 - i
                Application.DoEvents()

                Linha = Tabela.Rows(i)("CodigoProduto").ToString & ";"
                Linha += Tabela.Rows(i)("CodigoBarras").ToString.Replace(vbLf, "").Replace(vbCr, "") & ";"
                Linha += Tabela.Rows(i)("Descricao").ToString.Replace(vbLf, "").Replace(vbCr, "") & ";"
                If Tabela.Rows(i)("Unidade").ToString <> "" Then Linha += ASCII_Puro(Tabela.Rows(i)("Unidade").ToString) & ";" Else Linha += "UN;"
                Linha += Tabela.Rows(i)("NCM_SH").ToString & ";"
                Linha += "00;"
                Linha += "0" & Tabela.Rows(i)("ICMS_ST").ToString & ";"
                Linha += Tabela.Rows(i)("ICMS_Aliquota").ToString & ";"
                Linha += Tabela.Rows(i)("estoquecontado").ToString & ";"
                Linha += Tabela.Rows(i)("custo_nf").ToString & ";"

                GravaLogTXT("C:\SPED\Inventario.CSV", Linha)
            Next
        End If

        LblStatus.Text = "OK"
    End Sub

    Private Sub PN_BotaoFlat8_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat8.Click
        Try : Kill(Path_Local("C:\SPED\Chaves.CSV")) : Catch ex As Exception : End Try

        ' Entries are selected when the first seven characters of DataEntrada equal the chosen
        ' month as yyyy-MM; for example, March 2024 matches "2024-03".
        Dim WHERE As String = " Where fiscalc.id <> '' "
        WHERE += " and mid(DataEntrada, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "
        WHERE += " Order by DataEntrada, NumeroNFe"

        Dim vSQL As String = "Select fiscalc.*, Clientes.CPF as Forn_CNPJ, Clientes.nome as fornecedor, clientes.uf as UF_Forn" _
            & " from fiscalc left join Clientes on clientes.codigo = fiscalc.codigoparticipante " & WHERE

        Dim Tabela As DataTable = vgADOComLoc.FillTable(vSQL)

        If Not IsNothing(Tabela) Then
            Dim Linha As String = ""

            For i = 0 To Tabela.Rows.Count - 1
                LblStatus.Text = "Gravando..." & Tabela.Rows.Count - 1 - i
                Application.DoEvents()

                ' Each line holds only the digits of ChaveNFe, taken through
                ' cFormat.Somente_Numero, followed by a semicolon.
                Linha = cFormat.Somente_Numero(Tabela.Rows(i)("ChaveNFe").ToString, "") & ";"
                GravaLogTXT("C:\SPED\Chaves.CSV", Linha)
            Next
        End If

        LblStatus.Text = "OK"
    End Sub

    Private Sub PN_BotaoFlat9_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat9.Click
        Try : Kill(Path_Local("C:\SPED\ProdForn.CSV")) : Catch ex As Exception : End Try

        ' Every supplier-product row is exported without a filter, as code; barcode; supplier
        ' CNPJ; supplier's product code; package quantity.
        Dim vSQL As String = "SELECT * from produtos_fornecedores"

        Dim Tabela As DataTable = vgADOComLoc.FillTable(vSQL)

        If Not IsNothing(Tabela) Then
            Dim Linha As String = ""

            For i = 0 To Tabela.Rows.Count - 1
                LblStatus.Text = "Gravando..." & Tabela.Rows.Count - 1 - i
                Application.DoEvents()

                Linha = Tabela.Rows(i)("CodigoProduto").ToString & ";"
                Linha += Tabela.Rows(i)("CodigoBarras").ToString & ";"
                Linha += Tabela.Rows(i)("CNPJ_Fornecedor").ToString & ";"
                Linha += Tabela.Rows(i)("CodigoProdutoFornecedor").ToString & ";"
                Linha += Tabela.Rows(i)("QuantidadeEmbalagem").ToString & ";"

                GravaLogTXT("C:\SPED\ProdForn.CSV", Linha)
            Next
        End If

        LblStatus.Text = "OK"
    End Sub

End Class
