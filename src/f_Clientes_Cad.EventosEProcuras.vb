' Handles the client registration screen: it fills municipality lists by state, looks up
' dependents and references by client code, loads and saves them in clientes_rel, reads one client
' record into the controls, and shows the credit already used and the credit still available.
' Procura_Registro is the main read path. It fills the controls from a clientes row and then calls
' Procura_Grupo, Procura_Relacionamento and Calcula_Limite. LblID and txtCodigo carry the state
' the other methods share: LblID holds the code of the loaded record (empty when none), and
' txtCodigo is the master code used for relationships. The window has no system title bar, so the
' barTitulo mouse handlers move it.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports HtmlAgilityPack
Imports BarcodeLib

Partial Public Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the second address's UF changes and rebuilds cboMunicipio2 from nfe_municipios for
    ''' that UF, sorted by name. Rows with a blank name are skipped.
    ''' </summary>
    Private Sub cboUF2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF2.SelectedIndexChanged

        ' Only Nome is selected here, so the items are plain strings with no municipality code,
        ' unlike the items cboUF_SelectedIndexChanged builds.
        Dim strSS As String = "SELECT Nome FROM nfe_municipios Where SiglaUF = @SiglaUF Order by Nome"
        Dim DaS As MySqlDataAdapter = New MySqlDataAdapter(strSS, ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@SiglaUF", cboUF2.Text)
        Dim DsS As New DataSet
        DaS.Fill(DsS, "Municipios")

        ' The list is cleared after the query, so no municipality from the previous UF remains. An
        ' unknown UF returns no rows and leaves the list empty.
        cboMunicipio2.Items.Clear()

        For nn As Integer = 0 To DsS.Tables("Municipios").Rows.Count - 1
            If DsS.Tables("Municipios").Rows(nn).Item("Nome").ToString <> "" Then
                cboMunicipio2.Items.Add(DsS.Tables("Municipios").Rows(nn).Item("Nome").ToString)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same reload as cboUF2_SelectedIndexChanged, for the third address's UF and municipality
    ''' combos.
    ''' </summary>
    Private Sub cboUF3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF3.SelectedIndexChanged
        Dim strSS As String = "SELECT Nome FROM nfe_municipios Where SiglaUF = @SiglaUF Order by Nome"
        Dim DaS As MySqlDataAdapter = New MySqlDataAdapter(strSS, ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@SiglaUF", cboUF3.Text)
        Dim DsS As New DataSet
        DaS.Fill(DsS, "Municipios")

        cboMunicipio3.Items.Clear()

        For nn As Integer = 0 To DsS.Tables("Municipios").Rows.Count - 1
            If DsS.Tables("Municipios").Rows(nn).Item("Nome").ToString <> "" Then
                cboMunicipio3.Items.Add(DsS.Tables("Municipios").Rows(nn).Item("Nome").ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches the document tab between page 0 and page 1. Procura_Registro opens page 1 when the
    ''' record has a country of origin.
    ''' </summary>
    Private Sub cmdEstrangeiro_Click(sender As Object, e As EventArgs) Handles cmdEstrangeiro.Click

        If tabDoc.SelectedIndex = 0 Then
            tabDoc.SelectedIndex = 1
        Else
            tabDoc.SelectedIndex = 0
        End If

    End Sub

    Private Sub lblCredUtilizado_Click(sender As Object, e As EventArgs) Handles lblCredUtilizado.Click

        ' Runs only when a record is loaded (LblID) and both code and name are filled. Otherwise
        ' the receivables form is not opened.
        If LblID.Text = "" Or txtCodigo.Text = "" Or txtNome.Text = "" Then Exit Sub

        f_ContasR_Add.txtCliente.Text = txtCodigo.Text
        f_ContasR_Add.Procura_Cliente()

        ' Both date checkboxes are cleared before Processa_ContasAberto runs, so the listing is
        ' computed with those options off.
        f_ContasR_Add.cmdDate.Checked = False
        f_ContasR_Add.cmdDataFim.Checked = False

        ' The form is shown before processing and brought to the front again afterwards.
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()

        f_ContasR_Add.Processa_ContasAberto()

        f_ContasR_Add.Show()
        f_ContasR_Add.Select()

    End Sub

    Private Sub lblTitulo_Click(sender As Object, e As EventArgs) Handles lblTitulo.Click

    End Sub

    Private Sub grdDep_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdDep.CellEndEdit

        Dim vCol As Integer = e.ColumnIndex
        ' sender is typed As Object, so Columns and CurrentRow are resolved by late binding at run
        ' time.
        Dim varNomeCol As String = sender.Columns(vCol).Name

        ' Only an edit in the code column starts a lookup. Edits in the other columns are kept as
        ' typed.
        If varNomeCol = "depCodigo" Then
            Procura_Dependente(sender.CurrentRow.Index)
        End If

    End Sub
    ''' <summary>
    ''' Takes the code typed in a dependents row, pads it, blanks the row and writes back the padded
    ''' code with the matching client's name. A varRowP of -1 means use the current row.
    ''' </summary>
    Public Sub Procura_Dependente(varRowP As Integer)

        Dim varCodigo As String
        Dim strSS As String
        Dim DaS As MySqlDataAdapter
        Dim DsS As DataTable

        ' Moving the current cell to column 1 of the given row makes that row current, and every
        ' later step works on CurrentRow.
        If varRowP <> -1 Then grdDep.CurrentCell = grdDep.Rows(varRowP).Cells(1)

        ' The code must be read before the loop below blanks the row. In the other order it would
        ' always be empty.
        varCodigo = grdDep.Rows(grdDep.CurrentRow.Index).Cells("depCodigo").FormattedValue.ToString()

        ' Every cell of the row is blanked, so changing a code discards the relation, phone and
        ' note already typed in that row.
        For nn As Integer = 0 To grdDep.Columns.Count - 1
            grdDep.Rows(grdDep.CurrentRow.Index).Cells(nn).Value = ""
        Next

        ' A numeric code is padded to six digits: "42" becomes 42 and then "000042". Non-numeric
        ' text is kept as typed.
        If IsNumeric(varCodigo) Then
            varCodigo = Format(varCodigo * 1, "000000")
        End If

        ' An empty code leaves the row blank and runs no query.
        If varCodigo = "" Then
            Exit Sub
        End If

        ' When the edited row is the grid's last row, a new row is added after it. The current
        ' cell is then set one row above the current index, and the writes below go to whichever
        ' row is current after that.
        If grdDep.CurrentRow.Index = grdDep.Rows.Count - 1 Then
            grdDep.Rows.Add()
            grdDep.CurrentCell = grdDep.Rows(grdDep.CurrentRow.Index - 1).Cells(1)
        End If

        grdDep.Rows(grdDep.CurrentRow.Index).Cells("depCodigo").Value = varCodigo

        ' When no client has this code, the name stays blank. Grava_Relacionamento skips rows with
        ' a blank name, so such a row is not saved.
        strSS = "Select * from clientes Where Codigo = @Codigo;"
        DaS = New MySqlDataAdapter(strSS, ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        DsS = New DataTable
        DaS.Fill(DsS)

        If DsS.Rows.Count > 0 Then
            grdDep.Rows(grdDep.CurrentRow.Index).Cells("depNome").Value = DsS.Rows(0).Item("Nome").ToString
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Procura_Dependente, for the references grid and its rpCodigo and rpNome
    ''' columns.
    ''' </summary>
    Public Sub Procura_Referencia(varRowP As Integer)

        Dim varCodigo As String
        Dim strSS As String
        Dim DaS As MySqlDataAdapter
        Dim DsS As DataTable

        If varRowP <> -1 Then grdRefP.CurrentCell = grdRefP.Rows(varRowP).Cells(1)

        varCodigo = grdRefP.Rows(grdRefP.CurrentRow.Index).Cells("rpCodigo").FormattedValue.ToString()

        For nn As Integer = 0 To grdRefP.Columns.Count - 1
            grdRefP.Rows(grdRefP.CurrentRow.Index).Cells(nn).Value = ""
        Next

        If IsNumeric(varCodigo) Then
            varCodigo = Format(varCodigo * 1, "000000")
        End If

        If varCodigo = "" Then
            Exit Sub
        End If

        If grdRefP.CurrentRow.Index = grdRefP.Rows.Count - 1 Then
            grdRefP.Rows.Add()
            grdRefP.CurrentCell = grdRefP.Rows(grdRefP.CurrentRow.Index - 1).Cells(1)
        End If

        grdRefP.Rows(grdRefP.CurrentRow.Index).Cells("rpCodigo").Value = varCodigo

        strSS = "Select * from clientes Where Codigo = @Codigo;"
        DaS = New MySqlDataAdapter(strSS, ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        DsS = New DataTable
        DaS.Fill(DsS)

        If DsS.Rows.Count > 0 Then
            grdRefP.Rows(grdRefP.CurrentRow.Index).Cells("rpNome").Value = DsS.Rows(0).Item("Nome").ToString
        End If

    End Sub

    ''' <summary>
    ''' Replaces every dependent ('D') and reference ('R') stored for txtCodigo with the current
    ''' contents of both grids. Only rows with a non-empty name are written.
    ''' </summary>
    Private Sub Grava_Relacionamento()

        Dim daRel As MySqlDataAdapter

        Dim strSS As String
        Dim DRow As DataRow
        Dim DADOtab As DataTable

        ' The old rows are deleted first so that saving again does not duplicate them. This
        ' statement is built by concatenating the escaped code rather than using a parameter.
        Comando_SQL("Delete from clientes_rel where (TipoDR = 'D' or TipoDR = 'R') and CodigoMestre = '" & MySqlHelper.EscapeString(txtCodigo.Text) & "' ", False)


        ' The filter TipoDR = 'Novo' never matches the 'D' or 'R' rows added below. The fill
        ' mainly gives DADOtab the table's columns for NewRow.
        strSS = "Select * from clientes_rel Where TipoDR = 'Novo';"
        daRel = New MySqlDataAdapter(strSS, ADOCom)
        DADOtab = New DataTable


        ' The command builder derives the INSERT from this single-table select. It must be created
        ' before Update is called.
        Dim cmd As New MySqlCommandBuilder(daRel)
        daRel.Fill(DADOtab)

        For ss As Integer = 0 To grdDep.Rows.Count - 1

            If grdDep.Rows(ss).Cells("depNome").FormattedValue.ToString = "" Then
                Continue For
            End If

            ' The row is added to the table before its fields are set. It stays in the Added
            ' state, so Update inserts it.
            DRow = DADOtab.NewRow()
            DADOtab.Rows.Add(DRow)

            ' Each saved row is stamped with the user code and name shown on the main form.
            DRow.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            DRow.Item("TipoDR") = "D"
            DRow.Item("CodigoMestre") = txtCodigo.Text
            DRow.Item("CodigoFilho") = grdDep.Rows(ss).Cells("depCodigo").FormattedValue.ToString
            DRow.Item("Nome") = grdDep.Rows(ss).Cells("depNome").FormattedValue.ToString
            DRow.Item("Relacao") = grdDep.Rows(ss).Cells("depRelacao").FormattedValue.ToString
            DRow.Item("Telefone") = grdDep.Rows(ss).Cells("depTelefone").FormattedValue.ToString
            DRow.Item("Observacao") = grdDep.Rows(ss).Cells("depObservacao").FormattedValue.ToString

        Next

        ' References get the same treatment as dependents, marked with TipoDR 'R'.
        For ss As Integer = 0 To grdRefP.Rows.Count - 1

            If grdRefP.Rows(ss).Cells("rpNome").FormattedValue.ToString = "" Then
                Continue For
            End If

            DRow = DADOtab.NewRow()
            DADOtab.Rows.Add(DRow)

            DRow.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            DRow.Item("TipoDR") = "R"
            DRow.Item("CodigoMestre") = txtCodigo.Text
            DRow.Item("CodigoFilho") = grdRefP.Rows(ss).Cells("rpCodigo").FormattedValue.ToString
            DRow.Item("Nome") = grdRefP.Rows(ss).Cells("rpNome").FormattedValue.ToString
            DRow.Item("Relacao") = grdRefP.Rows(ss).Cells("rpRelacao").FormattedValue.ToString
            DRow.Item("Telefone") = grdRefP.Rows(ss).Cells("rpTelefone").FormattedValue.ToString
            DRow.Item("Observacao") = grdRefP.Rows(ss).Cells("rpObservacao").FormattedValue.ToString

        Next


        ' Forces the builder to generate its commands now. Update then inserts only the Added rows
        ' and leaves loaded rows untouched.
        cmd.GetUpdateCommand()

        daRel.Update(DADOtab)

    End Sub

    ''' <summary>
    ''' Loads every clientes_rel row whose master is txtCodigo and splits them between the
    ''' dependents and references grids.
    ''' </summary>
    Private Sub Procura_Relacionamento()


        Dim dsRel As DataTable
        Dim daRel As MySqlDataAdapter

        ' These pieces start as single spaces, so the final text is "Select * from clientes_rel
        ' Where CodigoMestre = @CodigoMestre" with extra spaces. There is no ORDER BY, so rows
        ' appear in the order the database returns them.
        Dim SqlWhere As String = " "
        Dim SqlFields As String = " "
        Dim SqlTables As String = " "
        Dim SqlOrder As String = " "
        Dim strSS As String

        dsRel = New DataTable
        SqlFields = "  "

        SqlWhere = SqlWhere & " CodigoMestre = @CodigoMestre "

        strSS = "Select * " & SqlFields & " from clientes_rel "

        strSS = strSS & SqlTables & " Where " & SqlWhere & SqlOrder

        daRel = New MySqlDataAdapter(strSS, ADOCom)
        daRel.SelectCommand.Parameters.AddWithValue("@CodigoMestre", txtCodigo.Text)
        daRel.Fill(dsRel)

        ' Separate counters track the index of the row just added to each grid. Both grids are
        ' cleared first, so the k-th added row has index k.
        Dim varLin As Integer = 0
        Dim varLinRef As Integer = 0

        grdDep.Rows.Clear()
        grdRefP.Rows.Clear()

        For ss As Integer = 0 To dsRel.Rows.Count - 1

            ' Only 'D' goes to dependents. Every other TipoDR, including 'R', goes to references.
            If dsRel.Rows(ss).Item("TipoDR").ToString = "D" Then

                grdDep.Rows.Add()

                grdDep.Rows(varLin).Cells("depCodigo").Value = dsRel.Rows(ss).Item("CodigoFilho").ToString
                grdDep.Rows(varLin).Cells("depNome").Value = dsRel.Rows(ss).Item("Nome").ToString
                grdDep.Rows(varLin).Cells("depRelacao").Value = dsRel.Rows(ss).Item("Relacao").ToString
                grdDep.Rows(varLin).Cells("depTelefone").Value = dsRel.Rows(ss).Item("Telefone").ToString
                grdDep.Rows(varLin).Cells("depObservacao").Value = dsRel.Rows(ss).Item("Observacao").ToString


                varLin = varLin + 1

            Else

                grdRefP.Rows.Add()

                grdRefP.Rows(varLinRef).Cells("rpCodigo").Value = dsRel.Rows(ss).Item("CodigoFilho").ToString
                grdRefP.Rows(varLinRef).Cells("rpNome").Value = dsRel.Rows(ss).Item("Nome").ToString
                grdRefP.Rows(varLinRef).Cells("rpRelacao").Value = dsRel.Rows(ss).Item("Relacao").ToString
                grdRefP.Rows(varLinRef).Cells("rpTelefone").Value = dsRel.Rows(ss).Item("Telefone").ToString
                grdRefP.Rows(varLinRef).Cells("rpObservacao").Value = dsRel.Rows(ss).Item("Observacao").ToString

                varLinRef = varLinRef + 1

            End If

        Next

    End Sub

    ''' <summary>
    ''' Opens the client finder with varTela "clientes_grddep", a different mode string from the ""
    ''' that cmdFind_Click passes.
    ''' </summary>
    Private Sub cmdFindDep_Click(sender As Object, e As EventArgs) Handles cmdFindDep.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "clientes_grddep"
        f_Clientes_Find.Select()
    End Sub

    Private Sub optJuridico_CheckedChanged(sender As Object, e As EventArgs) Handles optJuridico.CheckedChanged

    End Sub

    Private Sub txtEmail_LostFocus(sender As Object, e As EventArgs) Handles txtEmail.LostFocus

        ' The same e-mail test runs on every keystroke and on leaving the field. Invalid text
        ' turns firebrick, and valid text takes txtCodigo's color.
        If Verifica_Email(txtEmail.Text) = False Then
            txtEmail.ForeColor = Color.Firebrick
        Else
            txtEmail.ForeColor = txtCodigo.ForeColor
        End If

    End Sub

    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged

        If Verifica_Email(txtEmail.Text) = False Then
            txtEmail.ForeColor = Color.Firebrick
        Else
            txtEmail.ForeColor = txtCodigo.ForeColor
        End If

    End Sub

    Private Sub grdRefP_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdRefP.CellEndEdit

        Dim vCol As Integer = e.ColumnIndex
        Dim varNomeCol As String = sender.Columns(vCol).Name

        ' Only an edit in the reference code column starts a lookup.
        If varNomeCol = "rpCodigo" Then
            Procura_Referencia(sender.CurrentRow.Index)
        End If


    End Sub

    Private Sub grdDep_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdDep.CellContentClick

    End Sub

    Private Sub grdDep_KeyDown(sender As Object, e As KeyEventArgs) Handles grdDep.KeyDown
        ' Delete removes the current row only when its name is filled, so a blank row, such as the
        ' last empty line, is not removed.
        If e.KeyCode = Keys.Delete Then
            If grdDep.Rows(sender.CurrentRow.index).Cells("depNome").FormattedValue.ToString <> "" Then
                sender.Rows.Remove(sender.CurrentRow)
            End If
        End If
    End Sub

    Private Sub grdRefP_KeyDown(sender As Object, e As KeyEventArgs) Handles grdRefP.KeyDown
        ' Same rule for the references grid, keyed on rpNome.
        If e.KeyCode = Keys.Delete Then
            If grdRefP.Rows(sender.CurrentRow.index).Cells("rpNome").FormattedValue.ToString <> "" Then
                sender.Rows.Remove(sender.CurrentRow)
            End If
        End If
    End Sub

    Private Sub txtRendaO_LostFocus(sender As Object, e As EventArgs) Handles txtRendaO.LostFocus
        ' Calcula_Limite reads txtLimite rather than the income fields, so leaving an income field
        ' only refreshes the used and available labels.
        Calcula_Limite()
    End Sub
    Private Sub txtRendaP_LostFocus(sender As Object, e As EventArgs) Handles txtRendaP.LostFocus
        Calcula_Limite()
    End Sub

    Private Sub cmdGrupoFind_Click(sender As Object, e As EventArgs) Handles cmdGrupoFind.Click

        ' The dialog's result is not checked. Whatever lblCodigo holds is copied into
        ' txtGrupoInterno and looked up, and the dialog is disposed after it is read.
        f_FindGeral.LblTitulo.Text = "Pesquisa de grupos clientes"
        f_FindGeral.varTabela = "clientes_grupos"
        f_FindGeral.varCampoCodigo = "CodigoGrupo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()
        txtGrupoInterno.Text = f_FindGeral.lblCodigo.Text
        Procura_Grupo()
        f_FindGeral.Dispose()

    End Sub

    ' Profissões já gravadas nos clientes (uma linha por profissão); a escolhida vai para txtProfissao.
    Private Sub cmdProfissao_Click(sender As Object, e As EventArgs) Handles cmdProfissao.Click
        ' Unlike the group search, txtProfissao changes only when the dialog returns OK.
        f_FindGeral.LblTitulo.Text = "Pesquisa de profissões"
        f_FindGeral.varTabela = "clientes"
        f_FindGeral.varCampoCodigo = "Profissao"
        f_FindGeral.varCampoDescricao = "Profissao"
        ' Min(Id) per Profissao keeps one row for each distinct non-empty profession.
        f_FindGeral.varWhereG = " and clientes.Id in (Select Min(Id) from clientes Where Profissao <> '' Group by Profissao) "
        If f_FindGeral.ShowDialog() = DialogResult.OK Then txtProfissao.Text = f_FindGeral.lblCodigo.Text
        f_FindGeral.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the description of the group in txtGrupoInterno. The label is cleared first, so an
    ''' empty or unknown code leaves it blank.
    ''' </summary>
    Public Sub Procura_Grupo()
        Dim strSS As String
        Dim daRel As MySqlDataAdapter
        Dim dsREl As DataTable

        lblGrupo.Text = ""
        If txtGrupoInterno.Text = "" Then Exit Sub

        ' The code is normalized by PNFormataSubGrupo and written back, so the box and the query
        ' use the same formatted text.
        txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)

        strSS = "Select * from clientes_grupos Where CodigoGrupo = @CodigoGrupo;"
        daRel = New MySqlDataAdapter(strSS, ADOCom)
        daRel.SelectCommand.Parameters.AddWithValue("@CodigoGrupo", txtGrupoInterno.Text)
        dsREl = New DataTable
        daRel.Fill(dsREl)

        If dsREl.Rows.Count > 0 Then
            lblGrupo.Text = dsREl.Rows(0)("Descricao").ToString
        End If
    End Sub
    Private Sub txtGrupoInterno_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoInterno.LostFocus
        Procura_Grupo()
    End Sub

    Private Sub grdTelefone_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdTelefone.CellEndEdit
        ' If f_Vendas_Add.Linha_Nova_Depois returns True, nothing else in this handler runs. The
        ' handler passes its own address to that call.
        If f_Vendas_Add.Linha_Nova_Depois(grdTelefone, e, AddressOf grdTelefone_CellEndEdit) Then Exit Sub

        Dim vCol As Integer = e.ColumnIndex
        Dim varNomeCol As String = sender.Columns(vCol).Name

        If varNomeCol = "Telefone" Then
            ' Only the Telefone column is reformatted, through Formata_Telefone on the cell's
            ' displayed value.
            sender.Rows(sender.CurrentRow.Index).Cells("Telefone").Value = Formata_Telefone(sender.Rows(sender.CurrentRow.Index).Cells("Telefone").FormattedValue)
        End If


    End Sub

    ''' <summary>
    ''' Quem chama põe em txtCPF o código do cliente (ou o CPF/CNPJ) e a ficha é lida por um ou
    ''' pelo outro. LblID guarda o código do registro lido, que Grava_Registro usa para atualizar.
    ''' </summary>
    Public Sub Procura_Registro()
        ' The search text is saved before Limpa_Tela clears txtCPF.
        Dim varProcura As String = txtCPF.Text
        Limpa_Tela()
        If Trim(varProcura) = "" Then Exit Sub
        Dim varCodigo As String = varProcura
        ' The padded text searches the code and the raw text searches CPF. For example, "123"
        ' looks for Codigo "000123" or CPF "123".
        If IsNumeric(varCodigo) Then varCodigo = Format(varCodigo * 1, "000000")

        ' If the code matches one client and the CPF another, limit 1 keeps whichever row the
        ' database returns first.
        Dim DaS As New MySqlDataAdapter("Select * from clientes Where Codigo = @Codigo or CPF = @CPF limit 1;", ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        DaS.SelectCommand.Parameters.AddWithValue("@CPF", varProcura)
        Dim DsS As New DataTable
        DaS.Fill(DsS)
        ' When nothing is found, the typed text is put back into txtCPF and LblID stays empty, so
        ' the screen stays without a loaded record.
        If DsS.Rows.Count = 0 Then
            txtCPF.Text = varProcura
            Exit Sub
        End If
        Dim varReg As DataRow = DsS.Rows(0)

        ' LblID is set before Calcula_Limite runs at the end, because that method only queries
        ' when LblID is filled.
        LblID.Text = varReg("Codigo").ToString
        txtCodigo.Text = varReg("Codigo").ToString
        ' Only "J" selects legal entity. Any other value, including empty, selects natural person.
        If varReg("Tipo_FJ").ToString = "J" Then optJuridico.Checked = True Else optFisico.Checked = True
        ' Any value other than "0", including empty, counts as active.
        chkAtivo.Checked = (varReg("Ativo").ToString <> "0")
        lblTipoCF.Text = varReg("TipoCF").ToString
        txtNome.Text = varReg("Nome").ToString
        ' FindString matches by prefix. It returns -1 when nothing matches, which leaves no
        ' selection.
        If varReg("Sexo").ToString <> "" Then cboSexo.SelectedIndex = cboSexo.FindString(varReg("Sexo").ToString)
        ' Dates are shown as dd/MM/yyyy only when the stored value parses as a date. Otherwise the
        ' cleared box stays empty.
        If IsDate(varReg("DataNascimento").ToString) Then txtDataNascimento.Text = Format(CDate(varReg("DataNascimento")), "dd/MM/yyyy")
        txtNomeFantasia.Text = varReg("NomeFantasia").ToString

        ' A UF vem antes do município: a troca de UF recarrega a lista de municípios.
        txtCEP.Text = varReg("CEP").ToString
        txtEndereco.Text = varReg("Endereco").ToString
        txtNumero.Text = varReg("Numero").ToString
        txtBairro.Text = varReg("Bairro").ToString
        txtComplemento.Text = varReg("Complemento").ToString
        cboUF.Text = varReg("UF").ToString
        cboMunicipio.Text = varReg("Municipio").ToString
        txtCEP2.Text = varReg("CEP2").ToString
        txtEndereco2.Text = varReg("Endereco2").ToString
        txtNumero2.Text = varReg("Numero2").ToString
        txtBairro2.Text = varReg("Bairro2").ToString
        txtComplemento2.Text = varReg("Complemento2").ToString
        cboUF2.Text = varReg("UF2").ToString
        cboMunicipio2.Text = varReg("Municipio2").ToString
        txtCEP3.Text = varReg("CEP3").ToString
        txtEndereco3.Text = varReg("Endereco3").ToString
        txtNumero3.Text = varReg("Numero3").ToString
        txtBairro3.Text = varReg("Bairro3").ToString
        txtComplemento3.Text = varReg("Complemento3").ToString
        cboUF3.Text = varReg("UF3").ToString
        cboMunicipio3.Text = varReg("Municipio3").ToString

        txtCPF.Text = varReg("CPF").ToString
        txtIdentidade.Text = varReg("CarteiraIdentidade").ToString
        txtInscEstadual.Text = varReg("InscricaoEstadual").ToString
        ' The stored number becomes the CheckState value directly: 0 unchecked, 1 checked, 2
        ' indeterminate. Non-numeric text gives 0.
        chkSubstitutoTrib.CheckState = Val(varReg("SubstitutoTributario").ToString)
        chkContribuinteICMS.CheckState = Val(varReg("ContribuinteICMS").ToString)
        txtGrupoInterno.Text = varReg("Grupo").ToString
        Procura_Grupo()
        ' Documento estrangeiro: a ficha abre na aba de estrangeiro quando há país de origem.
        If varReg("PaisOrigem").ToString <> "" Then
            tabDoc.SelectedIndex = 1
            cboPais.Text = varReg("PaisOrigem").ToString
            txtTipoDoc.Text = varReg("TipoDocOutros").ToString
            txtDocEstrangeiro.Text = varReg("DocumentoOutros").ToString
        End If
        ' The checkbox is ticked only when TabelaEspecial is exactly "PCusto".
        chkPrecoCusto.Checked = (varReg("TabelaEspecial").ToString = "PCusto")
        txtObservacao.Text = varReg("Observacao").ToString
        txtEmail.Text = varReg("E_mail").ToString

        ' Telefones gravados como "número·tipo··número·tipo··".
        Carrega_Telefones(grdTelefone, "Telefone", "Tipo", varReg("Telefone").ToString)
        ' The work phones use the same stored format, loaded into their own grid and columns.
        Carrega_Telefones(grdTelefoneLT, "TelefoneLT", "TipoLT", varReg("TelefoneProfissional").ToString)

        txtProfissao.Text = varReg("Profissao").ToString
        If IsDate(varReg("DataAdmissao").ToString) Then txtDataAdmissao.Text = Format(CDate(varReg("DataAdmissao")), "dd/MM/yyyy")
        txtRendaP.Text = varReg("Renda").ToString
        txtRendaO.Text = varReg("OutraRenda").ToString
        txtOrigemOutraRenda.Text = varReg("OrigemOutraRenda").ToString
        ' The limit is reformatted as money. Calcula_Limite later reads it back from this text.
        txtLimite.Text = FormatMoeda(varReg("LimiteCredito").ToString, "")
        chkBloquearCredito.Checked = (varReg("BloquearCredito").ToString = "1")
        txtLocalTrabalho.Text = varReg("LocalTrabalho").ToString
        txtTCEP.Text = varReg("CEPLT").ToString
        txtTEndereco.Text = varReg("EnderecoLT").ToString
        txtTNumero.Text = varReg("NumeroLT").ToString
        txtTComplemento.Text = varReg("ComplementoLT").ToString
        txtTBairro.Text = varReg("BairroLT").ToString
        cboTUF.Text = varReg("UFLT").ToString
        cboTMunicpio.Text = varReg("MunicipioLT").ToString

        ' lblSPC visível é o estado gravado, que Grava_Registro compara com chkSPC.
        chkSPC.Checked = (varReg("EstaSPC").ToString = "1")
        lblSPC.Visible = chkSPC.Checked
        ' When SPCEntrada is not a date, the picker keeps whatever value it had.
        If IsDate(varReg("SPCEntrada").ToString) Then dtpDataSPCInc.Value = CDate(varReg("SPCEntrada"))

        ' Relationships are read after txtCodigo is set, because the query uses it. The credit
        ' figures come last because they need both LblID and txtLimite.
        Procura_Relacionamento()
        Calcula_Limite()
    End Sub

    ''' <summary>
    ''' Clears the grid and adds one row per phone. For example, "1111·Cel··2222··" splits into
    ''' "1111·Cel", "2222" and "". The empty piece is skipped, and the second row gets no type.
    ''' </summary>
    Private Sub Carrega_Telefones(varGrid As DataGridView, varColTelefone As String, varColTipo As String, varTelefones As String)
        varGrid.Rows.Clear()
        For Each varTel As String In Split(varTelefones, "··")
            If varTel = "" Then Continue For
            Dim varPartes() As String = Split(varTel, "·")
            Dim varLinha As Integer = varGrid.Rows.Add()
            varGrid.Rows(varLinha).Cells(varColTelefone).Value = varPartes(0)
            If varPartes.Length > 1 Then varGrid.Rows(varLinha).Cells(varColTipo).Value = varPartes(1)
        Next
    End Sub

    ''' <summary>
    ''' Runs LimpaForm and then restores the defaults a new or empty record needs: active, natural
    ''' person, first tab pages, and zeroed credit labels.
    ''' </summary>
    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
        LblID.Text = ""
        LblStatus.Text = ""
        txtCodigo.BackColor = Color.White
        chkAtivo.Checked = True
        optFisico.Checked = True
        chkSubstitutoTrib.Checked = False
        chkContribuinteICMS.Checked = False
        chkPrecoCusto.Checked = False
        chkBloquearCredito.Checked = False
        chkSPC.Checked = False
        lblSPC.Visible = False
        lblCredUtilizado.Text = "0,00"
        lblDisponivel.Text = "0,00"
        tab1.SelectedIndex = 0
        tabEnd.SelectedIndex = 0
        tabDoc.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Crédito utilizado (contas a receber em aberto do cliente) e o que resta do limite.
    ''' </summary>
    Private Sub Calcula_Limite()
        ' Used credit is the sum of ValorParcela over this client's receivables (TipoRP 'R') with
        ' Situacao '00'. With no rows the SUM is null and its text is not numeric, so used credit
        ' stays 0.
        Dim varUtilizado As Double = 0
        If LblID.Text <> "" Then
            Dim DaS As New MySqlDataAdapter("select sum(ValorParcela) as Total from contas_rp where codigoparticipante = @CodigoParticipante and TipoRP = 'R' and Situacao = '00'", ADOCom)
            DaS.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", LblID.Text)
            Dim DsS As New DataTable
            DaS.Fill(DsS)
            If DsS.Rows.Count > 0 Then
                If IsNumeric(DsS.Rows(0)("Total").ToString) Then varUtilizado = CDbl(DsS.Rows(0)("Total").ToString)
            End If
        End If
        Dim varLimite As Double = 0
        ' A non-numeric limit counts as 0. For example, a limit of 1000 with 250 open shows 750
        ' available, and with no limit it shows -250.
        If IsNumeric(txtLimite.Text) Then varLimite = CDbl(txtLimite.Text)
        lblCredUtilizado.Text = FormatMoeda(varUtilizado, "")
        lblDisponivel.Text = FormatMoeda(varLimite - varUtilizado, "")
    End Sub

    ''' <summary>
    ''' UFs das quatro combos de endereço; os municípios vêm com a UF escolhida.
    ''' </summary>
    Private Sub CarregaUFs()
        ' The 27 UF codes are written out here rather than loaded from a table.
        Dim varUFs() As String = {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"}
        For Each varCombo As ComboBox In New ComboBox() {cboUF, cboUF2, cboUF3, cboTUF}
            ' Each combo is cleared before the codes are added, so calling this again does not
            ' duplicate them.
            varCombo.Items.Clear()
            varCombo.Items.AddRange(varUFs)
        Next
    End Sub

    Private Sub cboUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedIndexChanged
        ' Itens com o código do município, lido por cCombobox.GetValue ao gravar.
        Dim DaS As New MySqlDataAdapter("SELECT Nome, Codigo FROM nfe_municipios Where SiglaUF = @SiglaUF Order by Nome", ADOCom)
        ' Only this handler stores the municipality code with each item. The other three address
        ' combos hold names only.
        DaS.SelectCommand.Parameters.AddWithValue("@SiglaUF", cboUF.Text)
        Dim DsS As New DataTable
        DaS.Fill(DsS)
        cboMunicipio.Items.Clear()
        For nn As Integer = 0 To DsS.Rows.Count - 1
            If DsS.Rows(nn).Item("Nome").ToString <> "" Then
                cCombobox.AddItem(cboMunicipio, DsS.Rows(nn).Item("Nome").ToString, DsS.Rows(nn).Item("Codigo").ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same reload for the work address's UF and municipality combos, with names only.
    ''' </summary>
    Private Sub cboTUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTUF.SelectedIndexChanged
        Dim DaS As New MySqlDataAdapter("SELECT Nome FROM nfe_municipios Where SiglaUF = @SiglaUF Order by Nome", ADOCom)
        DaS.SelectCommand.Parameters.AddWithValue("@SiglaUF", cboTUF.Text)
        Dim DsS As New DataTable
        DaS.Fill(DsS)
        cboTMunicpio.Items.Clear()
        For nn As Integer = 0 To DsS.Rows.Count - 1
            If DsS.Rows(nn).Item("Nome").ToString <> "" Then cboTMunicpio.Items.Add(DsS.Rows(nn).Item("Nome").ToString)
        Next
    End Sub

    Private Sub cmdEnd1_Click(sender As Object, e As EventArgs) Handles cmdEnd1.Click
        tabEnd.SelectedIndex = 0
    End Sub

    Private Sub cmdEnd2_Click(sender As Object, e As EventArgs) Handles cmdEnd2.Click
        tabEnd.SelectedIndex = 1
    End Sub

    Private Sub cmdEnd3_Click(sender As Object, e As EventArgs) Handles cmdEnd3.Click
        tabEnd.SelectedIndex = 2
    End Sub

    ' As abas não mostram cabeçalho: os botões do rodapé alternam entre a aba e os dados.
    Private Sub cmdReferencias_Click(sender As Object, e As EventArgs) Handles cmdReferencias.Click
        If tab1.SelectedIndex = 1 Then tab1.SelectedIndex = 0 Else tab1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Toggles tab page 2 in the same way cmdReferencias toggles page 1.
    ''' </summary>
    Private Sub PN_BotaoFlat5_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat5.Click
        If tab1.SelectedIndex = 2 Then tab1.SelectedIndex = 0 Else tab1.SelectedIndex = 2
    End Sub

    Private Sub txtRendaP_TextChanged(sender As Object, e As EventArgs) Handles txtRendaP.TextChanged, txtRendaO.TextChanged
        ' Both income boxes share this handler. sender is cast to TextBox and passed to
        ' TextBoxMoeda.
        Dim varTextBox As TextBox = sender
        TextBoxMoeda(varTextBox)
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' "Novo" em amarelo: Grava_Registro insere e toma o próximo código ao gravar.
        Limpa_Tela()
        txtCodigo.Text = "Novo"
        txtCodigo.BackColor = Color.LightGoldenrodYellow
        txtNome.Select()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()
    End Sub

    ''' <summary>
    ''' Opens the client finder with an empty varTela, in contrast to the "clientes_grddep" mode
    ''' used for dependents.
    ''' </summary>
    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = ""
        f_Clientes_Find.Select()
    End Sub

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        f_Clientes_Mais.Show()
        f_Clientes_Mais.Select()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        ' Closing and minimizing both go through Efect_Form, with the mode strings "OpacyOff" and
        ' "Minimize".
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    '------------------------------  MOVER FORM
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' The offsets are the cursor's distance from the form's top-left corner. For example, with
        ' the cursor at x 500 and the form at x 420, mousex is 80 and the form follows with its
        ' left edge 80 pixels from the cursor.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' Moves happen only between MouseDown and MouseUp, while the form-level drag flag is set.
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub
End Class
