' Checks with the NFS-e service whether each pending RPS in the batch grid has become a note, and
' when it has, stores the note number on its contas_rp record and marks the grid row. Both click
' handlers run the same path: disable the buttons, choose rows, and for each ticked row generate
' the query with Fiscal_NFSe.Gera_Consulta_NFSeNum and read the answer with
' Fiscal_NFe.Verifica_Retorno. They then branch on return code 105 or 100 and finally re-enable
' the buttons. The return code and description are shared through Fiscal_NFe fields, and the
' pending and authorized counters live in label text. The ISSQN box only filters keystrokes.
Imports MySql.Data.MySqlClient
Partial Public Class f_NFSeLote
    Inherits System.Windows.Forms.Form

    Private Sub cmdAtualizaGeral_Click(sender As Object, e As EventArgs) Handles cmdAtualizaGeral.Click
        Dim drcontaReceber As DataRow
        ' Application.DoEvents runs inside the loop, so the buttons stay disabled until the end to
        ' keep a second click from starting the loop again.
        cmdAtualizaGeral.Enabled = False
        cmdNotasLote50.Enabled = False
        ' remove notas ja autorizadas
        Dim o As Integer
        ' All ticks are cleared first, so only rows found pending in the next pass end up
        ' selected.
        For o = 0 To grdLote.RowCount - 1
            grdLote.Rows(o).Cells("Seleciona").Value = False
        Next
' Removing a row shifts later indices while the For bound stays fixed, so after each removal the
' scan restarts from row 0. With 5 rows and row 2 "NFS-e", row 2 is removed, the grid has 4 rows,
' and the scan starts over. It ends only after a full pass removes nothing.
Inicio:
        For i = 0 To grdLote.RowCount - 1
            If grdLote.Rows(i).Cells("Situacao").FormattedValue.ToString = "RPS-Pendente" Then
                grdLote.Rows(i).Cells("Seleciona").Value = True
            Else
                If grdLote.Rows(i).Cells("Situacao").FormattedValue.ToString = "NFS-e" Then
                    grdLote.Rows.Remove(grdLote.Rows(i))
                    GoTo Inicio
                End If
            End If
        Next
        For i = 0 To grdLote.Rows.Count - 1
            ' Seleciona is read through its formatted text, so CBool turns "True" or "False" into
            ' the flag.
            If Not CBool(grdLote.Rows(i).Cells("Seleciona").FormattedValue.ToString) Then Continue For
            ' *******
            ' Atualiza a situação das NF´s do lote:
            ' *******
            If i > 10 Then
                ' Keeps the current row in view, four rows below the top once past index 10: for i
                ' = 15 the top row becomes 11.
                grdLote.FirstDisplayedScrollingRowIndex = i - 4
            Else
                grdLote.FirstDisplayedScrollingRowIndex = 0
            End If
            ' The number shown is the pending counter, not the row's position.
            LblProcessando.Text = "Consultando situação do RPS : " & LblTotPendentes.Text & " - " & grdLote.Rows(i).Cells("RPS").FormattedValue.ToString

            ' Lets the label and scroll position repaint before the blocking service call.
            Application.DoEvents()
            Fiscal_NFSe.Gera_Consulta_NFSeNum(grdLote.Rows(i).Cells("RPS").FormattedValue.ToString)

            Dim varNumeroRPS As String = grdLote.Rows(i).Cells("RPS").FormattedValue.ToString
            Dim varNomeArquivoEnvio As String = "Consulta-" & varNumeroRPS & ".xml"
            Dim varAguardaResposta As Boolean = False
            Dim TimeOut As Integer = 30
            Dim varCorpoRetorno As String = ""
            Dim RetFinal As Boolean = True
            Dim varNumeroNota As String = ""
            Dim varChaveNota As String = ""
            ' Code and description come back in the shared Fiscal_NFe fields and the NFS-e number
            ' in varNumeroRPS; when this returns False the row is left as it was.
            If Fiscal_NFe.Verifica_Retorno(varNumeroRPS, TimeOut, varNomeArquivoEnvio, "nfselote",
                      Fiscal_NFe.varNFeCodigoRetorno, varCorpoRetorno, RetFinal, Fiscal_NFe.varNFeDescricaoRetorno, varChaveNota) Then
                ' Code 105 means the RPS is still pending. The row stays unchanged, the loop waits
                ' 1.5 s, and setting varAguardaResposta suppresses the message below.
                If Fiscal_NFe.varNFeCodigoRetorno = "105" Then
                    varAguardaResposta = True
                    LblProcessando.Text = "Consultando situação do RPS : " & grdLote.Rows(i).Cells("RPS").FormattedValue.ToString & "  PENDENTE"
                    Call AFuncoes.TempoMilisec(1500, True)
                End If
                If Fiscal_NFe.varNFeCodigoRetorno = "100" Then
                    ' The labels hold text; multiplying by 1 forces a numeric conversion, so "12"
                    ' becomes 11 and is written back as text.
                    LblTotPendentes.Text = LblTotPendentes.Text * 1 - 1
                    LblTotAutorizados.Text = LblTotAutorizados.Text * 1 + 1
                    varAguardaResposta = True
                    Dim ContasReceber As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
                    Dim sdaContasReceber As New MySqlDataAdapter(ContasReceber, ADOCom)
                    sdaContasReceber.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(i).Cells("Id_Conta").FormattedValue.ToString)
                    Dim dtrContasReceber As New DataTable
                    ' The command builder derives the UPDATE from the SELECT. That works because
                    ' Select * returns the Id_Chave key column.
                    Dim maContasReceber As New MySqlCommandBuilder(sdaContasReceber)
                    sdaContasReceber.Fill(dtrContasReceber)
                    ' If no record matches Id_Conta, the row is skipped after a message, with both
                    ' counters already changed above.
                    If dtrContasReceber.Rows.Count > 0 Then
                        drcontaReceber = dtrContasReceber.Rows(0)
                    Else
                        MsgBox("erro")
                        Continue For
                    End If
                    ' Following the comment above the call, varNumeroRPS now holds the NFS-e
                    ' number rather than the RPS number.
                    drcontaReceber("NumeroDocumento") = varNumeroRPS
                    drcontaReceber("TipoDocumento") = "NFS-e"

                    ' Builds the update command before Update needs it.
                    maContasReceber.GetUpdateCommand()

                    ' Only the two changed columns of the single fetched row are written.
                    sdaContasReceber.Update(dtrContasReceber)
                    ' Marking the row "NFS-e" means the next general refresh drops it from the
                    ' grid.
                    grdLote.Rows(i).Cells("Situacao").Value = "NFS-e"
                    grdLote.Rows(i).Cells("RPS").Value = varNumeroRPS
                End If
                ' Any return other than 100 or 105 shows its code and description to the user.
                If varAguardaResposta = False Then
                    MsgBox("Retorno NFS-e : " & Fiscal_NFe.varNFeCodigoRetorno & " " & Fiscal_NFe.varNFeDescricaoRetorno, MsgBoxStyle.Information, "Aviso")
                End If
            Else
                'Rotina para tratar erro de envio do lote ao webservice
            End If
        Next
        LblProcessando.Text = "Processamento atualizado."
        LblStatus.Text = ""
        cmdAtualizaGeral.Enabled = True
        cmdNotasLote50.Enabled = True
    End Sub

    Private Sub txtISSQN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtISSQN.KeyPress
        ' Accepts only digits, backspace, dot and comma. A dot is turned into a comma so the
        ' decimal separator is always a comma.
        If IsNumeric(e.KeyChar.ToString()) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If CStr(e.KeyChar) = "." Then
                e.KeyChar = ","
            End If
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the same query loop as cmdAtualizaGeral, but it keeps the user's own ticks on pending
    ''' rows and leaves already issued notes in the grid.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        Dim drcontaReceber As DataRow
        PN_BotaoFlat1.Enabled = False
        cmdAtualizaGeral.Enabled = False
        cmdNotasLote50.Enabled = False
        ' remove notas ja autorizadas
        Dim x As Integer
        For x = 0 To grdLote.RowCount - 1
            ' Only non-pending rows are unticked, so a pending row is queried only if the user
            ' ticked it.
            If grdLote.Rows(x).Cells("Situacao").FormattedValue.ToString <> "RPS-Pendente" Then grdLote.Rows(x).Cells("Seleciona").Value = False
        Next
        For i = 0 To grdLote.Rows.Count - 1
            If Not CBool(grdLote.Rows(i).Cells("Seleciona").FormattedValue.ToString) Then Continue For
            ' *******
            ' Atualiza a situação das NF´s do lote:
            ' *******
            If i > 10 Then
                grdLote.FirstDisplayedScrollingRowIndex = i - 4
            Else
                grdLote.FirstDisplayedScrollingRowIndex = 0
            End If
            LblProcessando.Text = "Consultando situação do RPS : " & LblTotPendentes.Text & " - " & grdLote.Rows(i).Cells("RPS").FormattedValue.ToString

            Application.DoEvents()
            Fiscal_NFSe.Gera_Consulta_NFSeNum(grdLote.Rows(i).Cells("RPS").FormattedValue.ToString)
            Dim varNumeroRPS As String = grdLote.Rows(i).Cells("RPS").FormattedValue.ToString
            Dim varNomeArquivoEnvio As String = "Consulta-" & varNumeroRPS & ".xml"
            Dim varAguardaResposta As Boolean = False
            Dim TimeOut As Integer = 30
            Dim varCorpoRetorno As String = ""
            Dim RetFinal As Boolean = True
            Dim varNumeroNota As String = ""
            Dim varChaveNota As String = ""
            ' The code, description and note number come back through the same shared fields as in
            ' the general refresh.
            If Fiscal_NFe.Verifica_Retorno(varNumeroRPS, TimeOut, varNomeArquivoEnvio, "nfselote",
                                      Fiscal_NFe.varNFeCodigoRetorno, varCorpoRetorno, RetFinal, Fiscal_NFe.varNFeDescricaoRetorno, varChaveNota) Then
                If Fiscal_NFe.varNFeCodigoRetorno = "105" Then
                    varAguardaResposta = True
                    LblProcessando.Text = "Consultando situação do RPS : " & grdLote.Rows(i).Cells("RPS").FormattedValue.ToString & "  PENDENTE"
                    Call AFuncoes.TempoMilisec(1500, True)
                End If
                ' On authorization the counters are adjusted and the contas_rp record gets the
                ' NFS-e number and type.
                If Fiscal_NFe.varNFeCodigoRetorno = "100" Then
                    LblTotPendentes.Text = LblTotPendentes.Text * 1 - 1
                    LblTotAutorizados.Text = LblTotAutorizados.Text * 1 + 1
                    varAguardaResposta = True
                    Dim ContasReceber As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
                    Dim sdaContasReceber As New MySqlDataAdapter(ContasReceber, ADOCom)
                    sdaContasReceber.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(i).Cells("Id_Conta").FormattedValue.ToString)
                    Dim dtrContasReceber As New DataTable
                    Dim maContasReceber As New MySqlCommandBuilder(sdaContasReceber)
                    sdaContasReceber.Fill(dtrContasReceber)
                    If dtrContasReceber.Rows.Count > 0 Then
                        drcontaReceber = dtrContasReceber.Rows(0)
                    Else
                        MsgBox("erro")
                        Continue For
                    End If
                    drcontaReceber("NumeroDocumento") = varNumeroRPS
                    drcontaReceber("TipoDocumento") = "NFS-e"
                    maContasReceber.GetUpdateCommand()
                    ' Saves the changed record through the generated update command.
                    sdaContasReceber.Update(dtrContasReceber)
                    grdLote.Rows(i).Cells("Situacao").Value = "NFS-e"
                    grdLote.Rows(i).Cells("RPS").Value = varNumeroRPS
                End If
                If varAguardaResposta = False Then
                    MsgBox("Retorno NFS-e : " & Fiscal_NFe.varNFeCodigoRetorno & " " & Fiscal_NFe.varNFeDescricaoRetorno, MsgBoxStyle.Information, "Aviso")
                End If
            Else
                'Rotina para tratar erro de envio do lote ao webservice
            End If
        Next
        ' Buttons come back only after every ticked row has been handled.
        LblProcessando.Text = "Processamento atualizado."
        LblStatus.Text = ""
        PN_BotaoFlat1.Enabled = True
        cmdAtualizaGeral.Enabled = True
        cmdNotasLote50.Enabled = True
    End Sub

End Class
