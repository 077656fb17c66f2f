Imports System.Windows.Forms.DataVisualization.Charting

' Gráfico do calendário de vendas (f_VendaMetas): depois das devoluções, o valor líquido do dia
' vai para o ponto da série "CR" com o mesmo dia (AFuncoes.ChartSetPointValor).
Public Class ChartsTests

    <Fact>
    Public Sub ChartSetPointValor_troca_so_o_valor_do_dia()
        Dim Chart1 As New Chart
        Chart1.Series.Add("CR")
        For Each varDia In {3, 5, 9}
            Chart1.Series("CR").Points.Add(New DataPoint(varDia, 100.0R))
        Next
        AFuncoes.ChartSetPointValor(Chart1, "CR", "5", 42.5R)
        Assert.Equal(New Double() {100.0R, 42.5R, 100.0R}, Chart1.Series("CR").Points.Select(Function(p) p.YValues(0)).ToArray())
    End Sub

End Class
