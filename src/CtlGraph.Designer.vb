Partial Class CtlGraph
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Graph1 As GraphicsServer.GSNet.Charting.GSNetWinChart
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CustomDataValue1 As GraphicsServer.GSNet.Charting.CustomDataValue = New GraphicsServer.GSNet.Charting.CustomDataValue
        Dim CustomDataValue2 As GraphicsServer.GSNet.Charting.CustomDataValue = New GraphicsServer.GSNet.Charting.CustomDataValue
        Dim CustomData2 As GraphicsServer.GSNet.Charting.CustomData = New GraphicsServer.GSNet.Charting.CustomData
        Dim CustomXLabelData1 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData2 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData3 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData4 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData5 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData6 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData7 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData8 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData9 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData10 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData11 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim CustomXLabelData12 As GraphicsServer.GSNet.Charting.CustomXLabelData = New GraphicsServer.GSNet.Charting.CustomXLabelData
        Dim AxisX2 As GraphicsServer.GSNet.Charting.AxisX = New GraphicsServer.GSNet.Charting.AxisX
        Dim AxisXPrime2 As GraphicsServer.GSNet.Charting.AxisXPrime = New GraphicsServer.GSNet.Charting.AxisXPrime
        Dim AxisY2 As GraphicsServer.GSNet.Charting.AxisY = New GraphicsServer.GSNet.Charting.AxisY
        Dim AxisYPrime2 As GraphicsServer.GSNet.Charting.AxisYPrime = New GraphicsServer.GSNet.Charting.AxisYPrime
        Dim SeriesDrawing1 As GraphicsServer.GSNet.Charting.SeriesDrawing = New GraphicsServer.GSNet.Charting.SeriesDrawing
        Me.Graph1 = New GraphicsServer.GSNet.Charting.GSNetWinChart
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Graph1
        '
        Me.Graph1.AlternateContextMenu = Nothing
        Me.Graph1.Chart.Background.Color = System.Drawing.Color.FromArgb(CType(168, Byte), CType(192, Byte), CType(170, Byte))
        Me.Graph1.Chart.Background.GradientEndColor = System.Drawing.Color.FromArgb(CType(99, Byte), CType(146, Byte), CType(85, Byte))
        Me.Graph1.Chart.Background.GradientStartColor = System.Drawing.Color.FromArgb(CType(24, Byte), CType(99, Byte), CType(33, Byte))
        Me.Graph1.Chart.ChartTitle.Anchor = CType(13, GraphicsServer.GSNet.Charting.GSAnchorStyles)
        Me.Graph1.Chart.ChartTitle.Background.Transparency = CType(100, Byte)
        Me.Graph1.Chart.ChartTitle.Location = New System.Drawing.Point(3, 3)
        Me.Graph1.Chart.ChartTitle.Size = New System.Drawing.Size(780, 31)
        Me.Graph1.Chart.ChartTitle.Text = "Chart Title"
        Me.Graph1.Chart.ChartTitle.TextFormat.FontEmSize = 18.59269!
        Me.Graph1.Chart.ChartTitle.TextFormat.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.ChartTitle.TextFormat.FontGraphicsUnit = CType(2, System.Drawing.GraphicsUnit)
        Me.Graph1.Chart.ChartTitle.TextFormat.HorizontalAlignment = CType(1, System.Drawing.StringAlignment)
        Me.Graph1.Chart.ChartTitle.TextFormat.TextRenderingMode = CType(5, System.Drawing.Text.TextRenderingHint)
        Me.Graph1.Chart.ChartTitle.TextFormat.TextTrimmingMode = CType(0, System.Drawing.StringTrimming)
        Me.Graph1.Chart.ChartTitle.TextFormat.VerticalAlignment = CType(1, System.Drawing.StringAlignment)
        Me.Graph1.Chart.ChartTitle.TooltipText = ""
        Me.Graph1.Chart.ChartType = CType(100, GraphicsServer.GSNet.Charting.ChartType)
        CustomDataValue1.Value = 32
        CustomDataValue2.Value = 33
        CustomData2.CustomValues.Add(CustomDataValue1)
        CustomData2.CustomValues.Add(CustomDataValue2)
        Me.Graph1.Chart.CustomDataList.Add(CustomData2)
        CustomXLabelData1.Text = "0"
        CustomXLabelData2.Text = "1"
        CustomXLabelData3.Text = "2"
        CustomXLabelData4.Text = "3"
        CustomXLabelData5.Text = "4"
        CustomXLabelData6.Text = "0"
        CustomXLabelData7.Text = "0"
        CustomXLabelData8.Text = "0"
        CustomXLabelData9.Text = "0"
        CustomXLabelData10.Text = "0"
        CustomXLabelData11.Text = "0"
        CustomXLabelData12.Text = "0"
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData1)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData2)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData3)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData4)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData5)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData6)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData7)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData8)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData9)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData10)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData11)
        Me.Graph1.Chart.CustomXLabelList.Add(CustomXLabelData12)
        Me.Graph1.Chart.Grid.Anchor = CType(15, GraphicsServer.GSNet.Charting.GSAnchorStyles)
        Me.Graph1.Chart.Grid.Axis3DX.AxisMode = CType(0, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.Axis3DX.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Axis3DX.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Axis3DX.GridLinesOn = True
        CType(Me.Graph1.Chart.Grid.Axis3DX, GraphicsServer.GSNet.Charting.AxisLinear).IsGapAligned = True
        Me.Graph1.Chart.Grid.Axis3DX.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.Axis3DX.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.Axis3DX.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        CType(Me.Graph1.Chart.Grid.Axis3DX, GraphicsServer.GSNet.Charting.AxisLinear).MajorTickInterval = 1
        Me.Graph1.Chart.Grid.Axis3DY.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.Axis3DY.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Axis3DY.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Axis3DY.GridLinesOn = True
        Me.Graph1.Chart.Grid.Axis3DY.LabelFormatMask = "#0."
        Me.Graph1.Chart.Grid.Axis3DY.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.Axis3DY.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.Axis3DY.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        CType(Me.Graph1.Chart.Grid.Axis3DY, GraphicsServer.GSNet.Charting.AxisLinear).MajorTickCount = 5
        Me.Graph1.Chart.Grid.Axis3DZ.AxisMode = CType(0, GraphicsServer.GSNet.Charting.AxisMode)
        CType(Me.Graph1.Chart.Grid.Axis3DZ, GraphicsServer.GSNet.Charting.AxisLinear).AxisScale = CType(0, GraphicsServer.GSNet.Charting.AxisScaleType)
        Me.Graph1.Chart.Grid.Axis3DZ.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Axis3DZ.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte))
        Me.Graph1.Chart.Grid.Axis3DZ.GridLinesOn = True
        CType(Me.Graph1.Chart.Grid.Axis3DZ, GraphicsServer.GSNet.Charting.AxisLinear).IsGapAligned = True
        Me.Graph1.Chart.Grid.Axis3DZ.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.Axis3DZ.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.Axis3DZ.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisAngular.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.AxisAngular.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.AxisAngular.GridLineEndRadius = -1
        Me.Graph1.Chart.Grid.AxisAngular.GridLineStartRadius = -1
        Me.Graph1.Chart.Grid.AxisAngular.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.AxisAngular.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.AxisAngular.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisBackground.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        Me.Graph1.Chart.Grid.AxisBackground.GradientEndColor = System.Drawing.Color.FromArgb(CType(239, Byte), CType(221, Byte), CType(187, Byte))
        Me.Graph1.Chart.Grid.AxisBackground.GradientStartColor = System.Drawing.Color.FromArgb(CType(172, Byte), CType(147, Byte), CType(12, Byte))
        Me.Graph1.Chart.Grid.AxisBackgroundEnabled = True
        Me.Graph1.Chart.Grid.AxisFunnel.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.AxisFunnel.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.AxisFunnel.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.AxisFunnel.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisPie.AxisMode = CType(0, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.AxisPie.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.AxisPie.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.AxisPie.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.AxisPie.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisRadar.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.AxisRadar.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.AxisRadar.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.AxisRadar.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.AxisRadar.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisRadial.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        Me.Graph1.Chart.Grid.AxisRadial.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.AxisRadial.LabelProperties.FontEmSize = 10.0!
        Me.Graph1.Chart.Grid.AxisRadial.LabelProperties.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Grid.AxisRadial.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        AxisX2.AxisMode = CType(0, GraphicsServer.GSNet.Charting.AxisMode)
        AxisX2.AxisPosition = CType(0, GraphicsServer.GSNet.Charting.AxisPositionType)
        AxisX2.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisX2.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisX2.GridLinesOn = True
        AxisX2.LabelProperties.FontEmSize = 10.0!
        AxisX2.LabelProperties.FontGdiCharSet = CType(1, Byte)
        AxisX2.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        AxisX2.MajorTickInterval = 1
        Me.Graph1.Chart.Grid.AxisX = AxisX2
        AxisXPrime2.AxisMode = CType(0, GraphicsServer.GSNet.Charting.AxisMode)
        AxisXPrime2.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisXPrime2.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte))
        AxisXPrime2.IsGapAligned = True
        AxisXPrime2.LabelProperties.FontEmSize = 10.0!
        AxisXPrime2.LabelProperties.FontGdiCharSet = CType(1, Byte)
        AxisXPrime2.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisXPrime = AxisXPrime2
        AxisY2.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        AxisY2.AxisPosition = CType(0, GraphicsServer.GSNet.Charting.AxisPositionType)
        AxisY2.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisY2.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisY2.GridLinesOn = True
        AxisY2.LabelFormatMask = "#0."
        AxisY2.LabelProperties.FontEmSize = 10.0!
        AxisY2.LabelProperties.FontGdiCharSet = CType(1, Byte)
        AxisY2.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        AxisY2.MajorTickCount = 5
        Me.Graph1.Chart.Grid.AxisY = AxisY2
        AxisYPrime2.AxisMode = CType(2, GraphicsServer.GSNet.Charting.AxisMode)
        AxisYPrime2.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisYPrime2.GridLineProperties.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        AxisYPrime2.LabelProperties.FontEmSize = 10.0!
        AxisYPrime2.LabelProperties.FontGdiCharSet = CType(1, Byte)
        AxisYPrime2.LabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        Me.Graph1.Chart.Grid.AxisYPrime = AxisYPrime2
        Me.Graph1.Chart.Grid.Background.Transparency = CType(100, Byte)
        Me.Graph1.Chart.Grid.Cage.Outline.Color = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Grid.Cage.WallBack.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallBack.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallBack.InteriorBackground.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        Me.Graph1.Chart.Grid.Cage.WallBack.InteriorBackground.GradientEndColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(194, Byte), CType(94, Byte))
        Me.Graph1.Chart.Grid.Cage.WallBack.InteriorBackground.GradientStartColor = System.Drawing.Color.FromArgb(CType(116, Byte), CType(101, Byte), CType(11, Byte))
        Me.Graph1.Chart.Grid.Cage.WallBack.IsVisible = True
        Me.Graph1.Chart.Grid.Cage.WallBottom.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallBottom.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallBottom.InteriorBackground.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        Me.Graph1.Chart.Grid.Cage.WallBottom.InteriorBackground.GradientEndColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(194, Byte), CType(94, Byte))
        Me.Graph1.Chart.Grid.Cage.WallBottom.InteriorBackground.GradientStartColor = System.Drawing.Color.FromArgb(CType(116, Byte), CType(101, Byte), CType(11, Byte))
        Me.Graph1.Chart.Grid.Cage.WallBottom.IsVisible = True
        Me.Graph1.Chart.Grid.Cage.WallFront.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallFront.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallFront.IsVisible = False
        Me.Graph1.Chart.Grid.Cage.WallLeft.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallLeft.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallLeft.InteriorBackground.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        Me.Graph1.Chart.Grid.Cage.WallLeft.InteriorBackground.GradientEndColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(194, Byte), CType(94, Byte))
        Me.Graph1.Chart.Grid.Cage.WallLeft.InteriorBackground.GradientStartColor = System.Drawing.Color.FromArgb(CType(116, Byte), CType(101, Byte), CType(11, Byte))
        Me.Graph1.Chart.Grid.Cage.WallLeft.IsVisible = True
        Me.Graph1.Chart.Grid.Cage.WallRight.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallRight.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallRight.IsVisible = False
        Me.Graph1.Chart.Grid.Cage.WallThickness = 8
        Me.Graph1.Chart.Grid.Cage.WallTop.ExteriorBackground.Color = System.Drawing.Color.LightGray
        Me.Graph1.Chart.Grid.Cage.WallTop.ExteriorBackground.Transparency = CType(65, Byte)
        Me.Graph1.Chart.Grid.Cage.WallTop.IsVisible = False
        Me.Graph1.Chart.Grid.ClipToBottomMargin = False
        Me.Graph1.Chart.Grid.ClipToLeftMargin = False
        Me.Graph1.Chart.Grid.ClipToRightMargin = False
        Me.Graph1.Chart.Grid.ClipToTopMargin = False
        Me.Graph1.Chart.Grid.Location = New System.Drawing.Point(0, 30)
        Me.Graph1.Chart.Grid.MarginAxisLeft = 20
        Me.Graph1.Chart.Grid.MarginAxisRight = 10
        Me.Graph1.Chart.Grid.MarginAxisTop = 10
        Me.Graph1.Chart.Grid.Size = New System.Drawing.Size(763, 342)
        Me.Graph1.Chart.Grid.SurfaceChart.SideWallsFill.Color = System.Drawing.Color.PaleGoldenrod
        Me.Graph1.Chart.Grid.TooltipText = ""
        Me.Graph1.Chart.Legend.Anchor = CType(11, GraphicsServer.GSNet.Charting.GSAnchorStyles)
        Me.Graph1.Chart.Legend.AutoTextColor = False
        Me.Graph1.Chart.Legend.Background.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        Me.Graph1.Chart.Legend.Background.GradientEndColor = System.Drawing.Color.FromArgb(CType(239, Byte), CType(221, Byte), CType(187, Byte))
        Me.Graph1.Chart.Legend.Background.GradientStartColor = System.Drawing.Color.FromArgb(CType(172, Byte), CType(147, Byte), CType(12, Byte))
        Me.Graph1.Chart.Legend.Border.BorderType = CType(1, GraphicsServer.GSNet.Charting.BorderType)
        Me.Graph1.Chart.Legend.Border.SimpleColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(80, Byte), CType(34, Byte))
        Me.Graph1.Chart.Legend.BoxSize = New System.Drawing.Size(8, 10)
        Me.Graph1.Chart.Legend.Location = New System.Drawing.Point(786, 1)
        Me.Graph1.Chart.Legend.Size = New System.Drawing.Size(116, 374)
        Me.Graph1.Chart.Legend.TextFormat.FontEmSize = 9.75!
        Me.Graph1.Chart.Legend.TextFormat.FontGdiCharSet = CType(1, Byte)
        Me.Graph1.Chart.Legend.TextFormat.HorizontalAlignment = CType(1, System.Drawing.StringAlignment)
        Me.Graph1.Chart.Legend.TextFormat.TextRenderingMode = CType(5, System.Drawing.Text.TextRenderingHint)
        Me.Graph1.Chart.Legend.TextFormat.TextTrimmingMode = CType(3, System.Drawing.StringTrimming)
        Me.Graph1.Chart.Legend.TextFormat.VerticalAlignment = CType(1, System.Drawing.StringAlignment)
        Me.Graph1.Chart.Legend.TooltipText = ""
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(102, Byte), CType(157, Byte), CType(38, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(255, Byte), CType(204, Byte), CType(0, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(153, Byte), CType(153, Byte), CType(153, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(0, Byte), CType(38, Byte), CType(71, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(102, Byte), CType(153, Byte), CType(153, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(71, Byte), CType(33, Byte), CType(0, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(0, Byte), CType(102, Byte), CType(102, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(93, Byte), CType(38, Byte), CType(157, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(0, Byte), CType(153, Byte), CType(255, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(0, Byte), CType(50, Byte), CType(230, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerColorList.Add(System.Drawing.Color.FromArgb(CType(102, Byte), CType(102, Byte), CType(102, Byte)))
        Me.Graph1.Chart.SeriesDefaults.MarkerFillType = CType(1, GraphicsServer.GSNet.Charting.MarkerFillType)
        Me.Graph1.Chart.SeriesDefaults.MarkerLineThickness = 2.0!
        Me.Graph1.Chart.SeriesDefaults.MarkerOutlineEnabled = False
        Me.Graph1.Chart.SeriesDefaults.PaletteType = CType(175, GraphicsServer.GSNet.Charting.PaletteType)
        SeriesDrawing1.MarkerFill.BackgroundType = CType(1, GraphicsServer.GSNet.Charting.BackgroundType)
        SeriesDrawing1.MarkerFill.Color = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerFill.GradientEndColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(153, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerFill.GradientStartColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(71, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerFill.GradientStyle = CType(7, GraphicsServer.GSNet.Charting.GradientType)
        SeriesDrawing1.MarkerFill.PatternBackgroundColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerFill.PatternForegroundColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(51, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerLabelProperties.FontEmSize = 10.0!
        SeriesDrawing1.MarkerLabelProperties.FontGdiCharSet = CType(1, Byte)
        SeriesDrawing1.MarkerLabelProperties.TextTrimmingMode = System.Drawing.StringTrimming.None
        SeriesDrawing1.MarkerLine.Color = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.MarkerLine.Thickness = 2.0!
        SeriesDrawing1.MarkerType = CType(1, GraphicsServer.GSNet.Charting.MarkerType)
        SeriesDrawing1.SeriesName = "Series 1"
        SeriesDrawing1.Symbol.Background.Color = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.Background.GradientEndColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(153, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.Background.GradientStartColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(71, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.Background.PatternBackgroundColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.Background.PatternForegroundColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(51, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.PatternColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(102, Byte), CType(0, Byte))
        SeriesDrawing1.Symbol.Shape = CType(1, GraphicsServer.GSNet.Charting.SymbolShape)
        Me.Graph1.Chart.SeriesDrawingList.Add(SeriesDrawing1)
        Me.Graph1.Chart.Size = New System.Drawing.Size(904, 376)
        Me.Graph1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Graph1.Location = New System.Drawing.Point(0, 0)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.Size = New System.Drawing.Size(904, 376)
        Me.Graph1.TabIndex = 3
        Me.Graph1.ToolTipEnabled = True
        Me.Graph1.Chart.SeriesDrawingList.GetSeriesDrawing(0).GetSeries().BindComponent(CType(1, GraphicsServer.GSNet.SeriesData.SeriesComponent), Me.Graph1.Chart.OleDBConnect.OleDBDataProvider, "@userData")
        Me.Graph1.Chart.ReconcileDataAndRecalcForCodeGen()
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(160, 128)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(130, 240)
        Me.DataGrid1.TabIndex = 4
        Me.DataGrid1.Visible = False
        '
        'CtlGraph
        '
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Graph1)
        Me.Name = "CtlGraph"
        Me.Size = New System.Drawing.Size(904, 376)
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
