''' <summary>
''' Shows payable expense totals by chart-of-accounts group for five consecutive months and turns
''' them into an HTML chart. On load, Procura_Registro builds a tree of the accounts under "003"
''' from caixa_planocontas, and selecting a node copies its code into lblCodigo. Clicking the icon
''' runs Procura_RegistrosPC, which uses that code as a filter to fill grdDREs with one row per
''' month and one column per account group. The grid is then merged into an HTML template, shown in
''' webDRE and saved to disk. Every query runs on the shared ADOCom connection.
''' </summary>
Public Class f_DRE

    ''' <summary>
    ''' Makes the first activation fade the form in and place it; after that, only a width other
    ''' than 1350 makes the layout run again.
    ''' </summary>
    Private varShow As Boolean = True

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Call Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub f_DRE_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Or Me.Width <> 1350 Then
            Call Efect_Form(Me, "OpacyON", "C")
            varShow = False
            Me.Width = 1350
            ' Size and position follow f_Principal, so the form sits inside the main window's
            ' current bounds.
            Me.Top = f_Principal.Top + 160
            Me.Left = f_Principal.Left + 25
            Me.Height = f_Principal.Height - 200
        End If
    End Sub

    Private Sub f_DRE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control in tab order; marking the key handled stops the
        ' default Enter processing.
        If e.KeyChar = Chr(13) Then
            Dim box As Control = sender
            box.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then
        End If
    End Sub

    Private Sub f_DRE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Skin_Form(Me, 8)
        ' The tree must exist before the user can pick a code for the chart filter.
        Call Procura_Registro()
    End Sub

    Private Sub Configura_Sistema()
        Dim varVariavel As String = f_Sobre.lblPadraoBD.Text
        If varVariavel <> "silver" And varVariavel <> "gold" Then
            Exit Sub
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Public Sub Procura_Registro()
        Dim varCadastro As String = ""

        '- - - - - - - - - - - - - - - - - - - - - - - -
        'Inicia a TreeView com a opção Principal (GP)
        '- - - - - - - - - - - - - - - - - - - - - - - -
        tvGrupo.Nodes.Clear()
        ' The root key "GP" is also the parent used for codes without a dot, and it is reselected
        ' at the end.
        tvGrupo.Nodes.Add("GP", "(Principal)")
        Dim raiz() As TreeNode = tvGrupo.Nodes.Find("GP", True)
        tvGrupo.SelectedNode = raiz(0)

        tvGrupo.SelectedNode.Nodes.Add("003", "Despesas")
        raiz = tvGrupo.Nodes.Find("003", True)
        tvGrupo.SelectedNode = raiz(0)
        tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, System.Drawing.FontStyle.Bold)
        tvGrupo.SelectedNode.ForeColor = Color.Firebrick

        Dim varSQL As String = ""
        varSQL = " and Codigo like '003%'"
        ' Ordering by Codigo places each parent before its children, so the parent lookup below
        ' finds a node already in the tree.
        varCadastro = "Select * from caixa_planocontas Where Codigo <> 'GP' and Codigo <> 'TE' " & varSQL & " order by Codigo;"
        Dim ADOCmd As New MySql.Data.MySqlClient.MySqlDataAdapter(varCadastro, ADOCom)
        Dim DtoDataTable As New System.Data.DataTable
        ADOCmd.Fill(DtoDataTable)
        Dim varCod As String

        For I As Integer = 0 To DtoDataTable.Rows.Count - 1
            varCod = DtoDataTable.Rows(I)("Codigo").ToString
            ' The parent key is found by dropping the last segment: "003.01.05" (9 chars) loses 3
            ' and becomes "003.01", and "003.01" becomes "003".
            If InStr(varCod, ".") <> 0 Then
                varCod = Mid(varCod, 1, Len(varCod) - 3)
            Else
                varCod = "GP"
            End If
            ' If the last segment had three characters, dropping three leaves a trailing dot, as
            ' in "003.01.100" becoming "003.01.", so the dot is trimmed off.
            If RigthPN(varCod, 1) = "." Then varCod = Mid(varCod, 1, Len(varCod) - 1)
            ' Find returns an empty array when the parent is absent, so indexing raiz(0) requires
            ' the parent to have been added earlier.
            raiz = tvGrupo.Nodes.Find(varCod, True)
            tvGrupo.SelectedNode = raiz(0)
            tvGrupo.SelectedNode.Nodes.Add(DtoDataTable.Rows(I)("Codigo").ToString, DtoDataTable.Rows(I)("Descricao").ToString)
            raiz = tvGrupo.Nodes.Find(DtoDataTable.Rows(I)("Codigo").ToString, True)
            tvGrupo.SelectedNode = raiz(0)
            ' Six-character names such as "003.01" are first-level groups and stay expanded;
            ' deeper levels start collapsed.
            If raiz(0).Name.Length = 6 Then
                raiz(0).Expand()
            Else
                raiz(0).Collapse()
            End If
            ' Codes starting with "004" are colored green and all others red.
            If LeftPN(DtoDataTable.Rows(I)("Codigo").ToString, 3) = "004" Then
                tvGrupo.SelectedNode.ForeColor = Color.DarkGreen
            Else
                tvGrupo.SelectedNode.ForeColor = Color.Firebrick
            End If
        Next
        ' Reselecting the root raises AfterSelect, so lblCodigo ends up as "GP", which means no
        ' filter.
        raiz = tvGrupo.Nodes.Find("GP", True)
        tvGrupo.SelectedNode = raiz(0)
    End Sub
    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        Call Procura_RegistrosPC()

        'Seleciona arquivo base html
        Dim NewLine As String = ""
        Dim FilePath As String = ""
        ' The template must contain the "//#series#//" and "#dados#" markers, which are replaced
        ' with text built from grdDREs.
        FilePath = App_Path() & "\Relatorios\ContasPagar\GrafCP.html"
        NewLine = System.IO.File.ReadAllText(FilePath)

        NewLine = ReplaceRegex(NewLine, "//#series#//", GridToHTML_Series(grdDREs, ""))
        NewLine = ReplaceRegex(NewLine, "#dados#", GridToHTML_THinRow(grdDREs, False, True, 0, 0, "", True, False, 9999))

        ' Navigation is allowed only while the new DocumentText loads, with a 1000 ms wait, and
        ' then it is blocked again.
        webDRE.AllowNavigation = True
        webDRE.DocumentText = NewLine
        TempoMilisec(1000, True)
        webDRE.AllowNavigation = False

        Dim varArquivoRel As String = App_Path() & "\Relatorios\ContasPagar\Rel-GrafCP.html"
        ' Any earlier report is deleted before the merged HTML is written again.
        If System.IO.File.Exists(Path_Local(varArquivoRel)) Then Kill(Path_Local(varArquivoRel))
        System.IO.File.WriteAllText(varArquivoRel, NewLine)

    End Sub
    Public Sub Procura_RegistrosPC()
        ' DoEvents lets the label paint before the blocking queries start.
        LblProcessando.Visible = True
        Application.DoEvents()

        '- - - - - - - - - - - - - - - - - - - - - - - -
        Dim ADOCmd As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim DtoDataTablePC As New System.Data.DataTable
        ' Start of the five months read by the loop: the four months before the current one and the current one.
        Dim DtaInicio As Date = DateSerial(Year(Date.Today), Month(Date.Today) - 4, 1)

        ' Only the label column is created here; each account group column is added as its group
        ' first appears.
        grdDREs.Columns.Clear()
        grdDREs.Columns.Add("Titulo", "Titulo ->")

        grdDREs.Rows.Clear()
        '- - - - - - - - - - - - - - - - - - - - - - - -
        For Meses As Integer = 0 To 4

            Dim varAno As String
            Dim varSQL As String = ""
            ' "yyyy-MM" matches the first seven characters of Vencimento that the query compares
            ' against.
            varAno = Format(DtaInicio, "yyyy-MM")
            grdDREs.Rows.Add(Format(DtaInicio, "MM/yyyy"))
            ' By default, totals are grouped by the six-character first-level code, such as
            ' "003.01".
            Dim varTamPC As Integer = 6

            varSQL = " Where Contas_RP.Id <> '' "
            varSQL = varSQL & " and TipoRP = 'P'  "

            ' The root node (Principal), "GP", filters nothing: every account is shown.
            If lblCodigo.Text <> "" And lblCodigo.Text <> "GP" Then
                varSQL = varSQL & " and Contas_RP.CPlanoContas like @Codigo "
                ' Grouping goes one level below the selection: "003.01" splits into 2 parts, 2*3+3
                ' = 9, giving groups like "003.01.05".
                varTamPC = lblCodigo.Text.Split(".").Length * 3 + 3
            End If
            ' The same prefix length drives the GROUP BY and the join, so each description belongs
            ' to the group's own account.
            varSQL = varSQL & " and mid(Vencimento, 1, 7) = @AnoMes Group by mid(CPlanoContas, 1, " & varTamPC & ")"

            ADOCmd = New MySql.Data.MySqlClient.MySqlDataAdapter("Select " &
                                    "CPlanoContas, sum(ValorParcela) as Total, Caixa_PlanoContas.Descricao as planocontas " &
                                    "from Contas_RP " &
                                    "left join Caixa_PlanoContas on Caixa_PlanoContas.Codigo = " &
                                    "mid( Contas_RP.CPlanoContas  ,1," & varTamPC & ") " &
                                    varSQL, ADOCom)
            ADOCmd.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigo.Text & "%")
            ADOCmd.SelectCommand.Parameters.AddWithValue("@AnoMes", varAno)
            ' The table is reused each month, so it is emptied first to keep the previous month's
            ' rows out.
            DtoDataTablePC.Clear()

            ADOCmd.Fill(DtoDataTablePC)

            grd1.Rows.Clear()
            For R1 As Integer = 0 To DtoDataTablePC.Rows.Count - 1
                grd1.Rows.Add(Mid(DtoDataTablePC.Rows(R1)("planocontas").ToString.Replace("Despesas", "Desp."), 1, 25),
                    FormatCurrency(CDbl(DtoDataTablePC.Rows(R1)("Total").ToString)))

                Dim varColuna As String = Mid(DtoDataTablePC.Rows(R1)("planocontas").ToString.Replace("Despesas", "Desp."), 1, 25)
                ' The header is the description with "Despesas" shortened to "Desp." and cut to 25
                ' characters; the returned index is the column for this group.
                Dim varColunaZZ As Integer = Find_Col(grdDREs, varColuna.Replace(" ", ""), varColuna, True)
                grdDREs.Columns.Item(varColunaZZ).DefaultCellStyle.Format = ("N2")
                ' The row just added for this month is the last row, so its cell receives the
                ' group total.
                grdDREs.Rows(grdDREs.Rows.Count - 1).Cells(varColunaZZ).Value = CDbl(DtoDataTablePC.Rows(R1)("Total").ToString)
                grdDREs.Refresh()

            Next
            ' Hiding and showing grd1 around DoEvents repaints the current month's list.
            grd1.Visible = False
            Application.DoEvents()
            grd1.Visible = True


            DtaInicio = DtaInicio.AddMonths(1)

        Next

        '- - - - - - - - - - - - - - - - - - - - - - - -
        'Zera colunas nulas
        For R1 As Integer = 0 To grdDREs.Rows.Count - 1
            For C1 As Integer = 1 To grdDREs.Columns.Count - 1
                If IsNumeric(grdDREs.Rows(R1).Cells(C1).FormattedValue.ToString) = False Then
                    grdDREs.Rows(R1).Cells(C1).Value = 0
                End If

            Next
        Next

        LblProcessando.Visible = False
    End Sub

    Private Sub tvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterSelect
        ' The node's Name is the account code used as the filter in Procura_RegistrosPC.
        Me.lblCodigo.Text = tvGrupo.SelectedNode.Name.ToString()
    End Sub
    ''' <summary>
    ''' Returns the texts of every descendant of parentNode, depth-first in pre-order, without the
    ''' node's own text.
    ''' </summary>
    Public Function GetChildren(ByVal parentNode As TreeNode) As List(Of String)
        Dim ret As New List(Of String)
        Call GetAllChildren(parentNode, ret)
        Return ret
    End Function
    ''' <summary>
    ''' Recurses into each child after adding it, appending to the caller's list.
    ''' </summary>
    Public Sub GetAllChildren(ByVal parentNode As TreeNode, ByVal nodes As List(Of String))
        For Each n As TreeNode In parentNode.Nodes
            nodes.Add(n.Text)
            Call GetAllChildren(n, nodes)
        Next
    End Sub

    Private Sub barTitulo_Paint(sender As Object, e As PaintEventArgs) Handles barTitulo.Paint

    End Sub
End Class
