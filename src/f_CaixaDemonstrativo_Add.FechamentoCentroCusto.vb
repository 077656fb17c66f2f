' Builds the daily closing entries for one date and posts them to the cash statement, and handles
' the form's events for refreshing cash views, recolouring the cash grid after sorting and
' summarising totals per cost centre. LancaFechamentoCx first reads several day totals from
' payments, receivables and fiscal tables into grdFechContas, one row per account code (or account
' plus cost centre). It then finds the administrative cash box, deletes that date's earlier "FCD-"
' entries and posts each non-zero grid row through Caixa_Demonstrativo. The cost-centre summary
' groups cash statement values by centre and direction and rebuilds grdCentroCusto as entries,
' exits and balance.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports BarcodeLib
Imports System.Drawing.Imaging

Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each section below writes to or adds to grdFechContas, and the last loop posts whatever that
    ''' grid holds. A second run for the same date therefore replaces the earlier "FCD-" entries
    ''' instead of adding to them. Dates go to pagamentos as yyyyMMdd but to contas_rp and FiscalC
    ''' as yyyy-MM-dd, so each query keeps its own format.
    ''' </summary>
    Public Sub LancaFechamentoCx(varData As Date)
        Dim dt As New DataTable
        Dim dtComando As String
        Dim dtAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim varCodigo As String
        Dim varSQL_Comando As String
        Dim aCaixas As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtCaixas As DataTable
        Dim varCaixa As String

        ' The grid must start empty because later steps add to existing cell values (cancellations
        ' and fiscal discounts). Leftover rows from an earlier call would be counted twice.
        grdFechContas.Rows.Clear()
        dt.Rows.Clear()
        '####################################################
        '####################################################
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select *, sum(pagamentos.Valor) as TValor " _
                                               & "from pagamentos Where Codigoloja = @Loja " _
                                               & "and DataIND = @Data " _
                                               & "and CodigoPagamento = 'Din' " _
                                               & "group by OrigemPagamento, CentroCusto " _
                                               & "Order by OrigemPagamento Desc", ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyyMMdd"))
        dtAdapter.Fill(dt)
        '####################################################
        '####################################################
        For k = 0 To dt.Rows.Count - 1
            Dim varCC As String = dt.Rows(k).Item("CentroCusto").ToString
            If dt.Rows(k).Item("OrigemPagamento").ToString = "Venda" Then

                ' The key joins the account code and the cost centre, so each centre gets its own
                ' sales line. For example, centre "02" uses "004.01-02".
                Dim Irow As Integer = Find_Row(grdFechContas, "FechPCCC", "004.01-" & varCC, True)
                grdFechContas.Rows(Irow).Cells("FechPC").Value = "004.01"
                grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Venda de Mercadorias"
                grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(k).Item("TValor").ToString
                grdFechContas.Rows(Irow).Cells("FechCentroCusto").Value = dt.Rows(k).Item("CentroCusto").ToString
            End If

            If dt.Rows(k).Item("OrigemPagamento").ToString = "Cancelamento" Then

                ' Shares the sales row key for the same centre, so cancellations are netted into
                ' "Venda de Mercadorias" and not posted as a separate line.
                Dim Irow As Integer = Find_Row(grdFechContas, "FechPCCC", "004.01-" & varCC, True)
                grdFechContas.Rows(Irow).Cells("FechPC").Value = "004.01"
                grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Venda de Mercadorias"
                ' Adds to the value that the Venda row has already assigned. The query order puts
                ' the Venda row first, so the assignment does not wipe out this sum. For example,
                ' 1000 of sales and -150 of cancellations leave 850. With no sales row, the empty
                ' cell counts as zero.
                grdFechContas.Rows(Irow).Cells("FechValor").Value += CDbl(dt.Rows(k).Item("TValor").ToString * 1)
                grdFechContas.Rows(Irow).Cells("FechCentroCusto").Value = dt.Rows(k).Item("CentroCusto").ToString
            End If

            If dt.Rows(k).Item("OrigemPagamento").ToString = "C.Receber" Then
                ' Receivables collected in cash go to account 004.03.01, one row per cost centre,
                ' and replace any earlier value for that key.
                Dim Irow As Integer = Find_Row(grdFechContas, "FechPCCC", "004.03.01-" & varCC, True)
                grdFechContas.Rows(Irow).Cells("FechPC").Value = "004.03.01"
                grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Recebimento de Contas"
                grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(k).Item("TValor").ToString
                grdFechContas.Rows(Irow).Cells("FechCentroCusto").Value = dt.Rows(k).Item("CentroCusto").ToString
            End If


        Next
        '####################################################
        '####################################################
        dt.Rows.Clear()
        ' Adds up what receivables paid on this date took in above the instalment value and posts
        ' it as interest received. A parcel of 100 settled with 103 adds 3. Because tiporp is
        ' fixed to 'R', the grouping yields at most one row, and with none no interest line is
        ' created.
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select sum(valorrecebido - valorparcela) as juros from contas_rp where Empresa = @Loja" _
                                                & " and  tiporp = 'R' and datapagamento = @Data" _
                                                & " and valorrecebido > valorparcela group by tiporp",
                                                   ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyy-MM-dd"))
        dtAdapter.Fill(dt)
        If dt.Rows.Count > 0 Then
            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "004.04.02", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Juros recebidos"

            grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(0).Item("juros").ToString
        End If
        '####################################################
        dt.Rows.Clear()
        ' The mirror of the interest query: underpaid instalments count as discounts granted. A
        ' parcel of 100 settled with 96 adds 4. The result column reuses the alias "juros" and is
        ' read under that name.
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select sum(valorparcela - valorrecebido) as juros from contas_rp where Empresa = @Loja" _
                                                & " and  tiporp = 'R' and datapagamento = @Data" _
                                                & " and valorrecebido < valorparcela group by tiporp",
                                                   ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyy-MM-dd"))
        dtAdapter.Fill(dt)
        If dt.Rows.Count > 0 Then
            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "003.05.01", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Descontos concedidos"

            grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(0).Item("juros").ToString
        End If
        '####################################################
        dt.Rows.Clear()
        ' Discounts on sales documents (TipoOperacao 'TVendas') for the date are added to the same
        ' 003.05.01 row. This must run after the receivables-discount step, because that step
        ' assigns the cell and would overwrite this sum.
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select sum(ValorDesconto) as TDesc " _
                                                & "from FiscalC where Codigoloja = @Loja" _
                                               & " and TipoOperacao = 'TVendas' " _
                                               & "and DataEmissao = @Data" _
                                               & " " _
                                               & "group by TipoOperacao",
                                               ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyy-MM-dd"))
        dtAdapter.Fill(dt)
        If dt.Rows.Count > 0 Then
            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "003.05.01", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Descontos concedidos"

            ' If the discount row was just created, its value is not numeric yet, so it starts at
            ' 0 before the addition.
            If IsNumeric(grdFechContas.Rows(Irow).Cells("FechValor").FormattedValue.ToString()) = False Then
                grdFechContas.Rows(Irow).Cells("FechValor").Value = "0"
            End If
            ' Adds the fiscal discounts to any receivable discounts already there. For example, 4
            ' from receivables and 12.5 from sales documents give 16.5.
            grdFechContas.Rows(Irow).Cells("FechValor").Value = _
                CDbl(grdFechContas.Rows(Irow).Cells("FechValor").FormattedValue.ToString()) * 1 + _
                CDbl(dt.Rows(0).Item("TDesc").ToString()) * 1

        End If
        '####################################################
        '####################################################
        dt.Rows.Clear()
        ' Payments coded 'EstVd' are summed into one total for account 003.02.02, customer
        ' returns.
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select *, sum(pagamentos.Valor) as TValor " _
                                               & "from pagamentos Where Codigoloja = @Loja" _
                                               & " and  DataIND = @Data" _
                                               & " and CodigoPagamento = 'EstVd' " _
                                               & "group by CodigoPagamento",
                                               ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyyMMdd"))
        dtAdapter.Fill(dt)

        If dt.Rows.Count > 0 Then

            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "003.02.02", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Devoluções cliente"
            grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(0).Item("TValor").ToString

        End If

        '####################################################
        '####################################################
        dt.Rows.Clear()
        ' Cash shortages ('Quebra') and, in the next block, surpluses ('Sobra') each become a
        ' single line under their own account.
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select *, sum(pagamentos.Valor) as TValor " _
                                               & "from pagamentos Where Codigoloja = @Loja" _
                                               & " and  DataIND = @Data" _
                                               & " and origempagamento = 'Quebra' " _
                                               & "group by origempagamento",
                                               ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyyMMdd"))
        dtAdapter.Fill(dt)

        If dt.Rows.Count > 0 Then

            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "003.05.08", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Dif. de caixa (Quebra)"
            grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(0).Item("TValor").ToString

        End If

        '####################################################
        '####################################################
        dt.Rows.Clear()
        dtAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter("select *, sum(pagamentos.Valor) as TValor " _
                                               & "from pagamentos Where Codigoloja = @Loja" _
                                               & " and DataIND = @Data" _
                                               & " and origempagamento = 'Sobra' " _
                                               & "group by origempagamento",
                                               ADOCom)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@Data", Format(varData, "yyyyMMdd"))
        dtAdapter.Fill(dt)

        If dt.Rows.Count > 0 Then

            Dim Irow As Integer = Find_Row(grdFechContas, "FechPC", "004.04.05", True)
            grdFechContas.Rows(Irow).Cells("FechPlanoContas").Value = "Dif. de caixa (Sobra)"
            grdFechContas.Rows(Irow).Cells("FechValor").Value = dt.Rows(0).Item("TValor").ToString

        End If

        '######################################################################################
        '######################################################################################
        '######################################################################################
        '######################################################################################
        '######################################################################################

        varCodigo = "999"
        ' Entries are posted to the first cash box of type 'Administrativo'. "999" acts as the
        ' marker for none found.
        varSQL_Comando = "Select * from caixas Where TipoCaixa = 'Administrativo' "

        aCaixas = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL_Comando, ADOCom)
        dtCaixas = New DataTable
        aCaixas.Fill(dtCaixas)
        If dtCaixas.Rows.Count > 0 Then
            varCodigo = dtCaixas.Rows(0).Item("CodigoCaixa").ToString
        End If
        ' Leaves before the delete below, so the entries already posted for that date stay in
        ' place when no administrative box exists.
        If varCodigo = "999" Then
            MsgBox("O caixa administrativo padrão não está configurado.", vbCritical, "Aviso")
            Exit Sub
        End If
        '######################################################################################
        '######################################################################################

        Comando_SQL("Delete from caixa_demonstrativo Where Id_Referencia Like 'FCD-%' " _
                           & "and Data = '" & Format(varData, "yyyyMMdd") _
                           & "' ", False)

        '####################################################
        '####################################################
        For K = 0 To grdFechContas.Rows.Count - 1
            Dim varHistorico As String = ""
            Dim varUsuario As String = ""
            Dim varIDRef As String = ""
            Dim varPlanoContas As String = grdFechContas.Rows(K).Cells("FechPC").FormattedValue.ToString
            Dim varCentroCusto As String = grdFechContas.Rows(K).Cells("FechCentroCusto").FormattedValue.ToString


            Dim varComplemento As String = "<·auto·>"
            ' Zero lines are skipped by jumping to the label at the end of the loop body, so no
            ' empty entry is posted.
            If CDbl(grdFechContas.Rows(K).Cells("FechValor").FormattedValue.ToString() * 1) = 0 Then
                GoTo Proximo_Cone
            Else
                ' The reference is "FCD-" plus the account code, matching the delete pattern
                ' above. Several cost-centre rows of one account share that reference and differ
                ' only by centre. The entry is posted to the administrative box code found
                ' earlier.
                Caixa_Demonstrativo("FCD-" & grdFechContas.Rows(K).Cells("FechPC").FormattedValue.ToString, varData, varCodigo, "", varIDRef, varUsuario, varHistorico,
                        varComplemento, CDbl(grdFechContas.Rows(K).Cells("FechValor").FormattedValue.ToString()),
                        varPlanoContas, varCentroCusto, "")
            End If
Proximo_Cone:
        Next
        '##########################################

    End Sub

    Private Sub cmdDataFt_ValueChanged(sender As System.Object, e As System.EventArgs) Handles cmdDataFt.ValueChanged
        Processa_Caixas()
    End Sub

    Private Sub grdFechamentos_SelectionChanged(sender As Object, e As EventArgs) Handles grdFechamentos.SelectionChanged
        ' Refreshes only while the closings grid is shown, so selection changes made while it is
        ' hidden do not trigger reprocessing.
        If Me.grdFechamentos.Visible = True Then Processa_Caixas()
    End Sub

    Private Sub cmdFechDiario_Click(sender As System.Object, e As System.EventArgs) Handles cmdFechDiario.Click
        ' Switches to the daily closing tab by its position in tab1.
        Me.tab1.SelectedIndex = 6
    End Sub

    Private Sub chkTransferencias_CheckedChanged(sender As Object, e As EventArgs) Handles chkTransferencias.CheckedChanged
        Processa_Caixa()
    End Sub

    Private Sub cboQtdMeses_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboQtdMeses.SelectedIndexChanged
        ' Changing the month count reprocesses only when grdDet already holds rows.
        If grdDet.Rows.Count > 0 Then
            Processa_Det06()
        End If
    End Sub

    ''' <summary>
    ''' Sorting moves rows but not their styling logic, so every row's colours are worked out again
    ''' here from its own cells. varSorting is reset before the loop.
    ''' </summary>
    Private Sub grdDCaixa_Sorted(sender As Object, e As EventArgs) Handles grdDCaixa.Sorted
        varSorting = False
        Dim varCor As Color
        varCor = Color.Firebrick
        For v = 0 To grdDCaixa.RowCount - 1

            ' The value colour follows the entry type: green for "E", firebrick for "S". A row
            ' with neither type keeps the colour from the previous row, or firebrick for the first
            ' row.
            If grdDCaixa.Rows(v).Cells("TipoES").FormattedValue.ToString = "E" Then varCor = Color.DarkGreen
            If grdDCaixa.Rows(v).Cells("TipoES").FormattedValue.ToString = "S" Then varCor = Color.Firebrick
            grdDCaixa.Rows(v).Cells("Valor").Style.ForeColor = varCor
            Dim varCorLinha As Color = Color.Black

            Select Case grdDCaixa.Rows(v).Cells("CodPC").FormattedValue.ToString
                Case "003.90", "004.90"
                    varCorLinha = Label3.ForeColor
            End Select

            ' Rows with TipoConta "0" are greyed out, and so is their value.
            If grdDCaixa.Rows(v).Cells("TipoConta").FormattedValue.ToString = "0" Then
                varCorLinha = Color.DimGray
                grdDCaixa.Rows(v).Cells("Valor").Style.ForeColor = varCorLinha
            End If


            ' Sets the first eight columns to the row colour. If "Valor" is one of them, this
            ' overrides the entry/exit colour chosen above.
            For i = 0 To 7
                grdDCaixa.Rows(v).Cells(i).Style.ForeColor = varCorLinha
            Next


            ' Runs last, so a negative balance stays firebrick whatever colour the row loop set.
            ' Non-numeric balances are left alone.
            If IsNumeric(grdDCaixa.Rows(v).Cells("Saldo").FormattedValue.ToString()) Then
                If CDbl(grdDCaixa.Rows(v).Cells("Saldo").FormattedValue.ToString() * 1) < 0 Then
                    grdDCaixa.Rows(v).Cells("Saldo").Style.ForeColor = Color.Firebrick
                End If
            End If

        Next
    End Sub


    Private Sub cmdCCFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdCCFind.Click
        ' Opens the cost-centre search form and then tells it, through varTela, that the request
        ' comes from the cash statement screen.
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "DemCaixa"
        f_Caixa_CC_Find.Select()
    End Sub

    Private Sub PN_BotaoFlat3_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat3.Click
        Processa_Caixas()
        Processa_Caixa()
    End Sub

    Private Sub picIcone_Click(sender As System.Object, e As System.EventArgs) Handles picIcone.Click
        ' The closing-accounts grid is revealed only when varVeltaTiaLocal is set.
        If varVeltaTiaLocal = True Then
            grdFechContas.Visible = True
        End If
    End Sub

    Private Sub btnCC_Click(sender As Object, e As EventArgs) Handles btnCC.Click
        Me.tab1.SelectedIndex = 7
    End Sub

    ''' <summary>
    ''' Rebuilds the cost-centre summary from caixa_demonstrativo totals grouped by centre and entry
    ''' type. The date bounds are optional and apply only when their pickers are checked.
    ''' </summary>
    Private Sub btnAtualiza_Click(sender As Object, e As EventArgs) Handles btnAtualiza.Click
        grdCentroCusto.Rows.Clear()

        Dim varComando As String = ""
        Dim Adaptador As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dt As New DataTable
        Dim varDesc As String
        Dim varTipoES As String

        Dim varMes As String

        Dim varSQLCC As String
        ' Entries without a cost centre are always excluded. Each checked date picker adds a bound
        ' on DataIND.
        varSQLCC = "where c.CentroCusto <> '' "
        If dtpDe.Checked = True Then
            varSQLCC += "and c.DataIND >= @De "
        End If
        If dtpAte.Checked = True Then

            varSQLCC += "and c.DataIND <= @Ate "
        End If



        varComando = "select c.CentroCusto as 'Codigo', cc.Descricao as 'Descricao', c.DataIND, c.TipoES as 'TipoES', cc.TipoCCEv, " _
            & "SUM(c.Valor ) as 'Valor' " _
             & "from caixa_demonstrativo c " _
             & "left join centrocusto cc on c.CentroCusto = cc.Codigo " _
             & "" & varSQLCC & " group by c.CentroCusto, c.TipoES"

        Adaptador = New MySql.Data.MySqlClient.MySqlDataAdapter(varComando, ADOCom)
        ' Parameters are added under the same conditions that put their placeholders in the SQL,
        ' so the two stay in step.
        If dtpDe.Checked = True Then Adaptador.SelectCommand.Parameters.AddWithValue("@De", Format(dtpDe.Value, "yyyyMMdd"))
        If dtpAte.Checked = True Then Adaptador.SelectCommand.Parameters.AddWithValue("@Ate", Format(dtpAte.Value, "yyyyMMdd"))
        Adaptador.Fill(dt)

        For K = 0 To dt.Rows.Count - 1
            varDesc = dt.Rows(K).Item("Descricao").ToString
            varTipoES = dt.Rows(K).Item("TipoES").ToString

            ' Grid rows are keyed by the centre's description, so two codes with the same
            ' description share one row. "codigo" then shows the code of the last one read. A
            ' centre with no match in centrocusto gets an empty description.
            Dim varRow = Find_Row(Me.grdCentroCusto, "Desc", varDesc, True)
            grdCentroCusto.Rows(varRow).Cells("codigo").Value = dt.Rows(K).Item("Codigo").ToString
            If varTipoES = "E" Then
                ' The entry and exit totals of one centre come in as separate result rows and are
                ' added into the same grid row. Blank cells count as zero.
                grdCentroCusto.Rows(varRow).Cells("Entrada").Value += dt.Rows(K).Item("Valor").ToString * 1
            ElseIf varTipoES = "S" Then
                grdCentroCusto.Rows(varRow).Cells("Saida").Value += dt.Rows(K).Item("Valor").ToString * 1
            Else

            End If
            ' The balance is inflow minus outflow. Outflows are stored negative, so 500 in and -320 out gives 180.
            grdCentroCusto.Rows(varRow).Cells("CCSaldo").Value = grdCentroCusto.Rows(varRow).Cells("Entrada").Value + (grdCentroCusto.Rows(varRow).Cells("Saida").Value * 1)

            ' A negative balance turns red and a positive one green. A zero balance keeps its
            ' current colour.
            If grdCentroCusto.Rows(varRow).Cells("CCSaldo").Value < 0 Then
                grdCentroCusto.Rows(varRow).Cells("CCSaldo").Style.ForeColor = Color.Red
            ElseIf grdCentroCusto.Rows(varRow).Cells("CCSaldo").Value > 0 Then
                grdCentroCusto.Rows(varRow).Cells("CCSaldo").Style.ForeColor = Color.Green
            End If

        Next

        ' Fills remaining blank totals with 0 so every row shows numbers.
        For K = 0 To grdCentroCusto.Rows.Count - 1
            If grdCentroCusto.Rows(K).Cells("Entrada").FormattedValue = "" Then grdCentroCusto.Rows(K).Cells("Entrada").Value = 0
            If grdCentroCusto.Rows(K).Cells("Saida").FormattedValue = "" Then grdCentroCusto.Rows(K).Cells("Saida").Value = 0
            If grdCentroCusto.Rows(K).Cells("CCSaldo").FormattedValue = "" Then grdCentroCusto.Rows(K).Cells("CCSaldo").Value = 0
        Next

    End Sub

    Private Sub dtpDe_ValueChanged(sender As Object, e As EventArgs) Handles dtpDe.ValueChanged
        ' Mirrors the summary date range into the main screen's period pickers, which the
        ' double-click drill-down then uses.
        cmdDataIni.Value = dtpDe.Value
    End Sub

    Private Sub dtpAte_ValueChanged(sender As Object, e As EventArgs) Handles dtpAte.ValueChanged
        cmdDataFim.Value = dtpAte.Value
    End Sub

    Private Sub grdCentroCusto_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdCentroCusto.CellDoubleClick
        Dim varRowIndex As String
        ' The row comes from the first selected cell, not from the event arguments.
        varRowIndex = grdCentroCusto.SelectedCells(0).RowIndex
        ' Loads the chosen cost centre into the main screen's filter and switches to the first
        ' tab. The filter and update buttons then run in that order to refresh the listing for
        ' that centre.
        Dim varCodigo As String = grdCentroCusto.Rows(varRowIndex).Cells("codigo").Value.ToString
        txtCCusto.Text = varCodigo
        Procura_CCusto()
        tab1.SelectedIndex = 0

        cmdFiltros.PerformClick()
        cmdAtualizar.PerformClick()

    End Sub

    Private Sub PN_BotaoFlat5_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat5.Click
        ' Same search form as the cost-centre button, but varTela marks the request as coming from
        ' capital contribution.
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "AporteCapital"
        f_Caixa_CC_Find.Select()
    End Sub

    Private Sub txtCCusto2_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto2.LostFocus
        ' Copies this box's centre code into the main cost-centre field and runs the same lookup
        ' used elsewhere on the form.
        txtCCusto.Text = Me.txtCCusto2.Text
        Procura_CCusto()
    End Sub

    Private Sub txtCCusto2_TextChanged(sender As Object, e As EventArgs)

    End Sub
End Class
