' Stand-in for System.Windows.Forms.DataVisualization.Charting (the .NET Framework chart control).
' Mono ships that assembly only as a stub whose members throw NotImplementedException, so no screen
' with a chart could open there, and no package serves the control for net48. This holds only the
' types and members the program uses. Chart draws its series itself in OnPaint, plainly and in 2D:
' pie, column/bar (also stacked) and line charts with the points' colours, axis labels, grids, a
' legend and the series' tooltips. 3D settings are kept but not drawn.

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Imitates the chart control's object model and draws its charts in OnPaint. ChartAreas,
    ''' Legends and Series each tie their elements to one Chart. Adding or clearing elements, or
    ''' changing a series' Points, calls Redesenhar, which repaints unless the chart is between
    ''' BeginInit and EndInit. OnPaint first places the legend on the right, then splits the rest
    ''' among the areas and draws each one as a pie or with axes. Each drawn slice, bar or point is
    ''' kept in _Formas, so OnMouseMove can find the point under the mouse for its tooltip until the
    ''' next paint.
    ''' </summary>
    Public Enum SeriesChartType
        ''' <summary>
        ''' The library's SeriesChartType has many more members (Point, Area, Spline, Doughnut and
        ''' others) and different underlying numbers, so a stored numeric value does not map across.
        ''' </summary>
        Line
        Bar
        StackedBar
        Column
        StackedColumn
        Pie
    End Enum

    ''' <summary>
    ''' The library's MarkerStyle also has Diamond, Triangle, Cross and star shapes; here any style
    ''' other than Circle is filled as a square.
    ''' </summary>
    Public Enum MarkerStyle
        None
        Square
        Circle
    End Enum

    ''' <summary>
    ''' The library also has DashDot and DashDotDot here; in this stub a style that is not Dash or
    ''' Dot is drawn solid.
    ''' </summary>
    Public Enum ChartDashStyle
        NotSet
        Dash
        Dot
        Solid
    End Enum

    ''' <summary>An element of the chart kept by name in a collection.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
        Friend Grafico As Chart
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Implements IEnumerable(Of T)

        Private ReadOnly _Lista As New List(Of T)
        Private ReadOnly _Grafico As Chart

        Friend Sub New(grafico As Chart)
            _Grafico = grafico
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return _Lista(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As T
            Get
                Dim i As Integer = IndexOf(name)
                If i < 0 Then Throw New ArgumentException(String.Format("'{0}' não existe na coleção.", name))
                Return _Lista(i)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _Lista.Count
            End Get
        End Property

        Public Function IndexOf(name As String) As Integer
            Return _Lista.FindIndex(Function(x) String.Equals(x.Name, name, StringComparison.Ordinal))
        End Function

        Public Sub Add(item As T)
            If IndexOf(item.Name) >= 0 Then Throw New ArgumentException(String.Format("'{0}' já existe na coleção.", item.Name))
            item.Grafico = _Grafico
            _Lista.Add(item)
            _Grafico.Redesenhar()
        End Sub

        Public Sub Clear()
            For Each x In _Lista
                x.Grafico = Nothing
            Next
            _Lista.Clear()
            _Grafico.Redesenhar()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _Lista.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Lista.GetEnumerator()
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Friend Sub New(grafico As Chart)
            MyBase.New(grafico)
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
        Friend Sub New(grafico As Chart)
            MyBase.New(grafico)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
        Friend Sub New(grafico As Chart)
            MyBase.New(grafico)
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class Grid
        Public Property Enabled As Boolean
        Public Property LineColor As Color = Color.Black

        Public Sub New()
            Me.New(True)
        End Sub

        Friend Sub New(enabled As Boolean)
            Me.Enabled = enabled
        End Sub
    End Class

    Public Class TickMark
        Inherits Grid

        Public Sub New()
            MyBase.New(True)
        End Sub

        Friend Sub New(enabled As Boolean)
            MyBase.New(enabled)
        End Sub
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property ForeColor As Color = Color.Black
        Public Property Format As String = ""
        ''' <summary>Distance between labels on the axis; 0 chooses it from the data.</summary>
        Public Property Interval As Double
    End Class

    Public Class Axis
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid(True)
        Public ReadOnly Property MinorGrid As New Grid(False)
        Public ReadOnly Property MajorTickMark As New TickMark(True)
        Public ReadOnly Property MinorTickMark As New TickMark(False)
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Rotation As Integer = 30
        Public Property Inclination As Integer = 30
        Public Property WallWidth As Integer = 7
    End Class

    ''' <summary>Position in percent of the element that holds it; Auto lets the chart choose.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        ' The secondary axes are off by default, so they are kept but never drawn.
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property BackColor As Color = Color.Empty
        ''' <summary>Where the legend sits along the chart's right edge (Near = top).</summary>
        Public Property Alignment As StringAlignment = StringAlignment.Near
    End Class

    Public Class DataPoint

        Public Sub New()
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            Me.YValues = New Double() {yValue}
        End Sub

        Public Property XValue As Double
        Public Property YValues As Double() = New Double() {0.0R}
        Public Property AxisLabel As String = ""
        Public Property Color As Color = Color.Empty
    End Class

    Public Class DataPointCollection
        Inherits ObjectModel.Collection(Of DataPoint)

        Private ReadOnly _Serie As Series

        Friend Sub New(serie As Series)
            _Serie = serie
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            Redesenhar()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DataPoint)
            MyBase.SetItem(index, item)
            Redesenhar()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Redesenhar()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Redesenhar()
        End Sub

        Private Sub Redesenhar()
            If _Serie.Grafico IsNot Nothing Then _Serie.Grafico.Redesenhar()
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Private ReadOnly _Propriedades As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        ''' <summary>Name of the area the series is drawn in; empty or unknown means the first.</summary>
        Public Property ChartArea As String = ""
        ''' <summary>Name of the legend that lists the series; empty or unknown means the first.</summary>
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property IsVisibleInLegend As Boolean = True
        ''' <summary>Points are placed one per step in their order, whatever their XValue.</summary>
        Public Property IsXValueIndexed As Boolean
        Public Property Color As Color = Color.Empty
        Public Property LabelForeColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
        Public Property MarkerSize As Integer = 5
        Public Property MarkerColor As Color = Color.Empty
        ''' <summary>Text shown over a point; #VALY, #VALY{format}, #VALX and #AXISLABEL take the point's values.</summary>
        Public Property ToolTip As String = ""

        ''' <summary>A custom property, such as "PointWidth".</summary>
        Default Public Property Item(name As String) As String
            Get
                Dim v As String = Nothing
                _Propriedades.TryGetValue(name, v)
                Return v
            End Get
            Set(value As String)
                _Propriedades(name) = value
            End Set
        End Property

        ''' <summary>The custom properties as "Name=Value, Name=Value".</summary>
        Public Property CustomProperties As String
            Get
                Return String.Join(", ", _Propriedades.Select(Function(p) p.Key & "=" & p.Value))
            End Get
            Set(value As String)
                _Propriedades.Clear()
                For Each parte In If(value, "").Split(","c)
                    Dim i As Integer = parte.IndexOf("="c)
                    If i > 0 Then _Propriedades(parte.Substring(0, i).Trim()) = parte.Substring(i + 1).Trim()
                Next
            End Set
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Paleta As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.IndianRed,
            Color.SlateBlue, Color.Goldenrod, Color.CadetBlue, Color.Sienna, Color.OliveDrab, Color.Orchid, Color.DimGray, Color.Teal}

        Private _Iniciando As Boolean
        Private _Dica As ToolTip
        Private _TextoDica As String = ""
        ' Shapes drawn in the last paint, with their series and point, for the tooltips.
        Private ReadOnly _Formas As New List(Of Tuple(Of GraphicsPath, Series, DataPoint))

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ChartAreas = New ChartAreaCollection(Me)
            Legends = New LegendCollection(Me)
            Series = New SeriesCollection(Me)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Series As SeriesCollection
        ''' <summary>Second colour of a gradient background; the background is drawn plain.</summary>
        Public Property BackSecondaryColor As Color = Color.Empty

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _Iniciando = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _Iniciando = False
            Redesenhar()
        End Sub

        Friend Sub Redesenhar()
            If Not _Iniciando Then Invalidate()
        End Sub

        Private Shared Function Y(p As DataPoint) As Double
            If p.YValues Is Nothing OrElse p.YValues.Length = 0 Then Return 0
            Return p.YValues(0)
        End Function

        Private Function CorDoPonto(s As Series, p As DataPoint, indice As Integer) As Color
            If Not p.Color.IsEmpty Then Return p.Color
            If s.ChartType = SeriesChartType.Pie Then Return Paleta(indice Mod Paleta.Length)
            Return CorDaSerie(s)
        End Function

        Private Function CorDaSerie(s As Series) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            Return Paleta(Math.Max(0, Series.IndexOf(s.Name)) Mod Paleta.Length)
        End Function

        Private Shared Function Visivel(c As Color) As Boolean
            Return Not c.IsEmpty AndAlso c.A > 0
        End Function

        ' The legend entries: a pie lists its points, other series list themselves.
        Private Function ItensDaLegenda() As List(Of Tuple(Of String, Color))
            Dim itens As New List(Of Tuple(Of String, Color))
            If Legends.Count = 0 Then Return itens
            For Each s In Series
                If Not s.IsVisibleInLegend Then Continue For
                If s.ChartType = SeriesChartType.Pie Then
                    For i = 0 To s.Points.Count - 1
                        Dim p = s.Points(i)
                        itens.Add(Tuple.Create(If(p.AxisLabel <> "", p.AxisLabel, Y(p).ToString()), CorDoPonto(s, p, i)))
                    Next
                Else
                    itens.Add(Tuple.Create(If(s.LegendText <> "", s.LegendText, s.Name), CorDaSerie(s)))
                End If
            Next
            Return itens
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each f In _Formas
                f.Item1.Dispose()
            Next
            _Formas.Clear()

            Dim r As RectangleF = New RectangleF(4, 4, Width - 8, Height - 8)

            ' Legend on the right edge.
            Dim itens = ItensDaLegenda()
            If itens.Count > 0 Then
                Dim alt As Single = Font.GetHeight(g) + 2
                Dim larg As Single = 0
                For Each it In itens
                    larg = Math.Max(larg, g.MeasureString(it.Item1, Font).Width)
                Next
                larg += alt + 10
                ' Only the first legend is drawn, and every visible series goes into it whatever
                ' its Legend name. The library draws each legend with the series assigned to it.
                ' Only Alignment is honoured, and the box always sits on the right edge, as with
                ' the library's default docking.
                Dim leg As Legend = Legends(0)
                Dim altTotal As Single = alt * itens.Count + 6
                Dim topo As Single = r.Top
                If leg.Alignment = StringAlignment.Center Then topo = r.Top + (r.Height - altTotal) / 2
                If leg.Alignment = StringAlignment.Far Then topo = r.Bottom - altTotal
                Dim caixa As New RectangleF(r.Right - larg, Math.Max(r.Top, topo), larg, Math.Min(altTotal, r.Height))
                If Visivel(leg.BackColor) Then
                    Using b As New SolidBrush(leg.BackColor)
                        g.FillRectangle(b, caixa)
                    End Using
                End If
                For i = 0 To itens.Count - 1
                    Dim yi As Single = caixa.Top + 3 + i * alt
                    Using b As New SolidBrush(itens(i).Item2)
                        g.FillRectangle(b, caixa.Left + 3, yi + 2, alt - 4, alt - 4)
                    End Using
                    Using b As New SolidBrush(ForeColor)
                        g.DrawString(itens(i).Item1, Font, b, caixa.Left + alt + 3, yi)
                    End Using
                Next
                r.Width -= larg + 4
            End If

            ' The areas share the rest, one under the other.
            If ChartAreas.Count = 0 OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            ' Areas always get equal heights, stacked top to bottom. An area's own Position is not
            ' modelled, so a layout set there in the library has no counterpart here.
            Dim altArea As Single = r.Height / ChartAreas.Count
            For a = 0 To ChartAreas.Count - 1
                Dim area As ChartArea = ChartAreas(a)
                Dim daArea As New List(Of Series)
                For Each s In Series
                    Dim i As Integer = ChartAreas.IndexOf(s.ChartArea)
                    If i = a OrElse (i < 0 AndAlso a = 0) Then daArea.Add(s)
                Next
                DesenharArea(g, area, New RectangleF(r.Left, r.Top + a * altArea, r.Width, altArea), daArea)
            Next
        End Sub

        Private Sub DesenharArea(g As Graphics, area As ChartArea, r As RectangleF, lista As List(Of Series))
            If Visivel(area.BackColor) Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            If area.BorderDashStyle <> ChartDashStyle.NotSet AndAlso area.BorderWidth > 0 Then
                Using p As New Pen(area.BorderColor, area.BorderWidth)
                    p.DashStyle = If(area.BorderDashStyle = ChartDashStyle.Dash, DashStyle.Dash, If(area.BorderDashStyle = ChartDashStyle.Dot, DashStyle.Dot, DashStyle.Solid))
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
            End If

            Dim interno As RectangleF = Nothing
            Dim pos As ElementPosition = area.InnerPlotPosition
            If Not pos.Auto Then
                interno = New RectangleF(r.Left + r.Width * pos.X / 100, r.Top + r.Height * pos.Y / 100, r.Width * pos.Width / 100, r.Height * pos.Height / 100)
            End If

            ' A pie takes the area alone, drawn from its first pie series.
            Dim pizza As Series = lista.FirstOrDefault(Function(s) s.ChartType = SeriesChartType.Pie)
            If pizza IsNot Nothing Then
                ' Only one pie series per area is drawn; series of any other type in the same area
                ' are not drawn at all.
                DesenharPizza(g, pizza, If(pos.Auto, RectangleF.Inflate(r, -6, -6), interno))
            ElseIf lista.Count > 0 Then
                DesenharEixos(g, area, r, interno, lista)
            End If
        End Sub

        Private Sub DesenharPizza(g As Graphics, s As Series, r As RectangleF)
            Dim total As Double = s.Points.Sum(Function(p) Math.Abs(Y(p)))
            If total <= 0 OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim lado As Single = Math.Min(r.Width, r.Height)
            Dim circ As New RectangleF(r.Left + (r.Width - lado) / 2, r.Top + (r.Height - lado) / 2, lado, lado)
            Dim angulo As Single = -90
            For i = 0 To s.Points.Count - 1
                Dim p = s.Points(i)
                Dim varre As Single = CSng(360 * Math.Abs(Y(p)) / total)
                If varre <= 0 Then Continue For
                Dim forma As New GraphicsPath
                forma.AddPie(circ.X, circ.Y, circ.Width, circ.Height, angulo, varre)
                Using b As New SolidBrush(CorDoPonto(s, p, i))
                    g.FillPath(b, forma)
                End Using
                g.DrawPath(Pens.White, forma)
                _Formas.Add(Tuple.Create(forma, s, p))
                If Visivel(s.LabelForeColor) Then
                    Dim meio As Double = (angulo + varre / 2) * Math.PI / 180
                    Dim texto As String = If(p.AxisLabel <> "", p.AxisLabel, Y(p).ToString())
                    Dim tam As SizeF = g.MeasureString(texto, Font)
                    Dim cx As Single = CSng(circ.X + lado / 2 + Math.Cos(meio) * lado * 0.33)
                    Dim cy As Single = CSng(circ.Y + lado / 2 + Math.Sin(meio) * lado * 0.33)
                    Using b As New SolidBrush(s.LabelForeColor)
                        g.DrawString(texto, Font, b, cx - tam.Width / 2, cy - tam.Height / 2)
                    End Using
                End If
                angulo += varre
            Next
        End Sub

        Private Shared Function Horizontal(t As SeriesChartType) As Boolean
            Return t = SeriesChartType.Bar OrElse t = SeriesChartType.StackedBar
        End Function

        Private Shared Function Empilhada(t As SeriesChartType) As Boolean
            Return t = SeriesChartType.StackedBar OrElse t = SeriesChartType.StackedColumn
        End Function

        ' Where a point stands along the category axis: its order when indexed or when the series
        ' has no X values, else its XValue.
        Private Shared Function Posicao(s As Series, i As Integer, indexada As Boolean) As Double
            If indexada OrElse s.Points.All(Function(p) p.XValue = 0) Then Return i + 1
            Return s.Points(i).XValue
        End Function

        Private Shared Function Intervalo(faixa As Double) As Double
            Dim bruto As Double = faixa / 5
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(bruto)))
            For Each m In {1.0R, 2.0R, 5.0R}
                If bruto <= m * mag Then Return m * mag
            Next
            Return 10 * mag
        End Function

        Private Sub DesenharEixos(g As Graphics, area As ChartArea, r As RectangleF, interno As RectangleF, lista As List(Of Series))
            Dim horiz As Boolean = Horizontal(lista(0).ChartType)
            Dim indexada As Boolean = lista.Any(Function(s) s.IsXValueIndexed)

            ' Category positions with their labels, and the value range (stacked series add up).
            Dim rotulos As New SortedDictionary(Of Double, String)
            Dim pilhaPos As New Dictionary(Of Double, Double), pilhaNeg As New Dictionary(Of Double, Double)
            Dim vMin As Double = 0, vMax As Double = 0
            For Each s In lista
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    Dim c As Double = Posicao(s, i, indexada)
                    Dim v As Double = Y(p)
                    If Not rotulos.ContainsKey(c) OrElse rotulos(c) = "" Then
                        rotulos(c) = If(p.AxisLabel <> "", p.AxisLabel, If(p.XValue <> 0 OrElse indexada, p.XValue, c).ToString(area.AxisX.LabelStyle.Format))
                    End If
                    If Empilhada(s.ChartType) Then
                        Dim pilha = If(v >= 0, pilhaPos, pilhaNeg)
                        pilha(c) = If(pilha.ContainsKey(c), pilha(c), 0) + v
                        v = pilha(c)
                    End If
                    vMin = Math.Min(vMin, v)
                    vMax = Math.Max(vMax, v)
                Next
            Next
            If rotulos.Count = 0 Then Return
            If vMax = vMin Then vMax = vMin + 1
            Dim passo As Double = If(area.AxisY.LabelStyle.Interval > 0, area.AxisY.LabelStyle.Interval, Intervalo(vMax - vMin))
            vMin = Math.Floor(vMin / passo) * passo
            vMax = Math.Ceiling(vMax / passo) * passo
            Dim cMin As Double = rotulos.Keys.First - 0.5, cMax As Double = rotulos.Keys.Last + 0.5
            Dim menorPasso As Double = 1
            Dim chaves = rotulos.Keys.ToList()
            For i = 1 To chaves.Count - 1
                menorPasso = Math.Min(menorPasso, chaves(i) - chaves(i - 1))
            Next

            ' Axis X is the category axis (vertical for bars), axis Y the value axis.
            Dim eixoC As Axis = area.AxisX, eixoV As Axis = area.AxisY
            Dim textosV As New List(Of Tuple(Of Double, String))
            For v As Double = vMin To vMax + passo / 1000 Step passo
                textosV.Add(Tuple.Create(v, v.ToString(eixoV.LabelStyle.Format)))
            Next
            Dim altTexto As Single = Font.GetHeight(g)
            If interno.IsEmpty Then
                Dim largV As Single = 0, largC As Single = 0
                If eixoV.LabelStyle.Enabled Then largV = textosV.Max(Function(t) g.MeasureString(t.Item2, Font).Width)
                If eixoC.LabelStyle.Enabled Then largC = rotulos.Values.Max(Function(t) g.MeasureString(t, Font).Width)
                Dim esq As Single = If(horiz, largC, largV) + 8
                Dim baixo As Single = If(If(horiz, eixoV, eixoC).LabelStyle.Enabled, altTexto, 0) + 8
                interno = New RectangleF(r.Left + esq, r.Top + altTexto / 2 + 4, r.Width - esq - 10, r.Height - baixo - altTexto / 2 - 4)
            End If
            If interno.Width <= 0 OrElse interno.Height <= 0 Then Return
            Dim plot As RectangleF = interno

            Dim emC = Function(c As Double) As Single
                          If horiz Then Return CSng(plot.Bottom - (c - cMin) / (cMax - cMin) * plot.Height)
                          Return CSng(plot.Left + (c - cMin) / (cMax - cMin) * plot.Width)
                      End Function
            Dim emV = Function(v As Double) As Single
                          If horiz Then Return CSng(plot.Left + (v - vMin) / (vMax - vMin) * plot.Width)
                          Return CSng(plot.Bottom - (v - vMin) / (vMax - vMin) * plot.Height)
                      End Function
            Dim ponto = Function(c As Double, v As Double) As PointF
                            Return If(horiz, New PointF(emV(v), emC(c)), New PointF(emC(c), emV(v)))
                        End Function

            ' Grids, tick marks and labels.
            Dim linha = Sub(cor As Color, a As PointF, b As PointF)
                            Using p As New Pen(cor)
                                g.DrawLine(p, a, b)
                            End Using
                        End Sub
            Dim texto = Sub(t As String, cor As Color, centro As PointF, alinhar As StringAlignment)
                            Dim tam As SizeF = g.MeasureString(t, Font)
                            Dim x As Single = If(alinhar = StringAlignment.Far, centro.X - tam.Width, centro.X - tam.Width / 2)
                            Using b As New SolidBrush(cor)
                                g.DrawString(t, Font, b, x, centro.Y - tam.Height / 2)
                            End Using
                        End Sub
            If eixoV.MinorGrid.Enabled Then
                For v As Double = vMin To vMax + passo / 1000 Step passo / 5
                    linha(eixoV.MinorGrid.LineColor, ponto(cMin, v), ponto(cMax, v))
                Next
            End If
            For Each t In textosV
                If eixoV.MajorGrid.Enabled Then linha(eixoV.MajorGrid.LineColor, ponto(cMin, t.Item1), ponto(cMax, t.Item1))
                Dim base As PointF = ponto(cMin, t.Item1)
                If eixoV.MajorTickMark.Enabled Then linha(eixoV.LineColor, base, If(horiz, New PointF(base.X, base.Y + 4), New PointF(base.X - 4, base.Y)))
                If eixoV.LabelStyle.Enabled Then
                    If horiz Then
                        texto(t.Item2, eixoV.LabelStyle.ForeColor, New PointF(base.X, base.Y + 6 + altTexto / 2), StringAlignment.Center)
                    Else
                        texto(t.Item2, eixoV.LabelStyle.ForeColor, New PointF(base.X - 6, base.Y), StringAlignment.Far)
                    End If
                End If
            Next
            For Each c In rotulos
                If eixoC.MajorGrid.Enabled Then linha(eixoC.MajorGrid.LineColor, ponto(c.Key, vMin), ponto(c.Key, vMax))
                Dim base As PointF = ponto(c.Key, vMin)
                If eixoC.MajorTickMark.Enabled Then linha(eixoC.LineColor, base, If(horiz, New PointF(base.X - 4, base.Y), New PointF(base.X, base.Y + 4)))
                If eixoC.LabelStyle.Enabled Then
                    If horiz Then
                        texto(c.Value, eixoC.LabelStyle.ForeColor, New PointF(base.X - 6, base.Y), StringAlignment.Far)
                    Else
                        texto(c.Value, eixoC.LabelStyle.ForeColor, New PointF(base.X, base.Y + 6 + altTexto / 2), StringAlignment.Center)
                    End If
                End If
            Next

            ' Bars and columns: side by side per series, stacked ones sharing one place.
            Dim barras = lista.Where(Function(s) s.ChartType <> SeriesChartType.Line).ToList()
            Dim lugares As New List(Of String)
            For Each s In barras
                Dim chave As String = If(Empilhada(s.ChartType), "", s.Name)
                If Not lugares.Contains(chave) Then lugares.Add(chave)
            Next
            pilhaPos.Clear()
            pilhaNeg.Clear()
            For Each s In barras
                Dim largura As Double = 0.8
                ' PointWidth is the only custom property that affects drawing here. Others, such
                ' as DrawingStyle or PieLabelStyle, are stored but ignored. Parsing uses the
                ' invariant culture, so "0.6" is read the same on any locale.
                Double.TryParse(If(s("PointWidth"), "0.8"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, largura)
                largura *= menorPasso
                Dim lugar As Integer = lugares.IndexOf(If(Empilhada(s.ChartType), "", s.Name))
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    Dim c As Double = Posicao(s, i, indexada)
                    Dim de As Double = 0, ate As Double = Y(p)
                    If Empilhada(s.ChartType) Then
                        Dim pilha = If(ate >= 0, pilhaPos, pilhaNeg)
                        de = If(pilha.ContainsKey(c), pilha(c), 0)
                        ate += de
                        pilha(c) = ate
                    End If
                    Dim c1 As Double = c - largura / 2 + lugar * largura / lugares.Count
                    Dim a As PointF = ponto(c1, de), b As PointF = ponto(c1 + largura / lugares.Count, ate)
                    Dim ret As New RectangleF(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Abs(b.X - a.X), Math.Abs(b.Y - a.Y))
                    Dim forma As New GraphicsPath
                    forma.AddRectangle(ret)
                    Using br As New SolidBrush(CorDoPonto(s, p, i))
                        g.FillPath(br, forma)
                    End Using
                    _Formas.Add(Tuple.Create(forma, s, p))
                Next
            Next

            ' Lines, with their markers.
            For Each s In lista.Where(Function(x) x.ChartType = SeriesChartType.Line)
                Dim pts As New List(Of PointF)
                For i = 0 To s.Points.Count - 1
                    pts.Add(ponto(Posicao(s, i, indexada), Y(s.Points(i))))
                Next
                If pts.Count > 1 Then
                    Using p As New Pen(CorDaSerie(s), Math.Max(1, s.BorderWidth))
                        g.DrawLines(p, pts.ToArray())
                    End Using
                End If
                ' A hit circle at least 6 pixels wide is kept for tooltips even when MarkerStyle
                ' is None, so hovering near an unmarked line point still shows its text.
                Dim tam As Single = Math.Max(s.MarkerSize, 6)
                For i = 0 To pts.Count - 1
                    Dim ret As New RectangleF(pts(i).X - tam / 2, pts(i).Y - tam / 2, tam, tam)
                    Dim forma As New GraphicsPath
                    forma.AddEllipse(ret)
                    If s.MarkerStyle <> MarkerStyle.None Then
                        ret = New RectangleF(pts(i).X - s.MarkerSize / 2.0F, pts(i).Y - s.MarkerSize / 2.0F, s.MarkerSize, s.MarkerSize)
                        Using br As New SolidBrush(If(s.MarkerColor.IsEmpty, CorDaSerie(s), s.MarkerColor))
                            If s.MarkerStyle = MarkerStyle.Circle Then g.FillEllipse(br, ret) Else g.FillRectangle(br, ret)
                        End Using
                    End If
                    _Formas.Add(Tuple.Create(forma, s, s.Points(i)))
                Next
            Next

            If eixoC.LineWidth > 0 Then
                Using p As New Pen(eixoC.LineColor, eixoC.LineWidth)
                    g.DrawLine(p, ponto(cMin, vMin), ponto(cMax, vMin))
                End Using
            End If
            If eixoV.LineWidth > 0 Then
                Using p As New Pen(eixoV.LineColor, eixoV.LineWidth)
                    g.DrawLine(p, ponto(cMin, vMin), ponto(cMin, vMax))
                End Using
            End If
        End Sub

        ' The series' tooltip over the point under the mouse, with its keywords replaced.
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim texto As String = ""
            For i = _Formas.Count - 1 To 0 Step -1
                Dim f = _Formas(i)
                If f.Item2.ToolTip <> "" AndAlso f.Item1.IsVisible(e.Location) Then
                    Dim p As DataPoint = f.Item3
                    ' Only #VALY, #VALY{format}, #VALX and #AXISLABEL are replaced. The library's
                    ' other keywords, such as #PERCENT, #SERIESNAME or #LEGENDTEXT, stay as
                    ' literal text. For example, "#VALY{N1}" on a point with Y 2.5 gives "2.5"
                    ' formatted with the current culture.
                    texto = Regex.Replace(f.Item2.ToolTip, "#VALY\{([^}]*)\}", Function(m) Y(p).ToString(m.Groups(1).Value))
                    texto = texto.Replace("#VALY", Y(p).ToString()).Replace("#VALX", p.XValue.ToString()).Replace("#AXISLABEL", p.AxisLabel)
                    Exit For
                End If
            Next
            If texto <> _TextoDica Then
                _TextoDica = texto
                If _Dica Is Nothing Then _Dica = New ToolTip
                _Dica.SetToolTip(Me, texto)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                If _Dica IsNot Nothing Then _Dica.Dispose()
                For Each f In _Formas
                    f.Item1.Dispose()
                Next
                _Formas.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
