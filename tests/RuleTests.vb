''' <summary>
''' The rules that the jobs rest on, each group in one test, and the error path.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub SelectionTakesRowsFromFirstToThirdFieldAndMinusOneForAllRows()
        ' "2|1|-1|1" runs from row 2 to the last row (-1) over column A only. That gives r2 and
        ' r3, and r3's single value is 7.
        Dim chart As Chart = ChartOf(Loaded(ThreeRows, "2|1|-1|1"))
        Assert.Equal({"r2", "r3"}, Names(chart))
        Assert.Equal({7.0}, Values(chart, 1))
        ' A third field of 1 stops at row 1, which leaves r1 alone.
        Assert.Equal({"r1"}, Names(ChartOf(Loaded(ThreeRows, "1|1|1|3"))))
    End Sub

    <Fact>
    Public Sub SortFlagZeroOrNoneKeepsTheGivenOrderAndOneAscendsAsNumbers()
        Const data As String = "Name~A^r1~5^r2~10^r3~7^"
        ' Column A holds 5, 10 and 7. Sort "1|1.x" gives r1, r3, r2, whereas text order would put
        ' r2 first, since "10" sorts before "5".
        Assert.Equal({"r1", "r2", "r3"}, Names(ChartOf(Loaded(data, "1|1|-1|1", Sub(g) g.Sort = "0|1.x"))))
        Assert.Equal({"r1", "r2", "r3"}, Names(ChartOf(Loaded(data, "1|1|-1|1"))))
        Assert.Equal({"r1", "r3", "r2"}, Names(ChartOf(Loaded(data, "1|1|-1|1", Sub(g) g.Sort = "1|1.x"))))
    End Sub

    <Fact>
    Public Sub GraphTypeAndStylePickTheChartTypeCode()
        ' GraphType, GraphStyle, chart type code
        Dim cases As Integer(,) = {{0, 0, 100}, {5, 0, 100}, {2, 0, 320}, {3, 0, 80}, {3, 4, 120}, {6, 0, 290}, {7, 4, 290},
                                   {4, 1, 110}, {4, 13, 110}, {4, 4, 140}, {4, 5, 150}, {4, 6, 240}, {4, 7, 250}, {4, 8, 220}, {4, 9, 230}}
        ' Each case is loaded fresh on its own control. Types 0 and 5 both give 100, and type 4
        ' with style 1 or style 13 gives 110.
        For i As Integer = 0 To cases.GetUpperBound(0)
            Dim graphType As Integer = cases(i, 0), graphStyle As Integer = cases(i, 1)
            Dim chart As Chart = ChartOf(Loaded(ThreeRows, "1|1|-1|3", Sub(g)
                                                                          g.GraphType = graphType
                                                                          g.GraphStyle = graphStyle
                                                                      End Sub))
            ' Assert.True with a message reports which type and style gave the wrong code.
            Assert.True(cases(i, 2) = chart.ChartType, $"type {graphType} style {graphStyle}: {chart.ChartType}")
            Assert.False(chart.Grid.Axis3DX.IsPareto)
        Next
        ' Style 21 with the default type gives code 110 and sets IsPareto.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3", Sub(g) g.GraphStyle = 21)
        Dim pareto As Chart = ChartOf(graph)
        Assert.Equal(110, pareto.ChartType)
        Assert.True(pareto.Grid.Axis3DX.IsPareto)
        ' Loaded again with another style, the chart is no longer a Pareto.
        graph.GraphStyle = 4
        graph.Active = True
        ' pareto still refers to the chart from the first load, so the second load is expected to
        ' clear the flag on that same object.
        Assert.False(pareto.Grid.Axis3DX.IsPareto)
    End Sub

    <Fact>
    Public Sub PieStyleZeroAndNoExtraDataGiveNoUnitsAndNoExplode()
        ' Unlike PicksAPieWithItsUnitsAndExplode, type 1 with style 0 and no ExtraData leaves both
        ' PieUnits and PieExplodePercent at 0.
        Dim drawing As SeriesDrawing = ChartOf(Loaded(ThreeRows, "1|1|-1|3", Sub(g) g.GraphType = 1)).GetSeriesDrawing(0)
        Assert.Equal(0, CInt(drawing.PieUnits))
        Assert.Equal(0, drawing.PieExplodePercent)
    End Sub

    <Fact>
    Public Sub EachChartTypeHasItsCategoryAxis()
        Dim graph As New CtlGraph()
        Dim grid As Grid = ChartOf(graph).Grid
        ' AxisLabeled is compared by reference with the grid's own axis objects, and code 5, which
        ' has no axis, gives Nothing. The control is never loaded: setting ChartType is enough.
        Dim cases As New Dictionary(Of Integer, AxisBase) From {
            {10, grid.AxisX}, {290, grid.AxisX}, {100, grid.Axis3DX}, {370, grid.Axis3DX}, {90, grid.AxisY},
            {110, grid.Axis3DY}, {250, grid.Axis3DY}, {273, grid.AxisFunnel}, {310, grid.AxisPie}, {320, grid.AxisPie},
            {335, grid.AxisRadar}, {330, grid.AxisRadial}, {5, Nothing}}
        For Each item As KeyValuePair(Of Integer, AxisBase) In cases
            ChartOf(graph).ChartType = item.Key
            Assert.True(item.Value Is graph.AxisLabeled(), $"chart type {item.Key}")
        Next
    End Sub

    <Fact>
    Public Sub ValueAxisMaskAndTitleChangeAtTheirBounds()
        ' largest value, mask, left title; 3 to 3000 keep the mask "#0." and set no title
        Dim cases As String(,) = {{"0.0002", "##0.00000", Nothing}, {"0.0003", "##0.0000", Nothing}, {"0.003", "##0.000", Nothing},
                                  {"0.03", "##0.00", Nothing}, {"0.3", "##0.0", Nothing}, {"3", "#0.", Nothing}, {"2999", "#0.", Nothing},
                                  {"3000", "##0,", "(Thousands)"}, {"2999999", "##0,", "(Thousands)"}, {"3000000", "##0,,", "(Millions)"},
                                  {"-5", "##0.00000", Nothing}}
        For i As Integer = 0 To cases.GetUpperBound(0)
            ' Each case puts its value in both columns of one row, so that value is the largest.
            ' The mask gains a decimal place per band down to five places, and 0.0002 and -5 both
            ' fall in the five-place band.
            Dim chart As Chart = ChartOf(Loaded("Name~A~B^r1~" & cases(i, 0) & "~" & cases(i, 0) & "^", "1|1|-1|2"))
            Assert.True(cases(i, 1) = chart.Grid.Axis3DY.LabelFormatMask, $"{cases(i, 0)}: {chart.Grid.Axis3DY.LabelFormatMask}")
            Assert.Equal(cases(i, 2), chart.GridLeftTitle)
        Next
        ' With type 3 (code 80 in the table above), the mask goes on AxisY rather than Axis3DY. A
        ' LeftTitle set by the caller is kept even though 5000 is in the thousands band.
        Dim bar2D As Chart = ChartOf(Loaded("Name~A^r1~5000^", "1|1|-1|1", Sub(g)
                                                                              g.GraphType = 3
                                                                              g.LeftTitle = "Dollars"
                                                                          End Sub))
        Assert.Equal("##0,", bar2D.Grid.AxisY.LabelFormatMask)
        Assert.Equal("Dollars", bar2D.GridLeftTitle)
    End Sub

    <Fact>
    Public Sub LegendShowsOnlyWhenEachSeriesHasFivePointsOfHeight()
        ' Four rows make four series. At height 90 the legend is hidden and the grid keeps the
        ' full 600; at 120 the legend shows with a 6-point font.
        Dim graph As CtlGraph = Loaded(ThreeRows & "r4~1~1~1^", "1|1|-1|3")
        Dim chart As Chart = ChartOf(graph)
        graph.Size = New Size(600, 90)
        Assert.False(chart.Legend.IsVisible)
        Assert.Equal(600, chart.Grid.Size.Width)
        graph.Size = New Size(600, 120)
        Assert.True(chart.Legend.IsVisible)
        Assert.Equal(6.0F, chart.Legend.TextFormat.Font.SizeInPoints)
    End Sub

    <Fact>
    Public Sub ActiveFalseLoadsNothing()
        ' Without Active = True, the chart's series count stays at 1 and DataGrid1 gets no data
        ' source. The loaded grid in LoadsOneSeriesPerSelectedRowWithTheSelectedColumns has one.
        Dim graph As CtlGraph = OnForm()
        graph.ViewData = ThreeRows
        graph.Selection = "1|1|-1|3"
        graph.Active = False
        Assert.Equal(1, ChartOf(graph).GetSeriesCount())
        Assert.Null(CType(graph.Controls("DataGrid1"), DataGrid).DataSource)
    End Sub

    <Fact>
    Public Sub ARotationThatIsNotANumberReachesTheCaller()
        ' The FormatException from rotation text that is not a number comes out of Loaded
        ' uncaught.
        Assert.Throws(Of FormatException)(Sub() Loaded(ThreeRows, "1|1|-1|3", Sub(g) g.Rotation = "steep"))
    End Sub

End Class
