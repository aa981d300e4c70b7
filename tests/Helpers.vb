' The controls share one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Does a caller's part: a CtlGraph on a form of its own, its properties set, Active = True, and
''' what its chart holds read back.
''' </summary>
Friend Module Helpers
    Public Const ThreeRows As String = "Name~A~B~C^r1~1~2~3^r2~4~5~6^r3~7~8~9^"

    Public Function Loaded(ByVal viewData As String, ByVal selection As String, Optional ByVal configure As Action(Of CtlGraph) = Nothing) As CtlGraph
        Dim graph As CtlGraph = OnForm()
        graph.ViewData = viewData
        graph.Selection = selection
        If configure IsNot Nothing Then configure(graph)
        graph.Active = True
        Return graph
    End Function

    Public Function OnForm() As CtlGraph
        Dim graph As New CtlGraph()
        Dim form As New Form()
        form.Controls.Add(graph)
        Return graph
    End Function

    Public Function ChartOf(ByVal graph As CtlGraph) As Chart
        Return CType(graph.Controls("Graph1"), GSNetWinChart).Chart
    End Function

    Public Function Names(ByVal chart As Chart) As String()
        Return chart.SeriesDrawingList.Select(Function(d) d.GetSeries().SeriesName).ToArray()
    End Function

    Public Function Values(ByVal chart As Chart, ByVal index As Integer) As Double()
        Dim series As Series = chart.GetSeriesDrawing(index).GetSeries()
        Return Enumerable.Range(0, series.DataPointCount(CType(1, SeriesComponent))).Select(Function(i) CDbl(series.GetValue(CType(1, SeriesComponent), i))).ToArray()
    End Function

    Public Function Labels(ByVal graph As CtlGraph) As String()
        Dim series As Series = graph.AxisLabeled().LabelSeries
        Return Enumerable.Range(0, series.DataPointCount(CType(9, SeriesComponent))).Select(Function(i) series.GetLabel(CType(9, SeriesComponent), i)).ToArray()
    End Function
End Module

''' <summary>
''' A caller's own table: rows of "~"-separated cells, row 0 the headings; an empty cell is not
''' numeric, nor a row with no other cell than its name.
''' </summary>
Friend Class TextTable
    Implements ASCDataTable
    Private ReadOnly mRows As String()

    Public Sub New(ByVal ParamArray rows As String())
        mRows = rows
    End Sub

    Public Function isNumericRow(ByVal row As Integer) As Boolean Implements ASCDataTable.isNumericRow
        Return mRows(row).Split("~"c).Skip(1).Any(Function(c) c <> "")
    End Function

    Public Function isNumericCol(ByVal row As Integer, ByVal col As Integer) As Boolean Implements ASCDataTable.isNumericCol
        Return cell(row, col) <> ""
    End Function

    Public Function cell(ByVal row As Integer, ByVal col As Integer) As String Implements ASCDataTable.cell
        Return mRows(row).Split("~"c)(col - 1)
    End Function

    Public Function columnType(ByVal col As Integer) As Integer Implements ASCDataTable.columnType
        Return 4
    End Function
End Class
