' Shows accounts to pay or receive, chosen by varTipoRP ("P" or "R"), in three views: a month
' calendar of due-date totals, a filtered listing and a chart, all read from Contas_RP through
' ADOCom. cmdFind_Click builds the calendar from Totais_Vencimento. Clicking a calendar cell turns
' it into a date that goes to f_ContasP_ConsD.Processa_ContasAberto, and changing cmdMesAno
' rebuilds the calendar and keeps that form's month in step. Processa_ContasListagem builds a
' WHERE clause from the filter controls, fills grdPagas, then colours the rows and adds up four
' totals. The lookup procedures fill label text, and the listing reads that text to decide whether
' a filter applies.
Partial Public Class f_ContasP_ConsE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a calendar click into a date. Rows come in pairs: a day row of height 24 at even
    ''' indexes, and below it a value row at odd indexes. DataCompleta stays Nothing, and no detail
    ''' window opens, unless the built text passes IsDate.
    ''' </summary>
    Private Sub grdCalendar_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdCalendar.CellClick
        Dim Lin As Integer = 0
        Dim DataCompleta As String

        If e.RowIndex < 0 Then Exit Sub
        If grdCalendar.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing Then Exit Sub

        ' A click on a day row uses that cell's own text. A day from another month shows as
        ' "dd-MM", so combining it with "/MM/yyyy" is normally not a date, and nothing opens.
        If grdCalendar.Rows(e.RowIndex).Height = 24 Then
            txtDia.Text = grdCalendar.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            If IsDate(txtDia.Text & Format(cmdMesAno.Value, "/MM/yyyy")) Then
                DataCompleta = txtDia.Text & Format(cmdMesAno.Value, "/MM/yyyy")
            End If
        Else
            Try
                ' Column 7 holds the week total, so the date is taken from the Sunday cell (column
                ' 0) of the day row just above.
                If e.ColumnIndex = 7 Then
                    Dim Sem As String = grdCalendar.Rows(e.RowIndex - 1).Cells(0).Value

                    ' A Sunday from the current month is plain day text. For example, "7" becomes
                    ' yyyy-MM-07 through Format(Sem * 1, "00").
                    If InStr(Sem, "-") = "0" Then
                        DataCompleta = Format(cmdMesAno.Value, "yyyy-MM-") & Format(Sem * 1, "00")
                    Else
                        ' A "dd-MM" Sunday belongs to the previous month. Mid(Sem, 4, 2) is the
                        ' month and Mid(Sem, 1, 2) is the day. When the shown month is January,
                        ' that Sunday is in December of the year before, so one year is taken off.
                        DataCompleta = Format(cmdMesAno.Value, "yyyy-") & Mid(Sem, 4, 2) & "-" & Mid(Sem, 1, 2)
                        If cmdMesAno.Value.Month = 1 Then
                            DataCompleta = Format(CDate(DataCompleta).AddYears(-1), "yyyy-MM-dd")
                        End If
                    End If

                    ' Gives the week number from the value row index: row 1 gives 1, row 5 gives
                    ' 3. (e.RowIndex - 1) is even here, so the division is exact. Lin stays 0 for
                    ' clicks outside the week column.
                    Lin = ((e.RowIndex - 1) / 2) + 1
                Else
                    txtDia.Text = grdCalendar.Rows(e.RowIndex - 1).Cells(e.ColumnIndex).Value.ToString
                    If IsDate(txtDia.Text & Format(cmdMesAno.Value, "/MM/yyyy")) Then
                        DataCompleta = txtDia.Text & Format(cmdMesAno.Value, "/MM/yyyy")
                    End If
                End If
            Catch ex As Exception
            End Try
        End If

        If IsDate(DataCompleta) Then
            ' Sets the type first, so the detail form reads the same kind of record. It then shows
            ' its first tab before processing.
            f_ContasP_ConsD.varTipoRP = varTipoRP
            f_ContasP_ConsD.Show()
            f_ContasP_ConsD.tabCP.SelectedIndex = 0
            f_ContasP_ConsD.Select()
            f_ContasP_ConsD.Processa_ContasAberto(CDate(DataCompleta), Lin)
        End If
    End Sub

    Private Sub cmdMesAno_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdMesAno.KeyDown
        ' Pins the day to 20, which every month has, and keeps only the month and year from the
        ' picker.
        cmdMesAno.Value = CDate("20/" & Format(cmdMesAno.Value, "MM/yyyy"))
    End Sub

    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged

        ' cmdFind_Click forces tab1 to index 0, so the tab the user was on is saved and restored
        ' around the rebuild.
        Dim UltimoSel As Integer = tab1.SelectedIndex

        cmdFind.PerformClick()
        tab1.SelectedIndex = UltimoSel

        ' Keeps the detail form on the same month only while it is open.
        If f_ContasP_ConsD.Visible Then
            f_ContasP_ConsD.cmdMesAno.Value = cmdMesAno.Value
        End If
        cmdMesAno.Select()

    End Sub

    Private Sub grdCalendar_DoubleClick(sender As Object, e As EventArgs) Handles grdCalendar.DoubleClick

        ' A double click on the calendar opens the listing tab through cmdAberto_Click.
        cmdAberto.PerformClick()

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' Opens the add form that matches varTipoRP and starts a new entry there. Any other value
        ' does nothing.
        If varTipoRP = "P" Then
            f_ContasP_Add.Show()
            f_ContasP_Add.Select()
            f_ContasP_Add.cmdNew.PerformClick()
        End If
        If varTipoRP = "R" Then
            f_ContasR_Add.Show()
            f_ContasR_Add.Select()
            f_ContasR_Add.cmdNew.PerformClick()
        End If
    End Sub

    Private Sub cmdFiltros_Click(sender As Object, e As EventArgs) Handles cmdFiltros.Click
        ' Toggles between the filter page and the listing page. Leaving the filters re-runs the
        ' listing, so changed criteria take effect.
        If tabFiltro.SelectedIndex = 0 Then
            tabFiltro.SelectedIndex = 1
            txtDocumento.Select()
            Grava_Log_US("Pagar", Me.Name, "Filtro", "")
        Else
            tabFiltro.SelectedIndex = 0
            Processa_ContasListagem()
        End If
    End Sub

    Private Sub Carrega_Cartoes()
        ' Each item is the description, 44 spaces, "·", then the code. Processa_ContasListagem
        ' cuts the code out after "·", and the row loop matches codes against these items and
        ' takes the first 25 characters as the label.
        Dim Spaco As String = "                                            ·"
        Dim SQL As String = "Select * from cartoes Where Ativo = 1 or ativo is null"
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        Dim DT As New DataTable
        Dim Lin As Integer

        DA.Fill(DT)

        cboBandeira.Items.Clear()
        cboBandeira.Items.Add("Todos")
        For Lin = 0 To DT.Rows.Count - 1
            cboBandeira.Items.Add(DT.Rows(Lin)("Descricao").ToString & Spaco & DT.Rows(Lin)("CodigoBandeira").ToString)
        Next
        cboBandeira.SelectedIndex = 0
    End Sub

    Private Sub cmdAtualizar_Click(sender As Object, e As EventArgs) Handles cmdAtualizar.Click
        Processa_ContasListagem()
        tabFiltro.SelectedIndex = 0
    End Sub

    Public Sub Processa_ContasListagem()
        Dim SQL As String

        ' Runs before every listing. It rewrites keydate values stored as the zero datetime to a
        ' fixed timestamp.
        SQL = "Update contas_rp set keydate = '2017-01-01 00:00:00' where keydate = '0000-00-00 00:00:00' "
        Comando_SQL(SQL, False)

        ' DoEvents lets the "processing" label paint before the blocking query.
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim DT As New DataTable, DA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Totaliza As String, Juntar As String = "", CamposA As String = "", BanDescr As String = ""

        ' Totaliza starts with the type condition and collects one " and ..." clause for each
        ' active filter. Fixed-text values are written inline, while user text goes through the @
        ' parameters bound below.
        Totaliza = " Where TipoRP = '" & varTipoRP & "' "
        ' The filter is keyed on the label, not the code. If Procura_Fornecedor found no record,
        ' the label is empty and the fornecedor filter is dropped.
        If lblFornecedor.Text <> "" Then
            Totaliza &= " and CodigoParticipante = @Fornecedor  "
        End If
        If chkEmpresa1.Checked Then
            Totaliza &= " and Empresa = '" & varVG_Empresa.CodigoLoja & "'  "
        End If
        If chkCliInativos.Checked = False Then
            ' With the left join, rows that have no matching client have a null ativo and are
            ' still kept.
            Totaliza &= " and (clientes.ativo = '1' or clientes.ativo is null or clientes.ativo = '-') "
        End If
        ' Unchecking both boxes adds Situacao >= '50' and Situacao < '50' together, which no row
        ' satisfies, so the listing comes out empty.
        If chkAbertas.Checked = False Then
            Totaliza &= " and Contas_RP.Situacao >= '50' "
        End If
        If chkPagas.Checked = False Then
            Totaliza &= " and Contas_RP.Situacao < '50' "
        End If
        If cmdDataIni.Checked Then
            Totaliza &= " and Contas_RP.Vencimento >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataFim.Checked Then
            Totaliza &= " and Contas_RP.Vencimento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataIniP.Checked Then
            Totaliza &= " and DataPagamento >= '" & Format(cmdDataIniP.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataFimP.Checked Then
            Totaliza &= " and DataPagamento <= '" & Format(cmdDataFimP.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataIniInc.Checked Then
            ' Invoicing dates carry a time, so the bounds are widened to the start and end of the
            ' chosen days.
            Totaliza &= " and DataFaturamento >= '" & Format(cmdDataIniInc.Value, "yyyy-MM-dd") & " 00:00:00'  "
        End If
        If cmdDataFimInc.Checked Then
            Totaliza &= " and DataFaturamento <= '" & Format(cmdDataFimInc.Value, "yyyy-MM-dd") & " 23:59:59'  "
        End If
        If IsNumeric(txtValorIni.Text) Then
            ' The value is rewritten with a dot as the decimal mark. For example, "1.234,5" in a
            ' comma-decimal culture becomes 1234.5, then "1234,50", then "1234.50".
            Totaliza &= " and ValorParcela >= '" & Format(CDbl(txtValorIni.Text) * 1, "0.00").Replace(",", ".") & "'  "
        End If
        If IsNumeric(txtValorFim.Text) Then
            Totaliza &= " and ValorParcela <= '" & Format(CDbl(txtValorFim.Text) * 1, "0.00").Replace(",", ".") & "'  "
        End If
        If txtDocumento.Text <> "" Then
            Totaliza &= " and NumeroDocumento like @Documento  "
        End If
        If txtBoleto.Text <> "" Then
            Totaliza &= " and NumeroFaturaBco like @Boleto  "
        End If

        If chkCartoes.Checked Then
            Totaliza &= " and CodigoParticipante like 'Crt%'  "
            If cboBandeira.Text <> "" And cboBandeira.Text <> "Todos" Then
                ' Takes up to 9 characters after "·". For an item made of "Debito", 44 spaces,
                ' "·001", the "·" is at position 51, so the result is "001" and BanDescr is
                ' "Crt.001".
                BanDescr = "Crt." & Mid(cboBandeira.Text, InStr(cboBandeira.Text, "·") + 1, 9)
                Totaliza &= " and CodigoParticipante = @Bandeira  "
            End If
        End If
        If chkIgnorarCartoes.Checked Then
            Totaliza &= " and CodigoParticipante not like 'Crt%'  "
        End If
        If cboTipo.Text <> "" And cboTipo.Text <> "(TODOS)" Then
            Totaliza &= " and TipoCobranca = @TipoCobranca  "
        End If
        If lblPlanoContas.Text <> "" Then
            Totaliza &= " and CPlanoContas like @PContas  "
        End If
        If lblCentroCusto.Text <> "" Then
            Totaliza &= " and CCentroCusto like @CCusto  "
        End If

        Juntar = "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas "
        Juntar &= "left join centrocusto on centrocusto.Codigo = Contas_RP.CCentroCusto "
        ' For received accounts listed with paid ones, the description of the matching payment is
        ' added as a column. The payment is matched through the text 'CRc-' plus id_chave.
        If varTipoRP = "R" And chkPagas.Checked = True And chkTotPart.Checked = False Then
            CamposA = " pagamentos.DescricaoPagamento, "
            Juntar &= "left join pagamentos on pagamentos.Id_Referencia = CONCAT('CRc-',Contas_RP.id_chave) "
        End If

        ' In SQL, NULL <> 'Venda cancelada.' is not true, so rows with a NULL observacao are
        ' kept by an explicit is null test.
        Totaliza &= " and (Contas_RP.observacao is null or Contas_RP.observacao <> 'Venda cancelada.')"

        ' The totals mode sums ValorParcela per participant and ordered by name. Per-row columns
        ' such as Vencimento are not selected in this mode.
        If chkTotPart.Checked = True Then
            Totaliza &= " Group by CodigoParticipante  Order by Clientes.Nome "
            DA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select sum(Contas_RP.ValorParcela) as ValorParcela, " & CamposA & " caixa_planocontas.Descricao as PlanoContas, centrocusto.Descricao as CentroCusto, Clientes.Telefone, Clientes.Ativo as PartAtivo, Clientes.nome as Participante from Contas_RP left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante " & Juntar & Totaliza, ADOCom)
        Else
            ' The pagamentos left join can match more than one payment per account. Grouping by
            ' contas_rp.id brings the result back to one row per account.
            If varTipoRP = "R" And chkPagas.Checked = True Then
                Totaliza &= "  group by contas_rp.id Order by Contas_RP.Vencimento "
            Else
                Totaliza &= "  Order by Contas_RP.Vencimento "
            End If
            DA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select Contas_RP.*, " & CamposA & " caixa_planocontas.Descricao as PlanoContas, Clientes.Ativo as PartAtivo, centrocusto.Descricao as CentroCusto, Clientes.Telefone, Clientes.nome as Participante from Contas_RP left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante " & Juntar & Totaliza, ADOCom)
        End If

        ' All seven parameters are bound whatever filters are active. Only those whose
        ' placeholders were added to Totaliza have any effect, and the LIKE ones are wrapped in %
        ' here.
        DA.SelectCommand.Parameters.AddWithValue("@Fornecedor", txtFornecedor.Text)
        DA.SelectCommand.Parameters.AddWithValue("@Documento", "%" & txtDocumento.Text & "%")
        DA.SelectCommand.Parameters.AddWithValue("@Boleto", "%" & txtBoleto.Text & "%")
        DA.SelectCommand.Parameters.AddWithValue("@Bandeira", BanDescr)
        DA.SelectCommand.Parameters.AddWithValue("@TipoCobranca", cboTipo.Text)
        DA.SelectCommand.Parameters.AddWithValue("@PContas", txtPContas.Text & "%")
        DA.SelectCommand.Parameters.AddWithValue("@CCusto", txtCCusto.Text & "%")

        DA.Fill(DT)

        ' Columns are fixed in the designer and bound by DataPropertyName, so the extra result
        ' fields do not add grid columns.
        grdPagas.AutoGenerateColumns = False
        grdPagas.DataSource = DT
        grdPagas.Refresh()

        ' The totals restart at "0" and build up as text through +=. VB turns the text into a
        ' number, adds, and stores the sum back, and FormatMoeda formats it after the loop.
        LblTotalPesq.Text = "0"
        LblTotOriginal.Text = "0"
        LblTotJuros.Text = "0"
        LblTotPago.Text = "0"

        Dim Participante As String = "-", ValorRP As Double = 0, RowsCount As Integer = 0, Cor As Color
        Cor = Color.Firebrick

        ' Style rules are applied in order, so a later rule wins: an inactive participant
        ' (DimGray) overrides a Cheque colour, which overrides the card colour.
        For Each RowG As DataGridViewRow In grdPagas.Rows
            Dim Ca As Integer

            'Cartões
            If LeftPN(RowG.Cells("CodParticipante").FormattedValue, 3) = "Crt" Then
                Dim Carta As String = "* Cartão - Outros *"
                ' Drops the four-character "Crt." prefix to get the code, then looks for it inside
                ' the cboBandeira items. If nothing matches, the default label is kept.
                Dim Cart4 As String = Mid(RowG.Cells("CodParticipante").FormattedValue, 5, 9)

                For Ca = 0 To cboBandeira.Items.Count - 1
                    If InStr(cboBandeira.Items(Ca).ToString, Cart4) <> 0 Then
                        Carta = "  * Cartão - " & Trim(Mid(cboBandeira.Items(Ca).ToString, 1, 25))
                        Exit For
                    End If
                Next
                RowG.Cells("Participante").Value = Carta

                Cor = Color.FromArgb(0, 107, 159)
                For Ca = 0 To grdPagas.Rows(0).Cells.Count - 1
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.ForeColor = Cor
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                Next
            End If
            If RowG.Cells("TipoConta").FormattedValue = "Cheque" Then
                Cor = barTitulo.BackColor
                For Ca = 0 To grdPagas.Rows(0).Cells.Count - 1
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.ForeColor = Cor
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                Next
            End If
            If RowG.Cells("PartAtivo").FormattedValue = "0" Then
                Cor = Color.DimGray
                For Ca = 0 To grdPagas.Rows(0).Cells.Count - 1
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.ForeColor = Cor
                    grdPagas.Rows(RowG.Index).Cells(Ca).Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                Next
            End If
            ' Only the ValorParcela cell is greyed here, not the whole row.
            If RowG.Cells("TipoOC").FormattedValue = "O" And (RowG.Cells("EmMaos").FormattedValue = "NÃO" Or RowG.Cells("EmMaos").FormattedValue = "") Then
                RowG.Cells("ValorParcela").Style.ForeColor = Color.Gray
                RowG.Cells("ValorParcela").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
            End If
            If RowG.Cells("TipoCobranca").FormattedValue = "Débito automático" Then
                RowG.Cells("TipoCobranca").Style.ForeColor = Color.DarkGreen
            End If
            If RowG.Cells("TipoCobranca").FormattedValue = "Depósito Banc." Then
                RowG.Cells("TipoCobranca").Style.ForeColor = Color.DarkGoldenrod
            End If

            ' Paid rows add the paid amount to TotPago and TotalPesq, and the amount paid minus
            ' the parcel to TotJuros. Unpaid rows add the parcel. For example, parcel 100 paid 105
            ' adds 105, 5 and 105, while an unpaid 80 adds only to TotalPesq. TotOriginal always
            ' receives the parcel.
            If IsNumeric(RowG.Cells("ValorPago").FormattedValue.ToString) Then
                ValorRP = CDbl(RowG.Cells("ValorPago").FormattedValue.ToString) * 1
                LblTotPago.Text += CDbl(RowG.Cells("ValorPago").FormattedValue.ToString) * 1
                LblTotJuros.Text += (CDbl(RowG.Cells("ValorPago").FormattedValue.ToString) * 1) - CDbl(RowG.Cells("ValorParcela").FormattedValue.ToString)
            Else
                ValorRP = CDbl(RowG.Cells("ValorParcela").FormattedValue.ToString) * 1
            End If
            LblTotOriginal.Text += CDbl(RowG.Cells("ValorParcela").FormattedValue.ToString) * 1
            LblTotalPesq.Text += ValorRP

            ' For receivables due more than varToleranciaD + 1 days ago, the surcharge column is
            ' shown. With a tolerance of 2, a row due 4 days ago qualifies.
            If varTipoRP = "R" AndAlso IsDate(RowG.Cells("Vencimento").Value) AndAlso CDate(RowG.Cells("Vencimento").Value.ToString) < Date.Now.AddDays((varToleranciaD + 1) * -1) Then
                grdPagas.Columns("Acrescimo").Visible = True

                Dim DiasAtraso As Integer = DateDiff(DateInterval.Day, CDate(RowG.Cells("Vencimento").Value.ToString), Date.Now)

                ' A surcharge is only worked out while no payment is recorded.
                If grdPagas.Rows(RowG.Index).Cells("Pagamento").FormattedValue.ToString = "" Then
                    ' varJurosPerc is read as a monthly percentage spread over 30 days. With 3 and
                    ' 10 days late, the rate is 0.01; on a parcel of 200 that is interest of 2.00.
                    ' A 2% varMultaPerc fine adds 4.00, so Acrescimo is 6.00. FormatCurrency
                    ' rounds each part to cents before they are added.
                    Dim Juros As Double = (varJurosPerc / 30 / 100) * DiasAtraso
                    Dim Multa As Double = FormatCurrency(CDbl(grdPagas.Rows(RowG.Index).Cells("ValorParcela").Value.ToString) * (varMultaPerc / 100))
                    Juros = FormatCurrency(CDbl(grdPagas.Rows(RowG.Index).Cells("ValorParcela").Value.ToString) * Juros)

                    grdPagas.Rows(RowG.Index).Cells("Acrescimo").Value = Juros + Multa
                End If
            End If

            RowsCount += 1
        Next

        LblTotalPesq.Text = FormatMoeda(LblTotalPesq.Text, "")
        LblTotJuros.Text = FormatMoeda(LblTotJuros.Text, "")
        LblTotOriginal.Text = FormatMoeda(LblTotOriginal.Text, "")
        LblTotPago.Text = FormatMoeda(LblTotPago.Text, "")

        LblProcessando.Visible = False
    End Sub

    Private Sub cmdFindForn_Click(sender As Object, e As EventArgs) Handles cmdFindForn.Click

        f_FindGeral.LblTitulo.Text = "Pesquisa de fornecedores"
        f_FindGeral.varTabela = "Clientes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Nome"
        f_FindGeral.ShowDialog()

        ' The dialog is modal, so its result labels are read only after it closes. Dispose means
        ' the next use of f_FindGeral starts from a fresh default instance.
        txtFornecedor.Text = f_FindGeral.lblCodigo.Text
        lblFornecedor.Text = f_FindGeral.lblDescricao.Text

        f_FindGeral.Dispose()

    End Sub

    Public Sub Procura_Fornecedor()
        ' The label is cleared first, so an empty or unknown code leaves it blank, and the listing
        ' then skips the filter.
        lblFornecedor.Text = ""

        If txtFornecedor.Text = "" Then Exit Sub

        If IsNumeric(txtFornecedor.Text) Then
            ' A numeric code is zero-padded to six digits, so "42" becomes "000042" before the
            ' lookup and in the box.
            txtFornecedor.Text = Format(CDbl(txtFornecedor.Text) * 1, "000000")
        End If

        Dim SQL As String = "Select Clientes.* from Clientes Where clientes.Codigo = @Codigo;"
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        DA.SelectCommand.Parameters.AddWithValue("@Codigo", txtFornecedor.Text)
        Dim DT As New DataTable
        DA.Fill(DT)

        If DT.Rows.Count > 0 Then
            lblFornecedor.Text = DT.Rows(0)("Nome").ToString
        End If
    End Sub

    Private Sub txtFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFornecedor.KeyDown
        If e.KeyCode = Keys.Enter Then Procura_Fornecedor()
    End Sub

    Private Sub txtFornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtFornecedor.LostFocus
        Procura_Fornecedor()
    End Sub

    Private Sub cmdPCFind_Click(sender As Object, e As EventArgs) Handles cmdPCFind.Click
        f_Caixa_PC_Find.varTela = "ConsContaPagar"
        ' Limits the chart-of-accounts search to group "003" for payables and "004" otherwise.
        ' varTela tells that form which screen called it.
        If varTipoRP = "P" Then f_Caixa_PC_Find.lblGrupoContas.Text = "003" Else f_Caixa_PC_Find.lblGrupoContas.Text = "004"
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click

        f_Caixa_CC_Find.Show()
        ' These values are set after Show, so the search form reads them after it has loaded.
        f_Caixa_CC_Find.varTela = "ConsContaPagar"
        f_Caixa_CC_Find.varTelaPesquisa = True
        f_Caixa_CC_Find.Select()

    End Sub

    ''' <summary>
    ''' Same pattern as Procura_Fornecedor: the label is cleared first and drives the filter. The
    ''' lookup uses the code as PNFormataSubGrupo returns it for numeric input, and the listing
    ''' matches it as a prefix.
    ''' </summary>
    Public Sub Procura_PConta()
        lblPlanoContas.Text = ""

        If txtPContas.Text = "" Then Exit Sub

        If IsNumeric(txtPContas.Text) Then
            txtPContas.Text = PNFormataSubGrupo(txtPContas.Text)
        End If

        Dim SQL As String = "Select * from caixa_planocontas Where Codigo = @Codigo;"
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        DA.SelectCommand.Parameters.AddWithValue("@Codigo", txtPContas.Text)
        Dim DT As New DataTable
        DA.Fill(DT)

        If DT.Rows.Count > 0 Then
            lblPlanoContas.Text = DT.Rows(0)("Descricao").ToString
        End If
    End Sub

    Public Sub Procura_CCusto()
        lblCentroCusto.Text = ""

        If txtCCusto.Text = "" Then Exit Sub

        If IsNumeric(txtCCusto.Text) Then
            txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        End If

        Dim SQL As String = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        DA.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim DT As New DataTable
        DA.Fill(DT)

        If DT.Rows.Count > 0 Then
            lblCentroCusto.Text = DT.Rows(0)("Descricao").ToString
        End If
    End Sub

    Private Sub txtCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then Procura_CCusto()
    End Sub

    Private Sub txtCCusto_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto.LostFocus
        Procura_CCusto()
    End Sub

    Private Sub txtPContas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPContas.KeyDown
        If e.KeyCode = Keys.Enter Then Procura_PConta()
    End Sub

    Private Sub txtPContas_LostFocus(sender As Object, e As EventArgs) Handles txtPContas.LostFocus
        Procura_PConta()
    End Sub
    Private Sub f_ContasP_ConsE_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The fade-in and the "Abrir" log entry run only while varShow is True. Clearing it means
        ' later activations skip them.
        If varShow = True Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            Grava_Log_US("Pagar", Me.Name, "Abrir", "")
        End If
    End Sub

    Private Sub f_ContasP_ConsE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter passa para o próximo campo.
        If e.KeyChar = vbCr Then
            Dim WinControl As Control = DirectCast(sender, Control)
            ' Moves forward through tab stops only, including nested controls, and wraps after the
            ' last one. Handled stops the Enter from reaching the control.
            WinControl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub f_ContasP_ConsE_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' varTipoRP vem de quem abriu a tela: "R" receber, "P" pagar.
        If varTipoRP = "" Then varTipoRP = "P"
        If varTipoRP = "R" Then
            Skin_Form(Me, 7)
            lblTitulo.Text = "Contas a Receber"
        Else
            Skin_Form(Me, 8)
            lblTitulo.Text = "Contas a Pagar"
        End If
        Carrega_Cartoes()
        cmdFind_Click(cmdFind, EventArgs.Empty)
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' Stores the cursor offset from the form corner, so the MouseMove handler keeps the
        ' grabbed point under the cursor while dragging.
        drag = True : mousex = System.Windows.Forms.Cursor.Position.X - Me.Left : mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey : Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    Private Sub cmdAberto_Click(sender As Object, e As EventArgs) Handles cmdAberto.Click
        ' Switches to the listing tab before running the query that fills it.
        tab1.SelectedIndex = 1
        Processa_ContasListagem()
    End Sub

    Private Sub cmdDetalhar_Click(sender As Object, e As EventArgs) Handles cmdDetalhar.Click
        f_ContasP_ConsD.varTipoRP = varTipoRP
        f_ContasP_ConsD.Show()
        f_ContasP_ConsD.Select()
        ' Passes the current month to the detail form after it is shown.
        f_ContasP_ConsD.cmdMesAno.Value = cmdMesAno.Value
    End Sub

    ''' <summary>
    ''' Totais por dia de vencimento do mês de cmdMesAno, com os mesmos critérios do detalhamento
    ''' (f_ContasP_ConsD.Processa_ContasAberto).
    ''' </summary>
    Private Function Totais_Vencimento(varIni As Date, varFim As Date) As DataTable
        ' Sums ValorParcela per due date, leaving out card participants ('Crt%') and situacao
        ' '80'. Both the calendar and the chart read this result.
        Dim SQL As String = "Select Vencimento, sum(ValorParcela) as Total from Contas_RP Where TipoRP = @TipoRP and Vencimento >= @DataIni and Vencimento <= @DataFim " &
                            " and CodigoParticipante not like 'Crt%' and Contas_RP.situacao <> '80' Group by Vencimento"
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        DA.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        DA.SelectCommand.Parameters.AddWithValue("@DataIni", varIni)
        DA.SelectCommand.Parameters.AddWithValue("@DataFim", varFim)
        Dim DT As New DataTable
        DA.Fill(DT)
        Return DT
    End Function

    ''' <summary>
    ''' Calendário do mês: para cada semana uma linha de dias (altura 24) e, abaixo, a linha de
    ''' valores; a coluna 7 traz o total da semana. Dias de outro mês aparecem como "dd-MM".
    ''' </summary>
    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        tab1.SelectedIndex = 0
        LblProcessando.Visible = True : Application.DoEvents()

        ' vFim is what UltimoDia returns for vIni. Weekday counts Sunday as 1, so vPrimeiro steps
        ' back to the Sunday on or before the 1st: a Wednesday the 1st (4) goes back 3 days.
        ' vUltimo steps forward to Saturday: a Thursday (5) gains 2 days.
        Dim vIni As Date = CDate("01/" & Format(cmdMesAno.Value, "MM/yyyy"))
        Dim vFim As Date = UltimoDia(vIni)
        Dim vPrimeiro As Date = vIni.AddDays(1 - Weekday(vIni))
        Dim vUltimo As Date = vFim.AddDays(7 - Weekday(vFim))
        txtMes.Text = Format(vIni, "MMMM/yyyy")

        ' The query spans the whole padded weeks, so days of other months shown in the grid also
        ' get their totals.
        Dim DT As DataTable = Totais_Vencimento(vPrimeiro, vUltimo)

        grdCalendar.Rows.Clear()
        grdCalendar.Columns.Clear()
        For Each Titulo As String In {"Dom", "Seg", "Ter", "Qua", "Qui", "Sex", "Sáb", "Semana"}
            grdCalendar.Columns.Add(Titulo, Titulo)
        Next

        Dim vDia As Date = vPrimeiro
        ' Each pass adds one week as a day row and a value row. This pairing is what
        ' grdCalendar_CellClick relies on to tell rows apart by height and index.
        Do While vDia <= vUltimo
            Dim LinDia As Integer = grdCalendar.Rows.Add()
            Dim LinValor As Integer = grdCalendar.Rows.Add()
            grdCalendar.Rows(LinDia).Height = 24
            grdCalendar.Rows(LinValor).Height = 30
            Dim vTotSemana As Double = 0
            For c As Integer = 0 To 6
                If vDia.Month = vIni.Month Then
                    grdCalendar.Rows(LinDia).Cells(c).Value = vDia.Day.ToString
                Else
                    grdCalendar.Rows(LinDia).Cells(c).Value = Format(vDia, "dd-MM")
                    grdCalendar.Rows(LinDia).Cells(c).Style.ForeColor = Color.DimGray
                End If
                For Each rw As DataRow In DT.Rows
                    ' vDia always has a midnight time, so the comparison is made on the date part
                    ' of Vencimento. Every day is checked against all returned rows.
                    If CDate(rw("Vencimento")).Date = vDia Then
                        grdCalendar.Rows(LinValor).Cells(c).Value = FormatMoeda(rw("Total").ToString, "")
                        vTotSemana += CDbl(rw("Total"))
                        ' Vencidos em vermelho.
                        If vDia < Date.Now.Date Then grdCalendar.Rows(LinValor).Cells(c).Style.ForeColor = Color.Firebrick
                    End If
                Next
                vDia = vDia.AddDays(1)
            Next
            ' The week total in column 7 also includes days that belong to the previous or next
            ' month.
            grdCalendar.Rows(LinValor).Cells(7).Value = FormatMoeda(vTotSemana, "")
        Loop
        LblProcessando.Visible = False
    End Sub

    Private Sub cmdGrafico_Click(sender As Object, e As EventArgs) Handles cmdGrafico.Click
        tab1.SelectedIndex = 2
        ' Unlike the calendar, the chart covers only the days of the chosen month, with the day
        ' number on the X axis and that day's total as the value.
        Dim vIni As Date = CDate("01/" & Format(cmdMesAno.Value, "MM/yyyy"))
        Dim DT As DataTable = Totais_Vencimento(vIni, UltimoDia(vIni))
        Chart1.Series.Clear()
        Chart1.Series.Add("Vencimentos")
        For Each rw As DataRow In DT.Rows
            Chart1.Series("Vencimentos").Points.Add(New System.Windows.Forms.DataVisualization.Charting.DataPoint(CDate(rw("Vencimento")).Day, CDbl(rw("Total"))))
        Next
    End Sub
End Class
