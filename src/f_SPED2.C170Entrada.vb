' Builds the item lines for the purchase invoice selected in grdC100E. Its items are read from the
' fiscali table and each one becomes a row in grdC170E, with an entry CFOP and PIS/COFINS CSTs
' derived by the converter functions below. Along the way it adds credit bases to grdM105_M505 and
' LblBasePISCred, and item values to the CFOP summary in grdCFOP. The invoice totals are then
' written back to the current grdC100E row before Pesquisa_C190EBD runs. The code needs
' grdC100E.CurrentRow to be set and grd200 to hold the product registry, because CST_White and the
' NCM log both look products up there.
Imports System.Math
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports HtmlAgilityPack
Imports System.Convert

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has three early exits: no items, an item with CFOP 5116/5922, or an empty ICMS CST. Each one
    ''' removes the current invoice from grdC100E and skips the totals, varTC170 and
    ''' Pesquisa_C190EBD. Items handled before the exit have already been added to grdM105_M505,
    ''' LblBasePISCred and grdCFOP.
    ''' </summary>
    Private Sub Pesquisa_C170E()
        If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 4103 Then Beep()

        Me.LblStatus.Text = "Pesquisando produtos ... "
        Application.DoEvents()

        ' Per-invoice accumulators. They are locals, so each call starts them at zero.
        Dim varPIS, varCOFINS, nDESC As Double
        Dim tbProd As New DataTable, dadosProd As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varS1, varMovEstoqueF As String
        varS1 = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EId_Chave").FormattedValue
        Dim cmpsql As String
        ' Items are linked by Id_Referencia, which is "NFC-" plus the invoice key. Ordering by
        ' Item keeps grid rows in item sequence.
        cmpsql = " Where id <> '' and Id_Referencia = @IdReferencia Order by Item"
        dadosProd = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from fiscali " & cmpsql, ADOCom)
        dadosProd.SelectCommand.Parameters.AddWithValue("@IdReferencia", "NFC-" & varS1)
        dadosProd.Fill(tbProd)
        ' This check runs before grdC170E is cleared, so when an invoice has no items the grid
        ' still shows the previous invoice's rows.
        If tbProd.Rows.Count = 0 Then grdErros.Visible = True : grdErros.Rows.Add("", "- Erro nos itens (sem produtos) da NF-e de compra : " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue) : grdC100E.Rows.Remove(grdC100E.CurrentRow) : Exit Sub

        ' Exactly one row is added per loop pass, so grdC170E.Rows(Pd) always addresses the row
        ' just added for tbProd row Pd.
        grdC170E.Rows.Clear()
        Dim Pd As Integer
        For Pd = 0 To tbProd.Rows.Count - 1
            Me.LblStatus.Text = "Pesquisando produtos ... " & tbProd.Rows(Pd)("CodigoProduto").ToString
            Application.DoEvents()

            ' Drops the whole invoice without logging an error, even if earlier items were already
            ' added to the grids.
            If tbProd.Rows(Pd)("CFOP").ToString = "5116" Or tbProd.Rows(Pd)("CFOP").ToString = "5922" Then
                grdC100E.Rows.Remove(grdC100E.CurrentRow)
                Exit Sub
            End If

            ' An empty ICMS CST is logged to grdErros, and the invoice is then removed like an
            ' invoice with no items.
            If tbProd.Rows(Pd)("CST_ICMS").ToString = "" Then grdErros.Visible = True : grdErros.Rows.Add("", "- Erro nos itens (CST ICMS) da NF-e de compra : " & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue) : grdC100E.Rows.Remove(grdC100E.CurrentRow) : Exit Sub

            grdC170E.Rows.Add()
            grdC170E.Rows(Pd).Cells("ESequencial").Value = tbProd.Rows(Pd)("Item").ToString
            grdC170E.Rows(Pd).Cells("ECodProduto").Value = tbProd.Rows(Pd)("CodigoProduto").ToString
            grdC170E.Rows(Pd).Cells("EQuantidade").Value = tbProd.Rows(Pd)("Quantidade").ToString
            ' The stored unit is "C" followed by whatever f_SPED.ConfereUnidade returns for the
            ' item's unit.
            grdC170E.Rows(Pd).Cells("EUnidade").Value = "C" & f_SPED.ConfereUnidade(tbProd.Rows(Pd)("Unidade").ToString)
            grdC170E.Rows(Pd).Cells("EpValorTotal").Value = tbProd.Rows(Pd)("Subtotal").ToString
            grdC170E.Rows(Pd).Cells("EpValorDesconto").Value = tbProd.Rows(Pd)("ValorDesconto").ToString
            grdC170E.Rows(Pd).Cells("EMovEstoque").Value = "0"
            grdC170E.Rows(Pd).Cells("ECSTICMS").Value = tbProd.Rows(Pd)("CST_ICMS").ToString
            ' A four-character CST is replaced by "090" before the CFOP conversion, so
            ' Converte_CFOPs_CFOPe sees "090". For 5104/5106 that gives 1403 rather than 1102.
            If tbProd.Rows(Pd)("CST_ICMS").ToString.Length = 4 Then grdC170E.Rows(Pd).Cells("ECSTICMS").Value = "090"
            grdC170E.Rows(Pd).Cells("ECFOP").Value = Converte_CFOPs_CFOPe(tbProd.Rows(Pd)("CFOP").ToString, grdC170E.Rows(Pd).Cells("ECSTICMS").FormattedValue)
            grdC170E.Rows(Pd).Cells("EpBaseICMSN").Value = tbProd.Rows(Pd)("Base_ICMS_Normal").ToString
            ' A missing ICMS rate is stored as "0" rather than left empty.
            If tbProd.Rows(Pd)("PICMS_Normal").ToString <> "" Then grdC170E.Rows(Pd).Cells("EPercICMSN").Value = tbProd.Rows(Pd)("PICMS_Normal").ToString Else grdC170E.Rows(Pd).Cells("EPercICMSN").Value = "0"
            grdC170E.Rows(Pd).Cells("EpValorICMSN").Value = tbProd.Rows(Pd)("ICMS_Normal").ToString
            grdC170E.Rows(Pd).Cells("EpBaseICMSST").Value = 0
            grdC170E.Rows(Pd).Cells("EPercICMSST").Value = 0
            grdC170E.Rows(Pd).Cells("EpValorICMSST").Value = 0
            grdC170E.Rows(Pd).Cells("EPeriodoApuracao").Value = "0"
            grdC170E.Rows(Pd).Cells("EPercIPI").Value = "0"
            ' The IPI CST "49" and the IPI value are set only when ValorIPI is numeric. Otherwise
            ' both cells stay empty.
            If IsNumeric(tbProd.Rows(Pd)("ValorIPI").ToString) Then grdC170E.Rows(Pd).Cells("ECSTIPI").Value = "49" : grdC170E.Rows(Pd).Cells("EpValorIPI").Value = tbProd.Rows(Pd)("ValorIPI").ToString
            ' When the SPD-PC-TribCadProd setting is "0", the CST comes from the item's own
            ' CST_PIS through the exit-to-entry mapping. Otherwise it comes from the product
            ' registry via CST_White. COFINS uses the same source in both branches, so the PIS and
            ' COFINS CSTs always match.
            If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then
                grdC170E.Rows(Pd).Cells("ECSTPIS").Value = Converte_CST_PIS_s_e(tbProd.Rows(Pd)("CST_PIS").ToString)
            Else
                grdC170E.Rows(Pd).Cells("ECSTPIS").Value = CST_White(tbProd.Rows(Pd)("CodigoProduto").ToString)
            End If
            grdC170E.Rows(Pd).Cells("EBasePIS").Value = "0"
            grdC170E.Rows(Pd).Cells("EPercPIS").Value = "0"
            grdC170E.Rows(Pd).Cells("EpValorPIS").Value = tbProd.Rows(Pd)("ValorPIS").ToString
            If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then
                grdC170E.Rows(Pd).Cells("ECSTCofins").Value = Converte_CST_PIS_s_e(tbProd.Rows(Pd)("CST_PIS").ToString)
            Else
                grdC170E.Rows(Pd).Cells("ECSTCofins").Value = CST_White(tbProd.Rows(Pd)("CodigoProduto").ToString)
            End If
            grdC170E.Rows(Pd).Cells("EBaseCofins").Value = "0"
            grdC170E.Rows(Pd).Cells("EPercCofins").Value = "0"
            grdC170E.Rows(Pd).Cells("EpValorCofins").Value = tbProd.Rows(Pd)("ValorCofins").ToString

            ' CFOPs 1910/2910 force CST 74 after the mapping, so these items never take the CST 50
            ' credit branch below.
            If grdC170E.Rows(Pd).Cells("ECFOP").FormattedValue = "1910" Or grdC170E.Rows(Pd).Cells("ECFOP").FormattedValue = "2910" Then
                grdC170E.Rows(Pd).Cells("ECSTPIS").Value = "74"
                grdC170E.Rows(Pd).Cells("ECSTCofins").Value = "74"
            End If

            ' The discount string is converted implicitly to Double and summed into the invoice
            ' discount.
            If IsNumeric(tbProd.Rows(Pd)("ValorDesconto").ToString) Then nDESC += tbProd.Rows(Pd)("ValorDesconto").ToString

            ' CST 50 items get a credit at fixed rates of 1.65% PIS and 7.6% COFINS, on a base of
            ' ValorTotalFinal rounded to two decimals. When ValorPIS is not numeric, both values
            ' are computed from that base. For example, a base of 100.00 gives PIS 1.65 and COFINS
            ' 7.60.
            If grdC170E.Rows(Pd).Cells("ECSTPIS").FormattedValue = "50" Then
                grdC170E.Rows(Pd).Cells("EPercPIS").Value = "1,65"
                grdC170E.Rows(Pd).Cells("EPercCofins").Value = "7,6"
                grdC170E.Rows(Pd).Cells("EBasePIS").Value = Format(CDbl(tbProd.Rows(Pd)("ValorTotalFinal").ToString), "0.00")
                grdC170E.Rows(Pd).Cells("EBaseCofins").Value = Format(CDbl(tbProd.Rows(Pd)("ValorTotalFinal").ToString), "0.00")
                If Not IsNumeric(tbProd.Rows(Pd)("ValorPIS").ToString) Then
                    grdC170E.Rows(Pd).Cells("EpValorPIS").Value = Format(CDbl(grdC170E.Rows(Pd).Cells("EBasePIS").FormattedValue) * 1.65 / 100, "0.00")
                    grdC170E.Rows(Pd).Cells("EpValorCofins").Value = Format(CDbl(grdC170E.Rows(Pd).Cells("EBasePIS").FormattedValue) * 7.6 / 100, "0.00")
                Else
                    ' When the invoice's PIS differs from base × 1.65%, the base is recomputed
                    ' from PIS. For example, with base 150.00 the expected PIS is 2.48; if the
                    ' given PIS is 3.30, the base becomes 3.30 / 0.0165 = 200.00. The COFINS base
                    ' copies this value, while the COFINS amount keeps ValorCofins.
                    If Format(grdC170E.Rows(Pd).Cells("EBasePIS").FormattedValue * 0.0165, "0.00") <> Format(tbProd.Rows(Pd)("ValorPIS").ToString * 1, "0.00") Then
                        grdC170E.Rows(Pd).Cells("EBasePIS").Value = Format(tbProd.Rows(Pd)("ValorPIS").ToString / 0.0165, "0.00")
                        grdC170E.Rows(Pd).Cells("EBaseCofins").Value = Format(tbProd.Rows(Pd)("ValorPIS").ToString / 0.0165, "0.00")
                    End If
                End If
                ' Adds the item's PIS base to the M105 row for CST 50. An empty value is first
                ' seeded with "0" so the addition is numeric rather than a string concatenation.
                ' LblBasePISCred accumulates the same bases across every invoice processed.
                Dim iMRow As Integer = Find_Row(grdM105_M505, "M105_CST", "50", True)
                If grdM105_M505.Rows(iMRow).Cells("M105_Valor").FormattedValue = "" Then grdM105_M505.Rows(iMRow).Cells("M105_Valor").Value = "0"
                grdM105_M505.Rows(iMRow).Cells("M105_Valor").Value += grdC170E.Rows(Pd).Cells("EBasePIS").Value * 1
                LblBasePISCred.Text += grdC170E.Rows(Pd).Cells("EBasePIS").Value * 1
            Else

                ' For items without CST 50, a numeric PIS value zeroes both PIS and COFINS. A
                ' positive one is first logged to PC.TXT with the product code, its NCM and
                ' grd200's fourth column. If the PIS cell is not numeric, the COFINS amount from
                ' the invoice stays in place.
                If IsNumeric(grdC170E.Rows(Pd).Cells("EpValorPIS").FormattedValue.ToString) Then
                    If grdC170E.Rows(Pd).Cells("EpValorPIS").FormattedValue.ToString * 1 > 0 Then
                        Dim varNCM As String = ""
                        For ii = 0 To grd200.Rows.Count - 1
                            If grd200.Rows(ii).Cells("CodigoProduto").FormattedValue = tbProd.Rows(Pd)("CodigoProduto").ToString Then varNCM = grd200.Rows(ii).Cells("NCM").FormattedValue & " - " & grd200.Rows(ii).Cells(3).FormattedValue : Exit For
                        Next
                        GravaLogTXT("C:\PNXML\PC.TXT", tbProd.Rows(Pd)("CodigoProduto").ToString & " " & varNCM)
                    End If
                    grdC170E.Rows(Pd).Cells("EpValorPIS").Value = "0"
                    grdC170E.Rows(Pd).Cells("EpValorCofins").Value = "0"
                End If
            End If

            ' These sums become the invoice's PIS and COFINS totals after the loop.
            If IsNumeric(grdC170E.Rows(Pd).Cells("EpValorPIS").FormattedValue.ToString) Then varPIS += grdC170E.Rows(Pd).Cells("EpValorPIS").FormattedValue.ToString * 1
            If IsNumeric(grdC170E.Rows(Pd).Cells("EpValorCofins").FormattedValue.ToString) Then varCOFINS += grdC170E.Rows(Pd).Cells("EpValorCofins").FormattedValue.ToString * 1
            Call f_SPED.Check_0200(tbProd.Rows(Pd)("CodigoProduto").ToString)


            grdC170E.Rows(Pd).Cells("EContaAnalitica").Value = "01.01"

            If grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1 = 82570 Then Beep()

            'Cálculo da rotina dos cálculos....
            If optEntrForn.Checked = True Then
                ' Builds the grdCFOP grouping key. With optEntrForn checked the key is
                ' participant-CFOP-invoice number, giving one row per invoice and CFOP. Otherwise
                ' it is CFOP-ICMS CST-ICMS rate, for example "1102-000-18", which groups items
                ' across invoices.
                varMovEstoqueF = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EParticipante").FormattedValue & "-" & grdC170E.Rows(Pd).Cells("ECFOP").FormattedValue.ToString
                varMovEstoqueF += "-" & grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue
            Else
                varMovEstoqueF = grdC170E.Rows(Pd).Cells("ECFOP").FormattedValue.ToString
                varMovEstoqueF += "-" & grdC170E.Rows(Pd).Cells("ECSTICMS").FormattedValue
                varMovEstoqueF += "-" & tbProd.Rows(Pd)("picms_normal").ToString
            End If
            ' Only EntrValor accumulates, after being seeded with "0" when empty. The descriptive
            ' columns are overwritten on each item, so a grouped row shows the last invoice and
            ' supplier that fed it.
            Dim iRowCFOP As Integer = Find_Row(grdCFOP, "EntrFornCFOP", varMovEstoqueF, True)
            If grdCFOP.Rows(iRowCFOP).Cells("EntrValor").FormattedValue = "" Then grdCFOP.Rows(iRowCFOP).Cells("EntrValor").Value = "0"
            grdCFOP.Rows(iRowCFOP).Cells("EntrCST").Value = grdC170E.Rows(Pd).Cells("ECSTICMS").FormattedValue
            grdCFOP.Rows(iRowCFOP).Cells("EntrTrib").Value = tbProd.Rows(Pd)("picms_normal").ToString
            grdCFOP.Rows(iRowCFOP).Cells("EntrCFOP").Value = grdC170E.Rows(Pd).Cells("ECFOP").FormattedValue
            ' The supplier is read from grdNFeEnt at the same row index as the current grdC100E
            ' row, so this relies on both grids having matching row positions.
            grdCFOP.Rows(iRowCFOP).Cells("EntrFornecedor").Value = grdNFeEnt.Rows(grdC100E.CurrentRow.Index).Cells("NFeEntrFornecedor").FormattedValue
            grdCFOP.Rows(iRowCFOP).Cells("EntrNF").Value = grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue
            grdCFOP.Rows(iRowCFOP).Cells("EntrValor").Value += tbProd.Rows(Pd)("ValorTotalFinal").ToString * 1
        Next

        ' Totals are written only when every item was processed. The discount is stored as a raw
        ' Double, without formatting.
        grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorPIS").Value = Format(varPIS, "0.00")
        grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EValorCofins").Value = Format(varCOFINS, "0.00")
        grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("EDesconto").Value = nDESC

        ' varTC170 keeps a running count of item rows across all invoices processed.
        varTC170 += grdC170E.Rows.Count

        Call Pesquisa_C190EBD()
    End Sub

    ''' <summary>
    ''' A numeric CFOP whose first digit is below 4 is returned unchanged, for example "1102". Other
    ''' codes map from exit to entry: 5xxx to 1xxx and 6xxx to 2xxx. An unlisted code leaves the
    ''' result as Nothing, which compares equal to "" at the end, so it is logged to grdErros and
    ''' the ECFOP cell stays empty.
    ''' </summary>
    Private Function Converte_CFOPs_CFOPe(varCFOPs As String, varCST As String) As Object
        If IsNumeric(varCFOPs) = True Then
            If LeftPN(varCFOPs, 1) * 1 < 4 Then Return varCFOPs
        End If

        ' An empty CFOP is treated as 1403.
        If varCFOPs = "" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5101" Then Converte_CFOPs_CFOPe = "1102"
        If varCFOPs = "5102" Then Converte_CFOPs_CFOPe = "1102"
        If varCFOPs = "5103" Then Converte_CFOPs_CFOPe = "1102"
        ' For 5104 and 5106 the default is 1403, and only ICMS CST "000" turns the result into
        ' 1102.
        If varCFOPs = "5104" Then Converte_CFOPs_CFOPe = "1403" : If varCST = "000" Then Converte_CFOPs_CFOPe = "1102"
        If varCFOPs = "5105" Then Converte_CFOPs_CFOPe = "1102"
        If varCFOPs = "5106" Then Converte_CFOPs_CFOPe = "1403" : If varCST = "000" Then Converte_CFOPs_CFOPe = "1102"
        If varCFOPs = "5152" Then Converte_CFOPs_CFOPe = "1152"
        If varCFOPs = "5401" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5403" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5405" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5411" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5910" Then Converte_CFOPs_CFOPe = "1910"
        If varCFOPs = "5916" Then Converte_CFOPs_CFOPe = "1916"
        If varCFOPs = "5949" Then Converte_CFOPs_CFOPe = "1949"
        If varCFOPs = "6101" Then Converte_CFOPs_CFOPe = "2102"
        If varCFOPs = "6102" Then Converte_CFOPs_CFOPe = "2102"
        If varCFOPs = "6105" Then Converte_CFOPs_CFOPe = "2102"
        If varCFOPs = "6106" Then Converte_CFOPs_CFOPe = "2102"
        If varCFOPs = "6401" Then Converte_CFOPs_CFOPe = "2403"
        If varCFOPs = "6402" Then Converte_CFOPs_CFOPe = "2403"
        If varCFOPs = "6403" Then Converte_CFOPs_CFOPe = "2403"
        If varCFOPs = "6404" Then Converte_CFOPs_CFOPe = "2403"
        If varCFOPs = "6910" Then Converte_CFOPs_CFOPe = "2910"
        If varCFOPs = "6911" Then Converte_CFOPs_CFOPe = "2403"
        If varCFOPs = "6916" Then Converte_CFOPs_CFOPe = "2916"
        If varCFOPs = "6949" Then Converte_CFOPs_CFOPe = "2949"


        ' Reports the unrecognized CFOP and lets the form repaint, but processing goes on and the
        ' result is returned as Nothing.
        If Converte_CFOPs_CFOPe = "" Then grdErros.Visible = True : grdErros.Rows.Add("", "-Erro -> CFOP não reconhecida na entrada : " & varCFOPs) : Application.DoEvents()

    End Function

    ''' <summary>
    ''' Finds the product's first row in grd200 by code. A white NCM cell returns "73" with no
    ''' database query; otherwise Pesquisa_NCM decides between "50" and "73". A product missing from
    ''' grd200 shows a message box and returns Nothing, which leaves the CST cell empty.
    ''' </summary>
    Private Function CST_White(varCodProduto As String) As Object

        For Pd = 0 To grd200.Rows.Count - 1
            If grd200.Rows(Pd).Cells("CodigoProduto").FormattedValue = varCodProduto Then
                If grd200.Rows(Pd).Cells("NCM").Style.BackColor = Color.White Then Return "73"
                'Pesquisa de NCM se tributa ou não
                If Pesquisa_NCM(grd200.Rows(Pd).Cells("NCM").FormattedValue.ToString) = True Then Return "50"
                Return "73"
            End If
        Next


        MsgBox("Erro, cadastro PC.") : Exit Function
    End Function


    ''' <summary>
    ''' Returns False only when the NCM exists in produtos_NCM with TributaPC "N". An unknown NCM
    ''' counts as taxed and returns True.
    ''' </summary>
    Private Function Pesquisa_NCM(varNCM As String) As Boolean
        varNCM = Somente_Numero(varNCM)
        ' Keeps only digits and formats them as 4.2.2. For example, "8471-30-12" becomes
        ' "8471.30.12", the form used to match the Codigo column.
        varNCM = LeftPN(varNCM, 4) & "." & Mid(varNCM, 5, 2) & "." & Mid(varNCM, 7, 2)
        Me.LblStatus.Text = "Pesquisando NCM ... "
        Application.DoEvents()
        'Pesquisa de NCM se tributa ou não
        Dim tbDados As New DataTable, dadosNCM As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cmpsql As String
        cmpsql = " Where id <> '' and Codigo = @Codigo "
        dadosNCM = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from produtos_NCM " & cmpsql, ADOCom)
        dadosNCM.SelectCommand.Parameters.AddWithValue("@Codigo", varNCM)
        dadosNCM.Fill(tbDados)
        If tbDados.Rows.Count > 0 Then
            If tbDados.Rows(0)("TributaPC").ToString = "N" Then Return False
            Return True
        End If
        Return True

    End Function

    ''' <summary>
    ''' Maps the exit PIS CST to an entry CST. Codes 01–03, 50 and 52 become 50; empty, 04–06, 09,
    ''' 73 and 75 become 73; 07 becomes 71; 08 becomes 74; 49 and 99 become 99. An unlisted code
    ''' beeps and returns Nothing, so the item never takes the CST 50 credit branch.
    ''' </summary>
    Private Function Converte_CST_PIS_s_e(varCSTPIS As String) As Object
        If varCSTPIS = "" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "01" Then Converte_CST_PIS_s_e = "50"
        If varCSTPIS = "02" Then Converte_CST_PIS_s_e = "50"
        If varCSTPIS = "03" Then Converte_CST_PIS_s_e = "50"
        If varCSTPIS = "04" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "05" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "06" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "07" Then Converte_CST_PIS_s_e = "71"
        If varCSTPIS = "08" Then Converte_CST_PIS_s_e = "74"
        If varCSTPIS = "09" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "49" Then Converte_CST_PIS_s_e = "99"
        If varCSTPIS = "73" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "75" Then Converte_CST_PIS_s_e = "73"
        If varCSTPIS = "99" Then Converte_CST_PIS_s_e = "99"
        If varCSTPIS = "50" Then Converte_CST_PIS_s_e = "50"
        If varCSTPIS = "52" Then Converte_CST_PIS_s_e = "50"
        If Converte_CST_PIS_s_e = "" Then Beep()
    End Function

End Class
