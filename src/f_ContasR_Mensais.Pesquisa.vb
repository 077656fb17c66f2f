' Loads recurring monthly receivable entries, joined to their client and to the chart-of-accounts
' description, into grdGMensal with a running total, and writes single-cell edits back to
' contas_mensalrp. The search handler builds a WHERE suffix from the filter controls, fills a
' DataTable, and then copies each row into the grid by column name. The grid's Id column is what
' the edit handler later uses to target the database row, so a row with a blank Id is never
' written.
Imports MySql.Data.MySqlClient

Partial Public Class f_ContasR_Mensais
    Inherits System.Windows.Forms.Form

    Private Sub txtCliente_TextChanged(sender As Object, e As EventArgs) Handles txtCliente.TextChanged
        ' Procura_Cliente runs only once six or more characters are typed, so shorter text
        ' triggers nothing.
        If Len(sender.Text) >= 6 Then
            Procura_Cliente()
            ' Puts the caret back at the end of the text after the lookup, so typing continues
            ' from the end.
            sender.SelectionStart = Len(sender.Text)
        End If
    End Sub

    Private Sub cmdPesquisa_Click(sender As Object, e As EventArgs) Handles cmdPesquisa.Click
        tab1.SelectedIndex = 0

        Dim Pesquisa As New DataTable
        Dim ADO As MySqlDataAdapter

        ' Comando collects fragments appended after the fixed "id <> ''" condition, so each
        ' fragment must begin with "and".
        Dim Comando As String = " "
        Dim ComandoT As String = ""

        ' When checked, a null ativo counts as active. Because of the left join, entries without a
        ' matching client have a null ativo and so appear only in this case.
        If chkAtivo.Checked Then
            Comando += " and (clientes.ativo = '1' or clientes.ativo is null ) "
        Else
            Comando += " and clientes.ativo = '0' "
        End If

        ' This is a prefix match, since @PCF is bound below to txtPCF.Text followed by "%". For
        ' example, "1.02" matches both "1.02" and "1.02.01".
        If lblPContasF.Text <> "" Then
            Comando += " and contas_mensalrp.CPlanoContas like @PCF "
        End If

        ' A non-numeric start or end day leaves that side open. The number is written as a quoted
        ' literal, so "5" gives VencimentoDia >= '5'.
        If IsNumeric(cboVencINI.Text) Then
            Comando += " and contas_mensalrp.VencimentoDia >= '" & CDbl(cboVencINI.Text) * 1 & "' "
        End If
        If IsNumeric(cboVencFIM.Text) Then
            Comando += " and contas_mensalrp.VencimentoDia <= '" & CDbl(cboVencFIM.Text) * 1 & "' "
        End If

        If cboMunicipio.Text <> "" Then
            Comando += " and clientes.Municipio = @Municipio "
        End If

        ComandoT = "select " _
                    & "contas_mensalrp.id, " _
                    & "caixa_planocontas.descricao as dplanocontas, " _
                    & "contas_mensalrp.cplanocontas, " _
                    & "contas_mensalrp.GerarNFSe, " _
                    & "contas_mensalrp.VencimentoDia, " _
                    & "contas_mensalrp.tipodocumento, " _
                    & "contas_mensalrp.CodigoParticipante, " _
                    & "contas_mensalrp.ValorIndividual, " _
                    & "clientes.* from contas_mensalrp " _
                    & " left join clientes on clientes.codigo = contas_mensalrp.CodigoParticipante " _
                    & " left join caixa_planocontas on caixa_planocontas.codigo = contas_mensalrp.cplanocontas " _
                    & " where contas_mensalrp.id <> '' " & Comando & " Order by clientes.nome"

        ' Both parameters are added on every search, even when their fragment is absent from the
        ' query.
        ADO = New MySqlDataAdapter(ComandoT, ADOCom)
        ADO.SelectCommand.Parameters.AddWithValue("@PCF", txtPCF.Text & "%")
        ADO.SelectCommand.Parameters.AddWithValue("@Municipio", cboMunicipio.Text)
        ADO.Fill(Pesquisa)

        ' The grid and the total are reset first, so a new search replaces the old results instead
        ' of appending to them.
        grdGMensal.Rows.Clear()
        LblTotalContas.Text = "0"

        ' Index a addresses both the DataTable row and the grid row just added, which line up
        ' because the grid was cleared first.
        For a As Integer = 0 To Pesquisa.Rows.Count - 1

            grdGMensal.Rows.Add()
            grdGMensal.Rows(a).Cells("Id").Value = Pesquisa.Rows(a)("id").ToString
            grdGMensal.Rows(a).Cells("CodigoCliente").Value = Pesquisa.Rows(a)("CodigoParticipante").ToString
            grdGMensal.Rows(a).Cells("Retido").Value = Pesquisa.Rows(a)("SubstitutoTributario").ToString
            grdGMensal.Rows(a).Cells("Cliente").Value = Pesquisa.Rows(a)("Nome").ToString
            grdGMensal.Rows(a).Cells("Valor").Value = CDbl(Pesquisa.Rows(a)("ValorIndividual").ToString) * 1
            grdGMensal.Rows(a).Cells("Vencimento").Value = Pesquisa.Rows(a)("VencimentoDia").ToString
            ' The checkbox is set only for "1"; any other value leaves the cell unset.
            If Pesquisa.Rows(a)("GerarNFSe").ToString = "1" Then
                grdGMensal.Rows(a).Cells("GeraNFSe").Value = True
            End If

            grdGMensal.Rows(a).Cells("CPF").Value = Pesquisa.Rows(a)("CPF").ToString
            grdGMensal.Rows(a).Cells("CodPC").Value = Pesquisa.Rows(a)("CPlanoContas").ToString
            grdGMensal.Rows(a).Cells("PlanoContas").Value = Pesquisa.Rows(a)("dplanocontas").ToString
            ' The running total lives as text in the label and is parsed again on each pass; for
            ' example, 0 + 150.5 + 49.5 gives 200.
            LblTotalContas.Text = CDbl(LblTotalContas.Text) * 1 + CDbl(Pesquisa.Rows(a)("ValorIndividual").ToString) * 1


        Next

        ' Currency formatting happens only after the loop, so the CDbl calls inside the loop
        ' always read a plain number.
        LblTotalContas.Text = FormatCurrency(LblTotalContas.Text)

    End Sub

    Private Sub grdGMensal_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdGMensal.CellEndEdit
        Dim Campo As Integer

        Campo = e.ColumnIndex

        ' Edits are saved only for rows that carry an Id.
        If sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString <> "" Then

            ' Only these four columns are persisted; edits to any other column are not saved.
            Select Case sender.Columns(Campo).Name
                Case "Vencimento"

                    If Not IsNumeric(sender.Rows(sender.CurrentRow.Index).Cells("Vencimento").FormattedValue.ToString) Then Exit Sub

                    ' Days above 28 are clamped, so 31 becomes 28, and the clamped value is the
                    ' one saved.
                    If CDbl(sender.Rows(sender.CurrentRow.Index).Cells("Vencimento").FormattedValue.ToString) * 1 > 28 Then
                        sender.Rows(sender.CurrentRow.Index).Cells("Vencimento").value = "28"
                    End If

                    Dim VencimentoD As String = sender.Rows(sender.CurrentRow.Index).Cells("Vencimento").FormattedValue.ToString

                    Comando_SQL("Update contas_mensalrp set VencimentoDia = '" & MySqlHelper.EscapeString(VencimentoD) & "' Where id = '" & MySqlHelper.EscapeString(sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString) & "'", False)

                Case "Valor"

                    If Not IsNumeric(sender.Rows(sender.CurrentRow.Index).Cells("Valor").FormattedValue.ToString) Then Exit Sub

                    ' The value is rounded to two decimals and given a dot separator; for example,
                    ' "1234,5" under a comma-decimal culture becomes "1234.50".
                    Dim ValorIndividual As String = Format(CDbl(sender.Rows(sender.CurrentRow.Index).Cells("Valor").FormattedValue.ToString) * 1, "0.00").Replace(",", ".")

                    Comando_SQL("Update contas_mensalrp set ValorIndividual = '" & ValorIndividual & "' Where id = '" & MySqlHelper.EscapeString(sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString) & "'", False)

                    ' The cell is redisplayed as currency only after the plain number has been
                    ' saved.
                    sender.Rows(sender.CurrentRow.Index).Cells("Valor").value = FormatCurrency(CDbl(sender.Rows(sender.CurrentRow.Index).Cells("Valor").FormattedValue.ToString) * 1)

                Case "GeraNFSe"

                    Dim Valor As Integer = 0

                    ' VB compares the string to True by conversion, so a checked cell stores 1 and
                    ' an unchecked one stores 0.
                    If sender.Rows(sender.CurrentRow.Index).Cells("GeraNFSe").FormattedValue.ToString = True Then
                        Valor = 1
                    End If

                    Comando_SQL("Update contas_mensalrp set GerarNFSe = '" & Valor & "' Where id = '" & MySqlHelper.EscapeString(sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString) & "'", False)

                Case "CodPC"

                    ' The code is saved as typed, and the PlanoContas description cell is not
                    ' refreshed here.
                    Dim codPC As String = sender.Rows(sender.CurrentRow.Index).Cells("CodPC").FormattedValue.ToString

                    Comando_SQL("Update contas_mensalrp set CPlanoContas = '" & MySqlHelper.EscapeString(codPC) & "' Where id = '" & MySqlHelper.EscapeString(sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString) & "'", False)

            End Select

        End If

    End Sub

End Class
