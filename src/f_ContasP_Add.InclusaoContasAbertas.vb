' Windows form for entering accounts payable and for settling or reviewing them, with three tab
' pages whose headers are shrunk so only the cmdNew, cmdAberto and cmdHistorico buttons switch
' between them. Load checks access, opens f_ContasP_Mais, shows or hides plan-of-accounts and
' cost-center fields by edition and settings, then selects the inclusion tab. Gravar depends on
' the tab: on tab 1 it saves edits to open accounts; otherwise it validates and records a new
' account. A "A Vista (pago)" entry is turned into one installment dated today, saved, reloaded
' alone, marked and settled at once. Open accounts come from MySQL through an adapter, command
' builder and table kept in form-level fields, and the installment grid keeps a running total.
Partial Public Class f_ContasP_Add
    Inherits System.Windows.Forms.Form

#Region " Variaveis & Constantes"
#End Region

#Region " Ativação "
    Private Sub f_ContasP_Add_Ativated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Fades in and logs the opening only when varShow is set or the height differs from 505;
        ' clearing varShow stops later activations at that height from repeating the fade and the
        ' log entry.
        If varShow = True Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            Grava_Log_US("CP", Me.Name, "Abrir", "")
        End If
    End Sub
#End Region

#Region " Start / Inicialização "
    Private Sub f_ContasP_Add_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next tab-stop control, wrapping at the end, and is marked
        ' handled so it is not processed further; Escape triggers Cancel, which clears the screen
        ' and reloads both lists.
        If e.KeyChar = vbCr Then
            Dim WinControl As Control = DirectCast(sender, Control)
            WinControl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then
            cmdCancelar.PerformClick()
        End If
    End Sub
    Private Sub f_ContasP_Add_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A failed access check disposes the form and stops Load before any setup runs.
        If Usuario_Acesso("ContasPagar", 1, varSNO.S, "") = False Then MyBase.Dispose() : Exit Sub
        Skin_Form(Me, 8)

        ' A 1x1 item size hides the tab headers, so pages change only where code sets
        ' SelectedIndex.
        tab1.ItemSize = New Size(1, 1)
        tabVP.ItemSize = New Size(1, 1)

        f_ContasP_Mais.Show() : f_ContasP_Mais.Select()

        cboTipoOC.SelectedIndex = 0
        If varSistemaPadraoBD = "silver" Or varSistemaPadraoBD = "bronze" Then Config_VeltaTia("DC-HistoricoCaixa", "0", False, True, "*", "")

        ' The plan-of-accounts frames and the three grid columns are shown when the setting
        ' returns "1" or the database edition is gold or interno; silver then hides EmMaos again.
        ' EmMaos copies CentroCusto's back color so the two columns match.
        If Config_VeltaTia("DC-HistoricoCaixa", "0", False, False, "*", "") = "1" Or varSistemaPadraoBD = "gold" Or varSistemaPadraoBD = "interno" Then
            fraPC.Visible = True : fraPC2.Visible = fraPC.Visible
            grdAbertas.Columns.Item("PlanoContas").Visible = True
            grdAbertas.Columns.Item("CentroCusto").Visible = True
            grdAbertas.Columns.Item("EmMaos").Visible = True
            grdAbertas.Columns.Item("EmMaos").DefaultCellStyle.BackColor = grdAbertas.Columns.Item("CentroCusto").DefaultCellStyle.BackColor
        End If
        If varSistemaPadraoBD = "silver" Then grdAbertas.Columns.Item("EmMaos").Visible = False

        Configura_Sistema()

        ' Load ends by clicking cmdNew, so the form always opens on the inclusion tab with its
        ' button set.
        cmdNew.PerformClick()

    End Sub
    ''' <summary>
    ''' Tests varSistemaVersao, not varSistemaPadraoBD as Load does. For silver or bronze with
    ''' "PlanoContasCentroCusto" returning "0", it hides every plan-of-accounts and cost-center
    ''' label, input and search button on both panels; nothing is made visible here in any other
    ''' case.
    ''' </summary>
    Private Sub Configura_Sistema()
        If varSistemaVersao = "silver" Or varSistemaVersao = "bronze" Then
            If Config_VeltaTia("PlanoContasCentroCusto", "0", False, False, "*", "") = "0" Then
                Label7.Visible = False : Label10.Visible = False
                LblTitPlanoContas.Visible = False : LblTitCentroCusto.Visible = False

                txtPContas.Visible = False : txtPContas2.Visible = False
                lblPlanoContas.Visible = False : lblPlanoContas2.Visible = False
                cmdPCFind.Visible = False : cmdPCFind2.Visible = False
                txtCCusto.Visible = False : lblCentroCusto.Visible = False
                cmdCCFind.Visible = False
                txtCCusto2.Visible = False : lblCentroCusto2.Visible = False
                cmdCCFind2.Visible = False
            End If
        End If
    End Sub
#End Region

#Region " =DADOS= "
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub
    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' On the Baixar / Liquidar tab, saving writes the open-account edits instead of creating a
        ' record, and none of the checks below run.
        If tab1.SelectedIndex = 1 Then
            Grava_ContaAberta()
            Exit Sub
        End If

        ' The plan of accounts is required only for a gold database whose version is neither
        ' silver nor bronze; when it is missing, the search form opens preset to screen
        ' "ContaPagar" and group "003", and saving stops, so Gravar must be clicked again after
        ' choosing.
        If varSistemaPadraoBD = "gold" And varSistemaVersao <> "silver" And varSistemaVersao <> "bronze" Then
            If lblPlanoContas.Text = "" Then
                MsgBox("É necessário selecionar o plano de contas.", MsgBoxStyle.Information, "Aviso")
                f_Caixa_PC_Find.varTela = "ContaPagar"
                f_Caixa_PC_Find.lblGrupoContas.Text = "003"
                f_Caixa_PC_Find.Show()
                f_Caixa_PC_Find.Select()
                Exit Sub
            End If
        End If

        Dim varTipo As String = cboTipo.Text
        ' A cash payment needs a numeric value and a register description, which Procura_Caixa
        ' leaves empty when the code is blank, not found, or a PDV register without a linked main
        ' one.
        If varTipo = "A Vista (pago)" Then
            If IsNumeric(txtValor.Text) = False Then MsgBox("É necessário selecionar digitar um valor válido.", MsgBoxStyle.Information, "Aviso") : txtValor.Select() : Exit Sub
            If lblCaixaDescricaoL.Text = "" Then MsgBox("É necessário selecionar o caixa que efetuou o pagamento.", MsgBoxStyle.Information, "Aviso") : Exit Sub

            ' The installment grid is replaced by a single row (today, typed value, observation),
            ' and Calcula_Total stamps CodigoLoja and the total on it as it does for rows typed by
            ' hand.
            grdVencimentos.Rows.Clear()
            ' Row 0 is a real row: in Mono values set on the grid's new-row entry are not kept.
            grdVencimentos.Rows.Add()
            grdVencimentos.Rows.Item(0).Cells("Vencimento").Value = Format(DateTime.Now, "dd/MM/yyyy")
            grdVencimentos.Rows.Item(0).Cells("Valor").Value = txtValor.Text
            grdVencimentos.Rows.Item(0).Cells("Observacao").Value = txtObservacao.Text
            Calcula_Total()

            ' The reload filters on varIDConta, so it must hold the key of the account just saved,
            ' and Rows.Item(0) needs that reload to return at least one row; that row is marked
            ' Baixar, the amount to pay is recomputed, the settle routine runs and the screen is
            ' cleared.
            If Grava_Registro() = True Then
                Processa_ContasAberto(" and Contas_RP.id_Chave = '" & varIDConta & "'")
                grdAbertas.Rows.Item(0).Cells("Baixar").Value = True
                Calcula_Total_Pagar() : cmdBaixar_Click() : Limpa_Tela()
            End If
        Else
            ' Other types save the installments typed in the grid; the screen is cleared only on
            ' success, so a failed save keeps the input.
            If Grava_Registro() = True Then Limpa_Tela()
        End If

    End Sub
    Private Sub Limpa_Tela()
        Call LimpaForm(Me, True, True, True, True)
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Besides clearing the controls, this empties the installment grid and total, resets the
        ' type to "Boletos" and the order type to its first item, and reloads both lists using the
        ' current filters.
        Call Limpa_Tela() : grdVencimentos.Rows.Clear() : lblValorTotal.Text = "0,00"
        cboTipo.Text = "Boletos" : cboTipoOC.SelectedIndex = 0
        Processa_ContasAberto() : Processa_ContasPagas()
    End Sub
    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' Stores the cursor's offset from the form's top-left so MouseMove keeps the same grip
        ' point: cursor X 500 with Left 300 gives mousex 200, and moving the cursor to 650 sets
        ' Left to 450.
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
        f_ContasP_Mais.Show() : f_ContasP_Mais.Select()
    End Sub
#End Region

#Region " =ESCOLHAS= "

    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Enter searches and selects the text for overtyping; losing focus searches again, so a
        ' lookup may run twice.
        If e.KeyChar = Chr(13) Then Procura_Cliente() : txtCliente.SelectAll()
    End Sub
    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Public Sub Procura_Cliente()
        ' Name and CPF are cleared first, so a blank code or failed lookup leaves them empty; a
        ' non-empty lblCliente also switches on the client filter in Processa_ContasAberto.
        lblCliente.Text = "" : txtCPF.Text = ""
        If txtCliente.Text = "" Then Exit Sub
        ' Numeric codes are padded to six digits: "42" becomes "000042", matching the stored
        ' Codigo.
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")
        Dim varsql As String = "Select * from Clientes Where Codigo = @Codigo;"
        Dim ADO_Cli As New MySql.Data.MySqlClient.MySqlDataAdapter(varsql, ADOCom)
        ADO_Cli.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim myTable As New DataTable() : ADO_Cli.Fill(myTable)
        If myTable.Rows.Count > 0 Then
            lblCliente.Text = myTable.Rows.Item(0).Item("Nome").ToString
            txtCPF.Text = myTable.Rows.Item(0).Item("CPF").ToString
        End If
    End Sub

    Public Sub Procura_Caixa()
        ' Clears both descriptions, the linked-register labels and the PDV code before looking up,
        ' then pads the code to three digits ("7" becomes "007").
        lblCaixaDescricao.Text = "" : lblCaixaDescricaoL.Text = ""
        LblCaixaVinculado.Visible = False : LblCaixaVinculadoInc.Visible = False : lblCodCaixaPDV.Text = ""
        If lblCaixaCod.Text = "" Then Exit Sub
        lblCaixaCod.Text = Format(CDbl(lblCaixaCod.Text) * 1, "000")
        Dim varsql As String = "Select * from Caixas Where CodigoLoja = '" & varVG_Empresa.CodigoLoja & "' and CodigoCaixa = '" & lblCaixaCod.Text & "';"
        Dim ADO_Caixa As New MySql.Data.MySqlClient.MySqlDataAdapter(varsql, ADOCom)
        Dim myTable As New DataTable() : ADO_Caixa.Fill(myTable)
        If myTable.Rows.Count > 0 Then
            ' A PDV - Atendimento register with no linked register is refused, and the
            ' descriptions stay empty so the cash payment check in Gravar also refuses it.
            If myTable.Rows.Item(0).Item("TipoCaixa").ToString = "PDV - Atendimento" And myTable.Rows.Item(0).Item("CaixaVinculado").ToString = "" Then
                MsgBox("Este lançamento não pode ser feito com caixa do tipo PDV - Atendimento sem caixa principal vinculado.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            lblCaixaDescricao.Text = myTable.Rows.Item(0).Item("Descricao").ToString & "  (" & myTable.Rows.Item(0).Item("TipoCaixa").ToString & ")"
            lblCaixaDescricaoL.Text = myTable.Rows.Item(0).Item("Descricao").ToString
            ' For a linked PDV register the typed code moves to lblCodCaixaPDV and lblCaixaCod
            ' becomes the linked register: PDV "012" linked to "3" gives lblCodCaixaPDV "012" and
            ' lblCaixaCod "003", while the descriptions still name the PDV register.
            If myTable.Rows.Item(0).Item("TipoCaixa").ToString = "PDV - Atendimento" Then
                lblCodCaixaPDV.Text = lblCaixaCod.Text
                lblCaixaCod.Text = Format(CDbl(myTable.Rows.Item(0).Item("CaixaVinculado").ToString) * 1, "000")
                LblCaixaVinculado.Visible = True : LblCaixaVinculadoInc.Visible = True
                LblCaixaVinculado.Text = " vinculado ao caixa : " & lblCaixaCod.Text
                LblCaixaVinculadoInc.Text = " vinculado ao caixa : " & lblCaixaCod.Text
            End If
        End If
    End Sub
#End Region

#Region " TABS "
    ''' <summary>
    ''' Each tab button sets the page, title, date filters and action buttons; cmdAberto and
    ''' cmdHistorico reload their grid on every click, and the history tab hides Gravar and Cancelar
    ''' and shows the undo-paid button.
    ''' </summary>
    Public Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        tab1.SelectedIndex = 0 : LblTab.Text = "Inclusão de Contas"
        LblVencidas.Visible = False : cmdDate.Visible = False : cmdDataFim.Visible = False
        cmdDesfazerPago.Visible = False : cmdExcluir.Visible = False
        cmdGravar.Visible = True : cmdCancelar.Visible = True
    End Sub
    Public Sub cmdAberto_Click(sender As Object, e As EventArgs) Handles cmdAberto.Click
        tab1.SelectedIndex = 1 : LblTab.Text = "Baixar / Liquidar"
        LblVencidas.Visible = True : LblVencidas.Text = "Vencidas entre"
        cmdDate.Visible = True : cmdDataFim.Visible = True : cmdExcluir.Visible = True
        cmdGravar.Visible = True : cmdCancelar.Visible = True : cmdDesfazerPago.Visible = False
        Processa_ContasAberto()
    End Sub
    Public Sub cmdHistorico_Click(sender As Object, e As EventArgs) Handles cmdHistorico.Click
        tab1.SelectedIndex = 2 : LblTab.Text = "Arquivo de Contas Pagas"
        LblVencidas.Visible = True : LblVencidas.Text = "Pagas no período"
        cmdDate.Visible = True : cmdDataFim.Visible = True : cmdExcluir.Visible = True
        cmdGravar.Visible = False : cmdCancelar.Visible = False : cmdDesfazerPago.Visible = True
        Processa_ContasPagas()

    End Sub
#End Region

#Region " GRID  "
    Private Sub grdVencimentos_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdVencimentos.EditingControlShowing
        Dim iColuna As Integer = grdVencimentos.CurrentCell.ColumnIndex
        Dim varNomeColuna As String = grdVencimentos.Columns(iColuna).Name
        ' The cast assumes every editable column uses a TextBox editor. The handler is removed
        ' before being added because the editing control can be reused across cells, so it never
        ' runs twice on Valor and is detached for other columns.
        Dim edit As TextBox = CType(e.Control(), TextBox)

        If varNomeColuna = "Valor" Then
            RemoveHandler edit.KeyPress, AddressOf txtEdit_Keypress
            AddHandler edit.KeyPress, AddressOf txtEdit_Keypress
        Else
            RemoveHandler edit.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub
    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)
        ' Accepts digits, backspace, dot and comma; a dot is rewritten to a comma so decimals end
        ' up with a comma, and every other key is swallowed.
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then e.KeyChar = ","
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub grdVencimentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdVencimentos.CellEndEdit
        Dim iColuna As Integer = e.ColumnIndex
        Dim varNomeColuna As String = grdVencimentos.Columns(iColuna).Name

        If varNomeColuna = "Valor" Then
            ' Non-numeric input becomes 0 first, so FormatCurrency always receives a number (Value: on the
            ' grid's new row Mono keeps no value and FormattedValue stays "").
            If IsNumeric(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").FormattedValue.ToString) = False Then grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").Value = 0
            ' FormatCurrency formats with the current culture's settings, so the cell then holds
            ' currency text that Calcula_Total parses back with CDbl.
            grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").Value = FormatCurrency(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").Value, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        If varNomeColuna = "Vencimento" Then grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").Value = Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)
        ' The total is recomputed after every edit, in any column.
        Calcula_Total()
    End Sub
    ''' <summary>
    ''' Only rows with a due date count: their numeric values are summed and each gets the current
    ''' store code. Rows 100,00 and 50,50 give 150,50, while a value on a row without a date is
    ''' ignored. The running sum goes through the label text, so each step relies on CDbl reading it
    ''' back.
    ''' </summary>
    Public Sub Calcula_Total()
        lblValorTotal.Text = "0"
        For i As Integer = 0 To grdVencimentos.RowCount - 1
            If grdVencimentos.Rows(i).Cells("Vencimento").FormattedValue.ToString <> "" Then
                If IsNumeric(grdVencimentos.Rows(i).Cells("Valor").FormattedValue.ToString) Then lblValorTotal.Text = CDbl(lblValorTotal.Text) * 1 + CDbl(grdVencimentos.Rows(i).Cells("Valor").FormattedValue.ToString)
                grdVencimentos.Rows(i).Cells("CodigoLoja").Value = varVG_Empresa.CodigoLoja
            End If
        Next
        lblValorTotal.Text = FormatCurrency(CDbl(lblValorTotal.Text) * 1, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub
    ''' <summary>
    ''' Sums the rows whose Baixar box is checked as parcel minus discount plus increase: 200 with
    ''' discount 10 and increase 5 adds 195. The checkbox text "True"/"False" is converted to
    ''' Boolean for the test.
    ''' </summary>
    Public Sub Calcula_Total_Pagar()
        lblTotalPagar.Text = "0"
        For i As Integer = 0 To grdAbertas.RowCount - 1
            If grdAbertas.Rows(i).Cells("Baixar").FormattedValue.ToString Then
                lblTotalPagar.Text = CDbl(lblTotalPagar.Text) * 1 + CDbl(grdAbertas.Rows(i).Cells("ValorParcela").FormattedValue.ToString)
                If grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString <> "" Then lblTotalPagar.Text = CDbl(lblTotalPagar.Text) - CDbl(grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString)
                If grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString <> "" Then lblTotalPagar.Text = CDbl(lblTotalPagar.Text) + CDbl(grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString)
            End If
        Next
        lblTotalPagar.Text = FormatCurrency(CDbl(lblTotalPagar.Text) * 1, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub
    ''' <summary>
    ''' Selects payable records (TipoRP 'P') with status '00' and appends varWhereP. When varWhereP
    ''' is given, the date pickers are ignored so the target account is found under any filter,
    ''' though the client filter still applies. The adapter, command builder and table go into
    ''' form-level fields, and the builder generates the adapter's update commands for that table.
    ''' </summary>
    Public Sub Processa_ContasAberto(Optional varWhereP As String = "")
        ' DoEvents lets the "processing" label paint before the query blocks the UI.
        LblProcessando.Visible = True : Application.DoEvents()
        myData_Ab = New DataTable

        Dim StrWhere As String = " Where Contas_RP.Situacao = '00' and TipoRP = 'P' " & varWhereP
        If varWhereP = "" Then
            ' Each date bound is added only when its picker is checked, formatted yyyy-MM-dd for
            ' the comparison.
            If cmdDate.Checked = True Then StrWhere += " and Vencimento >= '" & Format(cmdDate.Value, "yyyy-MM-dd") & "'  "
            If cmdDataFim.Checked = True Then StrWhere += " and Vencimento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        End If
        Dim varFiltraCliente As Boolean = lblCliente.Text <> ""
        If varFiltraCliente Then StrWhere += " and CodigoParticipante = @CodigoParticipante  "
        StrWhere += " Order by Vencimento "

        Dim StrJoin As String = "left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante "
        StrJoin += "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas "
        StrJoin += "left join CentroCusto on CentroCusto.Codigo = Contas_RP.CCentroCusto "

        myDA_Ab = New MySql.Data.MySqlClient.MySqlDataAdapter("Select Contas_RP.*, caixa_planocontas.Descricao as PlanoContas, CentroCusto.Descricao as CentroCusto, Clientes.nome as Participante from Contas_RP " & StrJoin & StrWhere, ADOCom)
        If varFiltraCliente Then myDA_Ab.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        myCb_Ab = New MySql.Data.MySqlClient.MySqlCommandBuilder(myDA_Ab)

        ' Turning off auto-generation keeps only the designer's columns, bound through their own
        ' property names.
        grdAbertas.AutoGenerateColumns = False
        myDA_Ab.Fill(myData_Ab) : grdAbertas.DataSource = myData_Ab : grdAbertas.Refresh()

        Call PintaGrdAberto()

        Dim CorCln As Color = Color.Firebrick

        ' After painting, EmMaos copies CentroCusto's colors. Due dates before now turn bold red,
        ' and since a date-only value falls at midnight, an account due today already counts. Rows
        ' from another store, with Empresa set and different from the current store, turn gray
        ' italic in every column except ValorParcela.
        For Each dataGridViewRow As DataGridViewRow In grdAbertas.Rows
            grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("EmMaos").Style.BackColor = grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("CentroCusto").Style.BackColor
            grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("EmMaos").Style.SelectionBackColor = grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("CentroCusto").Style.BackColor

            If CDate(dataGridViewRow.Cells("VencimentoAb").FormattedValue.ToString) < DateTime.Now Then
                grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("VencimentoAb").Style.ForeColor = CorCln
                grdAbertas.Rows.Item(dataGridViewRow.Index).Cells("VencimentoAb").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
            End If
            If dataGridViewRow.Cells("Empresa").FormattedValue.ToString <> "" And dataGridViewRow.Cells("Empresa").FormattedValue.ToString <> varVG_Empresa.CodigoLoja Then
                For i As Integer = 0 To grdAbertas.Rows(0).Cells.Count - 1 Step 1
                    If grdAbertas.Columns.Item(i).Name = "ValorParcela" Then Continue For
                    grdAbertas.Rows.Item(dataGridViewRow.Index).Cells(i).Style.ForeColor = Color.DimGray
                    grdAbertas.Rows.Item(dataGridViewRow.Index).Cells(i).Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                Next
            End If

        Next
        LblProcessando.Visible = False
    End Sub
#End Region

End Class
