' A lookup dialog for choosing an account from the chart of accounts in table caixa_planocontas,
' either from a tree or from a searchable grid on a second tab. Procura_Registro builds the tree
' on load, hanging each code under the parent code derived from it, while Procura_Registros fills
' the grid from a description search. Double-click, Enter, grid double-click and the confirm
' button all go through Confirma_Codigo, which writes the chosen code into the calling form named
' by varTela. lblGrupoContas is read at load time to limit the accounts to revenue ("004"),
' expense ("003") or all ("---").
Imports MySql.Data.MySqlClient
Public Class f_Caixa_PC_Find

    Private drag As Boolean
    Private mousex, mousey As Integer
    ''' <summary>
    ''' Names the calling screen; Confirma_Codigo compares it against fixed strings, and an
    ''' unrecognised value writes nowhere but still closes the form.
    ''' </summary>
    Public varTela As String
    Private varShow As Boolean = True
    ''' <summary>
    ''' Set only when Confirma_Codigo runs to its end, so cmdConfirma_Click can tell a completed
    ''' pick from one rejected by a check.
    ''' </summary>
    Private varConfirmado As Boolean = False

    Private Sub f_Caixa_PC_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The entry effect plays on the first activation, and again whenever the form is activated
        ' at a height other than 505.
        If varShow = True Or Me.Height <> 505 Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Caixa_PC_Find_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call Skin_Form(Me, 6)

        Procura_Registro()

        ' Shrinking the tab headers to 1x1 leaves them practically invisible, so switching between
        ' tree and grid is done through cmdFindVendas_Click.
        Me.Tab1.ItemSize = New Size(1, 1)

    End Sub
    '------------------------------  MOVER FORM
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' Storing the cursor's offset from the form corner keeps the grab point fixed while
        ' MouseMove repositions the form.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    '------------------------------  BOTOES
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub


    ''' <summary>
    ''' Node keys equal account codes, so each row can find its parent by key with Nodes.Find(…,
    ''' True).
    ''' </summary>
    Sub Procura_Registro()
        '----------------- MONTA ARVORE DE CONTAS COM BASE NO SQL
        Dim arrNo() As TreeNode
        Dim str_sql, Cod1 As String
        Dim tb_Pai As DataTable
        Dim da_Pai As MySqlDataAdapter
        Dim arrNo2() As TreeNode

        tvGrupo.Nodes.Clear()
        tvGrupo.Nodes.Add("GP", "(Principal)")
        arrNo = tvGrupo.Nodes.Find("GP", True)
        tvGrupo.SelectedNode = arrNo(0)

        'ANTES DE ADICIONAR TOTAIS, SO ADD SE AS CONTAS AINDA NAO FORAM ADD
        If lblGrupoContas.Text <> "003" Then _
            tvGrupo.SelectedNode.Nodes.Add("004", "Receitas")

        ' Together with the check above: filter "003" leaves only Despesas, "004" only Receitas,
        ' and any other value adds both top nodes under GP.
        If lblGrupoContas.Text <> "004" Then _
            tvGrupo.SelectedNode.Nodes.Add("003", "Despesas")

        'ESCOLHE CONFORME A ABA
        If lblGrupoContas.Text <> "003" Then
            arrNo = tvGrupo.Nodes.Find("004", True)
            tvGrupo.SelectedNode = arrNo(0)
            tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
            tvGrupo.SelectedNode.ForeColor = Color.DarkGreen
        End If

        If lblGrupoContas.Text <> "004" Then
            arrNo = tvGrupo.Nodes.Find("003", True)
            tvGrupo.SelectedNode = arrNo(0)
            tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
            tvGrupo.SelectedNode.ForeColor = Color.Firebrick
        End If

        ' With "---" no prefix filter is applied; otherwise @grupo becomes the filter plus "%",
        ' e.g. "004%".
        Dim varSQL4 As String = ""
        If lblGrupoContas.Text <> "---" Then _
            varSQL4 = " and Codigo like @grupo"

        'PROCURA CONTAS
        str_sql = "Select * from caixa_planocontas Where Codigo <> 'GP' and Codigo <> 'TE' " + varSQL4 + " order by Codigo;"
        da_Pai = New MySqlDataAdapter(str_sql, BancoDados.ADOCom)
        If lblGrupoContas.Text <> "---" Then _
            da_Pai.SelectCommand.Parameters.AddWithValue("@grupo", lblGrupoContas.Text + "%")
        tb_Pai = New DataTable
        da_Pai.Fill(tb_Pai)
        'DEU PROBLE POIS A CONTA 03 ESTA IGUAL A DESPESA, NO CASO DA '03.' 
        'PARA RESOLVER APAGUE A CONTA DE GRUPO DO CONDOMINIO
        'capturar o cod pai da conta
        Dim PaiCod As String = ""
        ' Rows arrive ordered by Codigo, so each parent node is expected to exist before its
        ' children; arrNo(0) fails if the parent key is absent.
        For tt As Integer = 0 To tb_Pai.Rows.Count - 1
            PaiCod = tb_Pai.Rows(tt).Item("Codigo").ToString
            ' Parent code is the code minus its last three characters, e.g. "004.01.02" gives
            ' "004.01"; "004.001" gives "004." and the trailing dot is stripped below to "004".
            ' Codes without a dot hang under GP.
            If InStr(PaiCod, ".") <> 0 Then
                PaiCod = Mid(PaiCod, 1, Len(PaiCod) - 3)
            Else
                PaiCod = "GP"
            End If
            If RigthPN(PaiCod, 1) = "." Then
                PaiCod = Mid(PaiCod, 1, Len(PaiCod) - 1)
            End If
            arrNo = tvGrupo.Nodes.Find(PaiCod, True)
            tvGrupo.SelectedNode = arrNo(0)
            tvGrupo.SelectedNode.Nodes.Add(tb_Pai.Rows(tt).Item("Codigo").ToString, tb_Pai.Rows(tt).Item("Descricao").ToString)
            arrNo = tvGrupo.Nodes.Find(tb_Pai.Rows(tt).Item("Codigo").ToString, True)
            tvGrupo.SelectedNode = arrNo(0)

            ' Accounts under "004" are colored green as revenue; every other code, including
            ' anything outside "003", is colored as expense.
            If LeftPN(tb_Pai.Rows(tt).Item("Codigo").ToString, 3) = "004" Then
                tvGrupo.SelectedNode.ForeColor = Color.DarkGreen
            Else
                tvGrupo.SelectedNode.ForeColor = Color.Firebrick
            End If
        Next

        arrNo = tvGrupo.Nodes.Find("GP", True)  'manda pra principal
        tvGrupo.SelectedNode = arrNo(0)
        tvGrupo.ExpandAll()

    End Sub

    ''' <summary>
    ''' Children are marked by appending "*" to the code label; the Try swallows the case of no
    ''' selected node.
    ''' </summary>
    Private Sub tvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterSelect
        Try
            lblCodigo.Text = tvGrupo.SelectedNode.Name.ToString
            Dim varT As Integer = tvGrupo.SelectedNode.Nodes.Count
            If varT > 0 Then
                lblCodigo.Text = lblCodigo.Text + "*"
            End If
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' Tab 0 takes the code from the tree label; tab 1 takes it from the current grid row.
    ''' </summary>
    Sub Confirma_Codigo()
        If Tab1.SelectedIndex = 0 Then
            lblCodigo.Text = lblCodigo.Text.Replace("*", "")
        Else
            If grd1.CurrentRow Is Nothing Then Exit Sub
            ' The grid choice is mirrored into the tree so later uses of tvGrupo.SelectedNode,
            ' both the child-count check and the description copied into calling grids, match the
            ' grid row. If the code is not found, the previous node stays selected.
            Dim arrG() As TreeNode = tvGrupo.Nodes.Find(grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString, True)
            If arrG.Length > 0 Then tvGrupo.SelectedNode = arrG(0)
            lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
        End If

        ' These two callers skip the check and may receive group accounts. For the others, codes
        ' "001", "002" and any node with children are refused, which exits before varConfirmado is
        ' set.
        If varTela <> "ConsContaPagar" And varTela <> "DemCaixa" Then
            If InStr(lblCodigo.Text, "*") <> 0 Or lblCodigo.Text = "001" Or lblCodigo.Text = "002" Or (Tab1.SelectedIndex = 1 AndAlso tvGrupo.SelectedNode.Name = lblCodigo.Text AndAlso tvGrupo.SelectedNode.Nodes.Count > 0) Then
                MsgBox("Esta conta possui subdivisões e não permite lançamento.", vbInformation, "Aviso")
                Exit Sub
            End If
        End If

        '----------------------------------------------- CONTAS A RECEBER

        'Salvar lblCodigo.text
        '--------------- FORMULARIOS A RECEBER
        If varTela = "ContaReceber" Then
            f_ContasR_Add.txtPContas.Text = lblCodigo.Text
            f_ContasR_Add.Procura_PConta()
            f_ContasR_Add.Select()
        End If

        If varTela = "ContaReceberMensal" Then
            f_ContasR_Mensais.txtPContas.Text = lblCodigo.Text
            f_ContasR_Mensais.Procura_PConta()
            f_ContasR_Mensais.Select()
        End If

        If varTela = "ContaPagar" Then
            f_ContasP_Add.txtPContas.Text = lblCodigo.Text
            f_ContasP_Add.Procura_PConta()
            f_ContasP_Add.Select()
        End If

        If varTela = "ConsContaPagar" Then
            f_ContasP_ConsE.txtPContas.Text = lblCodigo.Text
            f_ContasP_ConsE.Procura_PConta()
            f_ContasP_ConsE.Select()
        End If

        If varTela = "DemCaixa" Then
            f_CaixaDemonstrativo_Add.txtPContas.Text = lblCodigo.Text
            f_CaixaDemonstrativo_Add.Procura_PConta()
            f_CaixaDemonstrativo_Add.Select()
        End If

        'Alterar no grid de abertas : as colunas CPlanoContas e PlanoContas 
        If varTela = "ContasRecGrdAb" Then
            ' A DBNull PCEditavel counts as editable; only the value "0" blocks the change.
            If Not IsDBNull(f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("PCEditavel").Value) Then
                If f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("PCEditavel").Value = "0" Then
                    MsgBox("Esta conta não pode ser alterada.", vbInformation, "Aviso")
                    Exit Sub
                End If
            End If

            f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("CPlanoContas").Value = lblCodigo.Text
            f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("PlanoContas").Value = tvGrupo.SelectedNode.Text
            f_ContasR_Add.Select()
        End If

        If varTela = "ContaPagarGrdPagas" Then
            If Not IsDBNull(f_ContasP_Add.grdPagas.Rows(f_ContasP_Add.grdPagas.CurrentRow.Index).Cells("HPCEditavel").Value) Then
                If f_ContasP_Add.grdPagas.Rows(f_ContasP_Add.grdPagas.CurrentRow.Index).Cells("HPCEditavel").Value = "0" Then
                    MsgBox("Esta conta não pode ser alterada.", vbInformation, "Aviso")
                    Exit Sub
                End If
            End If
            ' Code and description go into the paid-installments grid of f_ContasP_Add, and
            ' Grava_GrdPaga is then called on that form; the other grid branches only set the
            ' cells.
            f_ContasP_Add.grdPagas.Rows(f_ContasP_Add.grdPagas.CurrentRow.Index).Cells("HCodPC").Value = lblCodigo.Text
            f_ContasP_Add.grdPagas.Rows(f_ContasP_Add.grdPagas.CurrentRow.Index).Cells("HPlanoContas").Value = tvGrupo.SelectedNode.Text
            f_ContasP_Add.Grava_GrdPaga()
            f_ContasP_Add.Select()
        End If

        If varTela = "ContaPagarGrdAb" Then
            If Not IsDBNull(f_ContasP_Add.grdAbertas.Rows(f_ContasP_Add.grdAbertas.CurrentRow.Index).Cells("PCEditavel").Value) Then
                If f_ContasP_Add.grdAbertas.Rows(f_ContasP_Add.grdAbertas.CurrentRow.Index).Cells("PCEditavel").Value = "0" Then
                    MsgBox("Esta conta não pode ser alterada.", vbInformation, "Aviso")
                    Exit Sub
                End If
            End If
            f_ContasP_Add.grdAbertas.Rows(f_ContasP_Add.grdAbertas.CurrentRow.Index).Cells("CodPlanoContas").Value = lblCodigo.Text
            f_ContasP_Add.grdAbertas.Rows(f_ContasP_Add.grdAbertas.CurrentRow.Index).Cells("PlanoContas").Value = tvGrupo.SelectedNode.Text
            f_ContasP_Add.Select()
        End If

        ' Reached only when no check above exited, so Close runs only for an accepted code.
        varConfirmado = True
        Me.Close()
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        ' Reset before the call so Hide runs only if this attempt succeeded.
        varConfirmado = False
        Call Confirma_Codigo()
        If varConfirmado Then Me.Hide()
    End Sub

    Private Sub cmdCadUsu_Click(sender As Object, e As EventArgs) Handles cmdCadUsu.Click

        f_Caixa_PC_Cad.Show()
        f_Caixa_PC_Cad.Select()

    End Sub

    Private Sub tvGrupo_DoubleClick(sender As Object, e As EventArgs) Handles tvGrupo.DoubleClick
        Call Confirma_Codigo()
    End Sub

    Private Sub tvGrupo_KeyDown(sender As Object, e As KeyEventArgs) Handles tvGrupo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Confirma_Codigo()
        End If
    End Sub

    ''' <summary>
    ''' Toggles between tree and search tabs, moving focus to the search box when opening the grid.
    ''' </summary>
    Private Sub cmdFindVendas_Click(sender As Object, e As EventArgs) Handles cmdFindVendas.Click
        If Tab1.SelectedIndex = 0 Then
            Tab1.SelectedIndex = 1
            txtProcurar.Select()
        Else
            Tab1.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Call Procura_Registros(True)
    End Sub


    ''' <summary>
    ''' varCompleto adds "limit 100"; the base clause "id &lt;&gt; ''" lets every later filter begin
    ''' with "and".
    ''' </summary>
    Sub Procura_Registros(ByVal varCompleto As Boolean)

        Dim da_P As MySqlDataAdapter
        Dim tb_P As DataTable
        Dim strSQL, varSQL2 As String

        Dim varSql3 As String = ""
        If varCompleto = True Then varSql3 = " limit 100 "

        tb_P = New DataTable
        varSQL2 = " Where id <> '' "
        '----------------------- APLICAR FILTRO -----------------------------------------------------
        If lblGrupoContas.Text <> "" And lblGrupoContas.Text <> "---" Then
            varSQL2 = varSQL2 + " and  Codigo like @grupo "
        End If

        If txtProcurar.Text <> "" Then
            ' Ordering and the limit are added only with search text; without it the whole
            ' filtered table is loaded unordered.
            varSQL2 = varSQL2 + " and Descricao like @descricao order by descricao " + varSql3
        End If

        da_P = New MySqlDataAdapter("Select * from caixa_planocontas " + varSQL2, BancoDados.ADOCom)
        If lblGrupoContas.Text <> "" And lblGrupoContas.Text <> "---" Then
            da_P.SelectCommand.Parameters.AddWithValue("@grupo", lblGrupoContas.Text + "%")
        End If
        If txtProcurar.Text <> "" Then
            da_P.SelectCommand.Parameters.AddWithValue("@descricao", "%" + txtProcurar.Text + "%")
        End If
        da_P.Fill(tb_P)

        grd1.AutoGenerateColumns = False
        grd1.DataSource = tb_P

        '--------------- ROLA PARA UMA COLUNA DIFERENTE PARA E/S PINTAR AS CORES 
        Try
            ' Fails harmlessly when the grid is empty, hence the empty Catch.
            grd1.CurrentCell = grd1.Rows(0).Cells(1)
        Catch ex As Exception
        End Try

        Call PintaGrd()

    End Sub

    ''' <summary>
    ''' Sets the hidden TipoES cell to "E" for "004" codes and "S" otherwise, and colors the row to
    ''' match. The column count is taken from row 0, and the loop does nothing on an empty grid.
    ''' </summary>
    Private Sub PintaGrd()
        For Each VarRow As DataGridViewRow In grd1.Rows
            Dim varCor As Color = Color.Firebrick
            If Mid(VarRow.Cells("Codigo").FormattedValue.ToString, 1, 3) = "004" Then
                varCor = Color.Green
                VarRow.Cells("TipoES").Value = "E"
            Else
                VarRow.Cells("TipoES").Value = "S"
            End If

            For i As Integer = 0 To grd1.Rows(0).Cells.Count - 1
                VarRow.Cells(i).Style.ForeColor = varCor
            Next
        Next
    End Sub


    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        ' Searches only from the fourth character on (length above 3), and without the 100-row
        ' limit that the Find button applies.
        If txtProcurar.TextLength > 3 Then
            Call Procura_Registros(False)
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Call Confirma_Codigo()
    End Sub


End Class
