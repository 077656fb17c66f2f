' Maintains the monthly receivable fees (contas_mensalrp) of the current company and turns the
' marked ones into receivable accounts in Contas_RP. A grid of fees is refreshed through
' cmdPesquisa after every delete or filter change, and its checkbox column drives the selection
' total, bulk delete and generation. A second tab holds filters and a third the inclusion form,
' whose client, chart of accounts and cost centre are looked up into labels before saving. Lookup
' forms are opened with a varTela tag, and the Procura_* methods can be called from outside to
' resolve typed codes.
Imports MySql.Data.MySqlClient

Partial Public Class f_ContasR_Mensais
    Inherits System.Windows.Forms.Form

    Private Sub grdGMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles grdGMensal.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim Resposta As MsgBoxResult = MsgBox("Confirma a exclusão desta conta ?", vbDefaultButton2 + vbQuestion + MsgBoxStyle.YesNo, "Confirmação de exclusão")
            If Resposta = MsgBoxResult.No Then Exit Sub

            ' Only rows with an Id are deleted from the database; a row without one skips the SQL,
            ' but the grid is still reloaded.
            If sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString <> "" Then
                Dim Comando As String = "Delete from contas_mensalrp Where id = '" & sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString & "'"
                BancoDados.Comando_SQL(Comando, False)
            End If

            ' Reloading from the database drops the deleted row from the grid.
            cmdPesquisa.PerformClick()
        End If
    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        ' Tab index 2 is the inclusion form, which Procura_Cliente also checks before copying the
        ' client into it.
        tab1.SelectedIndex = 2
    End Sub

    Private Sub cmdCancelar_Click_1(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        txtClienteInc.Text = ""
        lblClienteInc.Text = ""
        txtVencDia.Text = ""
        txtValorInc.Text = ""
        txtPContas.Text = ""
        lblPlanoContas.Text = ""
        txtCCusto.Text = ""
        lblCentroCusto.Text = ""

        ' Leaving the form empty and back on the grid tab lets cmdGravar reuse it for the next
        ' fee.
        tab1.SelectedIndex = 0
    End Sub

    Private Sub cmdFiltros_Click(sender As Object, e As EventArgs) Handles cmdFiltros.Click
        ' Toggles between the grid tab and the filter tab, and searches again when returning to
        ' the grid so the new filters apply.
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
        Else
            tab1.SelectedIndex = 0
            cmdPesquisa.PerformClick()
        End If
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' The query for Id 'Novo' is used to load the table's columns into Dt, so the command
        ' builder can turn the added row into an insert.
        Dim Comando_SQL As String = "Select * from contas_mensalrp Where Id = 'Novo';"
        Dim ADODB As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando_SQL, BancoDados.ADOCom)
        Dim Dt As New DataTable
        Dim DtCommandBuilder As New MySqlCommandBuilder(ADODB)
        ADODB.Fill(Dt)

        Dim valRandomCod As New Random
        ' The key is built from the date, time, milliseconds and a random value, without zero
        ' padding, so its length can vary.
        Dim Id_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & valRandomCod.Next(0, 999)

        Dim Row As DataRow

        ' When the query returns no row, a new row is added and stamped with the logged-in user's
        ' code and name.
        If Dt.Rows.Count > 0 Then
        Else
            Row = Dt.NewRow
            Dt.Rows.Add(Row)

            Row("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        End If

        Id_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & valRandomCod.Next(0, 999)

        Row("Id_Chave") = Id_Chave
        Row("Empresa") = BancoDados.varVG_Empresa.CodigoLoja
        Row("CodigoParticipante") = txtClienteInc.Text
        Row("TipoRP") = "R"

        Row("VencimentoDia") = txtVencDia.Text
        ' CDbl throws on empty or non-numeric text, so the value field must hold a number before
        ' saving.
        Row("ValorIndividual") = CDbl(txtValorInc.Text) * 1

        ' The plan and cost centre are stored only when their labels were filled, that is when the
        ' lookup found a matching description.
        If lblPlanoContas.Text <> "" Then Row("CPlanoContas") = txtPContas.Text
        If lblCentroCusto.Text <> "" Then Row("CCentroCusto") = txtCCusto.Text

        DtCommandBuilder.GetUpdateCommand()
        ' Update sends the one added row as an insert built by the command builder.
        ADODB.Update(Dt)

        BancoDados.BD_Id_Chave("contas_mensalrp", Id_Chave)

        ' Reuses the cancel handler to clear the inputs and return to the grid tab.
        cmdCancelar.PerformClick()
    End Sub

    Private Sub cmdConsCliente_Click(sender As Object, e As EventArgs) Handles cmdConsCliente.Click
        f_Clientes_Find.Show()
        ' The tag tells the search form which screen to fill with the chosen client.
        f_Clientes_Find.varTela = "contasmensais"
        f_Clientes_Find.Select()
    End Sub

    Private Sub grdGMensal_MouseUp(sender As Object, e As MouseEventArgs) Handles grdGMensal.MouseUp
        ' EndEdit commits a pending checkbox edit so Calcula_Selecionadas reads the new checked
        ' state rather than the old one.
        If sender.CurrentRow IsNot Nothing AndAlso sender.Rows(sender.CurrentRow.Index).Cells("Id").FormattedValue.ToString <> "" Then
            sender.EndEdit()
        End If
        Calcula_Selecionadas()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        Dim Resposta As MsgBoxResult = MsgBox("Confirma a exclusão das mensalidades das contas marcadas ?", vbDefaultButton2 + vbQuestion + MsgBoxStyle.YesNo, "Exclusão")
        If Resposta = MsgBoxResult.No Then Exit Sub

        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            ' FormattedValue of the checkbox cell is the text True or False, which the If converts
            ' to Boolean.
            If grdGMensal.Rows(X).Cells("Seleciona").FormattedValue.ToString Then
                Dim Id_Chave As String = grdGMensal.Rows(X).Cells("ID").FormattedValue
                Dim LogDetalhes As String = " Vc." & grdGMensal.Rows(X).Cells("Vencimento").FormattedValue
                LogDetalhes += " " & grdGMensal.Rows(X).Cells("Valor").FormattedValue
                LogDetalhes += " -> " & grdGMensal.Rows(X).Cells("Cliente").FormattedValue
                ' The log entry is written before the delete so it still has the due date, value
                ' and client of the row.
                BancoDados.Grava_Log_M("Mensalidades", "Exclusão", Id_Chave, "Exc. de mensalidade : " & LogDetalhes)

                Dim Comando As String = " Delete from contas_mensalrp where id = '" & Id_Chave & "'"
                BancoDados.Comando_SQL(Comando, False)
            End If
        Next

        ' A single reload after the loop refreshes the grid once for all deleted rows.
        cmdPesquisa.PerformClick()
    End Sub

    Private Sub cmdMesAnoINI_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAnoINI.ValueChanged
        ' Forces the picked date to day one of its month; assigning Value raises this event again,
        ' but the second pass leaves the value unchanged, so it stops there.
        sender.Value = sender.Value.Year & "-" & sender.Value.Month & "-01"
    End Sub

    Private Sub cmdMesAnoFIM_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAnoFIM.ValueChanged
        ' Same day-one rule as the start competence, so the generation loop compares whole months.
        sender.Value = sender.Value.Year & "-" & sender.Value.Month & "-01"
    End Sub

    Public Sub Procura_PContaF()
        lblPContasF.Text = ""

        If txtPCF.Text <> "" Then
            ' The code is normalised before the prefix check and the query, so both see the
            ' formatted form.
            txtPCF.Text = AFuncoes.PNFormataSubGrupo(txtPCF.Text)

            If AFuncoes.LeftPN(txtPCF.Text, 3) = "003" Then
                MsgBox("Este plano de contas não é compatível com contas a receber.", vbInformation, "Aviso")
                Exit Sub
            End If

            ' Unlike Procura_PConta, this matches by prefix through LIKE and the trailing % added
            ' below, showing the description of the first match returned.
            Dim Comando_SQL As String = "Select * from caixa_planocontas Where Codigo like @Codigo;"
            Dim ADODB As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando_SQL, BancoDados.ADOCom)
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
        ' Clicking a cell loads that row's client code into the filter box and resolves its name.
        txtCliente.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoCliente").Value.ToString
        Procura_Cliente()
    End Sub

    Private Sub Calcula_Selecionadas()
        Dim SomaContas As Double = 0
        ' The counter is kept in the label text and incremented through CDbl, then the label is
        ' rewritten with count and total at the end.
        LblContasSelecionadas.Text = "0"

        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            If grdGMensal.Rows(X).Cells("Seleciona").FormattedValue.ToString Then
                LblContasSelecionadas.Text = CDbl(LblContasSelecionadas.Text) * 1 + 1

                ' CDbl throws if a selected row's value text isn't numeric.
                SomaContas += CDbl(grdGMensal.Rows(X).Cells("Valor").FormattedValue.ToString)
            End If
        Next

        ' Two marked rows worth 100 and 50.5 give the count 2 followed by the formatted sum of
        ' 150.5.
        LblContasSelecionadas.Text = LblContasSelecionadas.Text & " contas,  R$ " & AFuncoes.FormatMoeda(SomaContas, "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Incluir_Cliente_ASAAS()
    End Sub

    Private Sub f_ContasR_Mensais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' varShow makes the fade-in and the open log run only on the first activation after it is
        ' set, not each time the form regains focus.
        If varShow = True Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            Grava_Log_US("Mensalidades", Me.Name, "Abrir", "")
        End If
    End Sub

    Private Sub f_ContasR_Mensais_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 7)
        cmdMesAnoINI.Value = Date.Now : cmdMesAnoFIM.Value = Date.Now
        ' Calls the search handler directly so the grid is loaded as soon as the form opens.
        cmdPesquisa_Click(cmdPesquisa, EventArgs.Empty)
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' Sem botão pressionado guarda o ponto de apoio; com botão, move o form.
        Static varMouseX As Integer
        Static varMouseY As Integer
        If e.Button = MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            ' With the anchor at X 10 and the mouse dragged to X 25, the form moves 15 pixels
            ' right.
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "contasmensais"
        f_Clientes_Find.Select()
    End Sub

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Enter resolves the code and selects the text so the next typed code replaces it.
        If e.KeyChar = Chr(13) Then Procura_Cliente() : txtCliente.SelectAll()
    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Public Sub Procura_Cliente()
        lblCliente.Text = ""
        If txtCliente.Text = "" Then Exit Sub
        ' Código numérico com 6 dígitos, ex.: "42" vira "000042".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")
        Dim ADODB As New MySqlDataAdapter("Select * from Clientes Where Codigo = @Codigo;", BancoDados.ADOCom)
        ' The parameter keeps the typed code as a value rather than part of the SQL text.
        ADODB.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim Dt As New DataTable
        ADODB.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            lblCliente.Text = Dt.Rows(0)("Nome").ToString
            ' Na aba de inclusão o cliente escolhido vai para a nova mensalidade.
            If tab1.SelectedIndex = 2 Then
                txtClienteInc.Text = txtCliente.Text
                lblClienteInc.Text = Dt.Rows(0)("Nome").ToString
                lblNomeFantasia.Text = Dt.Rows(0)("NomeFantasia").ToString
                txtCPF.Text = Dt.Rows(0)("CPF").ToString
                txtEmail.Text = Dt.Rows(0)("E_mail").ToString
            End If
        End If
    End Sub

    Private Sub cmdPCFind_Click(sender As Object, e As EventArgs) Handles cmdPCFind.Click
        f_Caixa_PC_Find.varTela = "ContaReceberMensal"
        ' The search form receives the group code in its label before it is shown.
        f_Caixa_PC_Find.lblGrupoContas.Text = "004"
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub

    Public Sub Procura_PConta()
        lblPlanoContas.Text = ""
        If txtPContas.Text = "" Then Exit Sub
        ' Normalised first so both the prefix check and the exact match below use the same format.
        txtPContas.Text = AFuncoes.PNFormataSubGrupo(txtPContas.Text)
        ' Plano de despesas (003) não serve para contas a receber.
        If AFuncoes.LeftPN(txtPContas.Text, 3) = "003" Then
            MsgBox("Este plano de contas não é compatível com contas a receber.", vbInformation, "Aviso")
            Exit Sub
        End If
        Dim ADODB As New MySqlDataAdapter("Select * from caixa_planocontas Where Codigo = @Codigo;", BancoDados.ADOCom)
        ADODB.SelectCommand.Parameters.AddWithValue("@Codigo", txtPContas.Text)
        Dim Dt As New DataTable
        ADODB.Fill(Dt)
        ' An unknown code leaves the label empty, which cmdGravar reads as no plan chosen.
        If Dt.Rows.Count > 0 Then lblPlanoContas.Text = Dt.Rows(0)("Descricao").ToString
    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "ContaReceberMensal"
        f_Caixa_CC_Find.Select()
    End Sub

    Private Sub cboUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedIndexChanged
        ' Municípios dos clientes da UF escolhida.
        cboMunicipio.Items.Clear()
        ' Clearing the text as well as the items keeps a municipality from another state from
        ' staying in the filter.
        cboMunicipio.Text = ""
        Dim ADODB As New MySqlDataAdapter("Select distinct Municipio from Clientes Where UF = @UF and Municipio <> '' Order by Municipio;", BancoDados.ADOCom)
        ADODB.SelectCommand.Parameters.AddWithValue("@UF", cboUF.Text)
        Dim Dt As New DataTable
        ADODB.Fill(Dt)
        For Each rw As DataRow In Dt.Rows
            cboMunicipio.Items.Add(rw("Municipio").ToString)
        Next
    End Sub

    Private Sub cboMunicipio_LostFocus(sender As Object, e As EventArgs) Handles cboMunicipio.LostFocus
        ' Leaving the municipality box applies it as a filter immediately.
        cmdPesquisa.PerformClick()
    End Sub

    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            ' Setting Value directly marks every row, then the total is recomputed once.
            grdGMensal.Rows(X).Cells("Seleciona").Value = chkTodas.Checked
        Next
        Calcula_Selecionadas()
    End Sub

    ''' <summary>
    ''' Gera em Contas_RP uma conta a receber por mensalidade marcada e por mês da competência
    ''' (cmdMesAnoINI até cmdMesAnoFIM). Id_Referencia "MRP-" + id da mensalidade + yyyyMM impede
    ''' gerar duas vezes: as já existentes contam como encontradas (e pagas, se baixadas).
    ''' </summary>
    Private Sub cmdGerar_Click(sender As Object, e As EventArgs) Handles cmdGerar.Click
        ' Both dates sit on day one, so this rejects only a final month earlier than the initial
        ' one.
        If cmdMesAnoFIM.Value < cmdMesAnoINI.Value Then
            MsgBox("Competência final anterior à inicial.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim Resposta As MsgBoxResult = MsgBox("Confirma a geração das contas das mensalidades marcadas ?", vbDefaultButton2 + vbQuestion + MsgBoxStyle.YesNo, "Confirmação")
        If Resposta = MsgBoxResult.No Then Exit Sub

        cmdGerar.Enabled = False
        ' DoEvents lets the processing label paint before the long loop blocks the UI thread.
        LblProcessando.Visible = True : Application.DoEvents()
        Dim Encontradas, Geradas, Pagas As Integer
        ' One Random instance is shared by the whole loop so keys generated in the same
        ' millisecond still differ.
        Dim valRandomCod As New Random

        For X As Integer = 0 To grdGMensal.Rows.Count - 1
            ' Unmarked rows and rows without an Id are skipped.
            If Not CBool(grdGMensal.Rows(X).Cells("Seleciona").FormattedValue.ToString) Then Continue For
            Dim IdMensal As String = grdGMensal.Rows(X).Cells("Id").FormattedValue.ToString
            If IdMensal = "" Then Continue For

            Dim ADOM As New MySqlDataAdapter("Select * from contas_mensalrp Where id = @id;", BancoDados.ADOCom)
            ADOM.SelectCommand.Parameters.AddWithValue("@id", IdMensal)
            Dim DtM As New DataTable
            ADOM.Fill(DtM)
            ' A fee deleted since the grid was loaded yields no row and is skipped.
            If DtM.Rows.Count = 0 Then Continue For
            Dim Mensal As DataRow = DtM.Rows(0)

            Dim Competencia As Date = CDate(Format(cmdMesAnoINI.Value, "yyyy-MM") & "-01")
            ' Runs once per month from the initial to the final competence inclusive; November to
            ' January of the next year gives three months.
            Do While Competencia <= cmdMesAnoFIM.Value
                ' For fee 15 the reference is MRP-15- followed by year and month, so each fee and
                ' month maps to exactly one Contas_RP row.
                Dim Referencia As String = "MRP-" & IdMensal & "-" & Format(Competencia, "yyyyMM")
                Dim ADODB As New MySqlDataAdapter("Select * from Contas_RP Where Id_Referencia = @Id_Referencia;", BancoDados.ADOCom)
                ADODB.SelectCommand.Parameters.AddWithValue("@Id_Referencia", Referencia)
                Dim Dt As New DataTable
                Dim DtCommandBuilder As New MySqlCommandBuilder(ADODB)
                ADODB.Fill(Dt)

                If Dt.Rows.Count > 0 Then
                    Encontradas += 1
                    ' Situacao is compared as text, so for two-digit codes any value from 50 up
                    ' counts as paid.
                    If Dt.Rows(0)("Situacao").ToString >= "50" Then Pagas += 1
                Else
                    Dim Dia As Integer = 1
                    ' The due day is clamped to 1..28 so New Date below is valid in every month:
                    ' 31 becomes 28, 0 becomes 1, and non-numeric text gives 1.
                    If IsNumeric(Mensal("VencimentoDia").ToString) Then Dia = Math.Min(Math.Max(CInt(Mensal("VencimentoDia")), 1), 28)
                    ' Milliseconds and the random part are padded to three digits, giving a
                    ' fixed-length key of eighteen characters.
                    Dim Id_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(valRandomCod.Next(0, 999), "000")
                    Dim Row As DataRow = Dt.NewRow
                    Dt.Rows.Add(Row)
                    Row("Id_Chave") = Id_Chave
                    Row("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                    Row("Id_Referencia") = Referencia
                    Row("Empresa") = BancoDados.varVG_Empresa.CodigoLoja
                    Row("CodigoParticipante") = Mensal("CodigoParticipante").ToString
                    ' The CPF comes from the grid row, not from the fee record.
                    Row("CPFCNPJ") = grdGMensal.Rows(X).Cells("CPF").FormattedValue.ToString
                    Row("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
                    Row("DataFaturamento") = Date.Now
                    Row("TipoOC") = "C"
                    Row("TipoRP") = "R"
                    Row("TipoCobranca") = Mensal("TipoDocumento").ToString
                    ' The document number is the competence month, so each generated account is
                    ' identified by its month.
                    Row("NumeroDocumento") = Format(Competencia, "MM/yyyy")
                    Row("Parcela") = "1"
                    Row("CPlanoContas") = Mensal("CPlanoContas").ToString
                    Row("CCentroCusto") = Mensal("CCentroCusto").ToString
                    Row("GerarNFSe") = Mensal("GerarNFSe").ToString
                    Row("Vencimento") = New Date(Competencia.Year, Competencia.Month, Dia)
                    Row("Situacao") = "00"
                    Row("ValorParcela") = Mensal("ValorIndividual")
                    Row("Observacao") = "Mensalidade " & Format(Competencia, "MM/yyyy")
                    DtCommandBuilder.GetUpdateCommand()
                    ' The adapter was filled by Id_Referencia with no match, so Update inserts the
                    ' single new row.
                    ADODB.Update(Dt)
                    BancoDados.BD_Id_Chave("Contas_RP", Id_Chave)
                    Geradas += 1
                End If
                ' AddMonths on day one always lands on day one of the next month, keeping the
                ' comparison with the final date exact.
                Competencia = Competencia.AddMonths(1)
            Loop
        Next

        ' Counts are shown for the whole run: existing accounts found, new ones created and
        ' existing ones counted as paid.
        lblEncontradas.Text = Encontradas : lblGeradas.Text = Geradas : lblPagas.Text = Pagas
        BancoDados.Grava_Log_M("Mensalidades", "Geracao", "", "Geradas " & Geradas & " contas de " & Format(cmdMesAnoINI.Value, "MM/yyyy") & " a " & Format(cmdMesAnoFIM.Value, "MM/yyyy"))
        LblProcessando.Visible = False
        ' The button is re-enabled only after the loop, so a second click can't start a parallel
        ' run.
        cmdGerar.Enabled = True
    End Sub
End Class
