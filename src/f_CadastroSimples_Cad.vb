''' <summary>
''' A maintenance screen for code/description records in a MySQL table whose name is taken from
''' LblTabela. The code field drives everything: leaving it, choosing a record in the search dialog,
''' or generating a new code leads to Procura_Registro, which pads numeric codes to three digits and
''' loads the matching description. Gravar either edits the found row or inserts a new one through a
''' data adapter and command builder, then clears the screen. Escape is routed to Cancelar, which
''' only clears the fields.
''' </summary>
Public Class f_CadastroSimples_Cad

    ''' <summary>
    ''' Stays True until the first activation, so the fade-in runs once unless the form height is no
    ''' longer 505.
    ''' </summary>
    Private varShow As Boolean = True

    Private Sub f_CadastroSimples_Cad_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_CadastroSimples_Cad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(27) is Escape.
        If e.KeyChar = Chr(27) Then cmdCancelar.PerformClick()
    End Sub

    Private Sub f_CadastroSimples_Cad_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 6)
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        If Grava_Registro() Then
            Limpa_Tela()
        End If
    End Sub

    Private Function Grava_Registro() As Boolean
        Grava_Registro = False
        ' Only the description is required. The code is sent to the query as typed, even when it
        ' is empty.
        If txtNome.Text = "" Then
            MsgBox("É necessário digitar uma descrição.", vbInformation, "Aviso")
            txtNome.Select()
        Else
            Dim sSqlx As String = "Select * from " & LblTabela.Text & " Where Codigo = @Id;"
            Dim ADOConsult As New MySql.Data.MySqlClient.MySqlDataAdapter(sSqlx, BancoDados.ADOCom)
            ADOConsult.SelectCommand.Parameters.AddWithValue("@Id", txtCodigo.Text)
            Dim ADODataSet As New DataTable
            ' The builder is created before Fill so that Update can generate INSERT and UPDATE
            ' statements from this SELECT.
            Dim ADOSQLBuilder As New MySql.Data.MySqlClient.MySqlCommandBuilder(ADOConsult)
            ADOConsult.Fill(ADODataSet)
            Dim oReg As DataRow
            If ADODataSet.Rows.Count > 0 Then
                oReg = ADODataSet.Rows(0)
            Else
                ' No stored row has this code, so a new row is added. Cabin_Usu is stamped with
                ' the current user only on insert and is left unchanged on edits.
                oReg = ADODataSet.NewRow
                ADODataSet.Rows.Add(oReg)
                oReg.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            End If
            oReg.Item("Codigo") = Me.txtCodigo.Text
            oReg.Item("Descricao") = Me.txtNome.Text
            ADOSQLBuilder.GetUpdateCommand()
            ' Sends an UPDATE for a row that was loaded and an INSERT for a row that was added.
            ADOConsult.Update(ADODataSet)
            Grava_Registro = True
        End If
    End Function

    Public Sub Procura_Registro()
        ' The text is saved first because Limpa_Tela clears the form.
        Dim TextoDigitado As String = txtCodigo.Text
        Limpa_Tela()
        If IsNumeric(TextoDigitado) Then
            ' Numeric input is padded to three digits. For example, "7" becomes 7 and then "007".
            ' Other text is kept as typed.
            lblID.Text = Format(CDbl(TextoDigitado) * 1, "000")
        Else
            lblID.Text = TextoDigitado
        End If
        ' An empty code skips the query and leaves the form cleared.
        If lblID.Text = "" Then Exit Sub

        Dim sSql As String = "Select * from " & LblTabela.Text & " Where Codigo = @Codigo;"
        Dim ADOConsult As New MySql.Data.MySqlClient.MySqlDataAdapter(sSql, BancoDados.ADOCom)
        ADOConsult.SelectCommand.Parameters.AddWithValue("@Codigo", lblID.Text)
        Dim dr As New DataTable
        ADOConsult.Fill(dr)
        If dr.Rows.Count > 0 Then
            txtCodigo.Text = lblID.Text
            txtNome.Text = dr.Rows(0)("Descricao").ToString
        End If
    End Sub

    Private Sub Limpa_Tela()
        lblID.Text = ""
        cmdExcluir.Enabled = False
        LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        Procura_Registro()
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de " & Me.lblTitulo.Text
        f_FindGeral.varTabela = LblTabela.Text
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()
        ' Reads back the code chosen in the dialog. Disposing the dialog afterwards means the next
        ' search starts with a fresh default instance.
        txtCodigo.Text = f_FindGeral.lblCodigo.Text
        Procura_Registro()
        f_FindGeral.Dispose()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Limpa_Tela()
        ' The next free code is formatted the same way as in a lookup. For example, "8" becomes
        ' "008".
        txtCodigo.Text = BancoDados.Proximo_Codigo(LblTabela.Text, "Codigo", "", False)
        txtCodigo.Text = Format(CDbl(txtCodigo.Text) * 1, "000")
        txtNome.Select()
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub
End Class
