' Builds a cash-register day screen from the pagamentos table. Processa_Caixa groups the payments
' by payment code into grdPgtos and fills the cboPgtos type list. It also decides from the
' Abertura and Quebra/Sobra rows whether the register shows as open or closed, and it totals the
' day and the cash. Preenche_Grd_Detalhamento then lists single payment rows for the type picked
' in the summary, with a running balance. The two grids share state through cboPgtos,
' grdPgtos.CurrentRow, txtSequencia and chkSequencia, so the summary must be loaded before
' detailing.
Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A numeric entry is reformatted as currency on leaving the field; anything else, blank
    ''' included, becomes "0,00", so later IsNumeric checks on txtAbertura pass.
    ''' </summary>
    Private Sub txtAbertura_LostFocus(sender As Object, e As System.EventArgs) Handles txtAbertura.LostFocus
        If IsNumeric(txtAbertura.Text) Then
            txtAbertura.Text = FormatCurrency(txtAbertura.Text)
        Else
            txtAbertura.Text = "0,00"
        End If
    End Sub

    Private Sub txtAbertura_TextChanged(sender As Object, e As System.EventArgs) Handles txtAbertura.TextChanged
        TextBoxMoeda(sender)
    End Sub

    Sub Processa_Caixa()

        ' Corrige_Troco runs only when the company CNPJ equals this fixed string, and it runs
        ' before the summary query so its corrected values show in the totals.
        If varVG_Empresa.CNPJ = "12,345,678/0001-90" Then
            Corrige_Troco()
        End If

        txtMotivo.Text = ""
        txtValor.Text = ""
        LblProcessando.Visible = True
        ' DoEvents lets the processing label paint before the blocking queries start.
        Application.DoEvents()

        Dim dtbResult As New DataTable
        Dim ADOTmp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim Sit As String = "1"
        Dim SeqCaixa As String = "1"

        ' Reabrir later decides the open/closed state when opening is required; SeqCaixa only
        ' seeds txtSequencia when that box is empty.
        Dim Reabrir As Boolean = Verifica_Caixa_Aberto(False, lblCaixaCod.Text, cmdDate.Value, SeqCaixa)

        If txtSequencia.Text = "" Then txtSequencia.Text = SeqCaixa

        Dim ExigeAbertura As String = Config_VeltaTia("PDV-ExigeAbertura", "0", False, False, "*", "")
        ' The default filter is the chosen day (DataIND as an eight-digit yyyyMMdd string) plus
        ' the store. When opening is required and chkSequencia is ticked, it is replaced by the
        ' register sequence, with no date. Without opening control the sequence box is disabled.
        Dim ComplemWhere As String = " Where DataIND = '" & Format(cmdDate.Value, "yyyyMMdd") & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' "
        If ExigeAbertura = "1" Then
            If chkSequencia.Checked Then ComplemWhere = " Where SequenciaCaixa = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtSequencia.Text) & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' "
        Else
            txtSequencia.Enabled = False
        End If

        ' The register code is appended in every mode, after whichever Where was chosen.
        ComplemWhere &= " and Caixa = '" & lblCaixaCod.Text & "' "

        ' With Caixa-MostraCD at "0", rows group by payment code only. The card name comes from
        ' cartoes, matched on the 9 characters of codigopagamento starting at position 5.
        If Config_VeltaTia("Caixa-MostraCD", "0", False, False, "*", "") = "0" Then
            ComplemWhere &= " Group by pagamentos.codigopagamento Order by pagamentos.sequenciacaixa desc, pagamentos.codigopagamento "
            ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select pagamentos.origempagamento, pagamentos.DescricaoPagamento, pagamentos.codigopagamento, count(pagamentos.id) as Quantidade, sum(pagamentos.Valor) as valor, concat('Cartão - ',cartoes.descricao) as Pagamento from pagamentos left join cartoes on mid(pagamentos.codigopagamento,5,9) = cartoes.codigobandeira " & ComplemWhere, ADOCom)
        Else
            ' Null tipocd values are blanked first because MySQL concat returns NULL if any
            ' argument is NULL, which would empty the Pagamento label; this also groups them with
            ' blank types.
            Comando_SQL("Update pagamentos set tipocd = '' " & ComplemWhere & " and tipocd is null ", False)
            ComplemWhere &= " Group by pagamentos.codigopagamento, pagamentos.tipocd Order by pagamentos.sequenciacaixa desc, pagamentos.codigopagamento "
            ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select pagamentos.origempagamento, pagamentos.DescricaoPagamento, pagamentos.codigopagamento, count(pagamentos.id) as Quantidade, sum(pagamentos.Valor) as valor, concat(cartoes.descricao, ' ',pagamentos.tipocd) as Pagamento from pagamentos left join cartoes on mid(pagamentos.codigopagamento,5,9) = cartoes.codigobandeira " & ComplemWhere, ADOCom)
        End If

        ADOTmp.Fill(dtbResult)

        Me.grdPgtos.AutoGenerateColumns = False
        Me.grdPgtos.DataSource = dtbResult

        Me.cboPgtos.Items.Clear()
        Me.cboPgtos.Items.Add("** Todos **")

        For I As Integer = 0 To Me.grdPgtos.Rows.Count - 1

            ' Fixed codes get Portuguese labels. Codes starting with "Cvn" take DescricaoPagamento
            ' from the DataTable row at the same index, which relies on grid rows staying in table
            ' order.
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Din" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Dinheiro"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "EstVd" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Estornos de Venda (mercadorias)"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Prz" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "a Prazo"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Chq" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Cheque"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Pix" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "PIX"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Chq.P" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Cheque a Prazo"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Crt" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Cartão (não definido)"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "VCred" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Vale Crédito"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "Outros" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Outros"
            If Me.grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue = "ContraVale" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = "Contra-vale"
            If LeftPN(grdPgtos.Rows(I).Cells("CodigoPagamento").FormattedValue, 3) = "Cvn" Then Me.grdPgtos.Rows(I).Cells("Descricao").Value = dtbResult.Rows(I)("DescricaoPagamento").ToString

            If Me.grdPgtos.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then
                ' Removing "Déb." and "Créd." merges the debit and credit variants of a card into
                ' one entry. FindString is a case-insensitive prefix match, so an item that is the
                ' start of an existing entry is not added again.
                Dim Item As String = Trim(Me.grdPgtos.Rows(I).Cells("Descricao").FormattedValue.ToString.Replace("Déb.", "").Replace("Créd.", ""))
                Dim posicao As Integer = Me.cboPgtos.FindString(Item)
                If posicao = -1 Then
                    Me.cboPgtos.Items.Add(Item)
                End If
            End If
        Next

        '**** Valor preenchido na abertura
        Dim dtbTmp As New DataTable
        ' Without opening control only the chosen day's Abertura rows count; with it, the
        ' register's latest Abertura on any date counts. Ordering by id descending makes row 0 the
        ' most recent.
        If ExigeAbertura = "0" Then
            ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select Valor from pagamentos Where Codigoloja = '" & varVG_Empresa.CodigoLoja & "' and Caixa = '" & lblCaixaCod.Text & "' and OrigemPagamento = 'Abertura' and DataIND = '" & Format(cmdDate.Value, "yyyyMMdd") & "' Order by id Desc ", ADOCom)
        Else
            ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select Valor from pagamentos Where Codigoloja = '" & varVG_Empresa.CodigoLoja & "' and Caixa = '" & lblCaixaCod.Text & "' and OrigemPagamento = 'Abertura' Order by id Desc ", ADOCom)
        End If

        ADOTmp.Fill(dtbTmp)
        cmdFechar.Visible = False
        ' Sit stays "1" when opening is not required, so then an Abertura row alone marks the
        ' register as open.
        If ExigeAbertura = "1" Then
            If Reabrir Then
                Sit = "1"
            Else
                Sit = "0"
            End If
        End If
        If dtbTmp.Rows.Count > 0 And Sit = "1" Then
            'Caixa Aberto
            LblSituacao.Text = "Aberto"
            LblSituacao.ForeColor = Color.DarkGreen

            If ExigeAbertura = "1" Then
                cmdFechar.Visible = True
            End If
            Me.txtAbertura.Enabled = False
            Me.cmdAbrir.Enabled = False
            Me.cmdRetirada.Enabled = True
            Me.cmdEntrar.Enabled = True
            Me.cmdConfirma.Enabled = True
            Me.cmdFechar.Enabled = True

            If dtbTmp.Rows.Count > 0 Then
                Me.txtAbertura.Text = FormatCurrency(dtbTmp.Rows(0)("Valor"))
            Else
                Me.txtAbertura.Text = "0,00"
            End If
        Else
            '** Fechado ***
            LblSituacao.Text = "-"
            LblSituacao.ForeColor = Color.DarkGray
            Me.txtAbertura.Enabled = True
            Me.cmdAbrir.Enabled = True
            Me.cmdRetirada.Enabled = False
            Me.cmdEntrar.Enabled = False
            Me.cmdConfirma.Enabled = False
            Me.cmdFechar.Enabled = False

            ' When closed, the opening value is cleared, so the net cash calculation below
            ' subtracts nothing for it.
            Me.pnES.Visible = False

            Me.txtAbertura.Text = ""
        End If

        '*** valor de quebra/sobra
        ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select Valor from pagamentos Where pagamentos.DataIND = '" & Format(cmdDate.Value, "yyyyMMdd") & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' and Caixa = '" & lblCaixaCod.Text & "' and (OrigemPagamento = 'Quebra' or OrigemPagamento = 'Sobra') Order by id Desc ", ADOCom)
        ' dtbTmp is reused: Clear drops the opening rows but keeps the Valor column for this fill.
        dtbTmp.Clear()
        ADOTmp.Fill(dtbTmp)

        If dtbTmp.Rows.Count > 0 Then
            Me.lblQuebraSobra.Text = FormatMoeda(dtbTmp.Rows(0)("Valor"), "")

            ' The quebra and transfer buttons follow chkSequencia's visibility only when a
            ' Quebra/Sobra row exists; otherwise they keep their previous state.
            Me.cmdQuebra.Enabled = Me.chkSequencia.Visible
            Me.cmdTransferencias.Enabled = Me.chkSequencia.Visible
        Else
            Me.lblQuebraSobra.Text = ""
        End If

        'Controle de lançamentos Retro aqui! ******
        If Config_VeltaTia("PDV-LancaRetro", "0", False, False, "*", "") = "0" Then
            ' With PDV-LancaRetro at "0", a past date locks every movement button, which overrides
            ' the open state set above.
            If cmdDate.Value < Date.Now.Date Then
                Me.cmdRetirada.Enabled = False
                Me.cmdEntrar.Enabled = False
                Me.cmdConfirma.Enabled = False
                Me.cmdFechar.Enabled = False
                Me.cmdAbrir.Enabled = False
            End If
        End If

        LblTotalDia.Text = "0"
        Me.lblDinheiro.Text = "0"
        Dim CorTotal As Color = Color.Firebrick
        For Each RW As DataGridViewRow In Me.grdPgtos.Rows
            ' With a string on the left, += on a number adds numerically and stores the text. For
            ' example, "0" plus 10,50 plus 4,50 gives 15. For cash, the last "Din" row overwrites
            ' earlier ones.
            Me.LblTotalDia.Text += RW.Cells("Valor").FormattedValue.ToString * 1
            '***** Separar Dinheiro *****
            If RW.Cells("CodigoPagamento").FormattedValue.ToString = "Din" Then
                Me.lblDinheiro.Text = RW.Cells("Valor").FormattedValue.ToString * 1
            End If
        Next

        Me.LblTotalDia.Text = FormatCurrency(LblTotalDia.Text)

        'Calcular Dinheiro Liquido (menos abertura e quebra sobra)
        Me.lblDinheiroLiq.Text = Me.lblDinheiro.Text
        ' Net cash is the cash total minus the opening, minus the Quebra/Sobra value. For example,
        ' 500 cash, 100 opening and 20 gives 500 − 100 − 20 = 380. The IsNumeric guards skip blank
        ' labels.
        If IsNumeric(Me.txtAbertura.Text) Then Me.lblDinheiroLiq.Text = Me.lblDinheiroLiq.Text * 1 - Me.txtAbertura.Text
        If IsNumeric(Me.lblQuebraSobra.Text) Then Me.lblDinheiroLiq.Text = Me.lblDinheiroLiq.Text * 1 - Me.lblQuebraSobra.Text
        Me.lblDinheiroLiq.Text = FormatMoeda(Me.lblDinheiroLiq.Text, "")

        PintaGrdPgtos()

        If pnlCotacoes.Visible Then
            ' Exceptions from Le_Cotacoes are swallowed, so a quotation failure never stops the
            ' screen from finishing.
            Try
                Le_Cotacoes()
            Catch ex As Exception

            End Try
        End If

        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Colours "Din" rows green and "EstVd"/"VCred" rows gray across every column. The Try inside
    ''' the loop means a row whose code cell throws is skipped and the other rows are still painted.
    ''' </summary>
    Private Sub PintaGrdPgtos()
        Dim CorTotal As Color = Color.DimGray
        For Each RW As DataGridViewRow In Me.grdPgtos.Rows
            Try
                If RW.Cells("CodigoPagamento").Value.ToString = "Din" Then
                    For x As Integer = 0 To Me.grdPgtos.Columns.Count - 1
                        Me.grdPgtos.Rows(RW.Index).Cells(x).Style.ForeColor = Color.DarkGreen
                    Next
                End If
                If RW.Cells("CodigoPagamento").Value.ToString = "EstVd" Or RW.Cells("CodigoPagamento").Value.ToString = "VCred" Then
                    For x As Integer = 0 To Me.grdPgtos.Columns.Count - 1
                        Me.grdPgtos.Rows(RW.Index).Cells(x).Style.ForeColor = Color.DimGray
                    Next
                End If

            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Reads up to ten id_referencia groups for the day, filtered only by date, ordered by smallest
    ''' summed value. For each group whose sum reads exactly "0" and whose sale exists in VendaC,
    ''' the Troco row is zeroed and the Dinheiro row is set to the sale total. Both rows are marked
    ''' status_rede 'Cor'.
    ''' </summary>
    Private Sub Corrige_Troco()
        'Utilizado para corrigir o valor de troco
        Dim dtbLoc As New DataTable
        Dim ADOTMP As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ComplemWhere As String = " Where pagamentos.DataIND = '" & Format(Me.cmdDate.Value, "yyyyMMdd") & "' group by pagamentos.id_referencia Order by sum(valor) limit 10 "
        ADOTMP = New MySql.Data.MySqlClient.MySqlDataAdapter("select pagamentos.*, sum(valor) as valorTr from  pagamentos " & ComplemWhere, ADOCom)
        ADOTMP.Fill(dtbLoc)

        For X As Integer = 0 To dtbLoc.Rows.Count - 1
            ' Only a sum whose text is exactly "0" qualifies; the comparison is on strings.
            If dtbLoc.Rows(X)("ValorTr").ToString = "0" Then
                Dim dtbTMP2 As New DataTable
                Dim ADOTMP2 As MySql.Data.MySqlClient.MySqlDataAdapter
                ' The sale key is id_referencia from its 5th character onward.
                ADOTMP2 = New MySql.Data.MySqlClient.MySqlDataAdapter("select VendaC.TotalVenda from  VendaC Where Id_Chave = '" & Mid(dtbLoc.Rows(X)("id_referencia").ToString, 5, 100) & "' ", ADOCom)
                ADOTMP2.Fill(dtbTMP2)

                If dtbTMP2.Rows.Count > 0 Then
                    Comando_SQL("Update pagamentos set status_rede = 'Cor', Valor = '0' Where id_referencia = '" & dtbLoc.Rows(X)("id_referencia").ToString & "' and DescricaoPagamento = 'Troco' ", False)

                    ' Runs only when the sale exists in VendaC. The
                    ' comma-to-dot swap sends a dot decimal to MySQL whatever the culture.
                    Comando_SQL("Update pagamentos set status_rede = 'Cor', Valor = '" & Format(((dtbTMP2.Rows(0)("TotalVenda").ToString) * 1), "0.00").Replace(",", ".") & "' Where id_referencia = '" & dtbLoc.Rows(X)("id_referencia").ToString & "' and DescricaoPagamento = 'Dinheiro' ", False)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies the selected row's description into cboPgtos, stripped the same way as the combo
    ''' entries, and switches to the detail tab. It resets the origin filter to all before
    ''' refilling, so an earlier origin choice does not hide rows. Nothing happens when no row is
    ''' current.
    ''' </summary>
    Private Sub cmdDetalhar_Click(sender As Object, e As EventArgs) Handles cmdDetalhar.Click
        If Not IsNothing(Me.grdPgtos.CurrentRow) Then
            Me.cboPgtos.Text = Trim(Me.grdPgtos.Rows(Me.grdPgtos.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString.Replace("Déb.", "").Replace("Créd.", ""))
            Me.tab1.SelectedIndex = 1

            Me.cboOrigem.Items.Clear()
            Me.cboOrigem.Items.Add("** Todos **")
            Me.cboOrigem.SelectedIndex = 0

            Preenche_Grd_Detalhamento()
        Else
        End If

    End Sub

    ''' <summary>
    ''' Lists single payment rows from cmdDataIni to cmdDataFim, or by sequence in
    ''' opening-controlled mode. When a type is chosen, it filters by the current summary row's code
    ''' and keeps a running balance.
    ''' </summary>
    Private Sub Preenche_Grd_Detalhamento()

        Dim dtbResult As New DataTable
        Dim ADOTmp As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim SeqCaixa As String = "1"
        Dim Reabrir As Boolean = Verifica_Caixa_Aberto(False, lblCaixaCod.Text, cmdDate.Value, SeqCaixa)

        If Me.txtSequencia.Text = "" Then Me.txtSequencia.Text = SeqCaixa

        Dim ExigeAbertura As String = Config_VeltaTia("PDV-ExigeAbertura", "0", False, False, "*", "")
        Dim ComplemWhere As String = " Where DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "' and DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' "

        ' In sequence mode, a chosen type with no current summary row exits and leaves the grid
        ' unchanged.
        If ExigeAbertura = "1" And chkSequencia.Checked Then
            ComplemWhere = " Where SequenciaCaixa = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Me.txtSequencia.Text) & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' "
            If Me.cboPgtos.Text <> "** Todos **" Then
                If Not IsNothing(Me.grdPgtos.CurrentRow) Then
                    ComplemWhere &= " and pagamentos.CodigoPagamento = '" & Me.grdPgtos.Rows(Me.grdPgtos.CurrentRow.Index).Cells("CodigoPagamento").FormattedValue.ToString & "' "
                Else
                    Exit Sub
                End If
            End If
        Else
            If Me.cboPgtos.Text <> "** Todos **" Then
                If grdPgtos.Rows.Count > 0 Then
                    ComplemWhere &= " and pagamentos.CodigoPagamento = '" & Me.grdPgtos.Rows(Me.grdPgtos.CurrentRow.Index).Cells("CodigoPagamento").FormattedValue.ToString & "' "
                Else
                    Exit Sub
                End If
            End If

        End If

        ' The origin filter is read from the combo before the combo is rebuilt below.
        If Me.cboOrigem.Text <> "** Todos **" Then
            ComplemWhere &= " and pagamentos.OrigemPagamento = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Me.cboOrigem.Text) & "' "
        End If

        ComplemWhere &= " and pagamentos.Caixa = '" & lblCaixaCod.Text & "' "
        ComplemWhere &= " Order by pagamentos.id, pagamentos.id "

        ' datam rebuilds "dd-MM" from the yyyyMMdd text: characters 7–8 then 5–6.
        ADOTmp = New MySql.Data.MySqlClient.MySqlDataAdapter("Select pagamentos.*, concat( mid(dataind,7,2), '-', mid(dataind,5,2)) as datam from pagamentos left join pagamentos_formas on pagamentos.codigopagamento = pagamentos_formas.codigopagamento " & ComplemWhere, ADOCom)
        ADOTmp.Fill(dtbResult)

        Me.grdDet.AutoGenerateColumns = False
        Me.grdDet.DataSource = dtbResult

        Me.grdDet.Refresh()

        Me.cboOrigem.Items.Clear()
        Me.cboOrigem.Items.Add("** Todos **")
        Me.cboOrigem.SelectedIndex = 0

        Dim Saldo As Double = 0
        Me.LblTotalDet.Text = "0"
        For Each RW As DataGridViewRow In Me.grdDet.Rows

            Dim CorLinha As Color = Color.Black

            Dim Item As String = Trim(RW.Cells("Origem").Value.ToString)
            Dim posicao As Integer = Me.cboOrigem.FindString(Item)
            If posicao = -1 Then
                Me.cboOrigem.Items.Add(Item)
            End If

            ' An Abertura row resets Saldo to 0, so the balance restarts at each opening. The
            ' negative-value check runs last, so red overrides the origin colour.
            If RW.Cells("Origem").Value.ToString.Equals("Abertura") Then
                CorLinha = Color.DarkBlue
                Saldo = 0
            End If
            If RW.Cells("Origem").Value.ToString.Equals("Entrada") Then
                CorLinha = Color.DarkGreen
            End If
            If RW.Cells("Origem").Value.ToString.Equals("C.Receber") Then
                CorLinha = Color.DarkGreen
            End If
            If RW.Cells("ValorTXT").Value.ToString * 1 < 0 Then
                CorLinha = Color.Firebrick
            End If

            ' A running balance is only kept for a single type. For example, opening 100, then
            ' entrada 50, then −30 gives balances of 100, 150 and 120.
            If Me.cboPgtos.Text <> "** Todos **" Then
                Saldo += RW.Cells("ValorTXT").Value.ToString * 1
                RW.Cells("Saldo").Value = Saldo
            End If
            Me.grdDet.Rows(RW.Index).Cells("Hora").Style.ForeColor = CorLinha
            Me.grdDet.Rows(RW.Index).Cells("Origem").Style.ForeColor = CorLinha
            Me.grdDet.Rows(RW.Index).Cells("Pagamento").Style.ForeColor = CorLinha
            Me.grdDet.Rows(RW.Index).Cells("Complemento").Style.ForeColor = CorLinha
            Me.grdDet.Rows(RW.Index).Cells("ValorTXT").Style.ForeColor = CorLinha

            ' Uses the same numeric accumulation in a text label as the summary total.
            Me.LblTotalDet.Text += RW.Cells("ValorTXT").FormattedValue.ToString * 1
        Next
        Me.LblTotalDet.Text = FormatCurrency(LblTotalDet.Text)

        ' "Dinheiro" is kept in the type list even on days with no cash rows.
        Dim posicao2 As Integer = Me.cboPgtos.FindString("Dinheiro")
        If posicao2 = -1 Then
            Me.cboPgtos.Items.Add("Dinheiro")
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.tab1.SelectedIndex = 0
    End Sub

    Private Sub cboPgtos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPgtos.SelectedIndexChanged
        '** Selecionar linha conforme combo escolhido
        Dim Procura As String = Me.cboPgtos.Text
        Dim Achou As Boolean = False
        For Each RW As DataGridViewRow In Me.grdPgtos.Rows
            If InStr(RW.Cells("Descricao").Value.ToString, Procura) <> 0 Then
                Me.grdPgtos.Rows(RW.Index).Selected = True
                Me.grdPgtos.CurrentCell = Me.grdPgtos.Rows(RW.Index).Cells(1)
                Achou = True
                Exit For
            End If
        Next
        If Not Achou And Procura <> "** Todos **" Then
            ' No summary row has this type, so there is no code to filter the detail by.
            Me.grdDet.DataSource = Nothing
            Me.LblTotalDet.Text = FormatCurrency(0)
            Exit Sub
        End If
        Preenche_Grd_Detalhamento()
    End Sub

    Private Sub cmdDate_ValueChanged(sender As Object, e As EventArgs) Handles cmdDate.ValueChanged
        Dim Tmp As String = Me.cboPgtos.Text
        Processa_Caixa()
        If Me.tab1.SelectedIndex = 1 Then
            Me.cboPgtos.Text = Tmp
            If Me.cboPgtos.SelectedIndex = -1 Then Me.cboPgtos.SelectedIndex = 0
        End If
    End Sub

End Class
