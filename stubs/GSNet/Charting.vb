' Stand-in for the GSNet charting component, which no registry serves. It draws no chart: it holds
' only the members that VPControls uses, keeps what is set, and paints the chart title and one line
' of text per series with its name and values.
Namespace Charting

    Public Class GSNetWinChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Chart As New Chart With {.Owner = Me}
        Public Property AlternateContextMenu As ContextMenu
        Public Property ToolTipEnabled As Boolean

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim textFont As Font = Chart.Legend.TextFormat.Font
            Dim y As Single = 0
            e.Graphics.DrawString(Chart.ChartTitle.Text, textFont, Brushes.Black, 0, y)
            For Each drawing As SeriesDrawing In Chart.SeriesDrawingList
                Dim series As SeriesData.Series = drawing.GetSeries()
                Dim line As String = series.SeriesName & ":"
                For i As Integer = 0 To series.DataPointCount(SeriesData.SeriesComponent.Values) - 1
                    line &= " " & CStr(series.GetValue(SeriesData.SeriesComponent.Values, i))
                Next
                y += textFont.Height
                e.Graphics.DrawString(line, textFont, Brushes.Black, 0, y)
            Next
        End Sub
    End Class

    Public Class Chart
        Friend Owner As Control
        Public Property Background As New Fill
        Public Property ChartTitle As New ChartBox
        Public Property ChartType As Integer
        Public Property CustomDataList As New List(Of CustomData)
        Public Property CustomXLabelList As New List(Of CustomXLabelData)
        Public Property Grid As New Grid
        Public Property Legend As New Legend
        Public Property OleDBConnect As New OleDBConnect
        Public Property SeriesDefaults As New SeriesDefaults
        Public Property SeriesDrawingList As New SeriesDrawingCollection
        Public Property Size As Size
        Public Property GridLeftTitle As String
        Public Property GridBottomTitle As String
        Public Property GridRightTitle As String

        Public Sub SetGridLeftTitle(ByVal text As String)
            GridLeftTitle = text
        End Sub

        Public Sub SetGridBottomTitle(ByVal text As String)
            GridBottomTitle = text
        End Sub

        Public Sub SetGridRightTitle(ByVal text As String)
            GridRightTitle = text
        End Sub

        Public Sub AddSeries(ByVal series As SeriesData.Series)
            SeriesDrawingList.Add(New SeriesDrawing(series))
        End Sub

        Public Sub RemoveAllSeries()
            SeriesDrawingList.Clear()
        End Sub

        Public Function GetSeriesCount() As Integer
            Return SeriesDrawingList.Count
        End Function

        Public Function GetSeriesDrawing(ByVal index As Integer) As SeriesDrawing
            Return SeriesDrawingList.GetSeriesDrawing(index)
        End Function

        Public Sub RecalcLayout()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Public Sub ReconcileDataAndRecalc()
            RecalcLayout()
        End Sub

        Public Sub ReconcileDataAndRecalcForCodeGen()
            RecalcLayout()
        End Sub
    End Class

    Public Class SeriesDrawingCollection
        Inherits List(Of SeriesDrawing)

        Public Function GetSeriesDrawing(ByVal index As Integer) As SeriesDrawing
            Return Me(index)
        End Function
    End Class

    ''' <summary>
    ''' The drawing of one series. One made by New draws an empty series of its own.
    ''' </summary>
    Public Class SeriesDrawing
        Private ReadOnly mSeries As SeriesData.Series
        Public Property MarkerFill As New Fill
        Public Property MarkerLabelProperties As New TextFormat
        Public Property MarkerLine As New LineFormat
        Public Property MarkerType As MarkerType
        Public Property PieExplodePercent As Integer
        Public Property PieUnits As PieUnits
        Public Property SeriesName As String
        Public Property Symbol As New Symbol

        Public Sub New()
            Me.New(New SeriesData.Series)
        End Sub

        Public Sub New(ByVal series As SeriesData.Series)
            mSeries = series
        End Sub

        Public Function GetSeries() As SeriesData.Series
            Return mSeries
        End Function
    End Class

    Public Class ChartBox
        Public Property Anchor As GSAnchorStyles
        Public Property Background As New Fill
        Public Property Location As Point
        Public Property Size As Size
        Public Property Text As String
        Public Property TextFormat As New TextFormat
        Public Property TooltipText As String
    End Class

    Public Class Legend
        Inherits ChartBox
        Public Property AutoTextColor As Boolean
        Public Property Border As New Border
        Public Property BoxSize As Size
        Public Property IsVisible As Boolean = True
    End Class

    Public Class Grid
        Inherits ChartBox
        Public Property Axis3DX As New AxisLinear
        Public Property Axis3DY As New AxisLinear
        Public Property Axis3DZ As New AxisLinear
        Public Property AxisX As AxisLinear = New AxisX
        Public Property AxisXPrime As AxisLinear = New AxisXPrime
        Public Property AxisY As AxisLinear = New AxisY
        Public Property AxisYPrime As AxisLinear = New AxisYPrime
        Public Property AxisAngular As New AxisBase
        Public Property AxisFunnel As New AxisBase
        Public Property AxisPie As New AxisBase
        Public Property AxisRadar As New AxisBase
        Public Property AxisRadial As New AxisBase
        Public Property AxisBackground As New Fill
        Public Property AxisBackgroundEnabled As Boolean
        Public Property Cage As New Cage
        Public Property ClipToBottomMargin As Boolean
        Public Property ClipToLeftMargin As Boolean
        Public Property ClipToRightMargin As Boolean
        Public Property ClipToTopMargin As Boolean
        Public Property MarginAxisLeft As Integer
        Public Property MarginAxisRight As Integer
        Public Property MarginAxisTop As Integer
        Public Property SurfaceChart As New SurfaceChart
    End Class

    Public Class AxisBase
        Public Property AxisMode As AxisMode
        Public Property Color As Color
        Public Property GridLineEndRadius As Integer
        Public Property GridLineStartRadius As Integer
        Public Property GridLineProperties As New LineFormat
        Public Property GridLinesOn As Boolean
        Public Property LabelProperties As New TextFormat
        Public Property LabelSeries As SeriesData.Series
    End Class

    Public Class AxisLinear
        Inherits AxisBase
        Public Property AxisPosition As AxisPositionType
        Public Property AxisScale As AxisScaleType
        Public Property IsGapAligned As Boolean
        Public Property IsPareto As Boolean
        Public Property LabelFormatMask As String
        Public Property MajorTickCount As Integer
        Public Property MajorTickInterval As Double
    End Class

    Public Class AxisX
        Inherits AxisLinear
    End Class

    Public Class AxisXPrime
        Inherits AxisLinear
    End Class

    Public Class AxisY
        Inherits AxisLinear
    End Class

    Public Class AxisYPrime
        Inherits AxisLinear
    End Class

    Public Class Cage
        Public Property Outline As New LineFormat
        Public Property Rotation As New CageRotation
        Public Property WallBack As New Wall
        Public Property WallBottom As New Wall
        Public Property WallFront As New Wall
        Public Property WallLeft As New Wall
        Public Property WallRight As New Wall
        Public Property WallTop As New Wall
        Public Property WallThickness As Integer
    End Class

    Public Class CageRotation
        Public Property XAxisRotation As Single
        Public Property YAxisRotation As Single
        Public Property ZAxisRotation As Single
    End Class

    Public Class Wall
        Public Property ExteriorBackground As New Fill
        Public Property InteriorBackground As New Fill
        Public Property IsVisible As Boolean
    End Class

    Public Class SurfaceChart
        Public Property SideWallsFill As New Fill
    End Class

    Public Class Fill
        Public Property BackgroundType As BackgroundType
        Public Property Color As Color
        Public Property GradientEndColor As Color
        Public Property GradientStartColor As Color
        Public Property GradientStyle As GradientType
        Public Property PatternBackgroundColor As Color
        Public Property PatternForegroundColor As Color
        Public Property Transparency As Byte
    End Class

    Public Class LineFormat
        Public Property Color As Color
        Public Property Thickness As Single
    End Class

    Public Class Border
        Public Property BorderType As BorderType
        Public Property SimpleColor As Color
    End Class

    Public Class TextFormat
        Public Property Font As Font = SystemFonts.DefaultFont
        Public Property FontEmSize As Single
        Public Property FontGdiCharSet As Byte
        Public Property FontGraphicsUnit As GraphicsUnit
        Public Property HorizontalAlignment As StringAlignment
        Public Property TextRenderingMode As Text.TextRenderingHint
        Public Property TextTrimmingMode As StringTrimming
        Public Property VerticalAlignment As StringAlignment
    End Class

    Public Class Symbol
        Public Property Background As New Fill
        Public Property PatternColor As Color
        Public Property Shape As SymbolShape
    End Class

    Public Class SeriesDefaults
        Public Property MarkerColorList As New List(Of Color)
        Public Property MarkerFillType As MarkerFillType
        Public Property MarkerLineThickness As Single
        Public Property MarkerOutlineEnabled As Boolean
        Public Property PaletteType As PaletteType
    End Class

    Public Class OleDBConnect
        Public Property OleDBDataProvider As Object
    End Class

    Public Class CustomData
        Public Property CustomValues As New List(Of CustomDataValue)
    End Class

    Public Class CustomDataValue
        Public Property Value As Double
    End Class

    Public Class CustomXLabelData
        Public Property Text As String
    End Class

    Public Enum ChartType
        Bar3D = 100
    End Enum

    Public Enum GSAnchorStyles
        None = 0
    End Enum

    Public Enum AxisMode
        Auto = 0
    End Enum

    Public Enum AxisScaleType
        Linear = 0
    End Enum

    Public Enum AxisPositionType
        Auto = 0
    End Enum

    Public Enum BackgroundType
        Solid = 0
    End Enum

    Public Enum BorderType
        None = 0
    End Enum

    Public Enum MarkerFillType
        Solid = 0
    End Enum

    Public Enum PaletteType
        Custom = 0
    End Enum

    Public Enum GradientType
        None = 0
    End Enum

    Public Enum MarkerType
        None = 0
    End Enum

    Public Enum SymbolShape
        None = 0
    End Enum

    Public Enum PieUnits
        Values = 0
    End Enum

End Namespace
