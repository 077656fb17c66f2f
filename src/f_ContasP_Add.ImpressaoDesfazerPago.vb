' Code in this part of the accounts-payable form covers printing, payment reversal and grid
' editing. It prints the open-accounts grid by filling a read-only Excel template and exporting it
' to PDF. It reverses a paid account by resetting its contas_rp row, deleting its
' Caixa_Demonstrativo entries and adding a negative counter-entry in pagamentos. It writes a paid
' row's chart-of-accounts code back to contas_rp and paints cboTipoOC items itself. Edits to due
' date and document in grdAbertas are logged using the old values that grdAbertas_CellBeginEdit
' keeps in varVencimentoAnt and varDocumentoAnt. The record to act on always comes from the
' current row of grdPagas.
Imports MySql.Data.MySqlClient

Partial Public Class f_ContasP_Add
    Inherits System.Windows.Forms.Form

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim varImpressora As String
        '```````````````````````````````````````````````````````````````````````````````````````````````````````````
        varImpressora = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
        ' The default printer is only changed when the configuration returns a non-empty printer
        ' name.
        If varImpressora <> "" Then
            Call DefineImpressoraPadrao(varImpressora)
        End If

        Application.DoEvents()

        ' chkTodas stays checked while the report is built and is cleared again after the Excel
        ' work ends.
        chkTodas.Checked = True 'Imprimir todas as páginas.
        '``````````````````````````````````````````````````````````````````````````````````````````````````````````

        Dim varArquivoPDF As String
        ' The Excel instance is created before the Try so the Finally block can always quit and
        ' release it.
        Dim appx As New Microsoft.Office.Interop.Excel.Application
        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet

        Try
        appx.Visible = False
        ' The third argument opens the template read-only, and the workbook is later closed
        ' without saving, so the template file is never changed.
        wb = appx.Workbooks.Open(App_Path() & "\docs\ContasPagar.xlsx", , True)

        ws = wb.Worksheets("sheet1")

        varArquivoPDF = "c:\ContasPagar.PDF"

        ws.Cells(2, 3) = varVG_Empresa.NomeFantasia
        ws.Cells(3, 3) = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero

        ws.Cells(4, 3) = "Telefone : " & varVG_Empresa.Telefone

        If cmdDate.Checked = True Then
            ws.Cells(6, 5) = "De : " & Format(cmdDate.Value, "dd/MM/yyyy")
        Else
            ws.Cells(6, 5) = "De : ---"
        End If

        If cmdDataFim.Checked = True Then
            ws.Cells(7, 5) = "Até : " & Format(cmdDataFim.Value, "dd/MM/yyyy")
        Else
            ws.Cells(7, 5) = "Até : ---"
        End If

        ' Totals go into rows 12 to 14 before the items are added, and each inserted item row
        ' pushes them down. With three grid rows, items fill rows 10 to 12 and the totals end up
        ' in rows 14 to 16.
        Dim varLinha As Integer = 9
        ws.Cells(varLinha + 4, 6) = lblTotalPagar.Text
        ws.Cells(varLinha + 3, 6) = lblTotalPagar.Text

        ws.Cells(varLinha + 5, 6) = lblTotalPagar.Text

        For i = 1 To grdAbertas.RowCount
            varLinha = varLinha + 1

            ' The first item reuses template row 10. Each later item inserts a new row at its own
            ' position, so the template layout below keeps moving down.
            If i > 1 Then
                ws.Rows(varLinha).Insert()
            End If

            ws.Cells(varLinha, 2) = grdAbertas.Rows(i - 1).Cells("Fornecedor").FormattedValue.ToString
            ws.Cells(varLinha, 4) = grdAbertas.Rows(i - 1).Cells("DocumentoAb").FormattedValue.ToString
            ' Commas in the formatted due date are replaced with dots before the text reaches the
            ' sheet.
            ws.Cells(varLinha, 5) = grdAbertas.Rows(i - 1).Cells("VencimentoAb").FormattedValue.ToString.Replace(",", ".")
            ws.Cells(varLinha, 6) = grdAbertas.Rows(i - 1).Cells("ValorParcela").FormattedValue.ToString
        Next

        ' The row just after the last item gets this filler text and a height of zero, so it is
        ' hidden in the printout.
        ws.Cells(varLinha + 1, 2) = "AAAAAAAAAAA"
        ws.Rows(varLinha + 1).RowHeight = 0

        '``````````````````````````````````````````````````````````````````````````````````````````
        Dim Qualidade As Microsoft.Office.Interop.Excel.XlFixedFormatQuality
        Dim Tipo As Microsoft.Office.Interop.Excel.XlFixedFormatType
        Qualidade = Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard
        Tipo = Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF
        '``````````````````````````````````````````````````````````````````````````````````````````
        ws.ExportAsFixedFormat(Tipo, varArquivoPDF, _
                               Qualidade, False, True, 1, 99, True)

        Finally
        ' wb and ws may still be Nothing if opening the template failed, hence the checks. Excel
        ' is quit before the COM objects are released.
        If wb IsNot Nothing Then wb.Close(False)
        appx.Quit()
        releaseObject(appx)
        If wb IsNot Nothing Then releaseObject(wb)
        If ws IsNot Nothing Then releaseObject(ws)
        End Try

        chkTodas.Checked = False

        Exit Sub

    End Sub

    Private Sub grdPagas_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPagas.CellContentDoubleClick
        Dim varIndex As Integer
        Dim vNomeColuna As String

        varIndex = e.ColumnIndex
        vNomeColuna = sender.Columns(varIndex).Name

        ' The column name is read before this check, so a click is only acted on when the grid has
        ' rows.
        If sender.Rows.Count = 0 Then Exit Sub

        ' Only the chart-of-accounts column opens the finder. varTela tells the finder which
        ' screen called it, and the group is fixed at "003".
        If vNomeColuna = "HPlanoContas" Then
            f_Caixa_PC_Find.varTela = "ContaPagarGrdPagas"
            f_Caixa_PC_Find.lblGrupoContas.Text = "003"
            f_Caixa_PC_Find.Show()
            f_Caixa_PC_Find.Select()
        End If
    End Sub

    Public Sub Grava_GrdPaga()
        Dim varLinha As Integer

        ' The record to update is taken from the current row of grdPagas, through its Id_ChavePg
        ' cell.
        varLinha = grdPagas.CurrentRow.Index
        Dim Sql As String


        Sql = "Select * from contas_rp Where Id_Chave = @IdChave;"

        Dim myData As MySqlDataAdapter = New MySqlDataAdapter(Sql, ADOCom)
        myData.SelectCommand.Parameters.AddWithValue("@IdChave", grdPagas.Rows(varLinha).Cells("Id_ChavePg").FormattedValue.ToString)
        Dim RSr As DataTable = New DataTable()
        ' The command builder creates the UPDATE from the SELECT *, so myData.Update below writes
        ' the changed CPlanoContas back to contas_rp.
        Dim rst_Cb As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySqlCommandBuilder(myData)
        Dim cmd As MySqlCommand
        Dim RowCb As DataRow

        Call myData.Fill(RSr)

        ' When no contas_rp row matches the key, a message is shown and nothing is written.
        If RSr.Rows.Count > 0 Then
            RowCb = RSr.Rows(0)
        Else
            MsgBox("erro")
            Exit Sub
        End If

        RowCb("CPlanoContas") = grdPagas.Rows(varLinha).Cells("HCodPC").FormattedValue.ToString

        cmd = rst_Cb.GetUpdateCommand()
        myData.Update(RSr)

    End Sub

    Private Sub grdVencimentos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdVencimentos.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The grid's uncommitted new row cannot be removed, so Delete is ignored on it.
            If Not sender.CurrentRow.IsNewRow Then
                sender.Rows.Remove(sender.CurrentRow)
            End If
        End If
    End Sub

    Private Sub cmdDesfazerPago_Click(sender As Object, e As EventArgs) Handles cmdDesfazerPago.Click
        Dim varIdPgto As String
        Dim i As Integer
        Dim Sql As String
        Dim varTE = "E"
        '`````````````````````````````````````````````````````````````````````````````
        If Usuario_Acesso("CPDesfazer", 1, varSNO.S, "") = False Then Exit Sub
        '`````````````````````````````````````````````````````````````````````````````
        varIdPgto = grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Id_ChavePg").FormattedValue.ToString
        If varIdPgto = "" Then Exit Sub

        ' DefaultButton2 makes "No" the default answer, so pressing Enter does not reverse the
        ' payment.
        i = MsgBox("Confirma desfazer este pagamento ?", MsgBoxStyle.Question + vbYesNo + _
                   MsgBoxStyle.DefaultButton2, "Confirmação")
        If i = MsgBoxResult.No Then
            Exit Sub
        End If

        '###########################################################
        Dim varCP As String

        ' The log text is built from the paid row's payment date, value and cedente, and it is
        ' written before any change is made.
        varCP = " Pgto. " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("Pagamento").FormattedValue.ToString
        varCP = varCP & " " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("ValorPgto").FormattedValue.ToString
        varCP = varCP & " -> " & grdPagas.Rows(grdPagas.CurrentRow.Index).Cells("PgCedente").FormattedValue.ToString
        Call Grava_Log_M("ContasPagar", "DesfazerPago", varIdPgto, _
                      "CP - Desfazer pagamento : " & varCP)
        '###########################################################

        'Exclui ID CR do caixa demonstrativo quando foi lançado também em CaixaDemonstrativo...
        'ou seja, o pagamento foi baixado direto do contas a pagar...
        'Se o pagamento vier do caixa, nao mexe.
        Dim Comando As MySqlCommand
        Dim grdDados As DataTable
        Dim rst_Pagamentos As MySqlDataAdapter
        Dim rst_PagtoB As MySqlCommandBuilder
        Dim RowNovo As DataRow
        Dim varSenquenciaCaixa As String


        ' Situacao '00' with a null payment date and received value returns the account to the
        ' open list.
        Sql = "Update Contas_RP set Situacao = '00', DataPagamento = Null, ValorRecebido = Null Where Id_Chave = @IdChave"
        Comando = New MySqlCommand(Sql, ADOCom)
        Comando.Parameters.AddWithValue("@IdChave", varIdPgto)
        Comando.ExecuteNonQuery()

        'Pagamento : Estorno + Saída
        Call Comando_SQL("Delete from Caixa_Demonstrativo Where Id_Referencia = 'CPg-" & MySqlHelper.EscapeString(varIdPgto) & "' ", False)

        grdDados = New DataTable
        ' Payments tied to this account are found by the reference "CPg-" plus the account key,
        ' the same reference used in the Caixa_Demonstrativo delete.
        rst_Pagamentos = New MySqlDataAdapter("Select * from pagamentos Where Id_Referencia = @IdReferencia ", ADOCom)
        rst_Pagamentos.SelectCommand.Parameters.AddWithValue("@IdReferencia", "CPg-" & varIdPgto)
        rst_Pagamentos.Fill(grdDados)
        rst_PagtoB = New MySqlCommandBuilder(rst_Pagamentos)

        'Caso o lançamento dos pagamentos tenha sido gerado pelo lançamento das parcelas ok?
        If Verifica_Caixa_Aberto(True, Config_VeltaTia("PDV-Caixa", "001", True, False, "*", ""), _
                                 Now, varSenquenciaCaixa) = False Then
        End If

        ' The counter-entry is only created when a linked payment exists. It mirrors only the
        ' first payment found.
        If grdDados.Rows.Count > 0 Then
            'Inserindo...
            RowNovo = grdDados.NewRow
            ' The new row goes to the end of the table, so Rows(0) below is still the original
            ' payment.
            grdDados.Rows.Add(RowNovo)

            Dim varCc As String
            Dim rnd As Random = New Random
            ' The key joins yyMMdd, HHmmss, the current milliseconds (one to three digits) and a
            ' random number from 0 to 998, so its length can vary.
            varCc = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Now.Millisecond & rnd.Next(0, 999)

            RowNovo("Id_Chave") = varCc
            RowNovo("Cabin_Loja") = "000001"
            RowNovo("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            RowNovo("Id_Referencia") = "PGT-" & grdDados.Rows(0).Item("Id_Chave")
            RowNovo("CodigoLoja") = varVG_Empresa.CodigoLoja
            RowNovo("Caixa") = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
            ' varSenquenciaCaixa holds whatever the Verifica_Caixa_Aberto call above left in it,
            ' since that call's result is not checked.
            RowNovo("SequenciaCaixa") = varSenquenciaCaixa
            RowNovo("TipoES") = varTE
            RowNovo("OrigemPagamento") = "Cancelamento" 'CR/DV/AV/Cancelamento
            ' The counter-entry carries the negated original value, so a payment of 150 gets a new
            ' row of -150.
            RowNovo("Valor") = CDbl(grdDados.Rows(0).Item("Valor") * -1)

            RowNovo("DataIND") = Format(Now, "yyyyMMdd")
            RowNovo("HoraTXT") = Format(TimeOfDay, "HH:mm:ss")

            RowNovo("CodigoPagamento") = grdDados.Rows(0).Item("CodigoPagamento")
            RowNovo("DescricaoPagamento") = grdDados.Rows(0).Item("DescricaoPagamento")
            RowNovo("Complemento") = "Desfazer Conta pagar"

            Dim rst_Pagto As MySqlCommand
            rst_Pagto = rst_PagtoB.GetUpdateCommand()
            rst_Pagamentos.Update(grdDados)

            Call BD_Id_Chave("pagamentos", varCc)
        End If

        ' Processa_ContasPagas runs last so it sees the reset account and the new pagamentos row.
        Call Processa_ContasPagas()

    End Sub


    '#############################################################################################
    '#############################################################################################
    '#############################################################################################
    Private Sub cboTipoOC_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboTipoOC.DrawItem
        Dim v_Forecolor As Color
        Dim v_PaintingRectangle As New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Width, e.Bounds.Height - 2)
        v_Forecolor = Color.Red

        ' A negative index means there is no item to draw, so only the background and focus frame
        ' are painted.
        If e.Index < 0 Then
            e.DrawBackground()
            e.DrawFocusRectangle()
            Exit Sub
        End If

        Dim myTextColor As Brush

        e.DrawBackground()
        e.DrawFocusRectangle()

        ' Selected items get white text and the rest black, to stand out against the highlight
        ' background.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            myTextColor = Brushes.White
        Else
            myTextColor = Brushes.Black
        End If

        With e

            ' The red rectangle starts at x = 2 and spans the item width. It is then grown by one
            ' pixel on each side and outlined in black.
            e.Graphics.DrawRectangle(New Pen(v_Forecolor), v_PaintingRectangle)

            e.Graphics.FillRectangle(
                New SolidBrush(v_Forecolor),
                v_PaintingRectangle)
            v_PaintingRectangle.Inflate(1, 1)
            e.Graphics.DrawRectangle(Pens.Black, v_PaintingRectangle)

            ' The text starts one item-height plus 5 pixels from the left. Its top is centred with
            ' integer division, so a 20-pixel item and a 13-pixel font give Top + 3.
            e.Graphics.DrawString(
                cboTipoOC.GetItemText(cboTipoOC.Items(e.Index)),
                cboTipoOC.Font, myTextColor,
                e.Bounds.Height + 5,
                CSng(((e.Bounds.Height - cboTipoOC.Font.Height) \ 2) + e.Bounds.Top))
        End With
    End Sub

    Private Sub cmdCCFind2_Click(sender As System.Object, e As System.EventArgs) Handles cmdCCFind2.Click
        f_Caixa_CC_Find.Show()
        ' varTela is set after Show, which assumes the finder does not read it while it is being
        ' shown.
        f_Caixa_CC_Find.varTela = "ContaPagar"
        f_Caixa_CC_Find.Select()
    End Sub

    ''' <summary>
    ''' Enter and losing focus both copy the code into txtCCusto and run the lookup, so pressing
    ''' Enter and then leaving the box runs it twice.
    ''' </summary>
    Private Sub txtCCusto2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCCusto2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCCusto.Text = txtCCusto2.Text
            Call Procura_CCusto()
        End If

    End Sub

    Private Sub txtCCusto2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCusto2.LostFocus
        txtCCusto.Text = txtCCusto2.Text
        Call Procura_CCusto()
    End Sub

    Private Sub grdAbertas_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdAbertas.CellBeginEdit
        Dim varIndex As Integer
        Dim vNomeColuna As String

        varIndex = e.ColumnIndex
        vNomeColuna = sender.Columns(varIndex).Name

        ' The values before the edit are kept in form fields so the DataError handler can log the
        ' old and new values.
        If vNomeColuna = "VencimentoAb" Then
            varVencimentoAnt = sender.CurrentCell.Value
        End If

        If vNomeColuna = "DocumentoAB" Then
            varDocumentoAnt = sender.CurrentCell.Value
        End If

    End Sub

    Private Sub grdAbertas_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdAbertas.DataError
        Dim varIndex As Integer
        Dim vNomeColuna As String
        Dim varValorCV As String

        varIndex = e.ColumnIndex
        vNomeColuna = sender.Columns(varIndex).Name

        If vNomeColuna = "VencimentoAb" Then
            ' The typed text is read from the editing control before CancelEdit, which would
            ' otherwise bring back the old value.
            varValorCV = sender.EditingControl.Text
            sender.CancelEdit()

            ' Text that the grid could not parse is given a second try through Converte_Data, and
            ' it is only stored and logged if that yields a valid date.
            If IsDate(Converte_Data(varValorCV, 9999, False)) Then
                sender.CurrentCell.Value = CDate(Converte_Data(varValorCV, 9999, False))
                '*******************************************************
                Dim varCliente As String
                ' The first 15 characters of lblCliente identify the account in the log text.
                varCliente = Mid(lblCliente.Text, 1, 15)

                Call Grava_Log_M("CP", "AlteracaoVencimento", "", _
                 "Alterando vencimento da conta (CP) : " & varCliente & "  de : " & varVencimentoAnt & " para : " & sender.CurrentCell.Value)
                '*******************************************************
            End If

            ' Moving to the other column and back forces the grid to leave and re-enter the cell,
            ' which makes it show the value just stored.
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
        End If

        If vNomeColuna = "DocumentoAB" Then
            Dim varCliente As String
            varCliente = Mid(lblCliente.Text, 1, 15)

            ' The new document is taken from EditedFormattedValue because the cell's stored value
            ' has not been committed at this point.
            Call Grava_Log_M("CP", "AlteracaoDocumento", "", _
             "Alterando documento da conta (CP) : " & varCliente & "  de : " & varDocumentoAnt & " para : " & sender.CurrentCell.EditedFormattedValue)
            '*******************************************************
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("VencimentoAb")
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells("DocumentoAB")
        End If
    End Sub

End Class
