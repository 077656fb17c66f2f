Imports MySql.Data.MySqlClient

Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Undoes a recorded receipt. It checks access, confirms with the user and logs the undo, then
    ''' reopens the bill, deletes its linked cash and payment rows and reloads the grid.
    ''' </summary>
    Private Sub cmdDesfazerPago_Click(sender As Object, e As EventArgs) Handles cmdDesfazerPago.Click

        Dim varSQL As String = "CRDesfazer"

        ' The permission check comes first, under the key held in varSQL, so a user without
        ' CRDesfazer access leaves before any grid row is read.
        If Usuario_Acesso(varSQL, 1, varSNO.S, "") = False Then Exit Sub
        Dim varChave As String

        ' CurrentRow is Nothing when the paid grid is empty or has no selection, and the next line
        ' would otherwise fail on it.
        If grdPagas.CurrentRow Is Nothing Then Exit Sub
        ' The key comes from the hidden Id_ChavePg column, and a blank key stops here before
        ' anything is logged or changed.
        varChave = grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Id_ChavePg").FormattedValue.ToString    'Chave do RP
        If varChave = "" Then Exit Sub

        ' DefaultButton2 makes No the default answer, so pressing Enter on the dialog cancels the
        ' undo.
        Dim xReply As MsgBoxResult = MsgBox("Confirma desfazer este pagamento ?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação")
        If xReply = MsgBoxResult.No Then Exit Sub


        Dim varMsg As String

        ' The log text is read from the grid row now, because the grid is reloaded at the end.
        varMsg = " Pgto. " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Pagamento").FormattedValue.ToString
        varMsg = varMsg & " " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("ValorPagoH").FormattedValue.ToString
        varMsg = varMsg & " -> " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("ParticipanteH").FormattedValue.ToString

        ' The log entry is written before any change, so it is kept even if a later statement
        ' fails.
        Call Grava_Log_M("ContasReceber", "DesfazerPago", varChave, "CR - Desfazer pagamento : " & varMsg)

        ' Situacao '00' with no payment date or received value puts the bill back to open.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("Update Contas_RP set Situacao = '00', DataPagamento = Null, ValorRecebido = Null Where Id_Chave = @Id_Chave", ADOCom)
        ' The key goes in as a parameter here. If ExecuteNonQuery throws, the deletes below do not
        ' run and the bill stays paid.
        cmd.Parameters.AddWithValue("@Id_Chave", varChave)
        cmd.ExecuteNonQuery()

        ' Cash and payment rows point back to the bill as 'CRc-' plus its key. The key is escaped
        ' because it is joined into the SQL text.
        Call Comando_SQL("Delete from Caixa_Demonstrativo Where Id_Referencia = 'CRc-" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varChave) & "' ", False)
        ' The update and the two deletes run one after another with no transaction in this method,
        ' so a failure in a delete leaves the earlier statements applied.
        Call Comando_SQL("Delete from Pagamentos Where Id_Referencia = 'CRc-" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varChave) & "' ", False)

        ' The reopened bill now has Situacao '00', which is below the '50' filter in
        ' Processa_ContasPagas, so it leaves the paid list on reload.
        Call Processa_ContasPagas()

    End Sub

    Private Sub lblTotalPagar_TextChanged(sender As Object, e As EventArgs) Handles lblTotalPagar.TextChanged
        ' chkTodas_CheckedChanged hides this label while it ticks every row, so text changes
        ' during that loop leave the payment screen open. Otherwise any change to the total closes
        ' f_Pagamentos, which cmdFPgto_Click filled with the earlier total.
        If lblTotalPagar.Visible = True Then
            ' Any error from closing f_Pagamentos is ignored.
            Try
                f_Pagamentos.Close()
            Catch ex As Exception

            End Try

        End If
    End Sub

#Region " Ativação / Start "
    Private Sub f_ContasR_Add_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus. Clearing varShow limits the fade-in
        ' and the Abrir log entry to one run until something sets the flag True again.
        If varShow = True Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            Grava_Log_US("CR", Me.Name, "Abrir", "")
        End If
    End Sub

    Private Sub f_ContasR_Add_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter passa para o próximo campo; Esc equivale a Cancelar.
        If e.KeyChar = vbCr Then
            ' The handler is attached to the form, so sender is the form and SelectNextControl
            ' moves forward through its tab stops from the active control, including nested
            ' containers and wrapping at the end. Handled keeps the Enter from reaching the
            ' focused control.
            Dim WinControl As Control = DirectCast(sender, Control)
            WinControl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub f_ContasR_Add_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without access, the form disposes itself during Load and exits, so nothing below runs.
        If Usuario_Acesso("ContasReceber", 1, varSNO.S, "") = False Then MyBase.Dispose() : Exit Sub
        Skin_Form(Me, 7)

        ' The companion form f_ContasR_Mais is opened and focused on every load.
        ' cmdTassociada_Click reopens it later.
        f_ContasR_Mais.Show() : f_ContasR_Mais.Select()

        ' The plan and cost-centre frame and grid columns are shown when DC-HistoricoCaixa is "1"
        ' or the database system is gold or interno. Otherwise they keep their designer
        ' visibility.
        If Config_VeltaTia("DC-HistoricoCaixa", "0", False, False, "*", "") = "1" Or varSistemaPadraoBD = "gold" Or varSistemaPadraoBD = "interno" Then
            fraPC.Visible = True
            grdAbertas.Columns.Item("PlanoContas").Visible = True
            grdAbertas.Columns.Item("CentroCusto").Visible = True
        End If

        ' Direto: PerformClick não age enquanto o form ainda não está visível.
        cmdNew_Click(cmdNew, EventArgs.Empty)
    End Sub
#End Region

#Region " Botões "
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' The cursor's offset from the form's corner is stored so the grab point stays fixed. For
        ' example, with the cursor at X 500 and Left 300, mousex is 200, and moving the cursor to
        ' 520 sets Left to 320.
        drag = True : mousex = System.Windows.Forms.Cursor.Position.X - Me.Left : mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey : Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        ' With drag cleared, mouse movement over the title bar no longer moves the form.
        drag = False
    End Sub

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        f_ContasR_Mais.Show() : f_ContasR_Mais.Select()
    End Sub

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' Na aba de contas em aberto, Gravar salva as alterações feitas no grid.
        If tab1.SelectedIndex = 1 Then
            Grava_ContaAberta()
            Exit Sub
        End If
        ' The form is cleared only after a successful save, through cmdCancelar, which also
        ' reloads both lists.
        If Grava_Registro() = True Then cmdCancelar.PerformClick()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Setting lblValorTotal raises lblValorTotal_TextChanged, which resets the amount in words
        ' along with the total.
        Call LimpaForm(Me, True, True, True, True) : grdVencimentos.Rows.Clear() : lblValorTotal.Text = "0,00"
        Processa_ContasAberto() : Processa_ContasPagas()
    End Sub
#End Region

#Region " TABS "
    Public Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' cmdNew_Click is Public and is also called directly from Load. The inclusion tab hides
        ' the date filters and the delete button.
        tab1.SelectedIndex = 0 : LblTab.Text = "Inclusão de Contas"
        LblVencidas.Visible = False : cmdDate.Visible = False : cmdDataFim.Visible = False
        cmdExcluir.Visible = False
        cmdGravar.Visible = True : cmdCancelar.Visible = True
    End Sub

    Public Sub cmdAberto_Click(sender As Object, e As EventArgs) Handles cmdAberto.Click
        tab1.SelectedIndex = 1 : LblTab.Text = "Baixar / Receber"
        LblVencidas.Visible = True : LblVencidas.Text = "Vencidas entre"
        cmdDate.Visible = True : cmdDataFim.Visible = True : cmdExcluir.Visible = True
        cmdGravar.Visible = True : cmdCancelar.Visible = True
        ' Switching to the open tab always reloads the list with the current date and client
        ' filters.
        Processa_ContasAberto()
    End Sub

    Public Sub cmdHistorico_Click(sender As Object, e As EventArgs) Handles cmdHistorico.Click
        tab1.SelectedIndex = 2 : LblTab.Text = "Arquivo de Contas Recebidas"
        LblVencidas.Visible = True : LblVencidas.Text = "Recebidas no período"
        cmdDate.Visible = True : cmdDataFim.Visible = True : cmdExcluir.Visible = True
        ' The history tab hides Gravar and Cancelar. There, cmdImprimir prints only the payment
        ' receipt.
        cmdGravar.Visible = False : cmdCancelar.Visible = False
        Processa_ContasPagas()
    End Sub
#End Region

#Region " Cliente "
    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Enter runs the lookup here, and leaving the field runs it again through LostFocus.
        If e.KeyChar = Chr(13) Then Procura_Cliente() : txtCliente.SelectAll()
    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Public Sub Procura_Cliente()
        ' Every client field is cleared first, so an empty or unknown code leaves them blank.
        ' Emptying lblCliente, when it held a name, raises lblCliente_TextChanged, which reloads
        ' the tab 1 or tab 2 list without the client filter before this lookup finishes.
        lblCliente.Text = "" : txtCPF.Text = ""
        lblEndereco.Text = "" : lblBairro.Text = "" : lblMunicipio.Text = "" : lblUF.Text = "" : lblCEP.Text = ""
        If txtCliente.Text = "" Then Exit Sub
        ' Código numérico com 6 dígitos, ex.: "42" vira "000042".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")
        ' The parameter uses the padded code, so "42" and "000042" find the same client.
        Dim ADO_Cli As New MySqlDataAdapter("Select * from Clientes Where Codigo = @Codigo;", ADOCom)
        ADO_Cli.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim myTable As New DataTable() : ADO_Cli.Fill(myTable)
        If myTable.Rows.Count > 0 Then
            ' O endereço fica nos labels usados pelos modelos de carnê e duplicata.
            lblEndereco.Text = myTable.Rows(0)("Endereco").ToString & ", " & myTable.Rows(0)("Numero").ToString
            lblBairro.Text = myTable.Rows(0)("Bairro").ToString
            lblMunicipio.Text = myTable.Rows(0)("Municipio").ToString
            lblUF.Text = myTable.Rows(0)("UF").ToString
            lblCEP.Text = myTable.Rows(0)("CEP").ToString
            txtCPF.Text = myTable.Rows(0)("CPF").ToString
            ' O nome por último: lblCliente_TextChanged recarrega a lista da aba atual.
            lblCliente.Text = myTable.Rows(0)("Nome").ToString
        End If
    End Sub
#End Region

#Region " GRIDS "
    Private Sub grdAbertas_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdAbertas.CellBeginEdit
        ' Guarda os valores anteriores para o log de alteração.
        Dim vNomeColuna As String = sender.Columns(e.ColumnIndex).Name
        ' sender is used late-bound as the grid, so this line relies on Option Strict being off.
        ' The due date keeps the raw cell value, and the document is kept as text.
        If vNomeColuna = "VencimentoAb" Then varVencimentoAnt = sender.CurrentCell.Value
        If vNomeColuna = "DocumentoAB" Then varDocumentoAnt = sender.CurrentCell.Value.ToString
    End Sub

    Private Sub grdAbertas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellContentClick
        ' Confirma o clique da caixa Baixar para recalcular o total na hora.
        grdAbertas.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub grdVencimentos_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdVencimentos.EditingControlShowing
        Dim varNomeColuna As String = grdVencimentos.Columns(grdVencimentos.CurrentCell.ColumnIndex).Name
        ' The cast expects every editing control in this grid to be a TextBox. The handler is
        ' removed before being added so it stays attached once, and only the Valor column keeps
        ' the numeric filter.
        Dim edit As TextBox = CType(e.Control(), TextBox)
        If varNomeColuna = "Valor" Then
            RemoveHandler edit.KeyPress, AddressOf txtEdit_Keypress
            AddHandler edit.KeyPress, AddressOf txtEdit_Keypress
        Else
            RemoveHandler edit.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub

    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)
        ' Only digits, Backspace, "." and "," get through, and every other key is swallowed by
        ' Handled = True. For example, typing 12.5 leaves "12,5" in the cell.
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            ' "." vira "," (separador decimal dos valores).
            If e.KeyChar = "." Then e.KeyChar = ","
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub grdVencimentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdVencimentos.CellEndEdit
        Dim varNomeColuna As String = grdVencimentos.Columns(e.ColumnIndex).Name
        Dim Linha As DataGridViewRow = grdVencimentos.Rows(e.RowIndex)

        If varNomeColuna = "Valor" Then
            ' A non-numeric value becomes 0 before formatting. Any value is then rewritten in the
            ' current culture's currency format, for example 12,5 becomes R$ 12,50 under pt-BR.
            If IsNumeric(Linha.Cells("Valor").FormattedValue.ToString) = False Then Linha.Cells("Valor").Value = 0
            Linha.Cells("Valor").Value = FormatCurrency(Linha.Cells("Valor").Value, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If
        If varNomeColuna = "Vencimento" Then Linha.Cells("Vencimento").Value = Converte_Data(Linha.Cells("Vencimento").FormattedValue, 9999, False)

        ' Total das parcelas com vencimento.
        Dim varTotal As Double = 0
        ' Rows count only with a due date and a numeric value, the same rule Grava_Registro uses
        ' to decide what to save. For example, rows of 100 and 50 with dates, plus a row of 30
        ' without one, total 150.
        For i As Integer = 0 To grdVencimentos.RowCount - 1
            If grdVencimentos.Rows(i).Cells("Vencimento").FormattedValue.ToString <> "" And IsNumeric(grdVencimentos.Rows(i).Cells("Valor").FormattedValue.ToString) Then
                varTotal = varTotal + CDbl(grdVencimentos.Rows(i).Cells("Valor").FormattedValue.ToString)
            End If
        Next
        ' Setting this label raises lblValorTotal_TextChanged, which refreshes the amount in
        ' words.
        lblValorTotal.Text = FormatCurrency(varTotal, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

    Public Sub Calcula_Total_Pagar()
        ' The running total lives as text in the label, and each assignment raises
        ' lblTotalPagar_TextChanged. ValorParcela must be numeric on ticked rows, or CDbl throws.
        ' For example, a parcel of 100 with discount 10 and surcharge 5 adds 95.
        lblTotalPagar.Text = "0"
        For i As Integer = 0 To grdAbertas.RowCount - 1
            ' Parcela - desconto + acréscimo das linhas marcadas em Baixar.
            If grdAbertas.Rows(i).Cells("Baixar").FormattedValue.ToString Then
                lblTotalPagar.Text = CDbl(lblTotalPagar.Text) * 1 + CDbl(grdAbertas.Rows(i).Cells("ValorParcela").FormattedValue.ToString)
                If grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString <> "" Then lblTotalPagar.Text = CDbl(lblTotalPagar.Text) - CDbl(grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString)
                If grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString <> "" Then lblTotalPagar.Text = CDbl(lblTotalPagar.Text) + CDbl(grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString)
            End If
        Next
        lblTotalPagar.Text = FormatCurrency(CDbl(lblTotalPagar.Text) * 1, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub
#End Region

#Region " Processamentos "
    Public Sub Processa_ContasAberto()
        LblProcessando.Visible = True : Application.DoEvents()
        ' The table, adapter and command builder are stored in form-level fields and replaced on
        ' every call. The builder derives update commands from this adapter's SELECT.
        myData_Ab = New DataTable

        Dim StrWhere As String = " Where Contas_RP.Situacao = '00' and TipoRP = 'R' "
        ' The date bounds are written into the SQL as yyyy-MM-dd literals, while the client code
        ' goes in as a parameter.
        If cmdDate.Checked = True Then StrWhere += " and Vencimento >= '" & Format(cmdDate.Value, "yyyy-MM-dd") & "'  "
        If cmdDataFim.Checked = True Then StrWhere += " and Vencimento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        ' O filtro de cliente vale só quando Procura_Cliente achou o nome.
        Dim varFiltraCliente As Boolean = lblCliente.Text <> ""
        If varFiltraCliente Then StrWhere += " and CodigoParticipante = @CodigoParticipante  "
        StrWhere += " Order by Vencimento "

        Dim StrJoin As String = "left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante "
        StrJoin += "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas "
        StrJoin += "left join CentroCusto on CentroCusto.Codigo = Contas_RP.CCentroCusto "

        myDA_Ab = New MySqlDataAdapter("Select Contas_RP.*, caixa_planocontas.Descricao as PlanoContas, CentroCusto.Descricao as CentroCusto, Clientes.nome as Participante from Contas_RP " & StrJoin & StrWhere, ADOCom)
        ' txtCliente.Text here is the code as Procura_Cliente padded it to six digits.
        If varFiltraCliente Then myDA_Ab.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        myCb_Ab = New MySqlCommandBuilder(myDA_Ab)

        grdAbertas.AutoGenerateColumns = False
        ' With AutoGenerateColumns off, only the designer columns appear, bound by
        ' DataPropertyName.
        myDA_Ab.Fill(myData_Ab) : grdAbertas.DataSource = myData_Ab : grdAbertas.Refresh()

        For Each Linha As DataGridViewRow In grdAbertas.Rows
            If Not IsDate(Linha.Cells("VencimentoAb").FormattedValue.ToString) Then Continue For
            Dim varVencimento As Date = CDate(Linha.Cells("VencimentoAb").FormattedValue.ToString)
            ' The parsed due date falls at midnight and is compared with the current time, so a
            ' bill due today is already shown in red.
            If varVencimento < DateTime.Now Then
                Linha.Cells("VencimentoAb").Style.ForeColor = Color.Firebrick
                Linha.Cells("VencimentoAb").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
            End If
            ' Passada a tolerância (CR-Tolerancia-D): juros ao mês proporcionais aos dias, mais a multa.
            If varVencimento < Date.Now.AddDays((varToleranciaD + 1) * -1) Then
                Dim DiasAtraso As Integer = DateDiff(DateInterval.Day, varVencimento, Date.Now)
                Dim varParcela As Double = CDbl(Linha.Cells("ValorParcela").FormattedValue.ToString)
                Dim varAcrescimo As Double = Math.Round(varParcela * (varJurosPerc / 30 / 100) * DiasAtraso, 2) + Math.Round(varParcela * (varMultaPerc / 100), 2)
                If varAcrescimo > 0 Then Linha.Cells("Acrescimo").Value = FormatCurrency(varAcrescimo)
            End If
        Next
        ' The total is recalculated after the surcharges are written, so ticked rows include them.
        Calcula_Total_Pagar()
        LblProcessando.Visible = False
    End Sub

    Private Sub Processa_ContasPagas()
        LblProcessando.Visible = True : Application.DoEvents()
        ' The paid list lives in a local table, not in the form-level fields the open list uses.
        Dim dataP As New DataTable

        ' Situacao is compared as text against '50'. The date range filters on DataPagamento,
        ' while the rows are still ordered by Vencimento.
        Dim vWhere As String = " Where Contas_RP.Situacao >= '50' and TipoRP = 'R' "
        If cmdDate.Checked Then vWhere &= " and DataPagamento >= '" & Format(cmdDate.Value, "yyyy-MM-dd") & "'  "
        If cmdDataFim.Checked Then vWhere &= " and DataPagamento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        If lblCliente.Text <> "" Then vWhere &= " and CodigoParticipante = @CodigoParticipante  "
        vWhere &= " Order by Vencimento "

        Dim TableAdapt2 As New MySqlDataAdapter("Select Contas_RP.*, caixa_planocontas.Descricao as PlanoContas, Clientes.nome as Participante from Contas_RP " &
            "left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante " &
            "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas " & vWhere, ADOCom)
        If lblCliente.Text <> "" Then TableAdapt2.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        TableAdapt2.Fill(dataP)

        grdPagas.AutoGenerateColumns = False
        grdPagas.DataSource = dataP
        grdPagas.Refresh()

        Dim varTotal As Double = 0
        For Each Linha As DataRow In dataP.Rows
            ' A NULL ValorRecebido gives an empty string, fails IsNumeric and is left out of the
            ' total.
            If IsNumeric(Linha("ValorRecebido").ToString) Then varTotal += CDbl(Linha("ValorRecebido"))
        Next
        lblTotalPagos.Text = FormatCurrency(varTotal)
        LblProcessando.Visible = False
    End Sub

    ''' <summary>
    ''' Grava as parcelas digitadas em grdVencimentos como contas a receber (Contas_RP, TipoRP R).
    ''' </summary>
    Private Function Grava_Registro() As Boolean
        ' A client must have been found, since lblCliente is filled only by a successful
        ' Procura_Cliente.
        If lblCliente.Text = "" Then
            MsgBox("É necessário selecionar o cliente.", MsgBoxStyle.Information, "Aviso")
            txtCliente.Select()
            Return False
        End If

        Dim varQtde As Integer = 0
        Dim rnd As New Random
        For x As Integer = 0 To grdVencimentos.RowCount - 1
            Dim Linha As DataGridViewRow = grdVencimentos.Rows(x)
            ' The grid's blank new-entry row is skipped, along with rows lacking a valid date or
            ' numeric value.
            If Linha.IsNewRow Then Continue For
            If Not IsDate(Linha.Cells("Vencimento").FormattedValue.ToString) Or Not IsNumeric(Linha.Cells("Valor").FormattedValue.ToString) Then Continue For

            ' This query gives dtNovo the Contas_RP columns. The new row added to it is the one
            ' inserted by Update.
            Dim ADO_Novo As New MySqlDataAdapter("Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';", ADOCom)
            Dim CB_Novo As New MySqlCommandBuilder(ADO_Novo)
            Dim dtNovo As New DataTable
            ADO_Novo.Fill(dtNovo)
            Dim rw As DataRow = dtNovo.NewRow()
            dtNovo.Rows.Add(rw)

            ' The key is yyMMdd, HHmmss, three millisecond digits and a random 000 to 998, which
            ' is 18 characters. Random is created once before the loop, so rows saved within the
            ' same millisecond can still differ.
            Dim varId_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rnd.Next(0, 999), "000")

            rw("Id_Chave") = varId_Chave
            rw("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            rw("Empresa") = varVG_Empresa.CodigoLoja
            rw("CodigoParticipante") = txtCliente.Text
            rw("CPFCNPJ") = txtCPF.Text
            rw("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
            rw("DataFaturamento") = Date.Now
            rw("TipoOC") = "C"
            rw("TipoRP") = "R"
            rw("TipoCobranca") = cboTipo.Text
            ' O documento da parcela prevalece sobre o documento geral.
            rw("NumeroDocumento") = IIf(Linha.Cells("Documento").FormattedValue.ToString <> "", Linha.Cells("Documento").FormattedValue.ToString, txtDocumento.Text)
            ' Without a typed instalment number, the row position plus one is used. Because x also
            ' counts skipped rows, skipping the second row numbers the third as 3.
            rw("Parcela") = IIf(Linha.Cells("Parcela").FormattedValue.ToString <> "", Linha.Cells("Parcela").FormattedValue.ToString, x + 1)
            ' The plan and cost-centre codes are stored only when their lookups filled the
            ' description labels.
            If lblPlanoContas.Text <> "" Then rw("CPlanoContas") = txtPContas.Text
            If lblCentroCusto.Text <> "" Then rw("CCentroCusto") = txtCCusto.Text
            rw("Vencimento") = CDate(Linha.Cells("Vencimento").FormattedValue.ToString)
            rw("Situacao") = "00"
            rw("ValorParcela") = CDbl(Linha.Cells("Valor").FormattedValue.ToString)
            rw("Observacao") = Linha.Cells("Observacao").FormattedValue.ToString

            ' The builder generates the INSERT that Update uses for the added row.
            CB_Novo.GetUpdateCommand()
            ADO_Novo.Update(dtNovo)
            Call BD_Id_Chave("Contas_RP", varId_Chave)
            varQtde += 1
        Next

        ' When no row qualified, nothing was inserted and the caller must not continue.
        ' cmdImprimir stops here before printing.
        If varQtde = 0 Then
            MsgBox("Informe o vencimento e o valor das parcelas.", MsgBoxStyle.Information, "Aviso")
            Return False
        End If
        ' One log entry covers the whole batch. It holds the first 15 characters of the client
        ' name and the grid total from lblValorTotal.
        Grava_Log_M("CR", "Inclusao", "", "Inc. conta (CR) : " & Mid(lblCliente.Text, 1, 15) & " " & lblValorTotal.Text)
        Return True
    End Function
#End Region

End Class
