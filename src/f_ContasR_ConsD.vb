' Shows, for the month picked in cmdMesAno, how much of the Contas_RP installments are paid,
' overdue or still to fall due, as three grid rows and a pie chart. Loading styles the form and
' calls Procura_Registros, which runs three sum queries, fills grd1 and then calls Monta_Grafico,
' which reads the grid back to build the chart. Changing the picker repeats that path, so the
' chart depends on the grid being filled first.
Imports MySql.Data.MySqlClient

Public Class f_ContasR_ConsD
    Public varTela As String
    ''' <summary>
    ''' Set to False after the first Activated event, so the opening effect plays once and not on
    ''' every later reactivation.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_ContasR_ConsD_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Call FuncoesForm.Efect_Form(Me, "Down", "D")
            varShow = False
        End If

        ' Count - 1 > 0 needs at least two rows; after loading the grid holds three, so the first
        ' cell gets selected.
        If grd1.Rows.Count - 1 > 0 Then
            grd1.Rows(0).Cells(0).Selected = True
        End If
    End Sub

    Private Sub f_ContasR_ConsD_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call FuncoesForm.Skin_Form(Me, 7)

        grd1.BackgroundColor = BackColor
        grd1.DefaultCellStyle.BackColor = BackColor
        grd1.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grd1.ColumnHeadersVisible = False
        grd1.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        ' The custom month/year format with up/down arrows makes the picker a month chooser; only
        ' its year and month reach the queries.
        cmdMesAno.Format = DateTimePickerFormat.Custom
        cmdMesAno.CustomFormat = "MMMM/yyyy"
        cmdMesAno.ShowUpDown = True

        Call Procura_Registros()

        Application.DoEvents()
        If grd1.Rows.Count - 1 > 0 Then
            grd1.Rows(Me.grd1.Rows.Count - 1).Cells(0).Selected = True
        End If

        grd1.Refresh()
    End Sub

    Public Sub Procura_Registros()
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim dtTotal As New DataTable
        Dim daTotal As MySqlDataAdapter
        Dim cB As MySqlCommandBuilder
        Dim mesAno As String

        ' The 'yyyy-MM' key is compared with the first seven characters of Vencimento, so a due
        ' date stored as 'yyyy-MM-dd' in the chosen month matches.
        mesAno = Format(cmdMesAno.Value, "yyyy-MM")

        Dim Condicao As String
        Condicao = " Where Contas_RP.Situacao = '00' "
        ' Open installments (Situacao '00') due after today count as to fall due; the next query
        ' takes those due today or earlier as overdue, so an open installment falls in one bucket
        ' only.
        Condicao = Condicao & " and mid(Vencimento, 1, 7) = @mesAno and Vencimento > @hoje Group by Situacao"
        daTotal = New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & Condicao, BancoDados.ADOCom)
        daTotal.SelectCommand.Parameters.AddWithValue("@mesAno", mesAno)
        daTotal.SelectCommand.Parameters.AddWithValue("@hoje", Format(Now, "yyyy-MM-dd"))
        cB = New MySqlCommandBuilder(daTotal)

        dtTotal.Clear()
        daTotal.Fill(dtTotal)
        Dim aVencer As Double = 0
        ' Grouping by Situacao means no matching rows gives an empty table, so the total stays 0
        ' instead of reading a null sum.
        If dtTotal.Rows.Count > 0 Then
            aVencer = dtTotal.Rows(0)("Total").ToString()
        End If

        Condicao = " Where Contas_RP.Situacao = '00' "
        Condicao = Condicao & " and mid(Vencimento, 1, 7) = @mesAno and Vencimento <= @hoje Group by Situacao"
        daTotal = New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & Condicao, BancoDados.ADOCom)
        daTotal.SelectCommand.Parameters.AddWithValue("@mesAno", mesAno)
        daTotal.SelectCommand.Parameters.AddWithValue("@hoje", Format(Now, "yyyy-MM-dd"))
        cB = New MySqlCommandBuilder(daTotal)

        dtTotal.Clear()
        daTotal.Fill(dtTotal)
        Dim vencidas As Double = 0
        If dtTotal.Rows.Count > 0 Then
            vencidas = dtTotal.Rows(0)("Total").ToString()
        End If


        ' Paid installments (Situacao '90') are summed over the whole month, with no cutoff
        ' against today.
        Condicao = " Where Contas_RP.Situacao = '90' "
        Condicao = Condicao & " and mid(Vencimento, 1, 7) = @mesAno Group by Situacao"
        daTotal = New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & Condicao, BancoDados.ADOCom)
        daTotal.SelectCommand.Parameters.AddWithValue("@mesAno", mesAno)
        cB = New MySqlCommandBuilder(daTotal)

        dtTotal.Clear()
        daTotal.Fill(dtTotal)
        Dim pagas As Double = 0
        If dtTotal.Rows.Count > 0 Then
            pagas = dtTotal.Rows(0)("Total").ToString()
        End If


        grd1.Rows.Clear()
        ' Row order fixes the chart colours: Monta_Grafico paints row 0 green and rows 1 and 2 in
        ' reds.
        grd1.Rows.Add("Pagas", FormatCurrency(pagas))
        grd1.Rows.Add("Vencidas", FormatCurrency(vencidas))
        grd1.Rows.Add("a Vencer", FormatCurrency(aVencer))

        grd1.Rows(0).Height = 28
        grd1.Rows(1).Height = 28
        grd1.Rows(2).Height = 28

        Call Monta_Grafico()

        LblProcessando.Visible = False
    End Sub

    Private Sub Monta_Grafico()
        Dim item As Double

        Chart1.Series.Clear()
        Chart1.Series.Add("Series1")

        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie

        For i As Integer = 0 To grd1.Rows.Count - 1
            ' Turns the currency text in the Valor cell back into a number by multiplying by 1,
            ' relying on VB's string-to-number conversion.
            item = grd1.Rows(i).Cells("Valor").FormattedValue.ToString * 1

            ' Each point's X is the row position plus one and its Y is the row's amount.
            Chart1.Series("Series1").Points.Add(New System.Windows.Forms.DataVisualization.Charting.DataPoint(i + 1, item))

            ' An empty group label becomes 'Outros' before it is used as the slice's axis label.
            If grd1.Rows(i).Cells("Grupo").FormattedValue.ToString = "" Then
                grd1.Rows(i).Cells("Grupo").Value = "Outros"
            End If

            Chart1.Series("Series1").Points.Item(i).AxisLabel = grd1.Rows(i).Cells("Grupo").FormattedValue.ToString
        Next

        ' Indexes 0 to 2 exist because Procura_Registros adds exactly three rows before calling
        ' this routine.
        Chart1.Series("Series1").Points.Item(0).Color = Color.ForestGreen
        Chart1.Series("Series1").Points.Item(1).Color = Color.Firebrick
        Chart1.Series("Series1").Points.Item(2).Color = Color.IndianRed

        ' Transparent label text hides the labels on the slices; the names and amounts remain
        ' visible in the grid.
        Chart1.Series("Series1").LabelForeColor = Color.Transparent
    End Sub

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        On Error Resume Next
    End Sub

    Private Sub cmdDate_ValueChanged(sender As Object, e As EventArgs)
        Call Procura_Registros()
    End Sub

    Private Sub cmdConsD_Click(sender As Object, e As EventArgs) Handles cmdConsD.Click

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub


    Private Sub cmdMesAno_ValueChanged(sender As Object, e As EventArgs) Handles cmdMesAno.ValueChanged
        ' Each month change reruns all three queries and rebuilds both the grid and the chart.
        Call Procura_Registros()
    End Sub
End Class
