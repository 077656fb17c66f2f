Imports MySql.Data.MySqlClient
Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call repeats the access check below, while the effect runs only when the condition on
    ''' the next line holds.
    ''' </summary>
    Private Sub f_CaixaDemonstrativo_Add_Ativated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Or evaluates both sides, so the effect runs while varShow is set, or whenever the width
        ' is anything other than exactly 1350.
        If varShow Or Not Me.Width = 1350 Then
            Efect_Form(Me, "OpacyON", "C")

            ' After the flag is cleared, later calls repeat the effect only when the width differs
            ' from 1350.
            varShow = False
        End If

        ' Prog and Seq are the program name and sequence that Usuario_Acesso checks against the
        ' user in varSNO.N.
        Dim Prog As String = "CaixaDemonstrativo"
        Dim Seq As Integer = 1
        ' A failed check only hides the form and does not close or dispose it, so it stays in
        ' memory. This sits outside the If, so the check runs on every call, after any effect has
        ' already run.
        If Not Usuario_Acesso(Prog, Seq, varSNO.N, "") Then Me.Visible = False

    End Sub

    ''' <summary>
    ''' Setting the two date pickers here raises their ValueChanged handler, so Processa_Caixa can
    ''' run during Load before the caixa is resolved. Procura_Caixa then reruns it through
    ''' lblCaixaDescricao_TextChanged whenever the description text changes.
    ''' </summary>
    Private Sub f_CaixaDemonstrativo_Add_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 6)
        ' The text is built as "01/" plus the current "MM/yyyy", so month 03 gives "01/03/yyyy".
        ' CDate reads it with the current culture, so this relies on a day-first date format.
        cmdDataIni.Value = CDate("01/" & Format(Date.Now, "MM/yyyy"))
        cmdDataFim.Value = UltimoDia(Date.Now)
        ' The code read from configuration key "DC-CaixaAdmPadrao" goes into lblCaixaCod, where
        ' Procura_Caixa pads it and looks it up.
        lblCaixaCod.Text = Config_VeltaTia("DC-CaixaAdmPadrao", "010", False, False, "*", "")
        Procura_Caixa()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "C")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "C")
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' Stores the cursor's offset from the form's top-left corner. While drag stays True,
        ' MouseMove keeps that same offset, so the form moves with the cursor without jumping.
        ' MouseUp clears drag.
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

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        f_Caixa_Mais.Show() : f_Caixa_Mais.Select()
    End Sub

    Private Sub cmdCaixaFind_Click(sender As Object, e As EventArgs) Handles cmdCaixaFind.Click
        ' varTela is set only after Show has run, so the find form sees "CaixaDemonstrativo" only
        ' in code it runs after this point.
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "CaixaDemonstrativo"
        f_Caixas_Find.Select()
    End Sub

    ''' <summary>
    ''' Clearing the description first means that an empty or unknown code leaves it empty. The
    ''' confirm buttons then refuse to post, and Processa_Caixa drops its caixa filter and lists
    ''' every caixa of the store.
    ''' </summary>
    Public Sub Procura_Caixa()
        lblCaixaDescricao.Text = ""
        If lblCaixaCod.Text = "" Then Exit Sub
        ' Código com 3 dígitos, ex.: "7" vira "007".
        lblCaixaCod.Text = Format(CDbl(lblCaixaCod.Text) * 1, "000")
        ' The lookup uses the store code and the padded caixa code. Only the first matching row is
        ' used.
        Dim varDa As New MySqlDataAdapter("Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;", ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCaixaCod.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            lblCaixaDescricao.Text = varDt.Rows(0).Item("Descricao").ToString & "  (" & varDt.Rows(0).Item("TipoCaixa").ToString & ")"
        End If
    End Sub

    ''' <summary>
    ''' Any real change of the text reruns the listing, including the clear to "" at the start of
    ''' Procura_Caixa. Assigning the same text again raises no event.
    ''' </summary>
    Private Sub lblCaixaDescricao_TextChanged(sender As Object, e As EventArgs) Handles lblCaixaDescricao.TextChanged
        Processa_Caixa()
    End Sub

    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged, cmdDataFim.ValueChanged
        Processa_Caixa()
    End Sub

    Private Sub cmdRecalcular_Click(sender As Object, e As EventArgs) Handles cmdRecalcular.Click
        Processa_Caixa()
    End Sub

    Private Sub cmdMovES_Click(sender As Object, e As EventArgs) Handles cmdMovES.Click
        ' Alterna entre a aba de aporte/retirada e a principal; imprimir só na principal.
        If tab1.SelectedIndex = 1 Then
            tab1.SelectedIndex = 0
            cmdImprimir.Visible = True
        Else
            tab1.SelectedIndex = 1
            cmdImprimir.Visible = False
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' The confirm handlers also call this through PerformClick, so after a post both entry
        ' tabs are emptied and the main tab with printing comes back.
        txtValor.Text = "" : txtMotivoAp.Text = "" : txtCCusto2.Text = "" : lblCentroCusto2.Text = ""
        txtValorRet.Text = "" : txtMotivoRet.Text = ""
        tab1.SelectedIndex = 0
        cmdImprimir.Visible = True
    End Sub

    ''' <summary>
    ''' Aporte de capital: entrada manual (004.90) no caixa, na data do calendário.
    ''' </summary>
    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        ' Only numeric text is checked here. The sign is not enforced, because the direction comes
        ' from the "E" or "S" argument, and the text goes to Caixa_Demonstrativo unchanged.
        If IsNumeric(txtValor.Text) = False Then
            MsgBox("Necessário um valor.", MsgBoxStyle.Information, "Aviso")
            txtValor.Select() : Exit Sub
        End If
        If lblCaixaDescricao.Text = "" Then MsgBox("Selecione o caixa.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        ' The button stays disabled while the entry is written, which blocks a second click from
        ' posting twice. If Caixa_Demonstrativo raises an exception, the lines that re-enable it
        ' are never reached.
        cmdConfirma.Enabled = False
        ' The arguments are a new key from GeraBigKey, the first selected calendar date, the caixa
        ' code, direction "E", the reason, the amount and history code "004.90". The cost-centre
        ' code is passed only when its description label was filled.
        Caixa_Demonstrativo(GeraBigKey(False), MonthCalendar1.SelectionRange.Start.Date, lblCaixaCod.Text, "E", "", "", "", txtMotivoAp.Text, txtValor.Text, "004.90", IIf(lblCentroCusto2.Text <> "", txtCCusto2.Text, ""), "")
        cmdConfirma.Enabled = True
        cmdCancelar.PerformClick()
        ' Reloads the listing so that the new entry shows up in the grid and in the totals.
        Processa_Caixa()
    End Sub

    ''' <summary>
    ''' Retirada: saída manual (003.90) do caixa, na data do calendário.
    ''' </summary>
    Private Sub cmdConfirmaRet_Click(sender As Object, e As EventArgs) Handles cmdConfirmaRet.Click
        If IsNumeric(txtValorRet.Text) = False Then
            MsgBox("Necessário um valor.", MsgBoxStyle.Information, "Aviso")
            txtValorRet.Select() : Exit Sub
        End If
        If lblCaixaDescricao.Text = "" Then MsgBox("Selecione o caixa.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        cmdConfirmaRet.Enabled = False
        ' A withdrawal always passes an empty cost centre, unlike a contribution.
        Caixa_Demonstrativo(GeraBigKey(False), MonthCalendar1.SelectionRange.Start.Date, lblCaixaCod.Text, "S", "", "", "", txtMotivoRet.Text, txtValorRet.Text, "003.90", "", "")
        cmdConfirmaRet.Enabled = True
        cmdCancelar.PerformClick()
        Processa_Caixa()
    End Sub

    Private Sub cmdArquivo_Click(sender As Object, e As EventArgs) Handles cmdArquivo.Click
        ' Extrato bancário (csv separado por ";") lido por Importa_CaixaFed.
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Extrato (*.csv)|*.csv|Todos (*.*)|*.*"
        ' Cancelling the dialog leaves LblArquivo and the current data unchanged. Otherwise the
        ' chosen path is stored in LblArquivo before the import runs.
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        LblArquivo.Text = dlg.FileName
        Importa_CaixaFed()
    End Sub

    ''' <summary>
    ''' Lista o demonstrativo do caixa (filtros de data, plano de contas e centro de custo), com o
    ''' saldo acumulado linha a linha a partir do saldo anterior ao período, e os totais.
    ''' </summary>
    Sub Processa_Caixa()
        ' DoEvents lets the status label repaint before the query blocks. It also processes any
        ' pending input, so other handlers can run at this point.
        LblStatus.Text = "processando ..." : Application.DoEvents()

        Dim vWhere As String = " Where caixa_demonstrativo.CodigoLoja = @loja "
        ' The caixa filter depends on the description label, not on the code. An unresolved code
        ' therefore lists every caixa of the store.
        If lblCaixaDescricao.Text <> "" Then vWhere &= " and caixa_demonstrativo.CodigoCaixa = @caixa "
        ' Matching is by prefix, so "004" also matches "004.90". The filter depends on the label,
        ' but its value comes from txtPContas.
        If lblPlanoContas.Text <> "" Then vWhere &= " and caixa_demonstrativo.CodigoHistorico like concat(@pc, '%') "
        If lblCentroCusto.Text <> "" Then vWhere &= " and caixa_demonstrativo.CentroCusto like concat(@cc, '%') "
        If chkTransferencias.Checked = True Then vWhere &= " and CodigoHistorico <> 'TE' and CodigoHistorico <> 'TS' "
        ' The SQL sets no start date. Rows before cmdDataIni are loaded on purpose, so that the
        ' loop below can build the opening balance from them.
        If cmdDataFim.Checked Then vWhere &= " and caixa_demonstrativo.Data <= @fim "

        Dim dt As New DataTable
        ' Ordering by Data and then Id makes the running balance follow the dates, with Id order
        ' inside each day.
        Dim da As New MySqlDataAdapter("Select caixa_demonstrativo.*, caixa_planocontas.Descricao as PlanoContas, centrocusto.Descricao as DescCentroCusto from caixa_demonstrativo " &
                                       "left join caixa_planocontas on caixa_planocontas.Codigo = caixa_demonstrativo.CodigoHistorico " &
                                       "left join centrocusto on centrocusto.Codigo = caixa_demonstrativo.CentroCusto " & vWhere &
                                       " Order by caixa_demonstrativo.Data, caixa_demonstrativo.Id", ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja)
        da.SelectCommand.Parameters.AddWithValue("@caixa", lblCaixaCod.Text)
        da.SelectCommand.Parameters.AddWithValue("@pc", txtPContas.Text)
        da.SelectCommand.Parameters.AddWithValue("@cc", txtCCusto.Text)
        da.SelectCommand.Parameters.AddWithValue("@fim", cmdDataFim.Value.Date)
        da.Fill(dt)
        dt.Columns.Add("Saldo", GetType(Double))

        ' O saldo corre por todo o histórico; linhas anteriores ao período só formam o saldo inicial.
        Dim vSaldo, vPatE, vPatS, vResE, vResS As Double
        ' Example: rows of 100 (before the period), -30 with code 003 and 50 with code 001 give
        ' Saldo values of 100, 70 and 120. The totals are vResS -30 and vPatE 50, so the search
        ' total is 20 and the caixa balance is 120.
        For Each rw As DataRow In dt.Rows
            Dim vValor As Double = 0
            ' A null or non-numeric Valor counts as 0, but the row still receives a Saldo.
            If IsNumeric(rw("Valor").ToString) Then vValor = CDbl(rw("Valor"))
            vSaldo += vValor
            rw("Saldo") = vSaldo
            ' Rows with a null Data are never treated as earlier than the period, so they count in
            ' the totals and stay in the grid.
            If cmdDataIni.Checked And Not IsDBNull(rw("Data")) Then
                If CDate(rw("Data")) < cmdDataIni.Value.Date Then Continue For
            End If
            ' Resultado: receitas (004) e despesas (003); o restante é patrimonial.
            Dim vGrupo As String = LeftPN(rw("CodigoHistorico").ToString, 3)
            If vGrupo = "003" Or vGrupo = "004" Then
                ' A value of zero is counted as an entry.
                If vValor >= 0 Then vResE += vValor Else vResS += vValor
            Else
                If vValor >= 0 Then vPatE += vValor Else vPatS += vValor
            End If
        Next
        If cmdDataIni.Checked Then
            ' Rows are removed from the end backward, so the indexes of the rows not yet visited
            ' stay valid. Their computed Saldo values remain in place.
            For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                If Not IsDBNull(dt.Rows(i)("Data")) Then
                    If CDate(dt.Rows(i)("Data")) < cmdDataIni.Value.Date Then dt.Rows.RemoveAt(i)
                End If
            Next
        End If

        PlanoContas.DataPropertyName = "PlanoContas" : CentroCusto.DataPropertyName = "DescCentroCusto" : Saldo.DataPropertyName = "Saldo"
        ' With AutoGenerateColumns off, only the designer columns are shown, bound through the
        ' DataPropertyName values set above.
        grdDCaixa.AutoGenerateColumns = False
        grdDCaixa.DataSource = dt
        grdDCaixa.Refresh()
        grdDCaixa_Sorted(grdDCaixa, EventArgs.Empty)

        LblTotResE.Text = FormatMoeda(vResE, "") : LblTotResS.Text = FormatMoeda(vResS, "") : LblTotRes.Text = FormatMoeda(vResE + vResS, "")
        LblTotPatE.Text = FormatMoeda(vPatE, "") : LblTotPatS.Text = FormatMoeda(vPatS, "") : LblTotPat.Text = FormatMoeda(vPatE + vPatS, "")
        ' The search total covers only the in-period rows. LblSaldoCx shows the balance up to the
        ' end date, earlier rows included.
        LblTotPesquisa.Text = FormatMoeda(vResE + vResS + vPatE + vPatS, "")
        LblSaldoCx.Text = FormatMoeda(vSaldo, "")
        LblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Detalha os grupos marcados (linhas de grdDet) mês a mês, nos meses fechados anteriores ao
    ''' atual (quantidade em cboQtdMeses, padrão 6), com a média do período.
    ''' </summary>
    Private Sub Processa_Det06()
        ' Val reads the leading number, so "12 meses" gives 12. Empty or non-numeric text gives 0,
        ' which falls back to 6.
        Dim vMeses As Integer = Val(cboQtdMeses.Text)
        If vMeses <= 0 Then vMeses = 6

        ' Retira as colunas de meses do processamento anterior.
        For c As Integer = grdDet.Columns.Count - 1 To 0 Step -1
            If LeftPN(grdDet.Columns(c).Name, 3) = "Mes" Then grdDet.Columns.RemoveAt(c)
        Next

        ' Example: with the current month at 07 and vMeses at 6, vIni is 01/01 and vFim is 30/06
        ' of the same year. The "yyyyMM" column names match the SQL '%Y%m' keys, which lets each
        ' result reach its column.
        Dim vIni As Date = CDate("01/" & Format(Date.Now, "MM/yyyy")).AddMonths(-vMeses)
        Dim vFim As Date = CDate("01/" & Format(Date.Now, "MM/yyyy")).AddDays(-1)
        For m As Integer = 0 To vMeses - 1
            Find_Col(grdDet, "Mes" & Format(vIni.AddMonths(m), "yyyyMM"), Format(vIni.AddMonths(m), "MM/yyyy"), True)
        Next

        For Each Linha As DataGridViewRow In grdDet.Rows
            Dim vCodGrupo As String = Linha.Cells("DetCodGrupo").FormattedValue.ToString
            Linha.Cells("DataGridViewTextBoxColumn5").Value = IIf(LeftPN(vCodGrupo, 3) = "004", "Receitas", "Despesas")
            ' This query runs once per grid row. When no plan description is found, the cell falls
            ' back to Receitas or Despesas.
            Dim daPC As New MySqlDataAdapter("Select Descricao from caixa_planocontas Where Codigo = @Codigo;", ADOCom)
            daPC.SelectCommand.Parameters.AddWithValue("@Codigo", vCodGrupo)
            Dim dtPC As New DataTable
            daPC.Fill(dtPC)
            If dtPC.Rows.Count > 0 Then Linha.Cells("PCDet").Value = dtPC.Rows(0)("Descricao").ToString Else Linha.Cells("PCDet").Value = Linha.Cells("DataGridViewTextBoxColumn5").Value

            Dim vSQL As String = " Where CodigoLoja = @loja and CodigoHistorico like concat(@grupo, '%') and Data >= @ini and Data <= @fim "
            If lblCaixaDescricao.Text <> "" Then vSQL &= " and CodigoCaixa = @caixa "
            ' The transfer exclusion matches Processa_Caixa. The cost-centre and plan filters of
            ' the main listing are not applied here.
            If chkTransferencias.Checked = True Then vSQL &= " and CodigoHistorico <> 'TE' and CodigoHistorico <> 'TS' "
            Dim da As New MySqlDataAdapter("Select date_format(Data, '%Y%m') as Mes, sum(Valor) as VTotal from caixa_demonstrativo " & vSQL & " group by Mes", ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@loja", varVG_Empresa.CodigoLoja)
            da.SelectCommand.Parameters.AddWithValue("@grupo", vCodGrupo)
            da.SelectCommand.Parameters.AddWithValue("@ini", vIni)
            da.SelectCommand.Parameters.AddWithValue("@fim", vFim)
            da.SelectCommand.Parameters.AddWithValue("@caixa", lblCaixaCod.Text)
            Dim dt As New DataTable
            da.Fill(dt)

            Dim vTotal As Double = 0
            ' Every month column is filled with zero first, so months with no rows show 0 instead
            ' of a value left from the previous run.
            For m As Integer = 0 To vMeses - 1
                Linha.Cells("Mes" & Format(vIni.AddMonths(m), "yyyyMM")).Value = FormatMoeda(0, "")
            Next
            For Each rw As DataRow In dt.Rows
                If IsNumeric(rw("VTotal").ToString) Then
                    Linha.Cells("Mes" & rw("Mes").ToString).Value = FormatMoeda(rw("VTotal").ToString, "")
                    vTotal += CDbl(rw("VTotal"))
                End If
            Next
            ' The divisor is always vMeses, even when some months are empty: a total of 600 over 6
            ' months gives 100, even if only two months had entries.
            Linha.Cells("Media06").Value = FormatMoeda(vTotal / vMeses, "")
        Next
    End Sub
End Class
