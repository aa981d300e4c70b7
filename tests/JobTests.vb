''' <summary>
''' One test for each job that VPControls offers, run the way a caller runs it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub LoadsOneSeriesPerSelectedRowWithTheSelectedColumns()
        ' The selection reads as first row|first column|last row|last column. Rows count from 1
        ' past the heading row and columns from 1 past the name column, so "1|2|2|3" takes rows r1
        ' and r2 and columns B and C.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|2|2|3")
        Dim chart As Chart = ChartOf(graph)
        Assert.Equal({"r1", "r2"}, Names(chart))
        Assert.Equal({2.0, 3.0}, Values(chart, 0))
        Assert.Equal({5.0, 6.0}, Values(chart, 1))
        ' The category labels are the headings of the selected columns, in column order.
        Assert.Equal({"B", "C"}, Labels(graph))
        ' The grid behind the chart holds all three data rows of ViewData, not only the two rows
        ' that the selection charts.
        Assert.Equal(3, CType(CType(graph.Controls("DataGrid1"), DataGrid).DataSource, DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub ReadsMoneyTextDroppingCurrencyAndDebitAndTurningCreditNegative()
        ' Traced: "$1,200CR" loses "$" and "," and CR makes it -1200, "300DR" stays 300, and "$50"
        ' becomes 50. The -1 takes South as well, but only the first series, North, is checked.
        Dim graph As CtlGraph = Loaded("Name~Q1~Q2~Q3^North~$1,200CR~300DR~$50^South~1~2~3^", "1|1|-1|3")
        Assert.Equal({-1200.0, 300.0, 50.0}, Values(ChartOf(graph), 0))
    End Sub

    <Fact>
    Public Sub SortsTheRowsDescendingByAColumnAsNumbers()
        ' Column A holds 5, 10 and 7, and a leading 2 in Sort gives descending order: r2 (10), r3
        ' (7), r1 (5).
        Dim graph As CtlGraph = Loaded("Name~A^r1~5^r2~10^r3~7^", "1|1|-1|1", Sub(g) g.Sort = "2|1.x")
        Assert.Equal({"r2", "r3", "r1"}, Names(ChartOf(graph)))
    End Sub

    <Fact>
    Public Sub PicksAPieWithItsUnitsAndExplode()
        ' Type 1 with style 4 gives chart type code 310, units 1 and a 10 percent explode. Without
        ' style 4 and ExtraData, RuleTests expects 0 for both.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3", Sub(g)
                                                                g.GraphType = 1
                                                                g.GraphStyle = 4
                                                                g.ExtraData = 1
                                                            End Sub)
        Dim chart As Chart = ChartOf(graph)
        Assert.Equal(310, chart.ChartType)
        Assert.Equal(1, CInt(chart.GetSeriesDrawing(0).PieUnits))
        Assert.Equal(10, chart.GetSeriesDrawing(0).PieExplodePercent)
    End Sub

    <Fact>
    Public Sub ChartsOneColumnAsAPieOfTheRows()
        ' With type 2 and a single selected column, the rows become the points of one series.
        ' Column A down the rows gives 1, 4 and 7, and the row names become the labels.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|1", Sub(g) g.GraphType = 2)
        Dim chart As Chart = ChartOf(graph)
        Assert.Equal(320, chart.ChartType)
        Assert.Equal(1, chart.GetSeriesCount())
        Assert.Equal({1.0, 4.0, 7.0}, Values(chart, 0))
        Assert.Equal({"r1", "r2", "r3"}, Labels(graph))
    End Sub

    <Fact>
    Public Sub FormatsTheValueAxisFromTheLargestValue()
        ' The 2500000 in column A is the largest selected value. It lies in the band from 3000 up
        ' to 2999999, so the mask ends in one comma and the left title is filled in.
        Dim chart As Chart = ChartOf(Loaded("Name~A~B^r1~2500000~10^r2~5~6^", "1|1|-1|2"))
        Assert.Equal("##0,", chart.Grid.Axis3DY.LabelFormatMask)
        Assert.Equal("(Thousands)", chart.GridLeftTitle)
    End Sub

    <Fact>
    Public Sub SwapsRowsAndColumns()
        ' RowOrder 0 makes each selected column a series and each selected row a point. A gets
        ' r1's 1 and r2's 4, C gets 3 and 6, and the row names label the categories.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|2|3", Sub(g) g.RowOrder = 0)
        Dim chart As Chart = ChartOf(graph)
        Assert.Equal({"A", "B", "C"}, Names(chart))
        Assert.Equal({1.0, 4.0}, Values(chart, 0))
        Assert.Equal({3.0, 6.0}, Values(chart, 2))
        Assert.Equal({"r1", "r2"}, Labels(graph))
    End Sub

    <Fact>
    Public Sub LabelsTheCategoriesWithLabelText()
        ' LabelText replaces the headings A, B and C as labels, one "~"-separated piece per
        ' category.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3", Sub(g) g.LabelText = "a~b~c")
        Assert.Equal({"a", "b", "c"}, Labels(graph))
    End Sub

    <Fact>
    Public Sub SetsTheTitlesAndNarrowsTheGridForARightTitle()
        Dim gridWidth As Integer
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3", Sub(g)
                                                                g.GraphTitle = "Sales"
                                                                g.LeftTitle = "Dollars"
                                                                g.BottomTitle = "Quarter"
                                                                g.RightTitle = "Right"
                                                                ' gridWidth is read inside configure, that is before
                                                                ' Active = True loads the chart. The load with a
                                                                ' right title leaves the grid 100 narrower than this
                                                                ' width.
                                                                gridWidth = ChartOf(g).Grid.Size.Width
                                                            End Sub)
        Dim chart As Chart = ChartOf(graph)
        Assert.Equal("Sales", chart.ChartTitle.Text)
        Assert.Equal({"Dollars", "Quarter", "Right"}, {chart.GridLeftTitle, chart.GridBottomTitle, chart.GridRightTitle})
        Assert.Equal(gridWidth - 100, chart.Grid.Size.Width)
    End Sub

    <Fact>
    Public Sub SetsThe3DViewAngles()
        ' The three angles come in as text. Rotation lands on the Y axis rotation, Elevation on X
        ' and Perspective on Z.
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3", Sub(g)
                                                                g.Rotation = "30"
                                                                g.Elevation = "20"
                                                                g.Perspective = "10"
                                                            End Sub)
        Dim rotation As CageRotation = ChartOf(graph).Grid.Cage.Rotation
        Assert.Equal({30.0F, 20.0F, 10.0F}, {rotation.YAxisRotation, rotation.XAxisRotation, rotation.ZAxisRotation})
    End Sub

    <Fact>
    Public Sub KeepsTheLegendFittingWhenResized()
        Dim graph As CtlGraph = Loaded(ThreeRows, "1|1|-1|3")
        ' The chart is fetched once and read again after each resize, so resizing adjusts this
        ' same Chart.
        Dim chart As Chart = ChartOf(graph)
        ' At width 200 the legend is hidden and the grid takes the whole width. At 600 the legend
        ' shows with a 10-point font, and the grid leaves room for the legend plus 25.
        graph.Size = New Size(200, 376)
        Assert.False(chart.Legend.IsVisible)
        Assert.Equal(200, chart.Grid.Size.Width)
        graph.Size = New Size(600, 376)
        Assert.True(chart.Legend.IsVisible)
        Assert.Equal(10.0F, chart.Legend.TextFormat.Font.SizeInPoints)
        Assert.Equal(600 - chart.Legend.Size.Width - 25, chart.Grid.Size.Width)
    End Sub

    <Fact>
    Public Sub ChartsACallersTableAndFindsItsCategoryAxis()
        Dim graph As New CtlGraph()
        Dim chart As Chart = ChartOf(graph)
        Dim table As New TextTable("Name~A~B", "r1~1~2", "r2~~4")
        ' This call needs no ViewData and no Active. Its arguments run first row, last row, first
        ' column, last column, which is a different order from Selection. TextTable counts columns
        ' from 1, with column 1 the names, so 2 to 3 here means A and B.
        Dim result As Series() = graph.setGraphDataChart(1S, 2S, 2S, 3S, table, chart)
        Assert.Equal({"r1", "r2"}, Names(chart))
        ' r1 gives 1 and 2 from its A and B cells.
        Assert.Equal({1.0, 2.0}, Values(chart, 0))
        ' r2's A cell is empty, yet its B value still sits at point 1, so each point keeps its
        ' column's position.
        Assert.Equal(4.0, chart.GetSeriesDrawing(1).GetSeries().GetValue(CType(1, SeriesComponent), 1))
        ' The returned array holds one series per charted row and then the label series, here at
        ' index 2. Its point 1 is heading B.
        Assert.Equal("B", result(2).GetLabel(CType(9, SeriesComponent), 1))
        ' AxisLabeled follows the chart's current type code, so setting 80 by hand is enough to
        ' make it return Grid.AxisX.
        chart.ChartType = 80
        Assert.Same(chart.Grid.AxisX, graph.AxisLabeled())

        ' A row that is not numeric makes no series, and the labels still come last.
        result = graph.setGraphDataChart(1S, 3S, 2S, 3S, New TextTable("Name~A~B", "r1~1~2", "total~~", "r3~5~6"), chart)
        ' "total~~" has no non-empty cell after its name, so TextTable calls it not numeric and no
        ' series is made for it. The array still has three entries, with the labels at index 2.
        Assert.Equal({"r1", "r3"}, Names(chart))
        Assert.Equal(2, UBound(result))
        Assert.Equal("B", result(2).GetLabel(CType(9, SeriesComponent), 1))
        ' With GraphType 1 and the single column 2 to 2, rows r2 and r3 become points 3 and 5 of
        ' series 0. The labels at index 1 are row names, and r3 sits at point 1 because the
        ' skipped total row takes no point.
        graph.GraphType = 1
        result = graph.setGraphDataChart(1S, 3S, 2S, 2S, New TextTable("Name~A", "total~", "r2~3", "r3~5"), chart)
        Assert.Equal({3.0, 5.0}, Values(chart, 0))
        Assert.Equal("r3", result(1).GetLabel(CType(9, SeriesComponent), 1))
    End Sub

    <Fact>
    Public Sub ReadsABoundDataGridAsAnASCDataTable()
        Dim table As New DataTable()
        table.Columns.Add("Name")
        table.Columns.Add("A")
        table.Rows.Add("r1", "1")
        table.Rows.Add("r2", "2")
        Dim grid As New DataGrid()
        Dim form As New Form()
        form.Controls.Add(grid)
        grid.DataSource = table
        ' GraphGrid reads the bound grid the way TextTable reads its text: row 0 gives the column
        ' names and column 1 is the first field. So cell(0, 2) is "A", cell(2, 1) is "r2" and
        ' cell(1, 2) is "1".
        Dim gridTable As ASCDataTable = New GraphGrid(grid)
        Assert.Equal({"A", "r2", "1"}, {gridTable.cell(0, 2), gridTable.cell(2, 1), gridTable.cell(1, 2)})
    End Sub

End Class
