' Handlers of a cash-register form that record register openings and closings as rows in the
' pagamentos table, work out and post the gap between counted and expected cash, filter the detail
' grid by origin and open the payments screen. An opening and its closing share a SequenciaCaixa:
' an opening takes the last opening's number plus one, and a closing reuses the latest opening's
' number. Each insert builds an Id_Chave from the current time and a random number, saves the row
' through a command builder and then registers the key with BD_Id_Chave. Most actions end by
' calling Processa_Caixa to reload the screen.
Imports MySql.Data.MySqlClient

Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    Private Sub cmdFPgto_Click(sender As Object, e As EventArgs) Handles cmdFPgto.Click
        'Abre tela de pagamentos.
        Try
            ' Errors from Close are ignored, so the Show below works whether or not the payments
            ' screen was already open.
            f_Pagamentos.Close()
        Catch ex As Exception
        End Try
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        f_Pagamentos.varTela = "caixa_fd" 'Necessário para carregar os pagamentos acima do PN Executive.
        f_Pagamentos.lblValorTotal.Text = txtValor.Text 'Vai carregar o lblValorTotal na tela de Pagamentos.
        f_Pagamentos.cmdCancelar.PerformClick() 'Vai preencher a grade de pagamento com as formas de pagmento carregadas do sql.
        f_Pagamentos.txtDinheiro.Select()
    End Sub

    Private Sub cmdTransferencias_Click(sender As Object, e As EventArgs) Handles cmdTransferencias.Click
        Dim varObjAcesso As String = "CaixaQuebra"

        Dim varOpc0 As Integer = 1
        ' Exits quietly when Usuario_Acesso denies this user the CaixaQuebra permission.
        If Usuario_Acesso(varObjAcesso, varOpc0, varSNO.S, "") = False Then Exit Sub

        ' Switches tabRet between its first two pages, so each click shows the other one.
        If tabRet.SelectedIndex = 1 Then
            tabRet.SelectedIndex = 0
        Else
            tabRet.SelectedIndex = 1
        End If
    End Sub

    Private Sub txtValorContado_TextChanged(sender As Object, e As EventArgs) Handles txtValorContado.TextChanged
        ' Cleared first so that non-numeric input leaves the label blank, which cmdQuebra_Click
        ' then rejects as no count given.
        lblDiferenca.Text = ""
        ' With varQuebraTot "1" the count is compared against the day total, otherwise only
        ' against cash; e.g. counted 150 against lblDinheiro 200 gives -50.00 in Firebrick, and
        ' zero or more shows in Blue.
        If varQuebraTot = "1" Then
            If IsNumeric(txtValorContado.Text) = True And IsNumeric(LblTotalDia.Text) = True Then
                lblDiferenca.Text = Format(CDbl(txtValorContado.Text) - CDbl(LblTotalDia.Text), "0.00")
                If CDbl(lblDiferenca.Text) * 1 < 0 Then
                    lblDiferenca.ForeColor = Color.Firebrick
                Else
                    lblDiferenca.ForeColor = Color.Blue
                End If
            End If
        Else
            If IsNumeric(txtValorContado.Text) = True And IsNumeric(lblDinheiro.Text) = True Then
                lblDiferenca.Text = Format(CDbl(txtValorContado.Text) - CDbl(lblDinheiro.Text), "0.00")
                If CDbl(lblDiferenca.Text) * 1 < 0 Then
                    lblDiferenca.ForeColor = Color.Firebrick
                Else
                    lblDiferenca.ForeColor = Color.Blue
                End If
            End If
        End If
    End Sub

    Private Sub cboOrigem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOrigem.SelectedIndexChanged
        ' Starts at "0" so the += below adds numbers to it, then the total is shown as currency at
        ' the end.
        LblTotalDet.Text = "0"
        For i = 0 To grdDet.Rows.Count - 1
            grdDet.Rows(i).Visible = True
            grdDet.Rows(i).Height = grdDet.RowTemplate.Height
            If Not cboOrigem.Text = "** Todos **" And Not grdDet.Rows(i).Cells("Origem").Value.ToString = cboOrigem.Text Then
                If Not i = 0 Then
                    Try
                        ' Hiding a row can throw, so a 1-pixel height is the fallback, and row 0
                        ' always gets that height instead of being hidden.
                        grdDet.Rows(i).Visible = False
                    Catch ex As Exception
                        grdDet.Rows(i).Height = 1
                    End Try
                Else
                    grdDet.Rows(i).Height = 1
                End If
            Else
                ' Sums ValorTXT of every row that passes the filter, using the formatted cell
                ' text.
                LblTotalDet.Text += grdDet.Rows(i).Cells("ValorTXT").FormattedValue.ToString * 1 'Pega somente o valor total dos pagamentos em dinheiro.
            End If
        Next i
        LblTotalDet.Text = FormatCurrency(LblTotalDet.Text)
    End Sub

    Private Sub cmdFechar_Click(sender As Object, e As EventArgs) Handles cmdFechar.Click
        ' Requires a chosen register that is not a PDV - Atendimento one before any row is
        ' written.
        If lblCaixaDestino.Text = "" Then MsgBox("Selecione o caixa origem do valor de abertura.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        If InStr(lblCaixaDestino.Text, "PDV - Atendimento") Then MsgBox("O caixa de origem não pode ser um PDV - Atendimento.", MsgBoxStyle.Information, "Aviso") : Exit Sub

        sender.Enabled = False 'Para que o botão salvar não possa ser clicado varias vezes, para não duplicar o id chave.

        ' The closing entry takes the SequenciaCaixa of the latest Abertura of this register and
        ' store, so it closes that opening. If there is none, or it has a blank sequence, 1 is used.
        Dim vSQL9 As String = "Select * from pagamentos Where OrigemPagamento = 'Abertura' And Caixa = @Caixa And CodigoLoja = @CodigoLoja Order by DataIND Desc, SequenciaCaixa Desc, Id Desc limit 1;"
        Dim ADODBa_9 As New MySqlDataAdapter(vSQL9, ADOCom)
        ADODBa_9.SelectCommand.Parameters.AddWithValue("@Caixa", lblCaixaCod.Text)
        ADODBa_9.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Dim RSa_9 As New DataTable
        ' The command builder makes the INSERT for the added row; the row read by Fill is left
        ' unchanged, so Update only inserts the new one.
        Dim ADODBa_cb_9 As New MySqlCommandBuilder(ADODBa_9)
        ADODBa_9.Fill(RSa_9)
        Dim vRWa_9 As DataRow
        Dim varSeq As Integer = 1
        If RSa_9.Rows.Count > 0 Then
            vRWa_9 = RSa_9.Rows(0)
            If Not vRWa_9("SequenciaCaixa").ToString = "" Then
                ' A blank sequence keeps the default 1; any other value is used as is, so the
                ' closing matches that opening.
                varSeq = vRWa_9("SequenciaCaixa").ToString * 1
            End If
        End If
        ' The new row is added to the same table so it has the pagamentos columns and the adapter
        ' saves it.
        vRWa_9 = RSa_9.NewRow
        RSa_9.Rows.Add(vRWa_9)
        Dim varID_Chave As String
        Dim rdm3 As New Random
        ' Key is yyMMdd, then HHmmss, then the milliseconds (one to three digits) and a random
        ' number from 0 to 998, so its length varies.
        varID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & rdm3.Next(0, 999)
        vRWa_9.Item("Id_Chave") = varID_Chave
        vRWa_9.Item("Cabin_Loja") = varVG_Empresa.CodigoLoja
        vRWa_9.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        vRWa_9.Item("Id_Referencia") = "" 'Zerar o número da locação, ao duplicar um PAGAMENTO.
        vRWa_9.Item("CodigoLoja") = varVG_Empresa.CodigoLoja
        vRWa_9.Item("Caixa") = lblCaixaCod.Text
        vRWa_9.Item("TipoES") = "E"
        vRWa_9.Item("OrigemPagamento") = "Encerramento"
        vRWa_9.Item("DataIND") = Format(cmdDate.Value, "yyyyMMdd")
        vRWa_9.Item("SequenciaCaixa") = varSeq
        vRWa_9.Item("HoraTXT") = Format(TimeOfDay, "HH:mm:ss")
        vRWa_9.Item("CodigoPagamento") = "Din"
        vRWa_9.Item("DescricaoPagamento") = "Dinheiro"
        vRWa_9.Item("Complemento") = "* Encerramento *"
        If Not IsNumeric(txtAbertura.Text) Then txtAbertura.Text = "0"
        ' The closing entry is a marker in cash with a zero value; the amount counted is posted
        ' separately by cmdQuebra_Click.
        vRWa_9.Item("Valor") = "0"
        ADODBa_cb_9.GetUpdateCommand()
        ADODBa_9.Update(RSa_9)

        ' Must run after Update so the key is registered only once the row is saved.
        BD_Id_Chave("pagamentos", varID_Chave) 'Incrementa++ o número chave na BD_VGS.

        Processa_Caixa()

    End Sub

    Private Sub txtSequencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSequencia.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Ao trocar o campo sequencia, iria perder o valor atual do pagamento.
            Dim tempCboPagto As String = cboPgtos.Text
            Processa_Caixa()
            If tab1.SelectedIndex = 1 Then 'Se estiver no detalhamento.
                cboPgtos.Text = tempCboPagto
                If cboPgtos.SelectedIndex = -1 Then
                    ' If the restored text is not in the list, the first payment type is chosen
                    ' instead.
                    cboPgtos.SelectedIndex = 0
                End If
            End If
            'FIM.
        End If
    End Sub

    Private Sub chkSequencia_CheckedChanged(sender As Object, e As EventArgs) Handles chkSequencia.CheckedChanged
        Processa_Caixa()
        tab1.SelectedIndex = 0
        ' While filtering by sequence the date picker is disabled and its label greyed out.
        If chkSequencia.Checked = True Then
            Me.Label1.ForeColor = Color.LightGray
            cmdDate.Enabled = False
        Else
            Me.Label1.ForeColor = Label3.ForeColor
            cmdDate.Enabled = True
        End If

    End Sub

    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged
        ' Any change to the start or end date reloads the detail grid.
        Preenche_Grd_Detalhamento()
    End Sub

    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        Preenche_Grd_Detalhamento()
    End Sub

    Private Sub txtPeso_LostFocus(sender As Object, e As EventArgs) Handles txtPeso.LostFocus
        If IsNumeric(txtPeso.Text) = True Then
            ' Numbers are kept to four decimals; anything else becomes zero, written with a comma
            ' decimal.
            txtPeso.Text = Format(CDbl(txtPeso.Text) * 1, "0.0000")
        Else
            txtPeso.Text = "0,0000"
        End If
    End Sub

    Private Sub txtDolar_LostFocus(sender As Object, e As EventArgs) Handles txtDolar.LostFocus
        txtDolar.Text = FormatMoeda(txtDolar.Text, "") 'Atribui a moeda padrão do Windows a um valor 99.900,00 no formato R$99.900,00 ou US$99.900,00 etc.
    End Sub
    Private Sub cmdAbrir_Click(sender As Object, e As EventArgs) Handles cmdAbrir.Click
        If lblCaixaDestino.Text = "" Then MsgBox("Selecione o caixa origem do valor de abertura.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        If InStr(lblCaixaDestino.Text, "PDV - Atendimento") Then MsgBox("O caixa de origem não pode ser um PDV - Atendimento.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        ' A non-numeric opening amount is treated as zero.
        If Not IsNumeric(txtAbertura.Text) Then txtAbertura.Text = "0"
        Dim varValor As Double = CDbl(txtAbertura.Text)

        ' Disabled during the two writes so a double click cannot insert a second opening.
        sender.Enabled = False

        ' A abertura inicia a sequência seguinte à da última abertura deste caixa.
        Dim ADODBa As New MySqlDataAdapter("Select * from pagamentos Where OrigemPagamento = 'Abertura' and Caixa = @Caixa Order by Id Desc limit 1;", ADOCom)
        ADODBa.SelectCommand.Parameters.AddWithValue("@Caixa", lblCaixaCod.Text)
        Dim RSa As New DataTable
        Dim ADODBa_cb As New MySqlCommandBuilder(ADODBa)
        ADODBa.Fill(RSa)
        Dim varSeq As Integer = 1
        If RSa.Rows.Count > 0 Then
            If IsNumeric(RSa.Rows(0)("SequenciaCaixa").ToString) Then varSeq = CInt(RSa.Rows(0)("SequenciaCaixa")) + 1
        End If
        Dim vRWa As DataRow = RSa.NewRow
        RSa.Rows.Add(vRWa)
        Dim rdm As New Random
        Dim varID_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & rdm.Next(0, 999)
        vRWa.Item("Id_Chave") = varID_Chave
        vRWa.Item("Cabin_Loja") = varVG_Empresa.CodigoLoja
        vRWa.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        vRWa.Item("Id_Referencia") = ""
        vRWa.Item("CodigoLoja") = varVG_Empresa.CodigoLoja
        vRWa.Item("Caixa") = lblCaixaCod.Text
        vRWa.Item("TipoES") = "E"
        vRWa.Item("OrigemPagamento") = "Abertura"
        vRWa.Item("DataIND") = Format(cmdDate.Value, "yyyyMMdd")
        vRWa.Item("SequenciaCaixa") = varSeq
        vRWa.Item("HoraTXT") = Format(TimeOfDay, "HH:mm:ss")
        vRWa.Item("CodigoPagamento") = "Din"
        vRWa.Item("DescricaoPagamento") = "Dinheiro"
        vRWa.Item("Complemento") = "* Abertura *"
        ' The opening row stores the amount typed in txtAbertura as its value.
        vRWa.Item("Valor") = varValor
        ADODBa_cb.GetUpdateCommand()
        ADODBa.Update(RSa)
        BD_Id_Chave("pagamentos", varID_Chave)

        ' O troco inicial sai do caixa origem.
        If varValor > 0 Then
            BancoDados.Caixa_Demonstrativo("FD", Date.Now, lblCodCaixaDest.Text, "S", "", "", "",
                                           "Abertura do Caixa : " + lblCaixaDescricao.Text, varValor * -1, "TS", "", "")
        End If

        sender.Enabled = True
        ' Reloads the totals so the new opening appears on screen.
        Processa_Caixa()
    End Sub

    ''' <summary>
    ''' Fechamento do dia: grava a diferença entre o valor contado e o esperado como Quebra
    ''' (negativa) ou Sobra, em dinheiro, no caixa do dia.
    ''' </summary>
    Private Sub cmdQuebra_Click(sender As Object, e As EventArgs) Handles cmdQuebra.Click
        ' lblDiferenca is only filled by txtValorContado_TextChanged, so no count means nothing to
        ' post.
        If Not IsNumeric(lblDiferenca.Text) Then
            MsgBox("Informe o valor contado.", MsgBoxStyle.Information, "Aviso")
            txtValorContado.Select() : Exit Sub
        End If
        Dim varDiferenca As Double = CDbl(lblDiferenca.Text)
        ' A negative difference is posted as a Quebra exit ("S") and zero or more as a Sobra entry
        ' ("E"); e.g. -12.50 posts Quebra, S and "-12.50".
        Dim varOrigem As String = IIf(varDiferenca < 0, "Quebra", "Sobra")
        BancoDados.Caixa_Diario("", lblCaixaCod.Text, IIf(varDiferenca < 0, "S", "E"), "Din", "",
                                Trim(varOrigem & " " & txtObsQuebra.Text), Format(varDiferenca, "0.00"), "",
                                "Dinheiro", varOrigem, cmdDate.Value, "")
        ' The same origin, register and amount are written to the log along with the note.
        Grava_Log_M("Caixa", varOrigem, lblCaixaCod.Text, varOrigem & " de caixa : " & Format(varDiferenca, "0.00") & " " & txtObsQuebra.Text)
        ' Clearing the count also blanks lblDiferenca through its TextChanged handler, so the same
        ' difference cannot be posted twice without a new count.
        txtValorContado.Text = "" : txtObsQuebra.Text = ""
        Processa_Caixa()
    End Sub

    Private Sub cmdCotacao_Click(sender As Object, e As EventArgs) Handles cmdCotacao.Click
        ' Saves the exchange rates through Grava_Cotacoes.
        Grava_Cotacoes()
    End Sub
End Class
