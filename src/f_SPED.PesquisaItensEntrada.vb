' Loads the items of the purchase invoice selected in grdC100E from the fiscali table, fills
' grdC170E with one row per item and writes the invoice's PIS, COFINS and discount totals back
' onto that invoice row. Each item's CFOP is turned into an entry code by Converte_CFOPs_CFOPe.
' Its PIS/COFINS CST comes either from the invoice's PIS code through Converte_CST_PIS_s_e or from
' the product register through CST_White and Pesquisa_NCM, depending on a configuration value.
' Items with CST 50 add their base to the CST 50 row of grdM105_M505 and to LblBasePISCred.
' Invoices whose items fail a check are dropped from grdC100E and, for blank CST ICMS or no items,
' listed in lstErros. Once the loop ends, Pesquisa_C190EBD runs with the invoice made current
' again.
Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    Private Sub Pesquisa_C170E()
        Dim varRowC100 As System.Windows.Forms.DataGridViewRow = grdC100E.CurrentRow
        If (grdC100E.Rows(grdC100E.CurrentRow.Index).Cells("ENumero").FormattedValue * 1) = 4103 Then
            Beep()
        End If
        '
        LblStatus.Text = "Pesquisando produtos ... "
        ' DoEvents handles pending UI messages. The invoice row is taken once above, so results
        ' stay with that row even if grdC100E.CurrentRow changes while this runs.
        Application.DoEvents()
        Dim varCredPIS As Double
        Dim varCredCOFINS As Double
        Dim varDesconto As Double
        '
        Dim tbl As New DataTable
        '
        Dim varId_Referencia As String = varRowC100.Cells("EId_Chave").FormattedValue
        '
        Dim varString As String = " Where id <> '' and Id_Referencia = @Id_Referencia" &
                                                " Order by Item"
        ' Items are matched by Id_Referencia, which is the invoice's EId_Chave with the prefix
        ' "NFC-", and come back in item order.
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from fiscali " & varString, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "NFC-" & varId_Referencia)
        da.Fill(tbl)
        '
        If tbl.Rows.Count = 0 Then
            '
            LblErros.Visible = True
            lstErros.Items.Add("- Erro nos itens (sem produtos) da NF-e de compra : " & varRowC100.Cells("ENumero").FormattedValue)
            ' An invoice with no items is reported and removed from the grid, and grdC170E keeps
            ' whatever it held before.
            grdC100E.Rows.Remove(varRowC100)
            '
        Else
            '
            grdC170E.Rows.Clear()
            '
            For b = 0 To tbl.Rows.Count - 1
                LblStatus.Text = "Pesquisando produtos ... " & tbl.Rows(b).Item("CodigoProduto").ToString
                Application.DoEvents()
                '
                If tbl.Rows(b).Item("CFOP").ToString = "5116" Or tbl.Rows(b).Item("CFOP").ToString = "5922" Then
                    ' Items with CFOP 5116 or 5922 remove the whole invoice from the grid with no
                    ' error entry and stop the search for it.
                    grdC100E.Rows.Remove(varRowC100)
                    Exit Sub
                End If
                '
                If tbl.Rows(b).Item("CST_ICMS").ToString = "" Then
                    LblErros.Visible = True
                    lstErros.Items.Add("- Erro nos itens (CST ICMS) da NF-e de compra : " & varRowC100.Cells("ENumero").FormattedValue)
                    grdC100E.Rows.Remove(varRowC100)
                    Exit Sub
                End If
                '
                grdC170E.Rows.Add()
                '
                grdC170E.Rows(b).Cells("ESequencial").Value = tbl.Rows(b).Item("Item").ToString
                grdC170E.Rows(b).Cells("ECodProduto").Value = tbl.Rows(b).Item("CodigoProduto").ToString
                grdC170E.Rows(b).Cells("EQuantidade").Value = tbl.Rows(b).Item("Quantidade").ToString
                grdC170E.Rows(b).Cells("EUnidade").Value = "C" & ConfereUnidade(tbl.Rows(b).Item("Unidade").ToString)
                grdC170E.Rows(b).Cells("EpValorTotal").Value = tbl.Rows(b).Item("Subtotal").ToString
                grdC170E.Rows(b).Cells("EpValorDesconto").Value = tbl.Rows(b).Item("ValorDesconto").ToString
                grdC170E.Rows(b).Cells("EMovEstoque").Value = "0"
                grdC170E.Rows(b).Cells("ECSTICMS").Value = tbl.Rows(b).Item("CST_ICMS").ToString
                ' A four-character CST ICMS is replaced by "090". Every other value is kept
                ' exactly as stored.
                If tbl.Rows(b).Item("CST_ICMS").ToString.Length = 4 Then
                    grdC170E.Rows(b).Cells("ECSTICMS").Value = "090"
                End If
                ' The CFOP is converted before the 1910/2910 test below, so that test sees the
                ' entry code, for example 5910 becomes 1910.
                grdC170E.Rows(b).Cells("ECFOP").Value = Converte_CFOPs_CFOPe(tbl.Rows(b).Item("CFOP").ToString)
                grdC170E.Rows(b).Cells("EpBaseICMSN").Value = tbl.Rows(b).Item("Base_ICMS_Normal").ToString
                If tbl.Rows(b).Item("PICMS_Normal").ToString <> "" Then
                    grdC170E.Rows(b).Cells("EPercICMSN").Value = tbl.Rows(b).Item("PICMS_Normal").ToString
                Else
                    grdC170E.Rows(b).Cells("EPercICMSN").Value = "0"
                End If
                grdC170E.Rows(b).Cells("EpValorICMSN").Value = tbl.Rows(b).Item("ICMS_Normal").ToString
                ' Substitution-tax fields, the calculation period and the IPI rate are always
                ' written as zero here.
                grdC170E.Rows(b).Cells("EpBaseICMSST").Value = 0
                grdC170E.Rows(b).Cells("EPercICMSST").Value = 0
                grdC170E.Rows(b).Cells("EpValorICMSST").Value = 0
                grdC170E.Rows(b).Cells("EPeriodoApuracao").Value = "0"
                grdC170E.Rows(b).Cells("EPercIPI").Value = "0"
                ' The IPI CST and value are filled only when ValorIPI is numeric; otherwise both
                ' cells stay as the new row left them.
                If IsNumeric(tbl.Rows(b).Item("ValorIPI").ToString) = True Then
                    grdC170E.Rows(b).Cells("ECSTIPI").Value = "49"
                    grdC170E.Rows(b).Cells("EpValorIPI").Value = tbl.Rows(b).Item("ValorIPI").ToString
                End If
                ' When the configuration value is "0", the CST comes from the item's own PIS code.
                ' Any other value makes it come from the product register. The COFINS CST below
                ' follows the same choice and also uses the PIS code.
                If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then
                    grdC170E.Rows(b).Cells("ECSTPIS").Value = Converte_CST_PIS_s_e(tbl.Rows(b).Item("CST_PIS").ToString)
                Else
                    grdC170E.Rows(b).Cells("ECSTPIS").Value = CST_White(tbl.Rows(b).Item("CodigoProduto").ToString)
                End If
                grdC170E.Rows(b).Cells("EBasePIS").Value = "0"
                grdC170E.Rows(b).Cells("EPercPIS").Value = "0"
                grdC170E.Rows(b).Cells("EpValorPIS").Value = tbl.Rows(b).Item("ValorPIS").ToString
                '
                If Config_VeltaTia("SPD-PC-TribCadProd", "0", False, False, "*", "") = "0" Then
                    grdC170E.Rows(b).Cells("ECSTCofins").Value = Converte_CST_PIS_s_e(tbl.Rows(b).Item("CST_PIS").ToString)
                Else
                    grdC170E.Rows(b).Cells("ECSTCofins").Value = CST_White(tbl.Rows(b).Item("CodigoProduto").ToString)
                End If
                grdC170E.Rows(b).Cells("EBaseCofins").Value = "0"
                grdC170E.Rows(b).Cells("EPercCofins").Value = "0"
                grdC170E.Rows(b).Cells("EpValorCofins").Value = tbl.Rows(b).Item("ValorCofins").ToString
                '
                If grdC170E.Rows(b).Cells("ECFOP").FormattedValue = "1910" Or grdC170E.Rows(b).Cells("ECFOP").FormattedValue = "2910" Then
                    grdC170E.Rows(b).Cells("ECSTPIS").Value = "74"
                    grdC170E.Rows(b).Cells("ECSTCofins").Value = "74"
                End If
                '
                If IsNumeric(tbl.Rows(b).Item("ValorDesconto").ToString) = True Then
                    ' The discount string is added to the Double by implicit conversion, so only
                    ' numeric discounts are summed into the invoice's EDesconto.
                    varDesconto += tbl.Rows(b).Item("ValorDesconto").ToString
                End If
                '
                If grdC170E.Rows(b).Cells("ECSTPIS").FormattedValue = "50" Then
                    grdC170E.Rows(b).Cells("EPercPIS").Value = "1,65"
                    grdC170E.Rows(b).Cells("EPercCofins").Value = "7,6"
                    '
                    grdC170E.Rows(b).Cells("EBasePIS").Value = Format(CDbl(tbl.Rows(b).Item("ValorTotalFinal").ToString), "0.00")
                    grdC170E.Rows(b).Cells("EBaseCofins").Value = Format(CDbl(tbl.Rows(b).Item("ValorTotalFinal").ToString), "0.00")
                    '
                    If Not IsNumeric(tbl.Rows(b).Item("ValorPIS").ToString) Then
                        ' With no stored PIS value, both taxes are computed from the PIS base. For
                        ' a base of 200.00 this gives 3.30 PIS and 15.20 COFINS.
                        grdC170E.Rows(b).Cells("EpValorPIS").Value = Format(CDbl(grdC170E.Rows(b).Cells("EBasePIS").FormattedValue) * 1.65 / 100, "0.00")
                        grdC170E.Rows(b).Cells("EpValorCofins").Value = Format(CDbl(grdC170E.Rows(b).Cells("EBasePIS").FormattedValue) * 7.6 / 100, "0.00")
                    Else
                        '
                        If Format(grdC170E.Rows(b).Cells("EBasePIS").FormattedValue * 0.0165, "0.00") <> Format(tbl.Rows(b).Item("ValorPIS").ToString * 1, "0.00") Then
                            '
                            grdC170E.Rows(b).Cells("EBasePIS").Value = Format(tbl.Rows(b).Item("ValorPIS").ToString / 0.0165, "0.00")
                            grdC170E.Rows(b).Cells("EBaseCofins").Value = Format(tbl.Rows(b).Item("ValorPIS").ToString / 0.0165, "0.00")
                            '
                        End If
                    End If
                    '
                    Dim varLinha As Integer = Find_Row(grdM105_M505, "M105_CST", "50", True)
                    If grdM105_M505.Rows(varLinha).Cells("M105_Valor").FormattedValue = "" Then
                        grdM105_M505.Rows(varLinha).Cells("M105_Valor").Value = "0"
                    End If
                    grdM105_M505.Rows(varLinha).Cells("M105_Valor").Value += grdC170E.Rows(b).Cells("EBasePIS").Value * 1
                    ' The label's text accumulates the same base as a running credit-base total
                    ' across items.
                    LblBasePISCred.Text += grdC170E.Rows(b).Cells("EBasePIS").Value * 1
                    '
                Else
                    '
                    If IsNumeric(grdC170E.Rows(b).Cells("EpValorPIS").FormattedValue.ToString) Then
                        If grdC170E.Rows(b).Cells("EpValorPIS").FormattedValue.ToString * 1 > 0 Then
                            ' If the product is not in grd200, this stays empty and only the
                            ' code is logged.
                            Dim varAchouNCM As String = ""
                            '
                            For i = 0 To grd200.Rows.Count - 1
                                If grd200.Rows(i).Cells("CodigoProduto").FormattedValue = tbl.Rows(b).Item("CodigoProduto").ToString Then
                                    varAchouNCM = grd200.Rows(i).Cells("NCM").FormattedValue & " - " & grd200.Rows(i).Cells(3).FormattedValue
                                    Exit For
                                End If
                            Next
                            '
                            GravaLogTXT("C:\PNXML\PC.TXT", tbl.Rows(b).Item("CodigoProduto").ToString & " " & varAchouNCM)
                            '
                        End If
                        grdC170E.Rows(b).Cells("EpValorPIS").Value = "0"
                        grdC170E.Rows(b).Cells("EpValorCofins").Value = "0"
                    End If
                End If
                '
                If IsNumeric(grdC170E.Rows(b).Cells("EpValorPIS").FormattedValue.ToString) Then varCredPIS += grdC170E.Rows(b).Cells("EpValorPIS").FormattedValue.ToString * 1
                If IsNumeric(grdC170E.Rows(b).Cells("EpValorCofins").FormattedValue.ToString) Then varCredCOFINS += grdC170E.Rows(b).Cells("EpValorCofins").FormattedValue.ToString * 1
                '
                Check_0200(tbl.Rows(b).Item("CodigoProduto").ToString)
                '
            Next
            ' The totals overwrite the invoice row's PIS, COFINS and discount cells. varTC170
            ' keeps a running count of item rows across all invoices searched.
            varRowC100.Cells("EValorPIS").Value = Format(varCredPIS, "0.00")
            varRowC100.Cells("EValorCofins").Value = Format(varCredCOFINS, "0.00")
            varRowC100.Cells("EDesconto").Value = varDesconto
            '
            varTC170 += grdC170E.Rows.Count
            '
            ' Pesquisa_C190EBD reads the current row, so it is put back on this invoice first.
            grdC100E.CurrentCell = varRowC100.Cells(1)
            Pesquisa_C190EBD() ' Pesquisa banco de dados
            '
        End If
    End Sub
    '
    Private Function Converte_CFOPs_CFOPe(varCFOPs As String)
        ' Numeric codes whose first digit is below 4 are already entry codes and come back
        ' unchanged, for example 1102 stays 1102.
        If IsNumeric(varCFOPs) Then
            If LeftPN(varCFOPs, 1) * 1 < 4 Then
                Return varCFOPs
            End If
        End If
        ' An empty CFOP falls through the numeric test and maps to 1403. Each later line compares
        ' the original input, so at most one of them sets the result.
        If varCFOPs = "" Then Converte_CFOPs_CFOPe = "1403"
        If varCFOPs = "5101" Then Converte_CFOPs_CFOPe = "1102"   '  Ligado com contas a receber (nao dar entrada)
        If varCFOPs = "5102" Then Converte_CFOPs_CFOPe = "1102"   '  Ligado com contas a receber (nao dar entrada)
        If varCFOPs = "5104" Then Converte_CFOPs_CFOPe = "1102"   '  Ligado com contas a receber (nao dar entrada)
        If varCFOPs = "5105" Then Converte_CFOPs_CFOPe = "1102"   '  Ligado com contas a receber (nao dar entrada)
        If varCFOPs = "5401" Then Converte_CFOPs_CFOPe = "1403"   '  CST 10
        If varCFOPs = "5403" Then Converte_CFOPs_CFOPe = "1403"   '  CST 10
        If varCFOPs = "5405" Then Converte_CFOPs_CFOPe = "1403"   '  CST 10
        If varCFOPs = "5411" Then Converte_CFOPs_CFOPe = "1403"   '  CST 10
        If varCFOPs = "5910" Then Converte_CFOPs_CFOPe = "1910"   '  Bonificação entrada 
        If varCFOPs = "5916" Then Converte_CFOPs_CFOPe = "1916"
        If varCFOPs = "5949" Then Converte_CFOPs_CFOPe = "1949"
        If varCFOPs = "6101" Then Converte_CFOPs_CFOPe = "2102"   '  Inter
        If varCFOPs = "6102" Then Converte_CFOPs_CFOPe = "2102"   '  Inter
        If varCFOPs = "6105" Then Converte_CFOPs_CFOPe = "2102"   '  Inter
        If varCFOPs = "6106" Then Converte_CFOPs_CFOPe = "2102"   '  Inter
        If varCFOPs = "6401" Then Converte_CFOPs_CFOPe = "2403"   '  CST 10
        If varCFOPs = "6402" Then Converte_CFOPs_CFOPe = "2403"   '  CST 10
        If varCFOPs = "6403" Then Converte_CFOPs_CFOPe = "2403"   '  CST 10
        If varCFOPs = "6404" Then Converte_CFOPs_CFOPe = "2403"   '  CST 10
        If varCFOPs = "6910" Then Converte_CFOPs_CFOPe = "2910"   '  Bonificação entrada
        If varCFOPs = "6911" Then Converte_CFOPs_CFOPe = "2403"   '  Inter CST 60
        If varCFOPs = "6916" Then Converte_CFOPs_CFOPe = "2916"   '  Inter 
        If varCFOPs = "6949" Then Converte_CFOPs_CFOPe = "2949"   '  Inter
        '
        If Converte_CFOPs_CFOPe = "" Then
            LblErros.Visible = True
            lstErros.Items.Add("-Erro -> CFOP não reconhecida na entrada : " & varCFOPs)
            Application.DoEvents()
        End If
    End Function
    '
    Private Function CST_White(varCodProduto As String)
        '
        For i = 0 To grd200.Rows.Count - 1
            If grd200.Rows(i).Cells("CodigoProduto").FormattedValue = varCodProduto Then
                If grd200.Rows(i).Cells("NCM").Style.BackColor = Color.White Then
                    CST_White = "73"
                Else
                    If Pesquisa_NCM(grd200.Rows(i).Cells("NCM").FormattedValue.ToString) = True Then
                        CST_White = "50"
                    Else
                        CST_White = "73"
                    End If
                End If
                ' Only the first grd200 row with this product code is used.
                Exit Function
            End If
        Next
        ' A product missing from grd200 shows a message and returns with the result unset.
        MsgBox("Erro, cadastro PC.")
    End Function
    '
    Private Function Pesquisa_NCM(varNCM As String) As Boolean
        varNCM = Somente_Numero(varNCM)
        ' The digits are regrouped as 4.2.2, so "84713012" is looked up as "8471.30.12".
        varNCM = LeftPN(varNCM, 4) & "." & Mid(varNCM, 5, 2) & "." & Mid(varNCM, 7, 2)
        '
        LblStatus.Text = "Pesquisando NCM ... "
        Application.DoEvents()
        '
        Dim tbl As New DataTable
        '
        Dim varString As String = " Where id <> '' and Codigo = @Codigo "
        '
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from produtos_NCM " & varString, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", varNCM)
        da.Fill(tbl)
        If tbl.Rows.Count > 0 Then
            If tbl.Rows(0).Item("TributaPC").ToString = "N" Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    '
    Private Function Converte_CST_PIS_s_e(varCSTPIS As String)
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
        If varCSTPIS = "99" Then Converte_CST_PIS_s_e = "99"
        If varCSTPIS = "50" Then Converte_CST_PIS_s_e = "50" '<--------- Inventario
        If varCSTPIS = "73" Then Converte_CST_PIS_s_e = "73"
        ' A code not listed above leaves the result empty and only sounds a beep. The caller
        ' writes that empty value into the grid.
        If Converte_CST_PIS_s_e = "" Then
            Beep()
        End If
    End Function
End Class
