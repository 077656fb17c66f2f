Imports MySql.Data.MySqlClient

''' <summary>
''' Ordem de serviço (módulo OrdemServico; tabela ordemservico, por loja): cliente, equipamento,
''' defeito, serviço executado, valor, datas e situação. A lista mostra as OS ainda não entregues.
''' </summary>
Public Class f_Servico

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Set to False after the first activation, so the fade-in runs only once even though Activated
    ''' fires each time the form gets focus back.
    ''' </summary>
    Private varShow As Boolean = True

    Private Sub f_Servico_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Servico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Esc (character 27) closes the form through cmdSair, so it gets the same fade-out as the
        ' button.
        If e.KeyChar = Chr(27) Then cmdSair.PerformClick()
    End Sub

    Private Sub f_Servico_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 4)
        ' The fields are reset before the grid is filled, so the form opens with no order
        ' selected.
        Limpa_Tela()
        Processa_OS()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub Processa_OS()
        ' The left join keeps orders whose CodigoCliente has no row in clientes; NomeCliente is
        ' then null. Only rows of the current store are listed.
        Dim Da As New MySqlDataAdapter("Select ordemservico.*, clientes.Nome as NomeCliente from ordemservico left join clientes on clientes.Codigo = ordemservico.CodigoCliente " &
            " Where ordemservico.CodigoLoja = @CodigoLoja and ordemservico.Situacao not in ('Entregue', 'Cancelada') Order by ordemservico.Codigo;", ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Dim Dt As New DataTable
        Da.Fill(Dt)
        grdOS.DataSource = Dt
    End Sub

    Public Sub Procura_Registro()
        ' The typed text is saved first, because Limpa_Tela blanks txtCodigo.
        Dim TextoDigitado As String = txtCodigo.Text
        Limpa_Tela()
        ' Numeric codes are padded to six digits, e.g. "42" becomes "000042", to match the stored
        ' Codigo; non-numeric text is searched as typed.
        If IsNumeric(TextoDigitado) Then TextoDigitado = Format(CDbl(TextoDigitado) * 1, "000000")
        txtCodigo.Text = TextoDigitado
        ' On empty input the form stays cleared and nothing is queried.
        If TextoDigitado = "" Then Exit Sub

        Dim Da As New MySqlDataAdapter("Select * from ordemservico Where CodigoLoja = @CodigoLoja and Codigo = @Codigo;", ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Da.SelectCommand.Parameters.AddWithValue("@Codigo", TextoDigitado)
        Dim Dt As New DataTable
        Da.Fill(Dt)
        ' If no order has this code, the cleared form keeps the padded code, so a later save
        ' creates a new order with that number.
        If Dt.Rows.Count = 0 Then Exit Sub
        With Dt.Rows(0)
            cboSituacao.Text = .Item("Situacao").ToString
            If Not IsDBNull(.Item("DataEntrada")) Then cmdDataEntrada.Value = .Item("DataEntrada")
            ' The pickers' check boxes stand for null dates: a picker is checked and set only when
            ' its column has a value.
            cmdDataPrevisao.Checked = Not IsDBNull(.Item("DataPrevisao"))
            If cmdDataPrevisao.Checked Then cmdDataPrevisao.Value = .Item("DataPrevisao")
            cmdDataEntrega.Checked = Not IsDBNull(.Item("DataEntrega"))
            If cmdDataEntrega.Checked Then cmdDataEntrega.Value = .Item("DataEntrega")
            txtCliente.Text = .Item("CodigoCliente").ToString
            ' Pads the client code and fills lblCliente with the client's name.
            Procura_Cliente()
            If Not IsDBNull(.Item("Valor")) Then txtValor.Text = FormatNumber(.Item("Valor"), 2)
            txtEquipamento.Text = .Item("Equipamento").ToString
            txtDefeito.Text = .Item("Defeito").ToString
            txtServicoExec.Text = .Item("ServicoExecutado").ToString
            txtObservacao.Text = .Item("Observacao").ToString
        End With
    End Sub

    Private Function Grava_Registro() As Boolean
        Grava_Registro = False
        ' An empty lblCliente means the client code did not match a client, so a save with an
        ' unknown client is refused.
        If txtCodigo.Text = "" Or lblCliente.Text = "" Or txtEquipamento.Text = "" Then
            MsgBox("É necessário digitar o número da OS, o cliente e o equipamento.", vbInformation, "Aviso")
            txtCliente.Select()
            Exit Function
        End If
        ' An empty value is allowed and is stored as null.
        If txtValor.Text <> "" And Not IsNumeric(txtValor.Text) Then
            MsgBox("Valor inválido.", vbInformation, "Aviso")
            txtValor.Select()
            Exit Function
        End If

        Dim Da As New MySqlDataAdapter("Select * from ordemservico Where CodigoLoja = @CodigoLoja and Codigo = @Codigo;", ADOCom)
        Da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Da.SelectCommand.Parameters.AddWithValue("@Codigo", txtCodigo.Text)
        Dim Dt As New DataTable
        ' The builder is tied to the adapter before Update, so it can build the INSERT or UPDATE
        ' from this SELECT.
        Dim builder As New MySqlCommandBuilder(Da)
        Da.Fill(Dt)
        Dim oReg As DataRow
        Dim varId_Chave As String = ""
        ' An existing order is edited in place. Otherwise a new row is added, and only then are
        ' the key, creator, store and code set.
        If Dt.Rows.Count > 0 Then
            oReg = Dt.Rows(0)
        Else
            oReg = Dt.NewRow
            Dt.Rows.Add(oReg)
            Dim aleatorio As New Random()
            ' The key joins yyMMdd, HHmmss, the milliseconds and a random number from 0 to 998.
            ' The last two parts are not padded, so the key length varies, e.g. milliseconds 7 and
            ' random 42 add "742".
            varId_Chave = Format$(Date.Now, "yyMMdd") & Format$(TimeOfDay, "HHmmss") & Format$(Date.Now.Millisecond) & Format$(aleatorio.Next(0, 999))
            oReg("Id_Chave") = varId_Chave
            oReg("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            oReg("Cabin_Loja") = varVG_Empresa.CodigoLoja
            oReg("CodigoLoja") = varVG_Empresa.CodigoLoja
            oReg("Codigo") = txtCodigo.Text
        End If
        oReg("Situacao") = cboSituacao.Text
        oReg("DataEntrada") = cmdDataEntrada.Value.Date
        ' An unchecked picker stores DBNull, so a cleared date saves as null.
        oReg("DataPrevisao") = IIf(cmdDataPrevisao.Checked, cmdDataPrevisao.Value.Date, DBNull.Value)
        oReg("DataEntrega") = IIf(cmdDataEntrega.Checked, cmdDataEntrega.Value.Date, DBNull.Value)
        oReg("CodigoCliente") = txtCliente.Text
        ' CDec reads the value with the current culture, matching the IsNumeric check above.
        If txtValor.Text = "" Then oReg("Valor") = DBNull.Value Else oReg("Valor") = CDec(txtValor.Text)
        oReg("Equipamento") = txtEquipamento.Text
        oReg("Defeito") = txtDefeito.Text
        oReg("ServicoExecutado") = txtServicoExec.Text
        oReg("Observacao") = txtObservacao.Text
        builder.GetUpdateCommand()
        Da.Update(Dt)
        ' Runs only for a newly inserted order, using its generated key.
        If varId_Chave <> "" Then BD_Id_Chave("ordemservico", varId_Chave)
        Grava_Registro = True
    End Function

    Public Sub Procura_Cliente()
        lblCliente.Text = ""
        If txtCliente.Text = "" Then Exit Sub
        ' Uses the same six-digit padding as the order code, so "15" looks up "000015".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(txtCliente.Text * 1, "000000")
        Dim Adp As New MySqlDataAdapter("Select Nome from Clientes Where Codigo = @Codigo;", ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim DT As New DataTable
        Adp.Fill(DT)
        ' If no client is found the label stays empty, and Grava_Registro then refuses to save.
        If DT.Rows.Count > 0 Then lblCliente.Text = DT.Rows(0).Item("Nome").ToString
    End Sub

    Private Sub Limpa_Tela()
        txtCodigo.Text = "" : txtCliente.Text = "" : lblCliente.Text = "" : txtValor.Text = ""
        txtEquipamento.Text = "" : txtDefeito.Text = "" : txtServicoExec.Text = "" : txtObservacao.Text = ""
        ' Index 0 becomes the default status for a new or cleared order.
        cboSituacao.SelectedIndex = 0
        cmdDataEntrada.Value = Date.Today
        cmdDataPrevisao.Value = Date.Today : cmdDataPrevisao.Checked = False
        cmdDataEntrega.Value = Date.Today : cmdDataEntrega.Checked = False
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' The form is cleared and the list reloaded only after a save. On a failed check the typed
        ' data stays on screen.
        If Grava_Registro() Then
            Limpa_Tela()
            Processa_OS()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If txtCodigo.Text = "" Then Exit Sub
        ' The default button is No, so pressing Enter on the prompt does not delete.
        If MsgBox("Excluir a OS " & txtCodigo.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação") <> MsgBoxResult.Yes Then Exit Sub
        ' Deletes by store and code, the same key Grava_Registro uses, so only this store's order
        ' is removed.
        Dim cmd As New MySqlCommand("Delete from ordemservico Where CodigoLoja = @CodigoLoja and Codigo = @Codigo;", ADOCom)
        cmd.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        cmd.Parameters.AddWithValue("@Codigo", txtCodigo.Text)
        cmd.ExecuteNonQuery()
        Limpa_Tela()
        Processa_OS()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Limpa_Tela()
        ' Takes the next code for ordemservico and pads it to six digits, ready for Grava_Registro
        ' to insert.
        txtCodigo.Text = Format(CDbl(BancoDados.Proximo_Codigo("ordemservico", "Codigo", "", False)) * 1, "000000")
        txtCliente.Select()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then Procura_Registro()
    End Sub

    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then Procura_Cliente()
    End Sub

    ''' <summary>
    ''' The name is also looked up on leaving the field, so tabbing away validates the client as
    ''' Enter does.
    ''' </summary>
    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Private Sub grdOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdOS.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' Takes the code as the grid shows it; Procura_Registro pads it again if it is numeric.
        txtCodigo.Text = grdOS.Rows(e.RowIndex).Cells("osCodigo").FormattedValue.ToString
        Procura_Registro()
    End Sub

    '------------------------------  MOVER FORM
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner, so the form keeps the same
        ' grip point while moving.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            ' The new position is the cursor position minus the stored offset.
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

End Class
