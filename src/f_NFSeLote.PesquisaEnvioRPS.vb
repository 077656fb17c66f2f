' Issues, reconciles and resets NFS-e emission for receivable accounts from a grid, with each grid
' row mirroring one contas_rp record joined to its client. The search handler fills grdLote and
' the totals, and every other handler works only on those rows, so a search must come first. The
' two send handlers check the rows marked in the Seleciona column and then call
' Fiscal_NFSe.Gera_NFSeLote_XML. The refresh handler asks for the status of each selected pending
' RPS, and the cancel handler clears pending RPS numbers, both writing back to contas_rp. The
' Situacao cell holds contas_rp.TipoDocumento (empty, "RPS-Pendente" or "NFS-e"), and that value
' decides what each handler does with a row.
Imports MySql.Data.MySqlClient
Partial Public Class f_NFSeLote
    Inherits System.Windows.Forms.Form

    Private Sub cmdAtualizar_Click(sender As Object, e As EventArgs) Handles cmdAtualizar.Click
        ' The button is disabled and DoEvents runs before the loop so the label repaints and the
        ' user can't start a second pass while the queries and pauses run on the UI thread.
        cmdAtualizar.Enabled = False
        LblProcessando.Visible = True

        System.Windows.Forms.Application.DoEvents()
        For nLin = 0 To grdLote.Rows.Count - 1
            If CBool(grdLote.Rows(nLin).Cells("Seleciona").FormattedValue.ToString) Then
                ' Only selected rows still marked "RPS-Pendente" are queried; any other selected
                ' row is unticked and skipped.
                If grdLote.Rows(nLin).Cells("Situacao").FormattedValue.ToString <> "RPS-Pendente" Then
                    grdLote.Rows(nLin).Cells("Seleciona").Value = False
                Else
                    LblProcessando.Text = "Consultando situação do RPS : " & grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString
                    System.Windows.Forms.Application.DoEvents()
                    ' Gera_Consulta_NFSeNum starts the query for this RPS, then Verifica_Retorno
                    ' is given the RPS number and the file name "Consulta-<RPS>.xml", and the code
                    ' reads the return code and description from the shared Fiscal_NFe fields.
                    ' When Verifica_Retorno returns False nothing is shown and the row stays
                    ' unchanged.
                    Fiscal_NFSe.Gera_Consulta_NFSeNum(grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString)
                    Dim nRPS As String = grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString
                    Dim XMLNomeArquivoSalvar As String = "Consulta-" & nRPS & ".xml"
                    Dim nSalvouXML As Boolean = False
                    If Fiscal_NFe.Verifica_Retorno(nRPS, 30, XMLNomeArquivoSalvar, "", Fiscal_NFe.varNFeCodigoRetorno, "", True, Fiscal_NFe.varNFeDescricaoRetorno, "") Then
                        ' Code "105" leaves the row pending, and the 1.5 s pause keeps the
                        ' "PENDENTE" text visible before the next row.
                        If Fiscal_NFe.varNFeCodigoRetorno = "105" Then
                            nSalvouXML = True
                            LblProcessando.Text = "Consultando situação do RPS : " & grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString & "  PENDENTE"
                            TempoMilisec(1500, True)
                        End If
                        ' Code "100" promotes the row: the contas_rp record is reloaded by key,
                        ' NumeroDocumento takes the RPS number and TipoDocumento becomes "NFS-e",
                        ' and the grid is changed to match.
                        If Fiscal_NFe.varNFeCodigoRetorno = "100" Then
                            nSalvouXML = True
                            Dim SQLUpt As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
                            Dim DbAdp9 As New MySqlDataAdapter(SQLUpt, ADOCom)
                            DbAdp9.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(nLin).Cells("Id_Conta").FormattedValue.ToString)
                            Dim DtTab9 As New DataTable
                            ' The command builder derives the UPDATE from the SELECT * on this
                            ' adapter, so Update writes back just the changed row; the query must
                            ' return the table's key columns for this to work.
                            Dim CB9 As New MySqlCommandBuilder(DbAdp9)
                            DbAdp9.Fill(DtTab9)
                            Dim DtRow9 As DataRow
                            If DtTab9.Rows.Count > 0 Then
                                DtRow9 = DtTab9.Rows(0)
                            Else
                                MsgBox("erro")
                                ' A missing record skips the rest of this row, including the
                                ' return-code message below.
                                Continue For
                            End If
                            DtRow9("NumeroDocumento") = nRPS
                            DtRow9("TipoDocumento") = "NFS-e"
                            CB9.GetUpdateCommand()
                            DbAdp9.Update(DtTab9)
                            grdLote.Rows(nLin).Cells("Situacao").Value = "NFS-e"
                            grdLote.Rows(nLin).Cells("RPS").Value = nRPS
                        End If
                        ' nSalvouXML stays False for any code other than "105" or "100", so only
                        ' those other codes are shown to the user.
                        If nSalvouXML = False Then
                            MsgBox("Retorno NFS-e : " & Fiscal_NFe.varNFeCodigoRetorno & " " & Fiscal_NFe.varNFeDescricaoRetorno, MsgBoxStyle.Information, "Aviso")
                        End If
                    Else
                    End If
                End If
            End If
        Next

        LblProcessando.Text = "Processamento atualizado."
        cmdAtualizar.Enabled = True

    End Sub

    Private Sub cmdPesquisa_Click(sender As Object, e As EventArgs) Handles cmdPesquisa.Click
        LblProcessando.Text = "Procurando contas, aguarde ...."
        System.Windows.Forms.Application.DoEvents()

        tab1.SelectedIndex = 0
        Dim DTCta As New DataTable
        ' The filter always starts with gerarnfse = '1' and each ticked option appends another "
        ' and ..." clause; dates are written as yyyy-MM-dd text to compare against vencimento.
        Dim strSQLFromLan As String = " and contas_rp.gerarnfse = '1' "
        Dim strSQLSelLan As String = ""


        If chkRPSPend.Checked = True Then
            strSQLFromLan = strSQLFromLan & " and contas_rp.TipoDocumento = 'RPS-Pendente' "
        End If
        If cmdDataIni.Checked Then strSQLFromLan = strSQLFromLan & " and contas_rp.vencimento >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
        If cmdDataFim.Checked Then strSQLFromLan = strSQLFromLan & " and contas_rp.vencimento <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "

        ' The "where contas_rp.id <> ''" condition gives a base WHERE, so every appended clause
        ' can begin with "and". The left join keeps accounts that have no matching client, and
        ' then the client columns come back empty.
        strSQLSelLan = "select contas_rp.id_chave as idcr, contas_rp.tipodocumento, contas_rp.numerodocumento, contas_rp.CodigoParticipante, contas_rp.ValorParcela, clientes.*" & _
                " from contas_rp " & _
                " left join clientes on clientes.codigo = contas_rp.CodigoParticipante " & _
                " where contas_rp.id <> '' " & strSQLFromLan

        Dim DbAdp5 As New MySqlDataAdapter(strSQLSelLan, ADOCom)
        DbAdp5.Fill(DTCta)

        ' The grid is cleared before filling, so grid row nLin always lines up with DTCta row nLin
        ' in the loop below.
        grdLote.Rows.Clear()
        LblTotalContas.Text = "0"
        LblTotal.Text = "0"
        LblTotAutorizados.Text = "0"
        LblTotPendentes.Text = "0"
        LblTotNEnv.Text = "0"
        For nLin = 0 To DTCta.Rows.Count - 1
            grdLote.Rows.Add()
            grdLote.Rows(nLin).Cells("Id_Conta").Value = DTCta.Rows(nLin).Item("idcr").ToString
            grdLote.Rows(nLin).Cells("Situacao").Value = DTCta.Rows(nLin).Item("TipoDocumento").ToString
            grdLote.Rows(nLin).Cells("RPS").Value = DTCta.Rows(nLin).Item("NumeroDocumento").ToString
            grdLote.Rows(nLin).Cells("CodigoCliente").Value = DTCta.Rows(nLin).Item("CodigoParticipante").ToString
            grdLote.Rows(nLin).Cells("Retido").Value = DTCta.Rows(nLin).Item("SubstitutoTributario").ToString
            grdLote.Rows(nLin).Cells("Cliente").Value = DTCta.Rows(nLin).Item("Nome").ToString
            ' Multiplying the string by 1 makes VB convert it to a number, so the Valor cell holds
            ' a numeric value and not text.
            grdLote.Rows(nLin).Cells("Valor").Value = DTCta.Rows(nLin).Item("ValorParcela").ToString * 1
            grdLote.Rows(nLin).Cells("CPF").Value = DTCta.Rows(nLin).Item("CPF").ToString
            grdLote.Rows(nLin).Cells("Endereco").Value = DTCta.Rows(nLin).Item("Endereco").ToString
            grdLote.Rows(nLin).Cells("Numero").Value = DTCta.Rows(nLin).Item("Numero").ToString
            grdLote.Rows(nLin).Cells("Bairro").Value = DTCta.Rows(nLin).Item("Bairro").ToString
            grdLote.Rows(nLin).Cells("CEP").Value = DTCta.Rows(nLin).Item("CEP").ToString
            grdLote.Rows(nLin).Cells("Municipio").Value = DTCta.Rows(nLin).Item("Municipio").ToString
            grdLote.Rows(nLin).Cells("Email").Value = DTCta.Rows(nLin).Item("e_mail").ToString
            ' Every row starts with this fixed code. Only clients whose Municipio is not "Bagé"
            ' get a lookup in nfe_municipios by name and UF, and if that finds nothing the fixed
            ' code stays and a warning names the client.
            grdLote.Rows(nLin).Cells("CodMunicipio").Value = "08553556;59"
            If DTCta.Rows(nLin).Item("Municipio").ToString <> "Bagé" Then
                Dim DTCodM As New DataTable
                Dim DBAdpCMun As New MySqlDataAdapter("Select nfe_municipios.codigo as CodMunicipio from nfe_municipios Where Nome = @Nome and SiglaUF = @SiglaUF", ADOCom)
                DBAdpCMun.SelectCommand.Parameters.AddWithValue("@Nome", DTCta.Rows(nLin).Item("Municipio").ToString)
                DBAdpCMun.SelectCommand.Parameters.AddWithValue("@SiglaUF", DTCta.Rows(nLin).Item("UF").ToString)
                DBAdpCMun.Fill(DTCodM)
                If DTCodM.Rows.Count > 0 Then
                    grdLote.Rows(nLin).Cells("CodMunicipio").Value = DTCodM.Rows(0).Item("CodMunicipio").ToString
                Else
                    MsgBox("Erro no cadastro de município do cliente : " & DTCta.Rows(nLin).Item("Nome").ToString, MsgBoxStyle.Information, "Aviso")
                End If
            End If
            ' The label text is used as a running accumulator: it is converted to a number, the
            ' parcel value is added, and the sum is written back. For example, "0" then 150 and 80
            ' gives "230", which is formatted as currency only after the loop.
            LblTotalContas.Text = LblTotalContas.Text * 1 + DTCta.Rows(nLin).Item("ValorParcela").ToString * 1
            LblTotal.Text = LblTotal.Text * 1 + 1
            ' Empty TipoDocumento counts as not sent; rows with any value other than the three
            ' tested ones count only toward LblTotal.
            If DTCta.Rows(nLin).Item("TipoDocumento").ToString = "" Then
                LblTotNEnv.Text = LblTotNEnv.Text * 1 + 1
            End If
            If DTCta.Rows(nLin).Item("TipoDocumento").ToString = "RPS-Pendente" Then
                LblTotPendentes.Text = LblTotPendentes.Text * 1 + 1
            End If
            If DTCta.Rows(nLin).Item("TipoDocumento").ToString = "NFS-e" Then
                LblTotAutorizados.Text = LblTotAutorizados.Text * 1 + 1
            End If
        Next

        ' Formatting happens once at the end, because a currency string in the label would break
        ' the numeric additions inside the loop.
        LblTotalContas.Text = FormatCurrency(LblTotalContas.Text)
        LblProcessando.Text = "..."
    End Sub

    ''' <summary>
    ''' Double-clicking the Cliente column opens the client form on the current row's client code,
    ''' except when the default database setting is "nfe". The row comes from sender.CurrentRow and
    ''' not from e.RowIndex.
    ''' </summary>
    Private Sub grdLote_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdLote.CellContentDoubleClick
        Dim nColNum As Int32 = e.ColumnIndex
        Dim txtColTipo As String = sender.Columns(nColNum).HeaderText
        If txtColTipo = "Cliente" And BancoDados.varSistemaPadraoBD <> "nfe" Then
            If sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").FormattedValue.ToString <> "" Then
                ' The client code is put into the form's txtCPF box before Procura_Registro so
                ' that the search runs on that code.
                f_Clientes_Cad.txtCPF.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").FormattedValue.ToString
                f_Clientes_Cad.Procura_Registro()
                f_Clientes_Cad.Show()
                f_Clientes_Cad.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the selected rows and then generates the batch for them. Rows already marked "NFS-e"
    ''' are unticked and skipped, while rows still "RPS-Pendente" are not rejected here, unlike in
    ''' cmdNotasLote50_Click.
    ''' </summary>
    Private Sub cmdReenviar_Click(sender As Object, e As EventArgs) Handles cmdReenviar.Click
        Dim strPath As String
        strPath = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' An empty NFe-PatchSave setting means there is no folder for XMLs, so nothing is
        ' generated.
        If strPath = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs. (path)", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        If txtServico.Text = "" Then
            MsgBox("Preencha a descrição do serviço.", MsgBoxStyle.Information, "Aviso")
            txtServico.Select()
            Exit Sub
        End If
        Dim lConfirm As Boolean = False
        For nLin = 0 To grdLote.Rows.Count - 1
            If CBool(grdLote.Rows(nLin).Cells("Seleciona").FormattedValue.ToString) Then
                If grdLote.Rows(nLin).Cells("Situacao").FormattedValue.ToString = "NFS-e" Then
                    LblProcessando.Text = "NFS-e já emitida : " & grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString
                    grdLote.Rows(nLin).Cells("Seleciona").Value = False
                    TempoMilisec(3000, True)
                    LblProcessando.Text = ""
                    Continue For
                End If
                ' A missing address number stops the whole batch. The client cell is highlighted
                ' and the grid scrolls so the row shows about five lines below the top: nLin 20
                ' scrolls to row 15, and nLin 8 scrolls to row 8 itself.
                If grdLote.Rows(nLin).Cells("Numero").FormattedValue.ToString = "" Then
                    MsgBox("Erro no número do endereço do cliente.", MsgBoxStyle.Information, "Aviso")
                    grdLote.Rows(nLin).Cells("Cliente").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)

                    grdLote.Rows(nLin).Cells("Cliente").Style.BackColor = Color.Goldenrod
                    If nLin > 10 Then nLin = nLin - 5
                    grdLote.FirstDisplayedScrollingRowIndex = nLin
                    Exit Sub
                End If
                ' An empty municipality code also stops the whole batch, before anything is
                ' generated.
                If grdLote.Rows(nLin).Cells("CodMunicipio").FormattedValue.ToString = "" Then
                    MsgBox("Erro no município.", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If

                ' lConfirm becomes True as soon as any selected row passes the checks; rows
                ' skipped with Continue For never set it.
                lConfirm = True
            End If
        Next
        If lConfirm = False Then
            LblProcessando.Text = "Não existe NFS-e's selecionadas para gerar."
            Exit Sub
        End If

        ' The grid and cmdNotasLote stay disabled while Gera_NFSeLote_XML runs and are turned back
        ' on afterwards.
        grdLote.Enabled = False
        cmdNotasLote.Enabled = False

        Fiscal_NFSe.Gera_NFSeLote_XML()

        grdLote.Enabled = True
        cmdNotasLote.Enabled = True
    End Sub

    ''' <summary>
    ''' Every text set on LblProcessando is copied to LblStatus, so each status message in the other
    ''' handlers appears in both places.
    ''' </summary>
    Private Sub LblProcessando_TextChanged(sender As Object, e As EventArgs) Handles LblProcessando.TextChanged
        LblStatus.Text = LblProcessando.Text
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' DefaultButton2 makes "No" the default answer, so pressing Enter does not clear anything.
        Dim rtnCancel As MsgBoxResult = MsgBox("Ao enviar novamente o RPS, você poderá estar duplicando a NFS-e na prefeitura." & vbCrLf & "Confirma o cancelamento das RPS's selecionadas ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Atenção")
        If rtnCancel = MsgBoxResult.No Then
            Exit Sub
        End If

        For nLin = 0 To grdLote.Rows.Count - 1
            If CBool(grdLote.Rows(nLin).Cells("Seleciona").FormattedValue.ToString) Then
                ' Reaching an "NFS-e" row stops the loop. Rows above it that were already
                ' processed stay cleared, and rows below it are not touched.
                If grdLote.Rows(nLin).Cells("Situacao").FormattedValue.ToString = "NFS-e" Then
                    MsgBox("Este comando é somente para cancelamento de RPS, para reenviá-la com alguma correção." & vbCrLf & "Não cancela NFS-e.", MsgBoxStyle.Information, "Aviso")
                    Exit For
                End If
                Dim SQLUpt As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
                Dim DbAdp9 As New MySqlDataAdapter(SQLUpt, ADOCom)
                DbAdp9.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(nLin).Cells("Id_Conta").FormattedValue.ToString)
                Dim DtTab9 As New DataTable
                Dim CB9 As New MySqlCommandBuilder(DbAdp9)
                DbAdp9.Fill(DtTab9)
                Dim DtRow9 As DataRow
                If DtTab9.Rows.Count > 0 Then
                    DtRow9 = DtTab9.Rows(0)
                Else
                    MsgBox("erro")
                    Continue For
                End If

                ' The grid cells and the contas_rp record are both emptied, which puts the account
                ' back in the "not sent" state, so a later send selects it again.
                grdLote.Rows(nLin).Cells("RPS").Value = ""
                grdLote.Rows(nLin).Cells("Situacao").Value = ""
                DtRow9("NumeroDocumento") = ""
                DtRow9("TipoDocumento") = ""
                CB9.GetUpdateCommand()
                DbAdp9.Update(DtTab9)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends the next batch of up to 50 accounts. It first unticks every row, then ticks the rows
    ''' with no RPS number from the top, and then runs the same checks as cmdReenviar_Click before
    ''' generating.
    ''' </summary>
    Private Sub cmdNotasLote50_Click(sender As Object, e As EventArgs) Handles cmdNotasLote50.Click

        cmdNotasLote50.Enabled = False
        cmdAtualizaGeral.Enabled = False
        LblProcessando.Visible = True
        ' LblProximos holds the batch size, and the selection loop below reads it back as a
        ' number.
        LblProximos.Text = "50"
        System.Windows.Forms.Application.DoEvents()

        'Limpa Seleciona
        Dim nCntCheck As Integer = 0
        For nLin = 0 To grdLote.RowCount - 1
            grdLote.Rows(nLin).Cells("Seleciona").Value = False
        Next
        For nLin = 0 To grdLote.RowCount - 1
            If grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString = "" Then
                grdLote.Rows(nLin).Cells("Seleciona").Value = True
                nCntCheck = nCntCheck + 1
            End If
            ' The count is checked after each row, so the loop stops once the 50th row without an
            ' RPS number has been ticked. For example, if rows 0 to 9 already have RPS numbers, it
            ' ticks rows 10 to 59 when all of those are empty.
            If nCntCheck >= LblProximos.Text * 1 Then
                Exit For
            End If
        Next
        ' Each early exit below turns both buttons back on, since they were disabled at the start
        ' of this handler.
        If Not IsNumeric(txtISSQN.Text) Then
            MsgBox("Valor do percentual de ISSQN inválido.", MsgBoxStyle.Information, "Aviso")
            cmdNotasLote50.Enabled = True
            cmdAtualizaGeral.Enabled = True
            Exit Sub
        End If

        Dim strPath As String
        strPath = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If strPath = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs. (path)", MsgBoxStyle.Information, "Aviso")
            cmdNotasLote50.Enabled = True
            cmdAtualizaGeral.Enabled = True
            Exit Sub
        End If
        If txtServico.Text = "" Then
            MsgBox("Preencha a descrição do serviço.", MsgBoxStyle.Information, "Aviso")
            txtServico.Select()
            cmdNotasLote50.Enabled = True
            cmdAtualizaGeral.Enabled = True
            Exit Sub
        End If

        Dim lConfirm As Boolean = False
        For nLin = 0 To grdLote.Rows.Count - 1
            If CBool(grdLote.Rows(nLin).Cells("Seleciona").FormattedValue.ToString) Then
                ' The grid scrolls to keep the row being checked visible: four rows above it when
                ' nLin is over 10, otherwise the top of the grid.
                If nLin > 10 Then
                    grdLote.FirstDisplayedScrollingRowIndex = nLin - 4
                Else
                    grdLote.FirstDisplayedScrollingRowIndex = 0
                End If
                grdLote.Refresh()
                ' A pending RPS blocks the whole batch. It has to be refreshed or cancelled first,
                ' so that the same service is not issued twice.
                If grdLote.Rows(nLin).Cells("Situacao").FormattedValue.ToString = "RPS-Pendente" Then
                    MsgBox("RPS-Pendente não deve gerar nova NFS-e, atualize o status ou cancele-a primeiramente.", MsgBoxStyle.Information, "Aviso")
                    cmdNotasLote50.Enabled = True
                    cmdAtualizaGeral.Enabled = True
                    Exit Sub
                End If
                ' Unlike cmdReenviar_Click there is no Continue For here, so after the pause an
                ' "NFS-e" row still goes through the checks below and can set lConfirm.
                If grdLote.Rows(nLin).Cells("Situacao").FormattedValue.ToString = "NFS-e" Then
                    LblProcessando.Text = "NFS-e já emitida : " & grdLote.Rows(nLin).Cells("RPS").FormattedValue.ToString
                    grdLote.Rows(nLin).Cells("Seleciona").Value = False
                    TempoMilisec(3000, True)
                    LblProcessando.Text = ""
                End If
                If grdLote.Rows(nLin).Cells("Numero").FormattedValue.ToString = "" Then
                    MsgBox("Erro no número do endereço do cliente.", MsgBoxStyle.Information, "Aviso")
                    grdLote.Rows(nLin).Cells("Cliente").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                    grdLote.Rows(nLin).Cells("Cliente").Style.BackColor = Color.Goldenrod
                    If nLin > 10 Then nLin = nLin - 5
                    grdLote.FirstDisplayedScrollingRowIndex = nLin
                    cmdNotasLote50.Enabled = True
                    cmdAtualizaGeral.Enabled = True
                    Exit Sub
                End If
                If grdLote.Rows(nLin).Cells("CodMunicipio").FormattedValue.ToString = "" Then
                    MsgBox("Erro no município.", MsgBoxStyle.Information, "Aviso")
                    cmdNotasLote50.Enabled = True
                    cmdAtualizaGeral.Enabled = True
                    Exit Sub
                End If

                lConfirm = True
            End If
        Next
        If lConfirm = False Then
            LblProcessando.Text = "Não existe NFS-e's selecionadas para gerar."
            cmdNotasLote50.Enabled = True
            cmdAtualizaGeral.Enabled = True
            Exit Sub
        End If

        grdLote.Enabled = False
        cmdNotasLote.Enabled = False

        ' LblStatus is cleared after the completion message, so the message with the timestamp
        ' stays only in LblProcessando.
        Fiscal_NFSe.Gera_NFSeLote_XML()

        LblProcessando.Text = "Lotes enviados.     " & Date.Now
        LblStatus.Text = ""

        grdLote.Enabled = True
        cmdAtualizaGeral.Enabled = True
        cmdNotasLote50.Enabled = True

    End Sub
End Class
