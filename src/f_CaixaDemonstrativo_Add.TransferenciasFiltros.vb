' Runs the cash statement form's secondary actions: moving an amount between two cash boxes,
' deleting statement entries, turning typed codes into descriptions, building the
' chart-of-accounts tree and reading a semicolon-separated bank file. The lookup routines fill
' description labels, and the transfer confirmation treats a cash box as chosen only when its
' label is filled. A transfer makes two Caixa_Demonstrativo calls that share one key from
' GeraBigKey. Deletion removes transfer entries by their shared reference and other entries by Id.
' Several buttons move tab1 between its pages by index, with 0 as the statement page.
Partial Public Class f_CaixaDemonstrativo_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the classification rules for the bank named in cboBancos, then reads the file named in
    ''' LblArquivo one record at a time and picks an account code for each record from its direction
    ''' and those rules.
    ''' </summary>
    Private Sub Importa_CaixaFed()

        Dim varCom As String
        varCom = "Select * from caixas_impbco Where Banco = @Banco;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Banco", cboBancos.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        ' Leitura do arquivo
        Dim varTipo As String
        ' Gathers the file line numbers of malformed records, each preceded by a space, for the
        ' message shown at the end.
        Dim varLinhasInvalidas As String = ""
        Using reader As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(LblArquivo.Text)
        reader.TextFieldType = FileIO.FieldType.Delimited
        reader.Delimiters = New String() {";"}
        ' Quoted fields may contain the delimiter. A record with broken quoting raises
        ' MalformedLineException, which the Catch below records so that reading goes on with the
        ' next record.
        reader.HasFieldsEnclosedInQuotes = True
        Dim currentRow As String()
        While Not reader.EndOfData
            Try
                currentRow = reader.ReadFields()
                ' campos disponiveis :

                ' 0 Conta
                ' 1 Data
                ' 2 Descricao
                ' 3 Detalhes
                ' 4 Valor
                ' 5 TipoMov

                Dim varDoc As String
                Dim varDadosCred As String
                Dim varDadosDeb As String
                Dim varDataLanc As String
                Dim varValor As Double
                Dim varDescr As String
                Dim varPC As String


                For Each currentField As String In currentRow
                Next

                ' primeira linha de titulo 
                If currentRow(0) = "Conta" Then Continue While

                ' The header record, whose first field is "Conta", has been skipped by this point.
                ' Field 3, listed above as Detalhes, is the text that the rule tags are searched
                ' in.
                varDoc = currentRow(2)
                varDadosCred = ""
                varDadosDeb = ""
                varDataLanc = currentRow(3)
                ' Dots become commas before CDbl, so the result depends on a culture whose decimal
                ' separator is the comma. In such a culture "150.25" becomes "150,25" and reads as
                ' 150.25.
                varValor = CDbl(currentRow(4).Replace(".", ","))
                varDescr = currentRow(1) + currentRow(2) + currentRow(3) + currentRow(4)
                ' The defaults are code 004.90 with direction E for credit records. A "D" in field
                ' 5 switches them to 003.90 and S. The grid treats these same two codes as
                ' deletable manual entries.
                varPC = "004.90"
                varTipo = "E"

                If currentRow(5) = "D" Then
                    varPC = "003.90"
                    varTipo = "S"
                End If
                ' buscar plano contas
                For i = 0 To varDt.Rows.Count - 1
                    ' The first rule with the same direction whose Tag occurs anywhere in the
                    ' details text wins. For example, a Tag "TARIFA" matches "TARIFA BANCARIA".
                    ' InStr returns a position, so any non-zero result counts as True. Rule order
                    ' is whatever the query returns, because it has no ORDER BY.
                    If varDt.Rows(i).Item("TipoES").ToString = varTipo Then
                        If InStr(varDataLanc, varDt.Rows(i).Item("Tag").ToString) Then
                            varPC = varDt.Rows(i).Item("CodigoPC").ToString
                            Exit For
                        End If
                    End If
                Next

            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                varLinhasInvalidas &= " " & ex.LineNumber
                Debugger.Break()
            End Try
        End While
        End Using

        ' Lists the malformed record numbers if there were any. Otherwise it confirms that the
        ' read finished.
        If varLinhasInvalidas <> "" Then
            MsgBox("Linhas inválidas não importadas:" & varLinhasInvalidas, MsgBoxStyle.Exclamation, "Aviso")
        Else
            MsgBox("OK")
        End If


    End Sub

    ''' <summary>
    ''' A double click on this label goes straight to page 2 of tab1.
    ''' </summary>
    Private Sub Label3_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Label3.DoubleClick

        tab1.SelectedIndex = 2


    End Sub

    Private Sub cmdCaixaFindDest_Click(sender As System.Object, e As System.EventArgs) Handles cmdCaixaFindDest.Click

        ' The search form is shown first and then given "Caixa-DC-Dest" in varTela, which is how
        ' this request differs from the origin request below.
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "Caixa-DC-Dest"
        f_Caixas_Find.Select()

    End Sub

    Private Sub cmdFindCxOrig_Click(sender As System.Object, e As System.EventArgs) Handles cmdFindCxOrig.Click

        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "Caixa-DC-Orig"
        f_Caixas_Find.Select()


    End Sub

    ''' <summary>
    ''' Pads the origin code to three digits and shows the cash box description with its type in
    ''' parentheses. For example, "7" becomes "007". The label stays blank when the code is empty or
    ''' not found, and cmdConfirmaTransf_Click reads a blank label as no origin chosen.
    ''' </summary>
    Sub Procura_CaixaOrigem()

        Dim varCom As String
        lblCaixaOrigem.Text = ""
        If lblCodCaixaOrig.Text = "" Then Exit Sub
        lblCodCaixaOrig.Text = Format(CDbl(lblCodCaixaOrig.Text * 1), "000")

        varCom = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCodCaixaOrig.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        If varDt.Rows.Count > 0 Then
            lblCaixaOrigem.Text = varDt.Rows(0).Item("Descricao").ToString & "  (" & varDt.Rows(0).Item("TipoCaixa").ToString & ")"
        End If

    End Sub

    ''' <summary>
    ''' Does the same as Procura_CaixaOrigem for the destination code and label.
    ''' </summary>
    Sub Procura_CaixaDest()

        Dim varCom As String
        lblCaixaDestino.Text = ""
        If lblCodCaixaDest.Text = "" Then Exit Sub
        lblCodCaixaDest.Text = Format(CDbl(lblCodCaixaDest.Text * 1), "000")

        varCom = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCodCaixaDest.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        If varDt.Rows.Count > 0 Then
            lblCaixaDestino.Text = varDt.Rows(0).Item("Descricao").ToString & "  (" & varDt.Rows(0).Item("TipoCaixa").ToString & ")"
        End If


    End Sub

    ''' <summary>
    ''' Checks run in order: the value must be numeric, both labels must be filled, the labels must
    ''' differ, and neither box may be a "PDV - Atendimento". The first check that fails stops the
    ''' transfer.
    ''' </summary>
    Private Sub cmdConfirmaTransf_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfirmaTransf.Click

        If IsNumeric(txtValorTransf.Text) = False Then
            MsgBox("Necessário um valor.", MsgBoxStyle.Information, "Aviso")
            txtValorTransf.Select()
            Exit Sub
        End If

        If lblCaixaOrigem.Text = "" Then
            MsgBox("Selecione um caixa origem.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        If lblCaixaDestino.Text = "" Then
            MsgBox("Selecione um caixa destino.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' The description labels are compared, not the codes, so two different boxes with the same
        ' description and type are also refused.
        If lblCaixaOrigem.Text = lblCaixaDestino.Text Then
            MsgBox("Caixas origem e destino não podem ser iguais.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' Each label ends with the type in parentheses, so this substring test matches the text in
        ' either the description or the type.
        If InStr(lblCaixaOrigem.Text, "PDV - Atendimento") <> 0 Or InStr(lblCaixaDestino.Text, "PDV - Atendimento") <> 0 Then
            MsgBox("O caixa de origem ou destino não pode ser um PDV - Atendimento." & vbNewLine & "Para esta função utilize a tela fechamento diário de caixa.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' gerar chave para lançamentos simultaneos
        Dim varBig As String
        ' The same key goes to both calls below, which ties the entry and the exit of one transfer
        ' together.
        varBig = GeraBigKey(False)

        ' The button stays disabled while both entries are written and comes back only after the
        ' fields are cleared.
        cmdConfirmaTransf.Enabled = False

        ' The destination gets an entry (E, code LE) whose text names the origin. The next call
        ' records the matching exit (S, code LS) on the origin, naming the destination. Both calls
        ' use the same date and value text.
        Caixa_Demonstrativo(varBig, cmdDataTransf.SelectionRange.Start.Date, lblCodCaixaDest.Text, "E", "", "", "", "Transferência do Caixa : " & lblCaixaOrigem.Text & " " & txtComplemento.Text, txtValorTransf.Text, "LE", "", "")

        Caixa_Demonstrativo(varBig, cmdDataTransf.SelectionRange.Start.Date, lblCodCaixaOrig.Text, "S", "", "", "", "Transferência do Caixa : " & lblCaixaDestino.Text & " " & txtComplemento.Text, txtValorTransf.Text, "LS", "", "")

        ' Clearing the labels forces a new lookup before the next transfer. The code fields
        ' lblCodCaixaOrig and lblCodCaixaDest keep their values.
        lblCaixaOrigem.Text = ""
        lblCaixaDestino.Text = ""
        txtComplemento.Text = ""
        txtValorTransf.Text = ""
        cmdConfirmaTransf.Enabled = True


    End Sub

    ''' <summary>
    ''' Switches between page 3 and the statement page, and shows the print button only on the
    ''' statement page.
    ''' </summary>
    Private Sub cmdTransferencias_Click(sender As System.Object, e As System.EventArgs) Handles cmdTransferencias.Click

        If tab1.SelectedIndex = 3 Then
            tab1.SelectedIndex = 0
            cmdImprimir.Visible = True
        Else
            tab1.SelectedIndex = 3
            cmdImprimir.Visible = False
        End If


    End Sub

    Private Sub cmdDetalhar_Click(sender As System.Object, e As System.EventArgs) Handles cmdDetalhar.Click

        tab1.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Discards the transfer being entered and returns to the statement page.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat1.Click

        lblCaixaOrigem.Text = ""
        lblCaixaDestino.Text = ""
        txtComplemento.Text = ""
        txtValorTransf.Text = ""


        tab1.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Deletes the current grid row after a confirmation whose default button is No, then reloads
    ''' the statement through Processa_Caixa.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcluir.Click

        Dim varResp As Microsoft.VisualBasic.MsgBoxResult
        varResp = MsgBox("Confirma a exclusão do lançamento selecionado ?", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2, "Confirmação de Exclusão")
        If varResp = vbNo Then Exit Sub

        Dim varPCC As String
        varPCC = grdDCaixa.Rows(grdDCaixa.CurrentRow.Index).Cells("CodPC").FormattedValue.ToString

        ' Transfer halves (LE/LS) are deleted by IdReferencia, which removes every row carrying
        ' that reference, so both sides of a transfer go together. Any other entry is deleted by
        ' its own Id.
        If varPCC = "LE" Or varPCC = "LS" Then
            Dim var_ID_Ref As String
            var_ID_Ref = grdDCaixa.Rows(grdDCaixa.CurrentRow.Index).Cells("IdReferencia").FormattedValue.ToString
            Comando_SQL("Delete from Caixa_Demonstrativo Where Id_referencia = '" & var_ID_Ref & "' ", False)
            Processa_Caixa()

        Else

            Dim varID As String
            varID = grdDCaixa.Rows(grdDCaixa.CurrentRow.Index).Cells("Id").FormattedValue.ToString
            Comando_SQL("Delete from Caixa_Demonstrativo Where Id = '" & varID & "' ", False)
            Processa_Caixa()
        End If

    End Sub

    ''' <summary>
    ''' A press on the column header (row index -1) starts a sort. The flag makes SelectionChanged
    ''' ignore the selection changes the sort causes.
    ''' </summary>
    Private Sub grdDCaixa_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdDCaixa.CellMouseDown
        If e.RowIndex = -1 Then
            varSorting = True
        End If
    End Sub

    Private Sub grdDCaixa_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdDCaixa.SelectionChanged

        ' While the flag is set, the delete button keeps its current state.
        If varSorting = True Then Exit Sub

        cmdExcluir.Visible = False
        Try

            Dim varPCC As String
            Dim varPART As String
            Dim varIDREF As String
            ' sender is read late-bound as the grid. If there is no current row, the exception
            ' lands in the empty Catch and the button stays hidden.
            varPCC = sender.Rows(sender.CurrentRow.Index).Cells("CodPC").FormattedValue.ToString
            varPART = sender.Rows(sender.CurrentRow.Index).Cells("Participante").FormattedValue.ToString
            varIDREF = sender.Rows(sender.CurrentRow.Index).Cells("IdReferencia").FormattedValue.ToString

            ' Delete is offered only for 003.90 or 004.90 entries with no participant, or for
            ' LE/LS entries that carry a reference.
            If varPART = "" And (varPCC = "003.90" Or varPCC = "004.90") Then
                cmdExcluir.Visible = True
            Else
                cmdExcluir.Visible = False
            End If

            If (varPCC = "LE" Or varPCC = "LS") And varIDREF <> "" Then
                cmdExcluir.Visible = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdPCFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdPCFind.Click
        f_Caixa_PC_Find.varTela = "DemCaixa"
        f_Caixa_PC_Find.lblGrupoContas.Text = ""
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()

    End Sub

    ''' <summary>
    ''' Both Enter and leaving the field run the lookup, so pressing Enter and then tabbing away
    ''' queries twice.
    ''' </summary>
    Private Sub txtPContas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPContas.KeyDown

        If e.KeyCode = Keys.Enter Then
            Procura_PConta()
        End If

    End Sub

    Private Sub txtPContas_LostFocus(sender As Object, e As System.EventArgs) Handles txtPContas.LostFocus

        Procura_PConta()

    End Sub

    ''' <summary>
    ''' The root codes 003 and 004 get fixed labels without a query. Other numeric input is
    ''' formatted by PNFormataSubGrupo before it is looked up, and the label stays blank when
    ''' nothing matches.
    ''' </summary>
    Sub Procura_PConta()
        Dim varCom As String

        lblPlanoContas.Text = ""
        If txtPContas.Text = "" Then Exit Sub

        If txtPContas.Text = "003" Then
            lblPlanoContas.Text = "Despesas"
            Exit Sub
        End If

        If txtPContas.Text = "004" Then
            lblPlanoContas.Text = "Receitas"
            Exit Sub
        End If

        If IsNumeric(txtPContas.Text) Then txtPContas.Text = PNFormataSubGrupo(txtPContas.Text)

        varCom = "Select * from caixa_planocontas Where Codigo = @Codigo;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Codigo", txtPContas.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        If varDt.Rows.Count > 0 Then
            lblPlanoContas.Text = varDt.Rows(0).Item("Descricao").ToString
        End If

    End Sub

    Private Sub txtCCusto_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCCusto.KeyDown

        If e.KeyCode = Keys.Enter Then
            Procura_CCusto()
        End If

    End Sub

    Private Sub txtCCusto_LostFocus(sender As Object, e As System.EventArgs) Handles txtCCusto.LostFocus

        Procura_CCusto()

    End Sub

    ''' <summary>
    ''' Looks up a cost centre like Procura_PConta does, and also copies the formatted code and its
    ''' description into the second pair of fields.
    ''' </summary>
    Sub Procura_CCusto()
        Dim varCom As String
        lblCentroCusto.Text = ""
        If txtCCusto.Text = "" Then Exit Sub
        If IsNumeric(txtCCusto.Text) Then txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        txtCCusto2.Text = txtCCusto.Text

        varCom = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        If varDt.Rows.Count > 0 Then
            lblCentroCusto.Text = varDt.Rows(0).Item("Descricao").ToString
            lblCentroCusto2.Text = varDt.Rows(0).Item("Descricao").ToString
        End If

    End Sub

    Private Sub cmdFiltros_Click(sender As System.Object, e As System.EventArgs) Handles cmdFiltros.Click

        tab1.SelectedIndex = 4

    End Sub

    ''' <summary>
    ''' Runs Procura_Caixa before Processa_Caixa to refresh the statement with the current filters,
    ''' then shows page 0.
    ''' </summary>
    Private Sub cmdAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAtualizar.Click

        Procura_Caixa()
        Processa_Caixa()
        tab1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Clears the account filter code and its description.
    ''' </summary>
    Private Sub PN_BotaoFlat2_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat2.Click


        txtPContas.Text = ""
        lblPlanoContas.Text = ""

    End Sub

    ''' <summary>
    ''' Switches between the group page (5) and the statement page. Opening the group page rebuilds
    ''' the tree and the summary first. The button is disabled while this runs.
    ''' </summary>
    Private Sub cmdGrupos_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrupos.Click

        cmdGrupos.Enabled = False
        If tab1.SelectedIndex = 5 Then
            tab1.SelectedIndex = 0
            cmdImprimir.Visible = True
        Else

            cmdImprimir.Visible = False
            Procura_PC()
            Processa_Resumo()
            tab1.SelectedIndex = 5


        End If

        ' Leaves only the two root groups expanded. If a root is missing, Find returns an empty
        ' array, x(0) throws, and the empty Catch skips the rest.
        Try
            tvGrupo.CollapseAll()

            Dim x As TreeNode()
            x = tvGrupo.Nodes.Find("004", True)
            tvGrupo.SelectedNode = x(0)
            tvGrupo.SelectedNode.Expand()

            x = tvGrupo.Nodes.Find("003", True)
            tvGrupo.SelectedNode = x(0)
            tvGrupo.SelectedNode.Expand()
        Catch ex As Exception
        End Try
        cmdGrupos.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds the chart-of-accounts tree under the roots 004 (Receitas, green) and 003 (Despesas,
    ''' red). Each code is attached to the parent taken from its own text.
    ''' </summary>
    Sub Procura_PC()

        tvGrupo.Nodes.Clear()

        tvGrupo.Nodes.Add("004", "Receitas")
        tvGrupo.Nodes.Add("003", "Despesas")


        Dim x As TreeNode()
        x = tvGrupo.Nodes.Find("004", True)
        tvGrupo.SelectedNode = x(0)
        tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
        tvGrupo.SelectedNode.ForeColor = Color.DarkGreen

        x = tvGrupo.Nodes.Find("003", True)
        tvGrupo.SelectedNode = x(0)
        tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
        tvGrupo.SelectedNode.ForeColor = Color.Firebrick

        Dim varFiltroGrupo As String = ""

        Dim varCom As String
        ' Internal codes such as GP, TE, LE, LS and TS are left out. varFiltroGrupo is empty here,
        ' so nothing more is filtered. Ordering by Codigo places a parent before its children.
        varCom = "Select * from caixa_planocontas Where Codigo <> 'GP' and Codigo <> 'TE' and Codigo <> 'LE' and Codigo <> 'LS' and Codigo <> 'TE' and Codigo <> 'TS' " & varFiltroGrupo & " order by Codigo;"
        Dim varDa As New MySql.Data.MySqlClient.MySqlDataAdapter(varCom, ADOCom)
        Dim varDt As New DataTable
        varDa.Fill(varDt)

        Dim varGrupoPai As String

        For i = 0 To varDt.Rows.Count - 1
            varGrupoPai = varDt.Rows(i).Item("Codigo").ToString

            ' The parent code is found by dropping the last three characters and then any trailing
            ' dot. For example, "004.01" becomes "004", and "004.01.001" becomes "004.01." and
            ' then "004.01". A code with no dot maps to "GP".
            If InStr(varGrupoPai, ".") <> 0 Then
                varGrupoPai = Mid(varGrupoPai, 1, Len(varGrupoPai) - 3)
            Else
                varGrupoPai = "GP"
            End If

            If RigthPN(varGrupoPai, 1) = "." Then
                varGrupoPai = Mid(varGrupoPai, 1, Len(varGrupoPai) - 1)
            End If

            ' Find searches the whole tree by key, so the parent node must already be there. The
            ' ordering of the query provides that.
            x = tvGrupo.Nodes.Find(varGrupoPai, True)
            tvGrupo.SelectedNode = x(0)
            tvGrupo.SelectedNode.Nodes.Add(varDt.Rows(i).Item("Codigo").ToString, varDt.Rows(i).Item("Descricao").ToString)

            x = tvGrupo.Nodes.Find(varDt.Rows(i).Item("Codigo").ToString, True)
            tvGrupo.SelectedNode = x(0)

            ' Children under the 004 prefix are green. All other children are red.
            If LeftPN(varDt.Rows(i).Item("Codigo").ToString, 3) = "004" Then
                tvGrupo.SelectedNode.ForeColor = Color.DarkGreen
            Else
                tvGrupo.SelectedNode.ForeColor = Color.Firebrick
            End If

        Next

        ' From here on, errors are ignored for the rest of the procedure, so a missing root does
        ' not stop the tree from being shown.
        On Error Resume Next
        tvGrupo.CollapseAll()


        x = tvGrupo.Nodes.Find("004", True)
        tvGrupo.SelectedNode = x(0)
        tvGrupo.SelectedNode.Expand()

        x = tvGrupo.Nodes.Find("003", True)
        tvGrupo.SelectedNode = x(0)
        tvGrupo.SelectedNode.Expand()
        tvGrupo.Visible = True

    End Sub

End Class
