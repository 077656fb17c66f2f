Imports MySql.Data.MySqlClient

Partial Public Class f_ContasR_Mensais
    Inherits System.Windows.Forms.Form

    Private Sub grdGMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles grdGMensal.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' vbDefaultButton2 makes No the default answer.
            Dim Resposta As MsgBoxResult = MsgBox("Confirma a exclusão desta conta ?", vbDefaultButton2 + vbQuestion + MsgBoxStyle.YesNo, "Confirmação de exclusão")
            If Resposta = MsgBoxResult.No Then Exit Sub

            ' Only rows with an Id are deleted. The grid is reloaded either way.
            If sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString <> "" Then
                Dim Comando As String = "Delete from contas_mensalrp Where id = '" & sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString & "'"
                BancoDados.Comando_SQL(Comando, False)
            End If

            cmdPesquisa.PerformClick()
        End If
    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        tab1.SelectedIndex = 2
    End Sub

    Private Sub cmdCancelar_Click_1(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        txtClienteInc.Text = ""
        lblClienteInc.Text = ""
        txtVencDia.Text = ""
        txtValorInc.Text = ""
        txtPContas.Text = ""
        lblPlanoContas.Text = ""

        tab1.SelectedIndex = 0
    End Sub

    Private Sub cmdFiltros_Click(sender As Object, e As EventArgs) Handles cmdFiltros.Click
        ' This toggles between the first two tabs, and returning to the first reruns the search.
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
        Else
            tab1.SelectedIndex = 0
            cmdPesquisa.PerformClick()
        End If
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' This query is used only for the table's column layout; the new row below is built only
        ' in the Else branch, when it returns no rows.
        Dim Comando_SQL As String = "Select * from contas_mensalrp Where Id = 'Novo';"
        Dim ADODB As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando_SQL, BancoDados.ADOCom)
        Dim Dt As New DataTable
        Dim DtCommandBuilder As New MySqlCommandBuilder(ADODB)
        ADODB.Fill(Dt)

        Dim valRandomCod As New Random
        ' The key is yyMMdd, HHmmss, the unpadded millisecond and a random 0 to 998. For example,
        ' 14:05:09 with millisecond 7 and random 42 ends in "140509742", so key length varies.
        Dim Id_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & valRandomCod.Next(0, 999)

        Dim Row As DataRow

        If Dt.Rows.Count > 0 Then
        Else
            Row = Dt.NewRow
            Dt.Rows.Add(Row)

            Row("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        End If

        ' The key is computed again here, and this value, not the one from above, is the one
        ' stored and passed on.
        Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & valRandomCod.Next(0, 999)

        Row("Id_Chave") = Id_Chave
        Row("Empresa") = BancoDados.varVG_Empresa.CodigoLoja
        Row("CodigoParticipante") = txtClienteInc.Text
        Row("TipoRP") = "R"

        Row("VencimentoDia") = txtVencDia.Text
        ' CDbl parses with the current culture and throws on an empty or non-numeric amount,
        ' before anything is saved.
        Row("ValorIndividual") = CDbl(txtValorInc.Text) * 1

        ' The account and cost center are stored only when their description label is filled.
        If lblPlanoContas.Text <> "" Then Row("CPlanoContas") = txtPContas.Text
        If lblCentroCusto.Text <> "" Then Row("CCentroCusto") = txtCCusto.Text

        ' The command builder generates the INSERT for the added row, and Update sends it.
        DtCommandBuilder.GetUpdateCommand()
        ADODB.Update(Dt)

        ' This runs after the insert, with the same key written to Id_Chave.
        BancoDados.BD_Id_Chave("contas_mensalrp", Id_Chave)

        cmdCancelar.PerformClick()
    End Sub

    Private Sub cmdConsCliente_Click(sender As Object, e As EventArgs) Handles cmdConsCliente.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "contasmensais"
        f_Clientes_Find.Select()
    End Sub

    Private Sub grdGMensal_MouseUp(sender As Object, e As MouseEventArgs) Handles grdGMensal.MouseUp
        If sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString <> "" Then
            ' EndEdit commits the checkbox click, so the total below sees the new state.
            sender.EndEdit()
        End If
        Calcula_Selecionadas()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        Dim Resposta As MsgBoxResult = MsgBox("Confirma a exclusão das mensalidades das contas marcadas ?", vbDefaultButton2 + vbQuestion + MsgBoxStyle.YesNo, "Exclusão")
        If Resposta = MsgBoxResult.No Then Exit Sub

        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            ' This relies on the "True"/"False" text converting implicitly to Boolean.
            If grdGMensal.Rows(X).Cells("Seleciona").FormattedValue.ToString Then
                Dim Id_Chave As String = grdGMensal.Rows(X).Cells("ID").FormattedValue
                Dim LogDetalhes As String = " Vc." & grdGMensal.Rows(X).Cells("Vencimento").FormattedValue
                LogDetalhes += " " & grdGMensal.Rows(X).Cells("Valor").FormattedValue
                LogDetalhes += " -> " & grdGMensal.Rows(X).Cells("Cliente").FormattedValue
                ' The log entry is written before each row's delete, using the row's Id as its
                ' key.
                BancoDados.Grava_Log_M("Mensalidades", "Exclusão", Id_Chave, "Exc. de mensalidade : " & LogDetalhes)

                Dim Comando As String = " Delete from contas_mensalrp where id = '" & Id_Chave & "'"
                BancoDados.Comando_SQL(Comando, False)
            End If
        Next

        ' The grid is reloaded once, after all marked rows are processed.
        cmdPesquisa.PerformClick()
    End Sub

    Private Sub cmdMesAnoINI_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAnoINI.ValueChanged
        ' This snaps the date to the first of the month at midnight. Setting an equal value raises
        ' no further change, so this does not loop.
        sender.Value = sender.Value.Year & "-" & sender.Value.Month & "-01"
    End Sub

    Private Sub cmdMesAnoFIM_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAnoFIM.ValueChanged
        sender.Value = sender.Value.Year & "-" & sender.Value.Month & "-01"
    End Sub

    Public Sub Procura_PContaF()
        lblPContasF.Text = ""

        If txtPCF.Text <> "" Then
            txtPCF.Text = AFuncoes.PNFormataSubGrupo(txtPCF.Text)

            ' Codes starting with "003" are refused here, and the description stays empty.
            If AFuncoes.LeftPN(txtPCF.Text, 3) = "003" Then
                MsgBox("Este plano de contas não é compatível com contas a receber.", vbInformation, "Aviso")
                Exit Sub
            End If

            Dim Comando_SQL As String = "Select * from caixa_planocontas Where Codigo like @Codigo;"
            Dim ADODB As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando_SQL, BancoDados.ADOCom)
            ' This is a prefix match, and with several matches the first row returned gives the
            ' description.
            ADODB.SelectCommand.Parameters.AddWithValue("@Codigo", txtPCF.Text & "%")
            Dim Dt As New DataTable
            ADODB.Fill(Dt)
            If Dt.Rows.Count > 0 Then
                lblPContasF.Text = Dt.Rows(0).Item("Descricao").ToString()
            End If
        End If
    End Sub

    Private Sub txtPCF_LostFocus(sender As Object, e As EventArgs) Handles txtPCF.LostFocus
        Procura_PContaF()
    End Sub

    Private Function Incluir_Cliente_ASAAS() As Boolean
        Dim Resultado As Boolean

        Return Resultado
    End Function

    Private Sub grdGMensal_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdGMensal.CellContentClick
        Dim Codigo As String = sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").Value.ToString

        txtCliente.Text = Codigo
        Procura_Cliente()
    End Sub

    Private Sub Calcula_Selecionadas()
        Dim SomaContas As Double = 0
        LblContasSelecionadas.Text = "0"

        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            If grdGMensal.Rows(X).Cells("Seleciona").FormattedValue.ToString Then
                ' The count is kept in the label text and read back on each match.
                LblContasSelecionadas.Text = CDbl(LblContasSelecionadas.Text) * 1 + 1

                SomaContas += CDbl(grdGMensal.Rows(X).Cells("Valor").FormattedValue.ToString)
            End If
        Next

        LblContasSelecionadas.Text = LblContasSelecionadas.Text & " contas,  R$ " & AFuncoes.FormatMoeda(SomaContas, "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Incluir_Cliente_ASAAS()
    End Sub

End Class
