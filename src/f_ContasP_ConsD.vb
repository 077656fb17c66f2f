' Shows a monthly summary of Contas_RP entries of one TipoRP in grid grd1 and a pie chart, and can
' list the entries due on one day or in one week in grdAbertas. Load applies colours, settles
' TipoRP through Configura_RP and calls Procura_Registros. Procura_Registros reads the
' "ContasPagar-GrafD" setting through Config_VeltaTia to choose between totals by status and
' totals per plan-of-accounts group. Both summary paths refill grd1 and then call Monta_Grafico,
' which builds the pie from the grid's rows. Changing the month reloads the summary, and
' double-clicking the chart flips the stored mode and reloads.
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Drawing

Public Class f_ContasP_ConsD
    Public varTela As String
    ''' <summary>
    ''' Makes the opening effect run on the first activation only, not each time the form regains
    ''' focus.
    ''' </summary>
    Private varShow As Boolean = True
    ''' <summary>
    ''' Must be set before the form loads, because Load calls Configura_RP, which turns an empty
    ''' value into "R"; the value filters every query by TipoRP.
    ''' </summary>
    Public varTipoRP As String = ""

    Private Sub f_ContasP_ConsD_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If

        ' The test needs at least two rows, so a grid with one row or none gets no selection.
        If grd1.Rows.Count - 1 > 0 Then
            grd1.Rows(0).Cells(0).Selected = True
        End If
    End Sub

    Private Sub f_ContasP_ConsD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Aplica as definições de cores no formulário
        Skin_Form(Me, 8)

        grd1.BackgroundColor = BackColor
        grd1.DefaultCellStyle.BackColor = BackColor
        grd1.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grd1.ColumnHeadersVisible = False
        grd1.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdAbertas.BackgroundColor = BackColor
        grdAbertas.DefaultCellStyle.BackColor = BackColor
        grdAbertas.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdAbertas.ColumnHeadersVisible = False
        grdAbertas.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        ' Shrinks the tab headers to one pixel so pages are switched only from code, as
        ' Processa_ContasAberto does with SelectedIndex = 1.
        tabCP.ItemSize = New Size(1, 1)

        ' The picker shows only month and year with up/down arrows, and its ValueChanged handler
        ' reloads the summary, so the day part never matters.
        cmdMesAno.Format = DateTimePickerFormat.Custom
        cmdMesAno.CustomFormat = "MMMM/yyyy"
        cmdMesAno.ShowUpDown = True

        Configura_RP()
        Procura_Registros()

        Application.DoEvents()

        ' After loading, the last summary row is selected; Activated later moves the selection to
        ' the first row.
        If grd1.Rows.Count - 1 > 0 Then
            grd1.Rows(grd1.Rows.Count - 1).Cells(0).Selected = True
        End If
        grd1.Refresh()
    End Sub

    Private Sub Configura_RP()
        If varTipoRP = "" Then
            varTipoRP = "R"
        End If

        If varTipoRP = "R" Then
            Skin_Form(Me, 7)
            LblTitulo.Text = "Contas a Receber"
        End If

    End Sub

    Sub Procura_Registros()
        Dim varSQL As String
        Dim varSQLW As String
        Dim TabelaDados As DataTable
        Dim MySQLAdapter1 As MySqlDataAdapter
        Dim varMesAno As String
        Dim varTot_AV As Double = 0
        Dim varTot_Ve As Double = 0
        Dim varTot_Pa As Double = 0

        LblProcessando.Visible = True
        Application.DoEvents()

        ' In "PC" mode the work moves to Procura_RegistrosPC, and this routine stops before
        ' running any of its own queries.
        If Config_VeltaTia("ContasPagar-GrafD", "AP", False, False, "*", "") = "PC" Then
            Procura_RegistrosPC()
            Exit Sub
        End If

        TabelaDados = New DataTable
        ' Gives the year-month text, such as "yyyy-03" for March, which is compared with the first
        ' seven characters of Vencimento in every query.
        varMesAno = Format(cmdMesAno.Value, "yyyy-MM")

        ' Open entries (Situacao '00') due after today count as "a Vencer". The grouping yields
        ' one row or none, so a month with no match leaves the total at 0.
        varSQLW = " Where Contas_RP.Situacao = '00' "
        varSQLW = varSQLW & " and TipoRP = @TipoRP  "
        varSQLW = varSQLW & " and mid(Vencimento, 1, 7) = @MesAno " & "and Vencimento > @Hoje" & " Group by Situacao"
        varSQL = "Select sum(ValorParcela) as Total from Contas_RP " & varSQLW
        MySQLAdapter1 = New MySqlDataAdapter(varSQL, ADOCom)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@MesAno", varMesAno)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@Hoje", Format(Date.Now, "yyyy-MM-dd"))
        TabelaDados.Clear()
        MySQLAdapter1.Fill(TabelaDados)

        If TabelaDados.Rows.Count > 0 Then
            ' The Total field is turned into a string and then converted implicitly to Double.
            varTot_AV = TabelaDados.Rows(0)("Total").ToString
        End If

        ' The same open entries due today or earlier count as "Vencidas". The dates are compared
        ' as yyyy-MM-dd text, so an entry due today is already overdue.
        varSQLW = " Where Contas_RP.Situacao = '00' "
        varSQLW = varSQLW & " and TipoRP = @TipoRP  "
        varSQLW = varSQLW & " and mid(Vencimento, 1, 7) = @MesAno " & "and Vencimento <= @Hoje" & " Group by Situacao"
        varSQL = "Select sum(ValorParcela) as Total from Contas_RP " & varSQLW
        MySQLAdapter1 = New MySqlDataAdapter(varSQL, ADOCom)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@MesAno", varMesAno)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@Hoje", Format(Date.Now, "yyyy-MM-dd"))
        TabelaDados.Clear()
        MySQLAdapter1.Fill(TabelaDados)

        If TabelaDados.Rows.Count > 0 Then
            varTot_Ve = TabelaDados.Rows(0)("Total").ToString
        End If

        ' Situacao '90' entries sum ValorRecebido instead of ValorParcela and have no
        ' date-versus-today filter, so the whole month counts as "Pagas".
        varSQLW = " Where Contas_RP.Situacao = '90' "
        varSQLW = varSQLW & " and TipoRP = @TipoRP  "
        varSQLW = varSQLW & " and mid(Vencimento, 1, 7) = @MesAno Group by Situacao"
        varSQL = "Select sum(ValorRecebido) as Total from Contas_RP " & varSQLW
        MySQLAdapter1 = New MySqlDataAdapter(varSQL, ADOCom)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@MesAno", varMesAno)
        TabelaDados.Clear()
        MySQLAdapter1.Fill(TabelaDados)
        If TabelaDados.Rows.Count > 0 Then
            varTot_Pa = TabelaDados.Rows(0)("Total").ToString
        End If


        ' The row order Pagas, Vencidas, a Vencer is fixed. Monta_Grafico colours points by index,
        ' so this order gives green for paid and red tones for the two unpaid rows.
        grd1.Rows.Clear()
        grd1.Rows.Add("Pagas", FormatCurrency(varTot_Pa))
        grd1.Rows.Add("Vencidas", FormatCurrency(varTot_Ve))
        grd1.Rows.Add("a Vencer", FormatCurrency(varTot_AV))
        grd1.Rows(0).Height = 28
        grd1.Rows(1).Height = 28
        grd1.Rows(2).Height = 28

        Monta_Grafico()
        ' Hiding the grid, pumping messages and showing it again forces the grid to redraw with
        ' the new rows.
        grd1.Visible = False
        System.Windows.Forms.Application.DoEvents()
        grd1.Visible = True
        LblProcessando.Visible = False
    End Sub

    Sub Procura_RegistrosPC()
        Dim varSQL As String
        Dim varSQLW As String
        Dim TabelaDados As DataTable
        Dim MySQLAdapter1 As MySqlDataAdapter
        Dim varMesAno As String
        Dim varI As Integer = 0
        Dim varPlanoC As String

        LblProcessando.Visible = True
        Application.DoEvents()

        TabelaDados = New DataTable
        varMesAno = Format(cmdMesAno.Value, "yyyy-MM")

        ' The Id test only keeps rows whose Id is not blank. No Situacao filter is applied, so
        ' paid and open entries are added together per group.
        varSQLW = " Where Contas_RP.Id <> '' "
        varSQLW = varSQLW & " and TipoRP = @TipoRP  "
        ' Groups by the first six characters of CPlanoContas, and the left join takes the
        ' description whose Codigo matches that same six-character prefix.
        varSQLW = varSQLW & " and mid(Vencimento, 1, 7) = @MesAno Group by mid(CPlanoContas,1,6) "
        varSQL = "Select CPlanoContas, sum(ValorParcela) as Total, Caixa_PlanoContas.Descricao as planocontas from Contas_RP left join Caixa_PlanoContas on Caixa_PlanoContas.Codigo = mid( Contas_RP.CPlanoContas  ,1,6) " & varSQLW
        MySQLAdapter1 = New MySqlDataAdapter(varSQL, ADOCom)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@MesAno", varMesAno)
        TabelaDados.Clear()
        MySQLAdapter1.Fill(TabelaDados)

        grd1.Rows.Clear()
        For varI = 0 To TabelaDados.Rows.Count - 1
            ' Shortens "Despesas" to "Desp." and cuts the name to 25 characters. A group with no
            ' matching description gives an empty name, which Monta_Grafico later labels "Outros".
            varPlanoC = Mid(TabelaDados.Rows(varI)("planocontas").ToString.Replace("Despesas", "Desp."), 1, 25)
            grd1.Rows.Add(varPlanoC, FormatCurrency(CDbl(TabelaDados.Rows(varI)("Total").ToString)))
            grd1.Rows(varI).Height = 28
        Next

        ' The chart is rebuilt only when the month returned at least one group.
        If TabelaDados.Rows.Count > 0 Then
            Monta_Grafico()
        End If
        grd1.Visible = False
        System.Windows.Forms.Application.DoEvents()
        grd1.Visible = True
        LblProcessando.Visible = False
    End Sub


    ''' <summary>
    ''' varDataV is the first due date. Any varSemana above zero widens the range to six more days,
    ''' so a start on the 10th covers the 10th through the 16th inclusive, while zero covers that
    ''' single day.
    ''' </summary>
    Sub Processa_ContasAberto(varDataV As Date, varSemana As Integer)
        Dim varSQL As String
        Dim varSQLW As String
        Dim MySQLAdapter1 As MySqlDataAdapter
        Dim ListaDados As DataTable
        Dim varLinhas As Integer = 0
        Dim j As Integer = 40
        Dim varDias As Integer = 0

        tabCP.SelectedIndex = 1
        LblProcessando.Visible = True
        Application.DoEvents()

        ListaDados = New DataTable

        varDias = 0
        If varSemana > 0 Then
            varDias = 6
        End If
        If varDias = 0 Then
            LblDiaDet.Text = "Detalhamento do dia " & Format(varDataV, "dd/MM/yyyy")
        Else
            LblDiaDet.Text = "Detalhamento da semana " & varSemana
        End If

        varSQLW = " Where TipoRP = @TipoRP "
        varSQLW = varSQLW & " and Vencimento >= @DataIni  "
        varSQLW = varSQLW & " and Vencimento <= @DataFim  "
        ' Leaves out participants whose code starts with 'Crt' and entries with Situacao '80'. The
        ' join only adds the client name used for sorting and display.
        varSQLW = varSQLW & " and CodigoParticipante not like 'Crt%' and Contas_RP.situacao <> '80' "
        varSQLW = varSQLW & " Order by clientes.nome "
        varSQL = "left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante "
        varSQL = "Select Contas_RP.*, Clientes.nome as Participante from Contas_RP " & varSQL & varSQLW
        MySQLAdapter1 = New MySqlDataAdapter(varSQL, ADOCom)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@TipoRP", varTipoRP)
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@DataIni", Format(varDataV, "yyyy-MM-dd"))
        MySQLAdapter1.SelectCommand.Parameters.AddWithValue("@DataFim", Format(varDataV.AddDays(varDias * 1), "yyyy-MM-dd"))

        ' With automatic columns off, only the columns defined on the grid appear. PintaGrdAberto
        ' depends on its "Situacao" and "DetValor" columns.
        grdAbertas.AutoGenerateColumns = False
        ListaDados.Clear()
        MySQLAdapter1.Fill(ListaDados)
        grdAbertas.DataSource = ListaDados
        grdAbertas.Refresh()
        PintaGrdAberto()
        ' The current cell moves to the second column and back to the first, with messages pumped
        ' between, so the first cell of the first row ends up current.
        If grdAbertas.Rows.Count > 0 Then
            grdAbertas.CurrentCell = grdAbertas.Rows(0).Cells(1)
            Application.DoEvents()
            grdAbertas.CurrentCell = grdAbertas.Rows(0).Cells(0)
        End If

        '00 Abertas
        On Error Resume Next
        ' Places the total label 10 pixels below the last row, taking the first row's height for
        ' every row.
        LblTotalContas.Top = grdAbertas.Top + (grdAbertas.Rows.Count * grdAbertas.Rows(0).Height) + 10
        LblProcessando.Visible = False
    End Sub

    Private Sub PintaGrdAberto()
        Dim varTotalParcelas As Double = 0
        Dim varStrikeOut As New System.Drawing.Color

        varStrikeOut = Color.DimGray

        ' Rows with Situacao "90" are greyed and struck through in every cell and are left out of
        ' the total. Every other row adds its DetValor to the total shown in LblTotalContas.
        For Each Linha As DataGridViewRow In grdAbertas.Rows
            If Linha.Cells("Situacao").Value.ToString.Equals("90") Then
                For i = 0 To grdAbertas.Rows(0).Cells.Count - 1
                    grdAbertas.Rows(Linha.Index).Cells(i).Style.ForeColor = varStrikeOut
                    grdAbertas.Rows(Linha.Index).Cells(i).Style.Font = New Font("Segoe UI", 10, FontStyle.Strikeout)
                Next
            Else
                varTotalParcelas += Linha.Cells("DetValor").Value
            End If
        Next

        LblTotalContas.Text = " Total da pesquisa : " & FormatCurrency(varTotalParcelas)
    End Sub

    Private Sub Monta_Grafico()
        Dim varValor As Double
        Dim varI As Integer

        Chart1.Series.Clear()
        Chart1.Series.Add("Series1")

        Chart1.Series("Series1").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie

        For varI = 0 To grd1.Rows.Count - 1
            ' The cell holds the currency text written by FormatCurrency, and multiplying by 1
            ' converts it back to a number.
            varValor = grd1.Rows(varI).Cells("Valor").FormattedValue.ToString * 1
            ' Each point's X value is its row position plus one, and its label comes from the
            ' row's Grupo text.
            Chart1.Series("Series1").Points.Add(New System.Windows.Forms.DataVisualization.Charting.DataPoint(varI + 1, varValor))
            If grd1.Rows(varI).Cells("Grupo").FormattedValue.ToString = "" Then
                grd1.Rows(varI).Cells("Grupo").Value = "Outros"
            End If
            Chart1.Series("Series1").Points(varI).AxisLabel = grd1.Rows(varI).Cells("Grupo").FormattedValue.ToString
        Next

        For varI = 0 To grd1.Rows.Count - 1
            ' Only the first three points get fixed colours. Any further points from the
            ' plan-of-accounts mode keep the chart's default palette.
            If varI = 0 Then Chart1.Series("Series1").Points(varI).Color = Color.ForestGreen
            If varI = 1 Then Chart1.Series("Series1").Points(varI).Color = Color.Firebrick
            If varI = 2 Then Chart1.Series("Series1").Points(varI).Color = Color.IndianRed
        Next

        ' A transparent label colour hides the slice labels on the pie.
        Chart1.Series("Series1").LabelForeColor = Color.Transparent

    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        On Error Resume Next
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged
        Procura_Registros()
    End Sub

    Private Sub Chart1_DoubleClick(sender As Object, e As EventArgs) Handles Chart1.DoubleClick
        Dim varA As String

        ' Reads the current mode and stores the other one ("AP" becomes "PC" and anything else
        ' becomes "AP"). Procura_Registros then reads the new value and redraws in that mode.
        varA = Config_VeltaTia("ContasPagar-GrafD", "AP", False, False, "*", "")
        If varA = "AP" Then
            Config_VeltaTia("ContasPagar-GrafD", "PC", False, True, "*", "")
        Else
            Config_VeltaTia("ContasPagar-GrafD", "AP", False, True, "*", "")
        End If
        Procura_Registros()
    End Sub

    Private Sub cmdConsD_Click(sender As Object, e As EventArgs) Handles cmdConsD.Click
    End Sub

End Class
