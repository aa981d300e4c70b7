' Renders a delimited text table as a chart inside a user control. Callers set the string and
' integer properties first, then set Active to True. That parses ViewData into a DataTable, binds
' it to DataGrid1 and passes the selected block to setGraphDataChart, which builds one series per
' numeric row plus a trailing label series. LoadFormStoreValues then applies the chart type and
' style, attaches the label series to the category axis and formats the value axis. Optional
' flipping, titles and 3D rotation follow, and the graphSeries field and mActive flag are shared
' by these steps and the resize handler.
Option Strict On
Option Explicit On

Imports GraphicsServer.GSNet.Charting
Imports GraphicsServer.GSNet.SeriesData


Public Class CtlGraph

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Private variables contain values of VPGraph User Control Properties
    Private mView As String
    ''' <summary>
    ''' Rows are separated by '^' and cells by '~'; the first row holds the column headings, and the
    ''' segment after the final '^' is never read as a row.
    ''' </summary>
    Private mViewData As String
    ''' <summary>
    ''' Four '|'-separated integers: start row, start column, end row, end column; a negative end
    ''' row means through the last table row.
    ''' </summary>
    Private mSelection As String
    Private mLabelText As String
    ''' <summary>
    ''' Holds GraphTypes values; 0 is replaced by Bar3D at load, and any value not matched in
    ''' ChartType (5 or Bar3D) takes the default bar branch.
    ''' </summary>
    Private mGraphType As Integer
    Private mGraphStyle As Integer
    ''' <summary>
    ''' When 0, the chart is transposed by flipgraph after loading; the default 1 keeps rows as
    ''' series.
    ''' </summary>
    Private mRowOrder As Integer = 1
    ''' <summary>
    ''' Format "flag|index": flag 0 means no sort, 1 ascending, anything else descending; only the
    ''' text before the first '.' in the second field is read as the column index.
    ''' </summary>
    Private mSort As String
    Private mBottomTitle, mLeftTitle, mRightTitle As String
    Private mHidden As String
    Private mRotation, mElevation, mPerspective As String
    ''' <summary>
    ''' True only while the Active setter runs, so Graph1_Resize skips its own RecalcLayout during
    ''' the build.
    ''' </summary>
    Private mActive As Boolean
    ''' <summary>
    ''' Any nonzero value explodes pie slices by 10 percent in ChartPieStyle.
    ''' </summary>
    Private mExtraData As Integer
    'this variable refers to the SeriesOjbects associated with this particular chart
    Private graphSeries() As GraphicsServer.GSNet.SeriesData.Series

    ''' <summary>
    ''' No member has the value 5, so a GraphType of 5 is drawn as the default bar chart.
    ''' </summary>
    Private Enum GraphTypes
        Pie2D = 1
        Pie3d = 2
        Bar2D = 3
        Bar3D = 4
        Line = 6
        Log = 7
    End Enum

    'Public Properties of VPGraph user control
    Public Property View() As String
        Get
            View = mView
        End Get
        Set(ByVal Value As String)
            mView = Value
        End Set
    End Property
    Public Property ViewData() As String
        Get
            ViewData = mViewData
        End Get
        Set(ByVal Value As String)
            mViewData = Value
        End Set
    End Property
    Public Property GraphTitle() As String
        Get
            ' Reads and writes the chart title directly with no backing field, so it works only
            ' once Graph1 exists.
            GraphTitle = Graph1.Chart.ChartTitle.Text
        End Get
        Set(ByVal Value As String)
            Graph1.Chart.ChartTitle.Text = Value
        End Set
    End Property
    Public Property Selection() As String
        Get
            Selection = mSelection
        End Get
        Set(ByVal Value As String)
            mSelection = Value
        End Set
    End Property
    Public Property GraphType() As Integer
        Get
            GraphType = mGraphType
        End Get
        Set(ByVal Value As Integer)
            mGraphType = Value
        End Set
    End Property
    Public Property GraphStyle() As Integer
        Get
            GraphStyle = mGraphStyle
        End Get
        Set(ByVal Value As Integer)
            mGraphStyle = Value
        End Set
    End Property
    Public Property Sort() As String
        Get
            Sort = mSort
        End Get
        Set(ByVal Value As String)
            mSort = Value
        End Set
    End Property
    Public Property RowOrder() As Integer
        Get
            RowOrder = mRowOrder
        End Get
        Set(ByVal Value As Integer)
            mRowOrder = Value
        End Set
    End Property
    Public Property ExtraData() As Integer
        Get
            ExtraData = mExtraData
        End Get
        Set(ByVal Value As Integer)
            mExtraData = Value
        End Set
    End Property
    Public Property LabelText() As String
        Get
            LabelText = mLabelText
        End Get
        Set(ByVal Value As String)
            mLabelText = Value
        End Set
    End Property
    Public Property LeftTitle() As String
        Get
            LeftTitle = mLeftTitle
        End Get
        Set(ByVal Value As String)
            mLeftTitle = Value
        End Set
    End Property
    Public Property RightTitle() As String
        Get
            RightTitle = mRightTitle
        End Get
        Set(ByVal Value As String)
            mRightTitle = Value
        End Set
    End Property
    Public Property BottomTitle() As String
        Get
            BottomTitle = mBottomTitle
        End Get
        Set(ByVal Value As String)
            mBottomTitle = Value
        End Set
    End Property
    Public Property Rotation() As String
        Get
            Rotation = mRotation
        End Get
        Set(ByVal Value As String)
            mRotation = Value
        End Set
    End Property
    Public Property Elevation() As String
        Get
            Elevation = mElevation
        End Get
        Set(ByVal Value As String)
            mElevation = Value
        End Set
    End Property
    Public Property Perspective() As String
        Get
            Perspective = mPerspective
        End Get
        Set(ByVal Value As String)
            mPerspective = Value
        End Set
    End Property
    Public Property Hidden() As String
        Get
            Hidden = mHidden
        End Get
        Set(ByVal Value As String)
            mHidden = Value
        End Set
    End Property

    'method to initialize our user control with Graph Notes values
    Public Property Active() As Boolean
        Get
            ' The getter always returns False, so Active works as a trigger: setting True rebuilds
            ' the chart, and setting False does nothing.
            Active = False
        End Get
        Set(ByVal Value As Boolean)
            If Not Value Then Exit Property
            Dim dTable As New DataTable()
            mActive = True
            ' The Finally block resets mActive even when parsing or charting throws partway
            ' through.
            Try
                Dim iSelection(), sParseArrays(), sDownFlag As String
                Dim aColumn As DataColumn
                Dim iRow, iCol, iSortIndex As Integer

                ' Example: "2|3.0" sets a descending sort on column 3; "0|..." leaves the table
                ' unsorted.
                If mSort <> "" Then
                    iSelection = mSort.Split(CChar("|"))
                    sDownFlag = iSelection(0)
                    If sDownFlag <> "0" Then
                        If sDownFlag = "1" Then
                            sDownFlag = " ASC"
                        Else
                            sDownFlag = " DESC"
                        End If
                        iSelection = iSelection(1).Split(CChar("."))
                        iSortIndex = Integer.Parse(iSelection(0)) 'the original index
                    End If
                End If

                ' sDownFlag stays Nothing when Sort is empty, and VB compares Nothing equal to "",
                ' so the sort block further down is skipped.
                sParseArrays = mViewData.Split(CChar("^"))

                iSelection = sParseArrays(0).Split(CChar("~")) 'get all the column headings and build the table
                For iCol = 1 To iSelection.Length
                    aColumn = New DataColumn(iSelection(iCol - 1))
                    dTable.Columns.Add(aColumn)
                Next

                If sDownFlag <> "" AndAlso sDownFlag <> "0" Then
                    ' The column type must be set before any rows are added, because ADO.NET will
                    ' not change the DataType of a column that holds data; Decimal makes the sort
                    ' numeric rather than textual.
                    dTable.Columns(iSortIndex).DataType = System.Type.GetType("System.Decimal")
                    dTable.DefaultView.Sort = "[" & dTable.Columns(iSortIndex).ColumnName & "]" & sDownFlag
                End If

                'add all the rows
                For iRow = 1 To sParseArrays.Length - 2
                    ' Example: "A~B^1~2^3~4^" splits into four segments, so the loop adds segments
                    ' 1 and 2 as rows and ignores the empty last one.
                    iSelection = sParseArrays(iRow).Split(CChar("~"))
                    dTable.Rows.Add(iSelection)
                Next

                'attach the table object to the datagrid
                DataGrid1.DataSource = dTable

                Dim iRStart, iREnd, iCEnd, iCStart As Integer
                'selection properties
                iSelection = mSelection.Split(CChar("|"))
                ' Short.Parse limits each bound to the 16-bit range, matching the Short parameters
                ' of setGraphDataChart.
                iRStart = Short.Parse(iSelection(0))
                iCStart = Short.Parse(iSelection(1))
                iREnd = Short.Parse(iSelection(2))
                iCEnd = Short.Parse(iSelection(3))
                ' The column bounds are shifted up by one.
                iCStart += 1
                iCEnd += 1
                ' A negative end row is widened to the table's row count.
                If (iREnd < 0) Then iREnd = dTable.Rows.Count

                Dim gridData As New GraphGrid(DataGrid1)

                ' The returned array holds the data series followed by one label series in its
                ' last slot.
                graphSeries = setGraphDataChart(CShort(iRStart), _
                                                CShort(iREnd), CShort(iCStart), _
                                                CShort(iCEnd), gridData, Graph1.Chart)
                'put data now into graph

                LoadFormStoreValues()   'call the load form method to initialize form values, and store objects
                ' Must run after LoadFormStoreValues, because flipgraph reads the label series
                ' through AxisLabeled, which is attached there.
                If mRowOrder = 0 Then flipgraph(-1)
                If Not mLabelText = "" Then
                    ' The last slot is the same label series attached to the axis, so these texts
                    ' overwrite its labels, including the series names flipgraph wrote.
                    Dim lastSeries As GraphicsServer.GSNet.SeriesData.Series = Me.graphSeries(UBound(Me.graphSeries))
                    iSelection = mLabelText.Split(CChar("~"))
                    ' Labels are written from index 0, the first category, like every other label.
                    For jj As Integer = 1 To iSelection.Length
                        lastSeries.SetValue(CType(9, GraphicsServer.GSNet.SeriesData.SeriesComponent), jj - 1, iSelection(jj - 1))
                    Next
                End If


                ' LabelValueAxis may already have set a "(Thousands)" or "(Millions)" left title;
                ' a non-empty LeftTitle replaces it here, and an empty one keeps it.
                If Not mLeftTitle = "" Then Graph1.Chart.SetGridLeftTitle(mLeftTitle)
                Graph1.Chart.SetGridBottomTitle(mBottomTitle)
                If Not mRightTitle = "" Then
                    ' The grid is narrowed by 100 pixels to leave room for the right-hand title.
                    Graph1.Chart.Grid.Size = New Size(Graph1.Chart.Grid.Size.Width - 100, Graph1.Chart.Grid.Size.Height)
                    Graph1.Chart.SetGridRightTitle(mRightTitle)
                End If

                ' Single.Parse uses the current culture, and malformed text throws out of the
                ' setter.
                If Not mRotation = "" Then Graph1.Chart.Grid.Cage.Rotation.YAxisRotation = Single.Parse(mRotation)
                If Not mElevation = "" Then Graph1.Chart.Grid.Cage.Rotation.XAxisRotation = Single.Parse(mElevation)
                If Not mPerspective = "" Then Graph1.Chart.Grid.Cage.Rotation.ZAxisRotation = Single.Parse(mPerspective)

                ' Called directly while mActive is True, so it only adjusts the legend and grid;
                ' the recalculation on the next line does the layout.
                Graph1_Resize(Nothing, Nothing)

                Graph1.Chart.ReconcileDataAndRecalc()
                Graph1.Visible = True
            Finally
                mActive = False
            End Try
        End Set
    End Property

    Private Sub LoadFormStoreValues()

        ' Sets the stored type too, so the GraphType property reports Bar3D afterwards.
        If mGraphType = 0 Then mGraphType = GraphTypes.Bar3D

        'alter chart settings
        ChartType(mGraphType, mGraphStyle)

        'alter data setting
        Dim NO_SERIES As Short = CShort(Graph1.Chart.GetSeriesCount)
        ' GetSeriesCount equals the number of series setGraphDataChart added, which is also the
        ' index of the label slot; with 3 series this reads graphSeries(3).
        Me.AxisLabeled.LabelSeries = Me.graphSeries(NO_SERIES)
        ' Runs after ChartType because both LabelValueAxis and AxisLabeled switch on
        ' Graph1.Chart.ChartType.
        LabelValueAxis()

    End Sub


    ''' <summary>
    ''' Chooses the value axis for the current chart type, which is the axis AxisLabeled does not
    ''' use for the same groups, then sets its label mask from the largest component-1 value across
    ''' all drawn series.
    ''' </summary>
    Private Sub LabelValueAxis()
        'set axis label properties

        'if it is a bar or pie graph, then the value axis is the Y axis
        Dim valueAxis As GraphicsServer.GSNet.Charting.AxisLinear
        ' maxValue starts at 0, so all-negative or all-zero data falls into the first case and
        ' gets five decimal places.
        Dim maxValue As Double
        Select Case Graph1.Chart.ChartType
            Case 10, 30, 50, 60, 80, 120, 160, 200, 260, 290, 350
                valueAxis = Graph1.Chart.Grid.AxisY
            Case 20, 40, 70, 100, 140, 180, 220, 240, 300, 360, 370
                valueAxis = Graph1.Chart.Grid.Axis3DY
            Case 90, 130, 170, 210
                valueAxis = Graph1.Chart.Grid.AxisX
            Case 110, 150, 190, 230, 250
                valueAxis = Graph1.Chart.Grid.Axis3DX
        End Select

        ' Chart types in none of the lists, such as the pie types, leave the axis format
        ' untouched.
        If (valueAxis Is Nothing) Then Exit Sub

        For Each SD As SeriesDrawing In Me.Graph1.Chart.SeriesDrawingList
            Dim seriesData As GraphicsServer.GSNet.SeriesData.Series = SD.GetSeries
            Dim aMax, aMin As Double
            seriesData.FindMinMaxValues(CType(1, SeriesComponent), 0, -1, aMin, aMax)
            If aMax > maxValue Then maxValue = aMax
        Next
        ' Example: a maximum of 0.02 gives "##0.000"; 1500 keeps the existing mask; 2500000 gives
        ' "##0," with a "(Thousands)" title.
        Select Case maxValue
            Case Is < 0.0003
                valueAxis.LabelFormatMask = "##0.00000"
            Case Is < 0.003
                valueAxis.LabelFormatMask = "##0.0000"
            Case Is < 0.03
                valueAxis.LabelFormatMask = "##0.000"
            Case Is < 0.3
                valueAxis.LabelFormatMask = "##0.00"
            Case Is < 3
                valueAxis.LabelFormatMask = "##0.0"
            Case Is < 3000
                Exit Sub
            Case Else
                If maxValue < 3000000 Then
                    valueAxis.LabelFormatMask = "##0,"
                    Graph1.Chart.SetGridLeftTitle("(Thousands)")
                Else
                    valueAxis.LabelFormatMask = "##0,,"
                    Graph1.Chart.SetGridLeftTitle("(Millions)")
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Builds chart series from the grid block rows iRStart..iREnd and columns iCStart..iCEnd, adds
    ''' them to chart, and returns them plus a final label series. Only rows that isNumericRow
    ''' accepts become series, named from column 1. A pie over a single column is transposed into
    ''' one series whose points come from the rows.
    ''' </summary>
    Public Function setGraphDataChart(ByRef iRStart As Short, ByRef iREnd As Short, _
            ByRef iCStart As Short, ByRef iCEnd As Short, _
            ByVal dataTable As ASCDataTable, _
            ByVal chart As GraphicsServer.GSNet.Charting.Chart) _
            As Series()
        Dim iRow, iCol As Short
        Dim pointIndex As Integer
        Dim data As String
        'the common case is that there is only one column and multiple
        'rows. The other case by filter is that we are viewing a graph 
        'that represents a single colun of cross column statistics.
        Dim transposedData As Boolean = (iCEnd = iCStart) And _
                 (Me.mGraphType = GraphTypes.Pie2D Or Me.mGraphType = GraphTypes.Pie3d)
        Dim Series(), newSeries As Series
        Dim seriesCount As Short
        If transposedData Then
            seriesCount = 1
        Else
            seriesCount = CShort(iREnd - iRStart + 1)
        End If

        ' The upper bound seriesCount gives seriesCount + 1 slots, and the extra one is kept for
        ' the label series.
        Series = New GraphicsServer.GSNet.SeriesData.Series(seriesCount) {}
        Dim retVal As Short
        Dim currency_symbol As String = "     "
        ' Asks Windows for the user locale's currency symbol in a five-character buffer; the
        ' returned count includes the terminating null, hence the -1, and 0 means failure, so "$"
        ' is used.
        retVal = CShort(GetLocaleInfo(GetUserDefaultLCID(), 20, currency_symbol, 5))
        If retVal > 0 Then
            currency_symbol = Strings.Left(currency_symbol, retVal - 1)
        Else
            currency_symbol = "$"
        End If
        With dataTable
            Dim seriesIndex As Short = 0
            For iRow = iRStart To iREnd
                If .isNumericRow(iRow) Then
                    ' For a transposed pie only the first numeric row makes a series, and later
                    ' rows append their values after it.
                    If seriesIndex = 0 Or Not transposedData Then
                        Series(seriesIndex) = New GraphicsServer.GSNet.SeriesData.Series()    'a new series object
                        newSeries = Series(seriesIndex)           'assign the object to the graph observer series object array
                        newSeries.SeriesName = .cell(iRow, 1)
                        pointIndex = 0
                    End If
                    ' pointIndex advances even for skipped cells, so each point keeps the position
                    ' of its column relative to iCStart, and non-numeric cells leave gaps.
                    For iCol = iCStart To iCEnd
                        If .isNumericCol(iRow, iCol) Then
                            data = .cell(iRow, iCol)
                            Select Case .columnType(iCol)
                                ' For these column types the currency symbol is stripped, "DR"
                                ' dropped and "CR" replaced by a minus, so "$12.50CR" becomes
                                ' "12.50-".
                                Case ColumnDataTypes.COLUMN_BINARY, ColumnDataTypes.COLUMN_FLOAT, ColumnDataTypes.COLUMN_PACKED

                                    data = Replace(data, currency_symbol, "")
                                    data = Replace(data, "DR", "")
                                    data = Replace(data, "CR", "-")

                            End Select
                            newSeries.SetValue(CType(1, SeriesComponent), pointIndex, data)
                        End If
                        pointIndex += 1
                    Next iCol
                    seriesIndex += 1S
                End If
            Next iRow
            ' Only numeric rows take a slot, so the label slot follows the last series built.
            If seriesIndex < seriesCount Then seriesCount = seriesIndex
            ' Trims the array to the series actually built plus the label slot; for example, 5
            ' selected rows with 3 numeric ones leave slots 0..3.
            ReDim Preserve Series(seriesCount)
            ' Clears any series from an earlier build before the new ones are added.
            chart.RemoveAllSeries()
            For iRow = 0 To CShort(seriesCount - 1)
                chart.AddSeries(Series(iRow))
            Next iRow

            Dim label As New GraphicsServer.GSNet.SeriesData.Series()    'add a new series to keep labels
            pointIndex = 0
            ' Transposed labels are the names of the numeric rows from column 1. Otherwise they are
            ' the column headings from row 0.
            If transposedData Then
                For iRow = iRStart To iREnd
                    If dataTable.isNumericRow(iRow) Then
                        data = dataTable.cell(iRow, 1)
                        label.SetValue(CType(9, SeriesComponent), pointIndex, data)
                        pointIndex += 1
                    End If
                Next
            Else
                For iCol = iCStart To iCEnd
                    data = dataTable.cell(0, iCol)
                    label.SetValue(CType(9, SeriesComponent), pointIndex, data)
                    pointIndex += 1
                Next
            End If
            ' The label goes at index seriesCount, the number of series added, which is the slot
            ' LoadFormStoreValues attaches to the axis.
            Series(seriesCount) = label     'assign the object to the graph object array

            setGraphDataChart = Series
        End With
    End Function

    'function to return the right axis object for labelling
    Public Function AxisLabeled() As GraphicsServer.GSNet.Charting.AxisBase
        ' Returns the category axis for each chart-type group; types not listed fall through, and
        ' the function returns Nothing.
        Select Case Graph1.Chart.ChartType
            Case 10, 30, 50, 60, 80, 120, 160, 200, 260, 290, 350
                Return Graph1.Chart.Grid.AxisX
            Case 20, 40, 70, 100, 140, 180, 220, 240, 300, 360, 370
                Return Graph1.Chart.Grid.Axis3DX
            Case 90, 130, 170, 210
                Return Graph1.Chart.Grid.AxisY
            Case 110, 150, 190, 230, 250
                Return Graph1.Chart.Grid.Axis3DY
            Case 273
                Return Graph1.Chart.Grid.AxisFunnel
            Case 310, 320
                Return Graph1.Chart.Grid.AxisPie
            Case 335
                Return Graph1.Chart.Grid.AxisRadar
            Case 330
                Return Graph1.Chart.Grid.AxisRadial
        End Select
    End Function

    ''' <summary>
    ''' Sizes the legend font from the control height and shows the legend only when the control is
    ''' wide and tall enough per series.
    ''' </summary>
    Private Sub Graph1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Graph1.Resize
        Dim LegendSpace, NO_SERIES, LegendLabelHeight As Integer
        Dim ReRender As Boolean
        NO_SERIES = Graph1.Chart.GetSeriesCount()
        If NO_SERIES > 0 Then
            ' Example: a height of 300 with 3 series gives 20, which is capped to 10 points below;
            ' a height of 60 with 3 series gives 4, which hides the legend.
            LegendLabelHeight = CInt((Graph1.Height / NO_SERIES) / 5)
            If Graph1.Width > 240 And LegendLabelHeight >= 5 Then
                LegendLabelHeight = Math.Min(LegendLabelHeight, 10)
                If LegendLabelHeight <> Graph1.Chart.Legend.TextFormat.Font.SizeInPoints Then
                    Graph1.Chart.Legend.TextFormat.Font = New Font("Arial", LegendLabelHeight)
                    ReRender = True
                End If
                LegendSpace = Graph1.Chart.Legend.Size.Width + 25
            End If
            ' Acts only when the visibility must change; LegendSpace is 0 when hiding, so the grid
            ' then takes the full control width.
            If (Graph1.Width > 240 And LegendLabelHeight >= 5) <> Graph1.Chart.Legend.IsVisible Then
                Graph1.Chart.Legend.IsVisible = (Graph1.Width > 240 And LegendLabelHeight >= 5)
                Graph1.Chart.Grid.Size = New Size(Graph1.Width - LegendSpace, Graph1.Chart.Grid.Size.Height)
                ReRender = True
            End If
            ' Layout is recalculated only outside the Active build, which recalculates once at its
            ' end.
            If ReRender And Not mActive Then
                Graph1.Chart.RecalcLayout()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Transposes the chart: each label becomes a series, and each old series becomes a point.
    ''' Example: 2 series over 3 labels become 3 series of 2 points.
    ''' </summary>
    Public Sub flipgraph(ByRef FLIP_TEXT As Short)
        Dim seriesIndex, labelIndex, N, i As Integer
        Dim LabelSeries, newSeries As GraphicsServer.GSNet.SeriesData.Series
        LabelSeries = AxisLabeled.LabelSeries
        N = LabelSeries.DataPointCount(CType(9, SeriesComponent))
        seriesIndex = Graph1.Chart.SeriesDrawingList.Count - 1
        Dim Series(N) As GraphicsServer.GSNet.SeriesData.Series

        For labelIndex = 0 To N - 1
            newSeries = New GraphicsServer.GSNet.SeriesData.Series
            newSeries.SeriesName = LabelSeries.GetLabel(CType(9, SeriesComponent), labelIndex)
            Series(labelIndex) = newSeries

            ' Point i of the new series is the old series i's value at this label's position.
            For i = 0 To seriesIndex
                'make labels into data points
                newSeries.SetValue( _
                      CType(1, SeriesComponent), i, _
                      Graph1.Chart.GetSeriesDrawing(i).GetSeries.GetValue(CType(1, SeriesComponent), labelIndex))
            Next
        Next
        ' The old label entries are removed and replaced by the old series names, so the axis
        ' labels the new points.
        LabelSeries.RemoveComponent(CType(9, SeriesComponent))
        For i = 0 To seriesIndex
            LabelSeries.SetValue(CType(9, SeriesComponent), i, Graph1.Chart.GetSeriesDrawing(i).GetSeries.SeriesName)
        Next
        ' Old drawings are dropped only after their names and values have been copied.
        Graph1.Chart.SeriesDrawingList.Clear()

        For seriesIndex = 0 To N - 1
            Graph1.Chart.AddSeries(Series(seriesIndex))
        Next

    End Sub

    ''' <summary>
    ''' Maps GraphType to a chart type; the pie branches also configure the first series drawing,
    ''' and the bar branches refine the type by style.
    ''' </summary>
    Private Sub ChartType(ByVal chosenType As Integer, ByVal chosenStyle As Integer)
        Dim ChartOrd As GraphicsServer.GSNet.Charting.ChartType

        Select Case chosenType  ' f type of graph VB_get parameters
            Case GraphTypes.Pie2D
                ChartOrd = CType(310, GraphicsServer.GSNet.Charting.ChartType) 'pie2d
                ChartPieStyle(chosenStyle)
            Case GraphTypes.Pie3d
                ChartOrd = CType(320, GraphicsServer.GSNet.Charting.ChartType) 'pie3d
                ChartPieStyle(chosenStyle)
            Case GraphTypes.Bar2D
                ChartOrd = CType(80, GraphicsServer.GSNet.Charting.ChartType) 'bar2d
                ' ChartOrd is passed ByRef, so ChartBarStyle rewrites it before the assignment at
                ' the end of this method.
                ChartBarStyle(ChartOrd, chosenStyle)
            Case GraphTypes.Line, GraphTypes.Log
                ChartOrd = CType(290, GraphicsServer.GSNet.Charting.ChartType) 'line, log
            Case Else
                ChartOrd = CType(100, GraphicsServer.GSNet.Charting.ChartType) 'bar
                ChartBarStyle(ChartOrd, chosenStyle)
        End Select
        Graph1.Chart.ChartType = ChartOrd
    End Sub

    Private Sub ChartPieStyle(ByVal chosenStyle As Integer)

        ' Needs at least one series on the chart, which the Active setter adds before calling
        ' LoadFormStoreValues.
        Dim currentGraph As GraphicsServer.GSNet.Charting.SeriesDrawing = Graph1.Chart.GetSeriesDrawing(0)
        currentGraph.PieExplodePercent = 0
        currentGraph.PieUnits = CType(0, GraphicsServer.GSNet.Charting.PieUnits)

        'pie chart variables
        If chosenStyle = 4 Then currentGraph.PieUnits = CType(1, GraphicsServer.GSNet.Charting.PieUnits)
        ''ExtraData will contain pie explode value
        If Not mExtraData = 0 Then currentGraph.PieExplodePercent = 10
    End Sub

    ''' <summary>
    ''' Picks a bar type from the style, then shifts it by the offset between the starting type and
    ''' 100. Example: Bar2D starts at 80, giving an offset of 20, so style 4 maps 140 to 120; the
    ''' default 100 has no offset, so 140 stays 140.
    ''' </summary>
    Private Sub ChartBarStyle(ByRef ChartType As GraphicsServer.GSNet.Charting.ChartType, ByVal GraphStyle As Integer)
        Dim baseType As Integer = 100 - CInt(ChartType)
        Select Case GraphStyle
            Case 1, 13, 21 '2D
                'only set default type here (clustered + 2d);
                'allow GraphType and GraphStyle to override it
                ChartType = CType(110, GraphicsServer.GSNet.Charting.ChartType)
            Case 4 'stacked
                ChartType = CType(140, GraphicsServer.GSNet.Charting.ChartType)
            Case 5 'percent stacked
                ChartType = CType(150, GraphicsServer.GSNet.Charting.ChartType)
            Case 8 'left adjacentg
                ChartType = CType(220, GraphicsServer.GSNet.Charting.ChartType)
            Case 9 'right adjacent
                ChartType = CType(230, GraphicsServer.GSNet.Charting.ChartType)
            Case 6 'left stack
                ChartType = CType(240, GraphicsServer.GSNet.Charting.ChartType)
            Case 7 'right stack
                ChartType = CType(250, GraphicsServer.GSNet.Charting.ChartType)
            Case Else 'all 3D
                ChartType = CType(100, GraphicsServer.GSNet.Charting.ChartType)
        End Select
        ' Styles 20 and 21 turn on Pareto ordering on the 3D X axis, and every other style turns
        ' it off.
        If GraphStyle = 20 Or GraphStyle = 21 Then
            Graph1.Chart.Grid.Axis3DX.IsPareto = True
        Else
            Graph1.Chart.Grid.Axis3DX.IsPareto = False
        End If
        ChartType = CType(CInt(ChartType) - baseType, GraphicsServer.GSNet.Charting.ChartType)
    End Sub

End Class
