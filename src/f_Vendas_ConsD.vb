' Builds a one-day sales summary for the current store: product-group totals in grd1 with a pie
' chart, and per-seller totals in grdGfVend shown as HTML. Each view runs two queries over the
' same vendai/vendaC join. The first query sums type '001' sales, and the second subtracts the
' type '003' sums from the matching rows. Every activation reloads the group view, but the seller
' view loads only when the date picker changes. Rows past the top five groups or top ten sellers
' are folded into one "Outros" row, and the subtraction step relies on that row.
Imports MySql.Data.MySqlClient
Imports System.IO
Public Class f_Vendas_ConsD
    Public varTela As String
    ''' <summary>
    ''' Cleared on the first activation so the entry effect plays once, while the reload below still
    ''' runs on every activation.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Vendas_ConsD_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then Call Efect_Form(Me, "Down", "D") : varShow = False
        ' Runs on every activation, so returning to the form from another window re-queries the
        ' groups for the chosen date.
        Call Procura_Registros()
    End Sub

    Private Sub f_Vendas_ConsD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Skin_Form(Me, 6)

        ' A 1x1 item size hides the tab headers, so PN_Tab1 pages change only from code, as
        ' cmdVendedores does.
        Me.PN_Tab1.ItemSize = New Size(1, 1)
        ' The grid takes the form's colour, with no headers and only horizontal separators, so it
        ' reads as a plain list beside the chart.
        Me.grd1.BackgroundColor = Me.BackColor
        Me.grd1.DefaultCellStyle.BackColor = Me.BackColor
        Me.grd1.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        Me.grd1.ColumnHeadersVisible = False
        Me.grd1.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal


        Me.Chart2.Series.Clear()


        'Control Usuário
        Dim varFuncao As String = "ConsultaVendas"
        Dim varAcesso As Integer = 1
        ' If access to ConsultaVendas at level 1 is refused, the form disposes itself during Load.
        If Usuario_Acesso(varFuncao, varAcesso, varSNO.S, "") = False Then
            Me.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Fills grd1 with the day's type '001' totals per top-level product group, folds the tail into
    ''' "Outros", nets out type '003' sums, then redraws the charts and total.
    ''' </summary>
    Public Sub Procura_Registros()

        Me.LblProcessando.Visible = True
        ' DoEvents lets the "processing" label paint before the blocking query starts.
        Application.DoEvents()

        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim varSqlComp, varSqlCampos, varSqlTabelas, varSQl As String

        ' Sent as yyyy-MM-dd text and compared for equality with DataOperacao.
        Dim varDia As String = Format(Me.cmdDate.Value, "yyyy-MM-dd")

        varSqlComp = " VendaC.CodigoTipoVenda = '001'"
        varSqlComp = varSqlComp & " and VendaC.DataOperacao = @Dia"
        varSqlComp = varSqlComp & " and VendaC.Situacao <> '2'"
        varSqlComp = varSqlComp & " and (SituacaoNF <> '99' or SituacaoNF is null)"
        ' Headers with no store code count for every store.
        varSqlComp = varSqlComp & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        varSQl = ""

        ' Only the first three characters of the group code are kept, and products join their
        ' group on the first three characters of produtos.grupo, so a product grouped "00105" is
        ' totalled under "001".
        varSqlCampos = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        varSqlTabelas = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        varSqlTabelas = varSqlTabelas & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        ' Items link to their header by text, so header key 123 matches an id_referencia of
        ' 'VDC-123'.
        Dim teste As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varSQl = "Select sum(vendai.subtotal) as Valor, " & varSqlCampos & " from vendai"
        varSQl = varSQl & teste & varSqlTabelas & " Where " & varSqlComp
        ' Descending order puts the largest groups first, which the fold below depends on.
        varSQl = varSQl & " Group by CodigoGG Order by sum(vendai.subtotal) desc"


        da = New MySqlDataAdapter(varSQl, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Dia", varDia)
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.Fill(dt)

        Me.grd1.AutoGenerateColumns = False
        ' Columns are not generated, so the designer must define grid columns named Valor, Grupo
        ' and CodGrupo.
        Me.grd1.DataSource = dt


        ' Example with 8 rows: rows 4 to 7 are summed, and the removal loop bound is fixed at
        ' entry, so it runs three times and removes rows 7, 6 and 5. Row 4 then holds the "Outros"
        ' total. Exactly 5 rows are left unfolded.
        If Me.grd1.Rows.Count > 5 Then

            Dim varNo As Double = 0.00R

            For y = 4 To Me.grd1.Rows.Count - 1
                ' The displayed text times 1.0 becomes a Double by late-bound conversion, so the
                ' grid's display format must parse back as a number.
                varNo = varNo + (Me.grd1.Rows(y).Cells("Valor").FormattedValue.ToString * 1.0R)
            Next

            For y = 5 To Me.grd1.Rows.Count - 1
                Me.grd1.Rows.Remove(Me.grd1.Rows.Item(Me.grd1.Rows.Count - 1))
            Next

            Me.grd1.Rows(4).Cells("Valor").Value = varNo
            Me.grd1.Rows(4).Cells("Grupo").Value = "Outros"
            Me.grd1.Rows(4).Cells("CodGrupo").Value = "Outros"

        End If

        ' Must run after the fold so unmatched groups can land on the "Outros" row, and before
        ' Monta_Grafico so the chart and total show net values.
        Procura_EstGrupos(varDia)
        Monta_Grafico()

        ' The last row is selected only when the grid has at least two rows.
        If Me.grd1.Rows.Count - 1 > 0 Then
            Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells(0).Selected = True
        End If


        Me.grd1.Refresh()

        Me.LblProcessando.Visible = False


    End Sub

    ''' <summary>
    ''' Subtracts the day's type '003' totals per top-level group from the matching grd1 rows, using
    ''' the same joins and filters as Procura_Registros.
    ''' </summary>
    Public Sub Procura_EstGrupos(Optional ByVal varDia As String = "")

        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim varSqlComp, varSqlCampos, varSqlTabelas, varSQl As String
        Dim varDia1 As String = varDia
        varSqlComp = " VendaC.CodigoTipoVenda = '003'"
        ' The day plus a % wildcard matches any Data whose text starts with that day, including
        ' values with a time part. With the default empty day, "%" matches every date.
        varSqlComp = varSqlComp & " and VendaC.Data like @Dia"
        varSqlComp = varSqlComp & " and VendaC.Situacao <> '2'"
        varSqlComp = varSqlComp & " and (SituacaoNF <> '99' or SituacaoNF is null)"
        varSqlComp = varSqlComp & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        varSQl = ""


        varSqlCampos = "mid(produtos_grupos.Codigo, 1, " & 3 & ") as CodigoGG, produtos_grupos.Codigo, produtos_grupos.descricao as grupo "

        varSqlTabelas = " left join produtos on produtos.codigoproduto = vendai.Codigoproduto "
        varSqlTabelas = varSqlTabelas & " left join produtos_grupos on mid(produtos.grupo, 1, " & 3 & ") = produtos_grupos.Codigo "
        Dim teste As String = " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        varSQl = "Select sum(vendai.subtotal) as Valor, " & varSqlCampos & " from vendai"
        varSQl = varSQl & teste & varSqlTabelas & " Where " & varSqlComp
        varSQl = varSQl & " Group by CodigoGG Order by sum(vendai.subtotal) desc"
        da = New MySqlDataAdapter(varSQl, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Dia", varDia1 & "%")
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.Fill(dt)

        Dim varEnc As Boolean = False


        For x = 0 To dt.Rows.Count - 1
            varEnc = False
            For y = 0 To Me.grd1.Rows.Count - 1
                ' Matches the grid's CodGrupo text against the three-character CodigoGG, and only
                ' the first matching row is reduced.
                If Me.grd1.Rows(y).Cells("CodGrupo").FormattedValue.ToString = dt.Rows(x)("CodigoGG").ToString Then
                    Me.grd1.Rows(y).Cells("Valor").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                    varEnc = True
                    Exit For
                End If
            Next

            If varEnc = False Then
                ' With five or more rows, an existing "Outros" row 4 absorbs the amount. Otherwise
                ' the last row absorbs it and is relabelled "Outros".
                If Me.grd1.Rows.Count > 4 Then
                    If Me.grd1.Rows(4).Cells("CodGrupo").Value = "Outros" Then
                        Me.grd1.Rows(4).Cells("Valor").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                    Else
                        Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("Valor").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                        Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("Grupo").Value = "Outros"
                        Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("CodGrupo").Value = "Outros"
                    End If
                ElseIf Me.grd1.Rows.Count > 0 Then
                    Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("Valor").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                    Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("Grupo").Value = "Outros"
                    Me.grd1.Rows(Me.grd1.Rows.Count - 1).Cells("CodGrupo").Value = "Outros"
                End If

            End If


        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the pie in Chart1 from grd1's net values, sums them into LblTotalDia, and redraws
    ''' Chart2 as a fixed two-part bar.
    ''' </summary>
    Private Sub Monta_Grafico()

        Dim varValor As Double
        Me.Chart1.Series.Clear()


        Me.Chart1.Series.Add("Series1")
        Me.Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        Me.LblTotalDia.Text = "0"
        For x = 0 To Me.grd1.Rows.Count - 1
            varValor = Me.grd1.Rows(x).Cells("Valor").FormattedValue.ToString * 1.0R
            ' String plus Double makes VB convert the label text to a number and add, so the label
            ' holds the running sum starting from "0".
            Me.LblTotalDia.Text = Me.LblTotalDia.Text + varValor
            Me.Chart1.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint(1 + x, varValor))
            ' A group left null by the outer joins is shown as "Outros". This runs before the axis
            ' label is set, so the slice gets that name too.
            If Me.grd1.Rows(x).Cells("Grupo").FormattedValue.ToString = "" Then
                Me.grd1.Rows(x).Cells("Grupo").Value = "Outros"
            End If

            Me.Chart1.Series("Series1").Points(x).AxisLabel = Me.grd1.Rows(x).Cells("Grupo").FormattedValue.ToString
        Next


        ' FormatCurrency applies the current culture's currency format to the summed text.
        Me.LblTotalDia.Text = FormatCurrency(Me.LblTotalDia.Text)

        ' Transparent label colour hides the text drawn on the slices.
        Me.Chart1.Series("Series1").LabelForeColor = Color.Transparent


        ' Chart2 is cleared and rebuilt on each call, with constant 80 and 20 segments that do not
        ' come from the grid data.
        Me.Chart2.Series.Clear()

        Me.Chart2.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Me.Chart2.ChartAreas(0).AxisX.LineWidth = 0
        Me.Chart2.ChartAreas(0).AxisY.LineWidth = 0

        Me.Chart2.ChartAreas(0).AxisX.LabelStyle.Enabled = False
        Me.Chart2.ChartAreas(0).AxisY.LabelStyle.Enabled = False

        Me.Chart2.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Me.Chart2.ChartAreas(0).AxisY.MajorGrid.Enabled = False

        Me.Chart2.ChartAreas(0).AxisX.MinorGrid.Enabled = False
        Me.Chart2.ChartAreas(0).AxisY.MinorGrid.Enabled = False

        Me.Chart2.ChartAreas(0).AxisX.MajorTickMark.Enabled = False
        Me.Chart2.ChartAreas(0).AxisY.MajorTickMark.Enabled = False

        Me.Chart2.ChartAreas(0).AxisX.MinorTickMark.Enabled = False
        Me.Chart2.ChartAreas(0).AxisY.MinorTickMark.Enabled = False

        Me.Chart2.Series.Add("Series1")
        Me.Chart2.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.StackedBar
        Me.Chart2.Series("Series1").Points.Add(New DataVisualization.Charting.DataPoint(1, 80.0R))
        Me.Chart2.Series("Series1").IsVisibleInLegend = False

        Me.Chart2.Series.Add("Series2")
        Me.Chart2.Series("Series2").ChartType = DataVisualization.Charting.SeriesChartType.StackedBar
        Me.Chart2.Series("Series2").Points.Add(New DataVisualization.Charting.DataPoint(1, 20.0R))
        Me.Chart2.Series("Series2").IsVisibleInLegend = False


    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged

        On Error Resume Next

    End Sub

    Private Sub cmdDate_ValueChanged(sender As Object, e As EventArgs) Handles cmdDate.ValueChanged
        Procura_Registros()
        Call Procura_VdVend()
        ' Hiding and showing the grid around DoEvents forces a repaint after the new data is
        ' bound.
        Me.grd1.Visible = False
        Application.DoEvents()
        Me.grd1.Visible = True
        ' Procura_VdVend shows the processing label and never hides it, so it is hidden here.
        Me.LblProcessando.Visible = False
    End Sub

    Private Sub cmdConsD_Click(sender As Object, e As EventArgs) Handles cmdConsD.Click
        ' Shows the default instance of f_Vendas_ConsE and gives it focus.
        f_Vendas_ConsE.Show()
        f_Vendas_ConsE.Select()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdVendedores_Click(sender As Object, e As EventArgs) Handles cmdVendedores.Click
        ' Toggles between the two hidden-header pages, since the tabs cannot be clicked.
        If Me.PN_Tab1.SelectedIndex = 1 Then
            Me.PN_Tab1.SelectedIndex = 0
        Else
            Me.PN_Tab1.SelectedIndex = 1
        End If

        Me.grd1.Visible = False
        Me.grd1.Visible = True


    End Sub


    ''' <summary>
    ''' Fills grdGfVend with the day's type '001' totals per seller, keeps the top ten with the tail
    ''' folded into "Outros", nets out type '003' sums, then renders the HTML.
    ''' </summary>
    Private Sub Procura_VdVend()

        Me.LblProcessando.Visible = True
        Application.DoEvents()

        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim varSqlComp, varSqlCampos, varSqlTabelas, varSQl As String

        varSqlComp = " VendaC.CodigoTipoVenda = '001'"
        varSqlComp = varSqlComp & " and VendaC.DataOperacao = @Dia"
        varSqlComp = varSqlComp & " and VendaC.Situacao <> '2'"
        varSqlComp = varSqlComp & " and (SituacaoNF <> '99' or SituacaoNF is null)"
        varSqlComp = varSqlComp & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        varSQl = ""

        ' Rows are grouped by seller code but show only the name, so two sellers with the same
        ' name appear as separate rows.
        varSqlCampos = " usuarios.nome as Titulo "

        varSqlTabelas = " "
        varSqlTabelas = varSqlTabelas & " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varSqlTabelas = varSqlTabelas & " left join usuarios on usuarios.codigo = vendac.Codigovendedor "

        varSQl = "Select sum(vendai.subtotal) as VendaLiquida, " & varSqlCampos & " from vendai"
        varSQl = varSQl & varSqlTabelas & " Where " & varSqlComp
        varSQl = varSQl & " Group by vendac.CodigoVendedor Order by sum(vendai.subtotal) desc"

        da = New MySqlDataAdapter(varSQl, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Dia", Format(Me.cmdDate.Value, "yyyy-MM-dd"))
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.Fill(dt)

        Me.grdGfVend.AutoGenerateColumns = False
        Me.grdGfVend.DataSource = dt

        ' Example with 12 rows: rows 9 to 11 are summed into row 9, now "Outros", and the loop
        ' removes rows 11 and 10, leaving ten rows.
        If Me.grdGfVend.Rows.Count > 10 Then

            Dim varNo As Double = 0.00R

            For y = 9 To Me.grdGfVend.Rows.Count - 1
                varNo = varNo + (Me.grdGfVend.Rows(y).Cells("VendaLiquida").FormattedValue.ToString * 1.0R)
            Next

            For y = 10 To Me.grdGfVend.Rows.Count - 1
                Me.grdGfVend.Rows.Remove(Me.grdGfVend.Rows.Item(Me.grdGfVend.Rows.Count - 1))
            Next

            Me.grdGfVend.Rows(9).Cells("VendaLiquida").Value = varNo
            Me.grdGfVend.Rows(9).Cells("Titulo").Value = "Outros"

        End If


        Procura_EstVendedor()
        Monta_Grafico_Vd()

    End Sub


    ''' <summary>
    ''' Subtracts each seller's type '003' total for the day from grdGfVend. Unlike
    ''' Procura_EstGrupos, it matches DataOperacao exactly.
    ''' </summary>
    Private Sub Procura_EstVendedor()
        Dim dt As New DataTable, da As MySqlDataAdapter, varSqlComp, varSqlCampos, varSqlTabelas, varSQl As String

        varSqlComp = " VendaC.CodigoTipoVenda = '003'"
        varSqlComp = varSqlComp & " and VendaC.DataOperacao = @Dia"
        varSqlComp = varSqlComp & " and VendaC.Situacao <> '2'"
        varSqlComp = varSqlComp & " and (SituacaoNF <> '99' or SituacaoNF is null)"
        varSqlComp = varSqlComp & " and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = @CodigoLoja) "

        varSQl = ""

        varSqlCampos = " vendac.CodigoVendedor, usuarios.nome as Vendedor "

        varSqlTabelas = " "
        varSqlTabelas = varSqlTabelas & " LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        varSqlTabelas = varSqlTabelas & " left join usuarios on usuarios.codigo = vendac.Codigovendedor "

        varSQl = "Select sum(vendai.subtotal) as Valor, " & varSqlCampos & " from vendai"
        varSQl = varSQl & varSqlTabelas & " Where " & varSqlComp
        varSQl = varSQl & " Group by vendac.CodigoVendedor Order by sum(vendai.subtotal) desc"

        da = New MySqlDataAdapter(varSQl, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Dia", Format(Me.cmdDate.Value, "yyyy-MM-dd"))
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.Fill(dt)

        Dim varEnc As Boolean = False

        For x = 0 To dt.Rows.Count - 1
            varEnc = False

            For y = 0 To Me.grdGfVend.Rows.Count - 1
                ' Matching is by seller name, not code, so with duplicate names only the first row
                ' with that name is reduced.
                If Me.grdGfVend.Rows(y).Cells("Titulo").Value = dt.Rows(x)("Vendedor").ToString Then
                    Me.grdGfVend.Rows(y).Cells("VendaLiquida").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                    varEnc = True
                    Exit For
                End If
            Next

            ' An unmatched amount is subtracted only when row 9 is the folded "Outros" row.
            ' Otherwise it is not applied.
            If varEnc = False And Me.grdGfVend.Rows.Count > 9 Then
                If Me.grdGfVend.Rows(9).Cells("Titulo").Value = "Outros" Then
                    Me.grdGfVend.Rows(9).Cells("VendaLiquida").Value -= dt.Rows(x)("Valor").ToString * 1.0R
                End If
            End If


        Next


    End Sub

    ''' <summary>
    ''' Fills an HTML template with grdGfVend's rows, shows it in webDRE and saves the result beside
    ''' the template.
    ''' </summary>
    Private Sub Monta_Grafico_Vd()

        Dim varFile As String = App_Path() & "\Relatorios\Vendas\GVendedores.html"
        Dim varHTML = File.ReadAllText(varFile)
        ' The #dados# placeholder in the template receives the table generated from the grid.
        varHTML = ReplaceRegex(varHTML, "#dados#", GridToHTML_THinRowVert(Me.grdGfVend, False, True, 1, 1, "", True, False, 9999))

        Me.webDRE.DocumentText = varHTML

        Dim varFileDest As String = App_Path() & "\Relatorios\Vendas\Rel-GVendedores.html"
        ' Any earlier copy of the output file is deleted before the new HTML is written.
        If System.IO.File.Exists(Path_Local(varFileDest)) Then Kill(Path_Local(varFileDest))
        System.IO.File.WriteAllText(varFileDest, varHTML)

        Me.webDRE.Visible = True

    End Sub

End Class
