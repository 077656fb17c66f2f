' Loads, edits, settles and deletes supplier payables in Contas_RP for this form, using two grids:
' grdAbertas for open entries and grdPagas for settled ones. New entries come from the installment
' grid grdVencimentos through Grava_Registro. cmdBaixar_Click settles the rows marked in Baixar
' and writes cash entries keyed "CPg-" plus Id_Chave, which cmdExcluir_Click removes again when it
' deletes a paid entry. The date pickers and the supplier label reload both grids whenever they
' change. Lookup fields for the account plan and the cost center fill description labels, and
' Grava_Registro reads those labels when it saves.
Imports MySql.Data.MySqlClient


Partial Public Class f_ContasP_Add
    Inherits Form

    ''' <summary>
    ''' Styles grdAbertas row by row: gray italic for a read-only plan account (PCEditavel "0"), red
    ''' for EmMaos "NÃO", and sienna italic value and due date for TipoOR "O". Each row has its own
    ''' Try, so a row whose cell value is Nothing only loses the styles after the failing cell, and
    ''' the loop goes on to the next row.
    ''' </summary>
    Private Sub PintaGrdAberto()
        Dim vCor As Color = Color.DimGray
        For Each Linha As DataGridViewRow In grdAbertas.Rows
            Try
                If Linha.Cells("PCEditavel").Value.ToString.Equals("0") Then
                    grdAbertas.Rows(Linha.Index).Cells("PlanoContas").Style.ForeColor = vCor
                    grdAbertas.Rows(Linha.Index).Cells("PlanoContas").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                End If
                If Linha.Cells("EmMaos").Value.ToString.Equals("NÃO") Then
                    grdAbertas.Rows(Linha.Index).Cells("EmMaos").Style.ForeColor = Color.Firebrick
                End If
                If Linha.Cells("TipoOR").Value.ToString.Equals("O") Then
                    vCor = Color.Sienna
                    grdAbertas.Rows(Linha.Index).Cells("ValorParcela").Style.ForeColor = vCor
                    grdAbertas.Rows(Linha.Index).Cells("ValorParcela").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                    grdAbertas.Rows(Linha.Index).Cells("VencimentoAb").Style.ForeColor = vCor
                    grdAbertas.Rows(Linha.Index).Cells("VencimentoAb").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds grdPagas from the database with optional date-range and supplier filters. The label
    ''' is shown, and DoEvents lets it paint before the blocking Fill.
    ''' </summary>
    Private Sub Processa_ContasPagas()
        LblProcessando.Visible = True
        Application.DoEvents()
        Dim dataP As New DataTable
        Dim TableAdapt2 As MySqlDataAdapter
        Dim CBuil2 As MySqlCommandBuilder

        ' Situacao is compared as text, so two-digit codes order as strings: '90', written by
        ' cmdBaixar_Click, passes, while '00', written by Grava_Registro, does not.
        Dim vWhere As String = " Where Contas_RP.Situacao >= '50' and TipoRP = 'P' "
        ' Each date bound applies only while its picker's check box is ticked, so with both
        ' unticked every paid entry is listed.
        If cmdDate.Checked Then
            'Necessário usar format para gravar no banco datas no formato yyyy-MM-dd
            vWhere &= " and DataPagamento >= '" & Format(cmdDate.Value, "yyyy-MM-dd") & "'  "
        End If
        If cmdDataFim.Checked Then
            vWhere &= " and DataPagamento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "'  "
        End If
        ' The supplier filter follows lblCliente, but its value comes from txtCliente, so the code
        ' box must already hold the code whose name the label shows.
        If lblCliente.Text <> "" Then
            vWhere &= " and CodigoParticipante = @CodigoParticipante  "
        End If
        vWhere &= " Order by Vencimento "
        Dim strSql2 As String
        Dim vJoin As String = "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas "
        strSql2 = "Select Contas_RP.*, caixa_planocontas.Descricao as PlanoContas, Clientes.nome as Participante from Contas_RP " &
            "left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante " & vJoin & vWhere
        TableAdapt2 = New MySqlDataAdapter(strSql2, ADOCom)
        If lblCliente.Text <> "" Then
            TableAdapt2.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        End If
        CBuil2 = New MySqlCommandBuilder(TableAdapt2)
        ' The grid keeps its designer columns, so only columns whose DataPropertyName matches a
        ' query field show data.
        grdPagas.AutoGenerateColumns = False
        TableAdapt2.Fill(dataP)
        grdPagas.DataSource = dataP
        grdPagas.Refresh()
        Dim vTotParc2 As Double

        Dim vCor As Color = Color.Firebrick
        For Each Linha As DataGridViewRow In grdPagas.Rows

        Next
        LblProcessando.Visible = False
    End Sub

    ''' <summary>
    ''' Changing either date bound reloads both grids, so the open list and the paid list always
    ''' show the same period.
    ''' </summary>
    Private Sub cmdDate_ValueChanged(sender As Object, e As EventArgs) Handles cmdDate.ValueChanged
        Processa_ContasAberto("")
        Processa_ContasPagas()
    End Sub

    ''' <summary>
    ''' A check-box cell normally commits only when it loses focus. Committing on click raises
    ''' CellValueChanged at once, so the total to pay follows each tick.
    ''' </summary>
    Private Sub grdAbertas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellContentClick
        grdAbertas.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub grdAbertas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellDoubleClick
        ' Column index -1 is the row header, which has no column name to look up.
        If e.ColumnIndex < 0 Then Exit Sub
        Dim intColuna As Integer = e.ColumnIndex
        Dim strColuna As String = sender.Columns(intColuna).Name

        If sender.Rows.Count = 0 Then
            Exit Sub
        End If
        If strColuna = "PlanoContas" Then
            f_Caixa_PC_Find.varTela = "ContaPagarGrdAb"
            f_Caixa_PC_Find.lblGrupoContas.Text = "003"
            f_Caixa_PC_Find.Show()
            f_Caixa_PC_Find.Select()
        End If
        ' The finder is modal, so its chosen description can be read right after ShowDialog.
        ' Dispose makes the next use start from a fresh form.
        If strColuna = "TipoConta" Then
            f_FindGeral.LblTitulo.Text = "Tipo de Conta"
            f_FindGeral.varTabela = "TipoConta"
            f_FindGeral.varCampoCodigo = "Codigo"
            f_FindGeral.varCampoDescricao = "Descricao"
            f_FindGeral.ShowDialog()
            sender.Rows(sender.CurrentRow.Index).Cells("TipoConta").Value = f_FindGeral.lblDescricao.Text
            f_FindGeral.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' After the value is edited, the row is treated as a normal account: the italic style from
    ''' PintaGrdAberto is undone and TipoOR becomes "C", so the next repaint does not style it
    ''' again.
    ''' </summary>
    Private Sub grdAbertas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellEndEdit
        Dim intColuna As Integer = e.ColumnIndex
        Dim strColuna As String = grdAbertas.Columns(intColuna).Name
        If strColuna = "ValorParcela" Then
            grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("ValorParcela").Style.ForeColor = Color.Black
            grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("ValorParcela").Style.Font = New Font("Segoe UI", 10, FontStyle.Regular)
            grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("VencimentoAb").Style.ForeColor = Color.Black
            grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("VencimentoAb").Style.Font = New Font("Segoe UI", 10, FontStyle.Regular)
            sender.Rows(sender.CurrentRow.Index).Cells("TipoOR").Value = "C"
        End If
        ' The log text joins varDocumentoAnt and the new cell value. Moving the current cell to
        ' VencimentoAb and back leaves the selection on DocumentoAB.
        If strColuna = "DocumentoAB" Then
            Dim strParc As String = Mid(lblCliente.Text, 1, 15)
            Call Grava_Log_M("CP", "AlteracaoDocumento", "", "Alterando documento da conta (CP) : " & strParc & "  de : " & varDocumentoAnt & " para : " & sender.CurrentCell.Value)
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
        End If


    End Sub

    ''' <summary>
    ''' While the grid is hidden, value changes trigger neither the total nor the EmMaos database
    ''' write.
    ''' </summary>
    Private Sub grdAbertas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdAbertas.CellValueChanged
        If grdAbertas.Visible = False Then
            Exit Sub
        End If
        Calcula_Total_Pagar()
        Call Atualiza_EmMaos()
    End Sub
    ''' <summary>
    ''' Acts only when the current cell is in the EmMaos column. It then writes that cell's
    ''' displayed value to BoletoMaos for the row's Id, so a plain click on the cell also rewrites
    ''' the same value. It is called from Click, KeyDown and CellValueChanged.
    ''' </summary>
    Private Sub Atualiza_EmMaos()
        If grdAbertas.Visible = False Then
            Exit Sub
        End If
        If grdAbertas.Rows.Count = 0 Then Exit Sub
        Dim varColunaAtual As Integer = grdAbertas.CurrentCell.ColumnIndex
        Dim strColuna As String = grdAbertas.Columns(varColunaAtual).Name
        If strColuna = "EmMaos" Then
            Dim varEmMaos As String = grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("EmMaos").FormattedValue.ToString
            Dim strId As String = grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("Id").FormattedValue.ToString
            If varEmMaos <> "" Then Beep()
            Dim cmdEmMaos As New MySqlCommand("Update Contas_RP set BoletoMaos = @BoletoMaos Where Id = @Id", ADOCom)
            cmdEmMaos.Parameters.AddWithValue("@BoletoMaos", varEmMaos)
            cmdEmMaos.Parameters.AddWithValue("@Id", strId)
            cmdEmMaos.ExecuteNonQuery()
            'Se for NÃO pinta em vermelho para aparecer em destaque visual
            If varEmMaos = "NÃO" Then
                grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("EmMaos").Style.ForeColor = Color.Firebrick
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletion depends on the active tab: on tab 1 every open row ticked in Baixar is deleted by
    ''' Id_Chave. On the other tab only the current paid row is deleted, together with its
    ''' cash-statement entry.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Usuario_Acesso("ContasPagar", 4, varSNO.S, "") = False Then Exit Sub
        If tab1.SelectedIndex = 1 Then  'Abertas
            Dim retorno As MsgBoxResult = MsgBox("Confirma a exclusão das contas selecionadas ?", vbQuestion + vbYesNo + vbDefaultButton2, "Confirmação de Exclusão")
            If retorno = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Rows are deleted one command at a time. The grid is reloaded only after the loop, so
            ' the row indexes stay valid while it runs.
            For i As Integer = 0 To grdAbertas.RowCount - 1
                If CBool(grdAbertas.Rows(i).Cells("Baixar").FormattedValue.ToString) Then
                    Dim strId As String = grdAbertas.Rows(i).Cells("Id_Chave").FormattedValue.ToString
                    Dim cmd As New MySqlCommand("Delete from Contas_RP Where Id_Chave = @Id_Chave", ADOCom)
                    cmd.Parameters.AddWithValue("@Id_Chave", strId)
                    cmd.ExecuteNonQuery()

                End If
            Next
            Processa_ContasAberto("")
        Else    'Pagas
            Dim retorno As MsgBoxResult = MsgBox("Confirma a exclusão da conta selecionada ?", vbQuestion + vbYesNo + vbDefaultButton2, "Confirmação de Exclusão")
            If retorno = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim strIdChave As String = grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Id_ChavePg").FormattedValue.ToString
            Dim cmd As New MySqlCommand("Delete from Contas_RP Where Id_Chave = @Id_Chave", ADOCom)
            cmd.Parameters.AddWithValue("@Id_Chave", strIdChave)
            cmd.ExecuteNonQuery()

            ' The reference "CPg-" plus Id_Chave is the same key cmdBaixar_Click passes to
            ' Caixa_Demonstrativo, so this removes the entry the settlement created.
            Dim cmdDemo As New MySqlCommand("Delete from Caixa_Demonstrativo Where Id_Referencia = @Id_Referencia", ADOCom)
            cmdDemo.Parameters.AddWithValue("@Id_Referencia", "CPg-" & strIdChave)
            cmdDemo.ExecuteNonQuery()

            Processa_ContasPagas()

        End If

    End Sub
    ''' <summary>
    ''' Records a cash-drawer outflow for a settled account. The value is negated, so 97 becomes
    ''' -97, and the reference uses the same "CPg-" plus key as the cash statement.
    ''' </summary>
    Private Sub Grava_CaixaFD(varValor As Double, varIdRef As String, varFornecedor As String)
        Call Caixa_Diario("CPg-" & varIdRef, lblCodCaixaPDV.Text,
                         "S", "Din", "", "Conta Paga - " & varFornecedor, varValor * -1, "", "Dinheiro", "", Date.MinValue, "")
    End Sub

    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        Processa_ContasAberto("")
        Processa_ContasPagas()
    End Sub
    ''' <summary>
    ''' GetChanges returns Nothing when nothing was edited, so the update is skipped. AcceptChanges
    ''' afterwards marks the rows unchanged so the same edits are not sent again.
    ''' </summary>
    Private Sub Grava_ContaAberta()
        Dim Altered As DataTable = myData_Ab.GetChanges
        If IsNothing(Altered) = False Then
            Call BD_TableUpdate("Contas_RP", Altered, "Id_Chave")
            myData_Ab.AcceptChanges()
        End If
    End Sub

    Private Sub grdAbertas_Click(sender As Object, e As EventArgs) Handles grdAbertas.Click
        Call Atualiza_EmMaos()

    End Sub

    ''' <summary>
    ''' The editing control is reused between cells. The handler is removed before it is added so it
    ''' is attached only once, and it is removed for other columns so the key filter acts only on
    ''' Desconto and Acrescimo.
    ''' </summary>
    Private Sub grdAbertas_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdAbertas.EditingControlShowing
        Dim varColunaAtual As Integer = grdAbertas.CurrentCell.ColumnIndex
        Dim strColuna As String = grdAbertas.Columns(varColunaAtual).Name

        If strColuna <> "EmMaos" Then
            'Troquei o editingControl por um TextBox para poder atribuir a mascara
            Dim txt As TextBox = e.Control
            If strColuna = "Desconto" Or strColuna = "Acrescimo" Then
                RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress
                AddHandler txt.KeyPress, AddressOf txtEdit_Keypress
            Else
                RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress
            End If
        End If
    End Sub

    ''' <summary>
    ''' The payment tab resets to 0 first, and only index 0 with the text "A Vista (pago)" switches
    ''' it to tab 1.
    ''' </summary>
    Private Sub cboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        tabVP.SelectedIndex = 0
        If cboTipo.SelectedIndex = 0 Then  'vista
            If cboTipo.SelectedItem.ToString = "A Vista (pago)" Then
                tabVP.SelectedIndex = 1
            End If
        End If
        If cboTipo.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' For "Crédito concedido" the plan code is forced and its inputs locked. Any other choice
        ' clears the code only if it is that forced one, so a code the user picked by hand is
        ' kept.
        If cboTipo.SelectedItem.ToString = "Crédito concedido" Then
            txtPContas.Text = "003.05.07"
            Call Procura_PConta()
            txtPContas.Enabled = False
            cmdPCFind.Enabled = False
        Else
            If txtPContas.Text = "003.05.07" Then
                txtPContas.Text = ""
                lblPlanoContas.Text = ""
            End If
            cmdPCFind.Enabled = True
            txtPContas.Enabled = True
        End If
    End Sub

    Private Sub txtValor_TextChanged(sender As Object, e As EventArgs) Handles txtValor.TextChanged
        TextBoxMoeda(sender)
    End Sub

    Private Sub cmdCaixaFind_Click(sender As Object, e As EventArgs) Handles cmdCaixaFind.Click
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "ContasPagar"
        f_Caixas_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "contasP_add"
        f_Clientes_Find.Select()
    End Sub

    Private Sub cmdCaixaFindL_Click(sender As Object, e As EventArgs) Handles cmdCaixaFindL.Click
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "ContasPagar"
        f_Caixas_Find.Select()
    End Sub

    ''' <summary>
    ''' Only numeric text is rewritten as currency, so invalid text stays visible for correction.
    ''' </summary>
    Private Sub txtValor_Validated(sender As Object, e As EventArgs) Handles txtValor.Validated
        If IsNumeric(txtValor.Text) Then
            txtValor.Text = FormatCurrency(txtValor.Text)
        End If
    End Sub


    ''' <summary>
    ''' Setting each Baixar value raises CellValueChanged per row, so the total is recalculated once
    ''' for every row. The label is hidden while this runs.
    ''' </summary>
    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        lblTotalPagar.Visible = False
        For i As Integer = 0 To grdAbertas.RowCount - 1
            grdAbertas.Rows(i).Cells("Baixar").Value = chkTodas.Checked
        Next
        lblTotalPagar.Visible = True

    End Sub

    ''' <summary>
    ''' The supplier label drives both queries, so choosing a supplier reloads the open and paid
    ''' lists.
    ''' </summary>
    Private Sub lblCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCliente.TextChanged
        Processa_ContasAberto("")
        Processa_ContasPagas()
    End Sub

    Private Sub cmdPCFind_Click(sender As Object, e As EventArgs) Handles cmdPCFind.Click
        f_Caixa_PC_Find.varTela = "ContaPagar"
        f_Caixa_PC_Find.lblGrupoContas.Text = "003"
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub
    ''' <summary>
    ''' The description label is cleared first, so any rejected or unknown code leaves it empty.
    ''' Grava_Registro then skips CPlanoContas, because it saves the code only when the label has
    ''' text.
    ''' </summary>
    Public Sub Procura_PConta()
        lblPlanoContas.Text = ""
        If txtPContas.Text = "" Then
            Exit Sub
        End If
        txtPContas.Text = PNFormataSubGrupo(txtPContas.Text)
        ' Codes in group "004" are refused here with the message given.
        If LeftPN(txtPContas.Text, 3) = "004" Then
            MsgBox("Este plano de contas não é compatível com contas a receber.", vbInformation, "Aviso")
            Exit Sub
        End If
        Dim varSql As String = "Select * from caixa_planocontas Where Codigo = @Codigo;"
        Dim da As MySqlDataAdapter = New MySqlDataAdapter(varSql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", txtPContas.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 1 Then  'Verifica se o plano de contas possui filhos
            MsgBox("Esta conta possui subdivisões e não permite lançamento.", vbInformation, "Aviso")
            Exit Sub
        Else
            If dt.Rows.Count > 0 Then
                lblPlanoContas.Text = dt.Rows(0)("Descricao").ToString
            End If
        End If

    End Sub
    ''' <summary>
    ''' Formats the code only when it is numeric, mirrors it into txtCCusto2, and fills both
    ''' description labels. An empty label keeps Grava_Registro from saving CCentroCusto.
    ''' </summary>
    Public Sub Procura_CCusto()
        lblCentroCusto.Text = ""
        If txtCCusto.Text = "" Then
            Exit Sub
        End If
        If IsNumeric(txtCCusto.Text) Then
            txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        End If
        txtCCusto2.Text = txtCCusto.Text

        Dim varSql As String = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim da As MySqlDataAdapter = New MySqlDataAdapter(varSql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblCentroCusto.Text = dt.Rows(0)("Descricao").ToString
            lblCentroCusto2.Text = dt.Rows(0)("Descricao").ToString
        End If
    End Sub
    ''' <summary>
    ''' Enter and LostFocus both run the lookup, so pressing Enter and then leaving the box queries
    ''' twice with the same result.
    ''' </summary>
    Private Sub txtCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then
            Procura_CCusto()
        End If
    End Sub
    Private Sub txtCCusto_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto.LostFocus
        Call Procura_CCusto()
    End Sub

    Private Sub txtPContas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPContas.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Procura_PConta()
        End If
    End Sub

    Private Sub txtPContas_LostFocus(sender As Object, e As EventArgs) Handles txtPContas.LostFocus
        Call Procura_PConta()
    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "ContaPagar"
        f_Caixa_CC_Find.Select()
    End Sub
    ''' <summary>
    ''' Keeps the second plan-account pair of controls in step whenever the description changes,
    ''' including when it is cleared.
    ''' </summary>
    Private Sub lblPlanoContas_TextChanged(sender As Object, e As EventArgs) Handles lblPlanoContas.TextChanged
        txtPContas2.Text = txtPContas.Text
        lblPlanoContas2.Text = lblPlanoContas.Text
    End Sub

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    Private Sub cmdPCFind2_Click(sender As Object, e As EventArgs) Handles cmdPCFind2.Click
        f_Caixa_PC_Find.varTela = "ContaPagar"
        f_Caixa_PC_Find.lblGrupoContas.Text = "003"
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub

    ''' <summary>
    ''' F1 on the plan-account column opens the same finder as a double-click. Any key on the EmMaos
    ''' column writes that cell's value through Atualiza_EmMaos.
    ''' </summary>
    Private Sub grdAbertas_KeyDown(sender As Object, e As KeyEventArgs) Handles grdAbertas.KeyDown
        If sender.CurrentCell Is Nothing Then Exit Sub
        Dim intColuna As Integer = sender.CurrentCell.ColumnIndex
        Dim strColuna As String = sender.Columns(intColuna).Name

        If sender.Rows.Count = 0 Then
            Exit Sub
        End If

        If e.KeyCode = Keys.F1 And strColuna = "PlanoContas" Then
            f_Caixa_PC_Find.varTela = "ContaPagarGrdAb"
            f_Caixa_PC_Find.lblGrupoContas.Text = "003"
            f_Caixa_PC_Find.Show()
            f_Caixa_PC_Find.Select()
        End If
        If strColuna = "EmMaos" Then
            Call Atualiza_EmMaos()
        End If

    End Sub
    ''' <summary>
    ''' Fills the #relatorio# placeholder of the CR.html template with grdAbertas rendered as HTML,
    ''' and saves the result as CR2.html in UTF-8.
    ''' </summary>
    Private Sub ImprimeHTML()
        Dim Arquivo As String = App_Path() & "\docs\Rel-CR\CR.html"
        Dim html As String = System.IO.File.ReadAllText(Arquivo)

        html = ReplaceRegex(html, "#relatorio#", Af_html.GridToHTML(grdAbertas, False, True, 0, 0, ""))

        'Guarda o endereço no HTML
        Arquivo = App_Path() & "\docs\Rel-CR\CR2.html"
        ' An earlier CR2.html is replaced by the report of the grid as it is now.
        If System.IO.File.Exists(Path_Local(Arquivo)) = True Then
            Kill(Path_Local(Arquivo))
        End If
        System.IO.File.WriteAllText(Arquivo, html, System.Text.Encoding.UTF8)
    End Sub
#Region " Gravação / Baixa "
    ''' <summary>
    ''' Grava as parcelas de grdVencimentos como contas a pagar (Contas_RP, TipoRP P). varIDConta
    ''' fica com a chave da última parcela gravada.
    ''' </summary>
    Private Function Grava_Registro() As Boolean
        ' Without a supplier nothing is saved and focus goes to the supplier code box.
        If lblCliente.Text = "" Then
            MsgBox("É necessário selecionar o fornecedor.", MsgBoxStyle.Information, "Aviso")
            txtCliente.Select()
            Return False
        End If

        Dim varQtde As Integer = 0
        Dim rnd As New Random
        For x As Integer = 0 To grdVencimentos.RowCount - 1
            Dim Linha As DataGridViewRow = grdVencimentos.Rows(x)
            ' Rows whose due date or value does not parse are skipped. The loop index still
            ' advances, so default installment numbers follow grid position.
            If Not IsDate(Linha.Cells("Vencimento").FormattedValue.ToString) Or Not IsNumeric(Linha.Cells("Valor").FormattedValue.ToString) Then Continue For

            ' The query loads the Contas_RP columns into dtNovo. The row added to it is the only
            ' one in the Added state, so Update sends a single INSERT for it.
            Dim ADO_Novo As New MySqlDataAdapter("Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';", ADOCom)
            Dim CB_Novo As New MySqlCommandBuilder(ADO_Novo)
            Dim dtNovo As New DataTable
            ADO_Novo.Fill(dtNovo)
            Dim rw As DataRow = dtNovo.NewRow()
            dtNovo.Rows.Add(rw)

            ' The key joins yyMMdd, HHmmss, three millisecond digits and three random digits from
            ' 0 to 998, 18 characters in all. For example, millisecond 7 and random 42 end the key
            ' with "007042".
            varIDConta = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rnd.Next(0, 999), "000")

            rw("Id_Chave") = varIDConta
            rw("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            ' A blank store, document or installment cell falls back to the form-level value. For
            ' installment this is x + 1, so the third grid row with a blank cell is saved as
            ' installment 3.
            rw("Empresa") = IIf(Linha.Cells("CodigoLoja").FormattedValue.ToString <> "", Linha.Cells("CodigoLoja").FormattedValue.ToString, varVG_Empresa.CodigoLoja)
            rw("CodigoParticipante") = txtCliente.Text
            rw("CPFCNPJ") = txtCPF.Text
            rw("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
            rw("DataFaturamento") = Date.Now
            ' "C - Conta" ou "O - Orçamento": grava a letra.
            rw("TipoOC") = IIf(cboTipoOC.Text <> "", Mid(cboTipoOC.Text, 1, 1), "C")
            rw("TipoRP") = "P"
            rw("TipoCobranca") = cboTipo.Text
            rw("NumeroDocumento") = IIf(Linha.Cells("Documento").FormattedValue.ToString <> "", Linha.Cells("Documento").FormattedValue.ToString, txtDocumento.Text)
            rw("Parcela") = IIf(Linha.Cells("Parcela").FormattedValue.ToString <> "", Linha.Cells("Parcela").FormattedValue.ToString, x + 1)
            If lblPlanoContas.Text <> "" Then rw("CPlanoContas") = txtPContas.Text
            If lblCentroCusto.Text <> "" Then rw("CCentroCusto") = txtCCusto.Text
            If lblIDRef.Text <> "" Then rw("Id_Referencia") = lblIDRef.Text ' compra que gerou a conta (f_Compras_Add)
            rw("Vencimento") = CDate(Linha.Cells("Vencimento").FormattedValue.ToString)
            ' New entries start at Situacao "00", so Processa_ContasPagas does not list them until
            ' they are settled to "90".
            rw("Situacao") = "00"
            rw("ValorParcela") = CDbl(Linha.Cells("Valor").FormattedValue.ToString)
            rw("Observacao") = Linha.Cells("Observacao").FormattedValue.ToString

            CB_Novo.GetUpdateCommand()
            ADO_Novo.Update(dtNovo)
            ' varIDConta is replaced with what BD_Id_Chave returns for this key, and after the
            ' loop it holds that value for the last row saved.
            varIDConta = BD_Id_Chave("Contas_RP", varIDConta)
            varQtde += 1
        Next

        ' If every row was skipped, nothing was inserted and the user is asked for due dates and
        ' values.
        If varQtde = 0 Then
            MsgBox("Informe o vencimento e o valor das parcelas.", MsgBoxStyle.Information, "Aviso")
            Return False
        End If
        Grava_Log_M("CP", "Inclusao", "", "Inc. conta (CP) : " & Mid(lblCliente.Text, 1, 15) & " " & lblValorTotal.Text)
        Return True
    End Function

    ''' <summary>
    ''' Baixa as contas marcadas em grdAbertas: Situacao 90, lançamento "CPg-" no demonstrativo do
    ''' caixa e, se o caixa escolhido for PDV, saída no caixa diário (Grava_CaixaFD).
    ''' </summary>
    Private Sub cmdBaixar_Click() Handles cmdBaixar.Click
        ' A cash account must be chosen first, because every settlement writes it to Contas_RP and
        ' to the cash statement.
        If lblCaixaDescricao.Text = "" Then
            MsgBox("É necessário selecionar o caixa que efetuou o pagamento.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' The button stays disabled until the loop ends, so a second click cannot settle the same
        ' rows twice.
        cmdBaixar.Enabled = False
        Dim varBaixou As Boolean = False
        For i As Integer = 0 To grdAbertas.RowCount - 1
            If Not CBool(grdAbertas.Rows(i).Cells("Baixar").FormattedValue.ToString) Then Continue For
            Dim key As String = grdAbertas.Rows(i).Cells("Id_Chave").FormattedValue.ToString
            ' The amount paid is the installment minus any discount plus any surcharge. For
            ' example, 100 - 5 + 2 gives 97, which is stored as ValorRecebido and used for every
            ' cash entry.
            Dim Valor_Pagar As Double = CDbl(grdAbertas.Rows(i).Cells("ValorParcela").FormattedValue.ToString)
            If grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString <> "" Then Valor_Pagar -= CDbl(grdAbertas.Rows(i).Cells("Desconto").FormattedValue.ToString)
            If grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString <> "" Then Valor_Pagar += CDbl(grdAbertas.Rows(i).Cells("Acrescimo").FormattedValue.ToString)

            ' Settling sets Situacao '90' with the chosen cash account and payment date, so on
            ' reload the row moves from grdAbertas to grdPagas.
            Dim Cmd_Baixar As New MySqlCommand("Update Contas_RP set Caixa = @Caixa, Situacao = '90', DataPagamento = @DataPagamento, ValorRecebido = @ValorRecebido Where Id_Chave = @Id_Chave", ADOCom)
            Cmd_Baixar.Parameters.AddWithValue("@Caixa", lblCaixaCod.Text)
            Cmd_Baixar.Parameters.AddWithValue("@DataPagamento", cmdDataPgto.Value.Date)
            Cmd_Baixar.Parameters.AddWithValue("@ValorRecebido", Valor_Pagar)
            Cmd_Baixar.Parameters.AddWithValue("@Id_Chave", key)
            Cmd_Baixar.ExecuteNonQuery()

            Dim Fornecedor As String = grdAbertas.Rows(i).Cells("Fornecedor").FormattedValue.ToString
            Caixa_Demonstrativo("CPg-" & key, cmdDataPgto.Value, lblCaixaCod.Text, "S", grdAbertas.Rows(i).Cells("CodigoParticipante").FormattedValue.ToString, Fornecedor,
                                grdAbertas.Rows(i).Cells("DocumentoAB").FormattedValue.ToString, "Pgto de conta a pagar", Valor_Pagar,
                                grdAbertas.Rows(i).Cells("CodPlanoContas").FormattedValue.ToString, grdAbertas.Rows(i).Cells("CodCentroCusto").FormattedValue.ToString, "")
            ' The cash-drawer outflow is written only when a PDV cash account is set.
            If lblCodCaixaPDV.Text <> "" Then Grava_CaixaFD(Valor_Pagar, key, Fornecedor)
            Grava_Log_M("CP", "Baixa", key, "Baixa conta (CP) : " & Mid(Fornecedor, 1, 15) & " R$ " & Format(Valor_Pagar, "0.00"))
            varBaixou = True
        Next

        ' Both grids reload only when at least one row was settled.
        If varBaixou Then
            Processa_ContasAberto("")
            Processa_ContasPagas()
        End If
        cmdBaixar.Enabled = True
    End Sub
#End Region

End Class
