Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim Axis3 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick3 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid5 As New dotnetCHARTING.WinForms.Line
        Dim Line5 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange7 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line7 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced7 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid6 As New dotnetCHARTING.WinForms.Line
        Dim Line6 As New dotnetCHARTING.WinForms.Line
        Dim Axis4 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid7 As New dotnetCHARTING.WinForms.Line
        Dim Line8 As New dotnetCHARTING.WinForms.Line
        Dim ScaleRange8 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line10 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced9 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid8 As New dotnetCHARTING.WinForms.Line
        Dim Line9 As New dotnetCHARTING.WinForms.Line
        Dim Axis As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid2 As New dotnetCHARTING.WinForms.Line
        Dim Line2 As New dotnetCHARTING.WinForms.Line
        Dim ScaleRange9 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line20 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced10 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick2 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid As New dotnetCHARTING.WinForms.Line
        Dim Line As New dotnetCHARTING.WinForms.Line
        Dim Element1 As New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As New dotnetCHARTING.WinForms.SubValue
        Dim Line11 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot1 As New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry1 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background7 As New dotnetCHARTING.WinForms.Background
        Dim Line12 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As New dotnetCHARTING.WinForms.Hotspot
        Dim DefaultElementOutline As New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot3 As New dotnetCHARTING.WinForms.Hotspot
        Dim SmartLabelLine1 As New dotnetCHARTING.WinForms.Line
        Dim Shadow1 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation1 As New dotnetCHARTING.WinForms.Truncation
        Dim Shadow2 As New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot4 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea7 As New dotnetCHARTING.WinForms.ChartArea
        Dim Background8 As New dotnetCHARTING.WinForms.Background
        Dim Element2 As New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As New dotnetCHARTING.WinForms.SubValue
        Dim Line13 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot5 As New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry2 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background9 As New dotnetCHARTING.WinForms.Background
        Dim Line14 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot6 As New dotnetCHARTING.WinForms.Hotspot
        Dim DefaultElementOutline2 As New dotnetCHARTING.WinForms.Line
        Dim InteriorLine1 As New dotnetCHARTING.WinForms.Line
        Dim ChartLabel1 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot7 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow4 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As New dotnetCHARTING.WinForms.Truncation
        Dim Line15 As New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As New dotnetCHARTING.WinForms.Box
        Dim Background10 As New dotnetCHARTING.WinForms.Background
        Dim Background11 As New dotnetCHARTING.WinForms.Background
        Dim ChartLabel2 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow6 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As New dotnetCHARTING.WinForms.Truncation
        Dim Line16 As New dotnetCHARTING.WinForms.Line
        Dim ChartLabel3 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As New dotnetCHARTING.WinForms.Truncation
        Dim Line17 As New dotnetCHARTING.WinForms.Line
        Dim Shadow8 As New dotnetCHARTING.WinForms.Shadow
        Dim Axis5 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick7 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid9 As New dotnetCHARTING.WinForms.Line
        Dim Line18 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced11 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange10 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line22 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced12 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick8 As New dotnetCHARTING.WinForms.AxisTick
        Dim Grid10 As New dotnetCHARTING.WinForms.Line
        Dim Line19 As New dotnetCHARTING.WinForms.Line
        '
        'Chart1
        '
        Grid5.Color = System.Drawing.Color.LightGray
        AxisTick3.GridLine = Grid5
        Line5.Length = 3
        AxisTick3.Line = Line5
        Axis3.DefaultTick = AxisTick3
        Axis3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis3.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Auto
        Axis3.LabelMarker = Nothing
        TimeIntervalAdvanced8.Start = New Date(0)
        TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced8
        Axis3.ScaleRange = ScaleRange7
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line7
        Axis3.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Auto
        TimeIntervalAdvanced7.Start = New Date(0)
        TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced7
        Grid6.Color = System.Drawing.Color.Red
        AxisTick4.GridLine = Grid6
        Line6.Length = 3
        AxisTick4.Line = Line6
        Axis3.ZeroTick = AxisTick4
        Me.Chart1.ChartArea.XAxis = Axis3
        Grid7.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Grid7
        Line8.Length = 3
        AxisTick5.Line = Line8
        Axis4.DefaultTick = AxisTick5
        Axis4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis4.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Auto
        Axis4.LabelMarker = Nothing
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced8
        Axis4.ScaleRange = ScaleRange8
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line10
        Axis4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Auto
        TimeIntervalAdvanced9.Start = New Date(0)
        TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced9
        Grid8.Color = System.Drawing.Color.Red
        AxisTick6.GridLine = Grid8
        Line9.Length = 3
        AxisTick6.Line = Line9
        Axis4.ZeroTick = AxisTick6
        Me.Chart1.ChartArea.YAxis = Axis4
        Me.Chart1.DataGrid = Nothing
        Grid2.Color = System.Drawing.Color.LightGray
        AxisTick.GridLine = Grid2
        Line2.Length = 3
        AxisTick.Line = Line2
        Axis.DefaultTick = AxisTick
        Axis.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Auto
        Axis.LabelMarker = Nothing
        Axis.MinorTimeIntervalAdvanced = TimeIntervalAdvanced8
        Axis.ScaleRange = ScaleRange9
        Axis.SmartScaleBreakLimit = 2
        Axis.TickLabelSeparatorLine = Line20
        Axis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Auto
        TimeIntervalAdvanced10.Start = New Date(0)
        TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis.TimeIntervalAdvanced = TimeIntervalAdvanced10
        Grid.Color = System.Drawing.Color.Red
        AxisTick2.GridLine = Grid
        Line.Length = 3
        AxisTick2.Line = Line
        Axis.ZeroTick = AxisTick2
        Me.Chart1.DefaultAxis = Axis
        Me.Chart1.DefaultCultureName = ""
        SubValue2.Line = Line11
        SubValue2.Name = ""
        Element1.DefaultSubValue = SubValue2
        Element1.Hotspot = Hotspot1
        Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Augment
        LegendEntry1.Background = Background7
        Line12.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line12
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = DefaultElementOutline
        Element1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot3
        SmartLabel1.Line = SmartLabelLine1
        SmartLabel1.Shadow = Shadow1
        SmartLabel1.Truncation = Truncation1
        SmartLabel1.Type = dotnetCHARTING.WinForms.LabelType.Auto
        Element1.SmartLabel = SmartLabel1
        Element1.XAxisTick = Nothing
        Element1.YAxisTick = Nothing
        Me.Chart1.DefaultElement = Element1
        Me.Chart1.DefaultShadow = Shadow2
        Me.Chart1.FunnelNozzleWidthPercentage = 35
        Me.Chart1.Location = New System.Drawing.Point(414, 61)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart1.NoDataLabel.Hotspot = Hotspot4
        Me.Chart1.NoDataLabel.Shadow = Shadow3
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.NoDataLabel.Truncation = Truncation2
        Me.Chart1.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Auto
        Me.Chart1.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart1.Size = New System.Drawing.Size(388, 406)
        Me.Chart1.SmartLabelLine = SmartLabelLine1
        Me.Chart1.SpacingPercentageNested = 4
        Me.Chart1.StartDateOfYear = New Date(0)
        Me.Chart1.TabIndex = 4
        Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\user\Lokale Einstellungen\Temp\"
        Me.Chart1.ToolTipTemplate = ""
        Background8.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Augment
        ChartArea7.Background = Background8
        ChartArea7.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue3.Line = Line13
        SubValue3.Name = ""
        Element2.DefaultSubValue = SubValue3
        Element2.Hotspot = Hotspot5
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Augment
        LegendEntry2.Background = Background9
        Line14.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line14
        LegendEntry2.Hotspot = Hotspot6
        LegendEntry2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element2.LegendEntry = LegendEntry2
        Element2.Outline = DefaultElementOutline2
        Element2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        ChartArea7.DefaultElement = Element2
        InteriorLine1.Color = System.Drawing.Color.LightGray
        ChartArea7.InteriorLine = InteriorLine1
        ChartLabel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        ChartLabel1.GlowColor = System.Drawing.Color.Empty
        ChartLabel1.Hotspot = Hotspot7
        ChartLabel1.Shadow = Shadow4
        ChartLabel1.Truncation = Truncation3
        ChartLabel1.Type = dotnetCHARTING.WinForms.LabelType.Auto
        ChartArea7.Label = ChartLabel1
        ChartArea7.LegendBox = Nothing
        Line15.Color = System.Drawing.Color.Gray
        ChartArea7.Line = Line15
        ChartArea7.Shadow = Shadow5
        ChartArea7.StartDateOfYear = New Date(0)
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Augment
        Box2.Background = Background10
        Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Augment
        Box2.HeaderBackground = Background11
        ChartLabel2.GlowColor = System.Drawing.Color.Empty
        ChartLabel2.Hotspot = Hotspot8
        ChartLabel2.Shadow = Shadow6
        ChartLabel2.Truncation = Truncation4
        ChartLabel2.Type = dotnetCHARTING.WinForms.LabelType.Auto
        Box2.HeaderLabel = ChartLabel2
        Line16.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line16
        ChartLabel3.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        ChartLabel3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        ChartLabel3.GlowColor = System.Drawing.Color.Empty
        ChartLabel3.Hotspot = Hotspot9
        ChartLabel3.Shadow = Shadow7
        ChartLabel3.Truncation = Truncation5
        ChartLabel3.Type = dotnetCHARTING.WinForms.LabelType.Auto
        Box2.Label = ChartLabel3
        Line17.Color = System.Drawing.Color.Gray
        Box2.Line = Line17
        Box2.Position = Nothing
        Box2.Shadow = Shadow8
        Box2.Visible = True
        ChartArea7.TitleBox = Box2
        ChartArea7.XAxis = Axis3
        Grid9.Color = System.Drawing.Color.LightGray
        AxisTick7.GridLine = Grid9
        Line18.Length = 3
        AxisTick7.Line = Line18
        Axis5.DefaultTick = AxisTick7
        Axis5.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis5.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Auto
        Axis5.LabelMarker = Nothing
        TimeIntervalAdvanced11.Start = New Date(0)
        TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.MinorTimeIntervalAdvanced = TimeIntervalAdvanced11
        Axis5.ScaleRange = ScaleRange10
        Axis5.SmartScaleBreakLimit = 2
        Axis5.TickLabelSeparatorLine = Line22
        Axis5.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Auto
        TimeIntervalAdvanced12.Start = New Date(0)
        TimeIntervalAdvanced12.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.TimeIntervalAdvanced = TimeIntervalAdvanced12
        Grid10.Color = System.Drawing.Color.Red
        AxisTick8.GridLine = Grid10
        Line19.Length = 3
        AxisTick8.Line = Line19
        Axis5.ZeroTick = AxisTick8
        ChartArea7.YAxis = Axis5
        Me.Chart1.VolumeArea = ChartArea7
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(204, 492)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(190, 24)
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "Currency Quote Update"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage4.Text = "Export"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.SimpleButton8)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.RichTextBox1)
        Me.GroupControl4.Controls.Add(Me.XtraTabControl2)
        Me.GroupControl4.Controls.Add(Me.RadioGroup1)
        Me.GroupControl4.Location = New System.Drawing.Point(9, 127)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(781, 396)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Export Format"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(15, 255)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(96, 23)
        Me.SimpleButton8.TabIndex = 12
        Me.SimpleButton8.Text = "SimpleButton8"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 324)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(733, 17)
        Me.Label26.TabIndex = 11
        Me.Label26.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label26.Text = "Export Format"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(15, 344)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(749, 40)
        Me.RichTextBox1.TabIndex = 10
        Me.RichTextBox1.Text = ""
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(130, 30)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage5
        Me.XtraTabControl2.Size = New System.Drawing.Size(634, 291)
        Me.XtraTabControl2.TabIndex = 6
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.Label10)
        Me.XtraTabPage5.Controls.Add(Me.Label9)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage5.Controls.Add(Me.Label8)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit2)
        Me.XtraTabPage5.Controls.Add(Me.Label7)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage5.Controls.Add(Me.Label6)
        Me.XtraTabPage5.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage5.Controls.Add(Me.ComboBoxEdit2)
        Me.XtraTabPage5.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(632, 269)
        Me.XtraTabPage5.Text = "Quicken"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(353, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label10.Text = "Export Tags"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(353, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label9.Text = "Export Tags"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit3.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(14, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label8.Text = "Footer Format"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit2.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(14, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 8
        Me.Label7.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label7.Text = "Header Format"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label6.Text = "Export Format"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CheckEdit11)
        Me.PanelControl1.Controls.Add(Me.ButtonEdit2)
        Me.PanelControl1.Controls.Add(Me.CheckEdit5)
        Me.PanelControl1.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl1.TabIndex = 6
        '
        'CheckEdit11
        '
        Me.CheckEdit11.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit11.Size = New System.Drawing.Size(572, 19)
        Me.CheckEdit11.TabIndex = 9
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Properties.ReadOnly = True
        Me.ButtonEdit2.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit2.TabIndex = 7
        '
        'CheckEdit5
        '
        Me.CheckEdit5.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Caption = "Start Program after Export"
        Me.CheckEdit5.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit5.TabIndex = 6
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit2.TabIndex = 4
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit1.TabIndex = 1
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.Label11)
        Me.XtraTabPage6.Controls.Add(Me.Label12)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit4)
        Me.XtraTabPage6.Controls.Add(Me.Label13)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit5)
        Me.XtraTabPage6.Controls.Add(Me.Label14)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit6)
        Me.XtraTabPage6.Controls.Add(Me.Label15)
        Me.XtraTabPage6.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage6.Controls.Add(Me.ComboBoxEdit3)
        Me.XtraTabPage6.Controls.Add(Me.ComboBoxEdit4)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(628, 265)
        Me.XtraTabPage6.Text = "Custom 1"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(353, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label11.Text = "Export Tags"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(353, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 17)
        Me.Label12.TabIndex = 21
        Me.Label12.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label12.Text = "Export Tags"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit4.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(14, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 20
        Me.Label13.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label13.Text = "Footer Format"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit5.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(14, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 17)
        Me.Label14.TabIndex = 19
        Me.Label14.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label14.Text = "Header Format"
        '
        'TextEdit6
        '
        Me.TextEdit6.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit6.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(14, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 17)
        Me.Label15.TabIndex = 18
        Me.Label15.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label15.Text = "Export Format"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CheckEdit12)
        Me.PanelControl2.Controls.Add(Me.ButtonEdit3)
        Me.PanelControl2.Controls.Add(Me.CheckEdit6)
        Me.PanelControl2.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl2.TabIndex = 17
        '
        'CheckEdit12
        '
        Me.CheckEdit12.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit12.Size = New System.Drawing.Size(572, 19)
        Me.CheckEdit12.TabIndex = 9
        '
        'ButtonEdit3
        '
        Me.ButtonEdit3.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit3.Name = "ButtonEdit3"
        Me.ButtonEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit3.Properties.ReadOnly = True
        Me.ButtonEdit3.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit3.TabIndex = 7
        '
        'CheckEdit6
        '
        Me.CheckEdit6.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.Caption = "Start Program after Export"
        Me.CheckEdit6.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit6.TabIndex = 6
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit3.TabIndex = 16
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit4.TabIndex = 13
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.Label16)
        Me.XtraTabPage7.Controls.Add(Me.Label17)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit7)
        Me.XtraTabPage7.Controls.Add(Me.Label18)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit8)
        Me.XtraTabPage7.Controls.Add(Me.Label19)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit9)
        Me.XtraTabPage7.Controls.Add(Me.Label20)
        Me.XtraTabPage7.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage7.Controls.Add(Me.ComboBoxEdit5)
        Me.XtraTabPage7.Controls.Add(Me.ComboBoxEdit6)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(628, 265)
        Me.XtraTabPage7.Text = "Custom 2"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(353, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 17)
        Me.Label16.TabIndex = 22
        Me.Label16.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label16.Text = "Export Tags"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(353, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 17)
        Me.Label17.TabIndex = 21
        Me.Label17.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label17.Text = "Export Tags"
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit7.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(14, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 17)
        Me.Label18.TabIndex = 20
        Me.Label18.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label18.Text = "Footer Format"
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit8.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(14, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 17)
        Me.Label19.TabIndex = 19
        Me.Label19.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label19.Text = "Header Format"
        '
        'TextEdit9
        '
        Me.TextEdit9.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit9.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(14, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 17)
        Me.Label20.TabIndex = 18
        Me.Label20.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label20.Text = "Export Format"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.CheckEdit13)
        Me.PanelControl3.Controls.Add(Me.ButtonEdit5)
        Me.PanelControl3.Controls.Add(Me.CheckEdit8)
        Me.PanelControl3.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl3.TabIndex = 17
        '
        'CheckEdit13
        '
        Me.CheckEdit13.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit13.Size = New System.Drawing.Size(572, 19)
        Me.CheckEdit13.TabIndex = 9
        '
        'ButtonEdit5
        '
        Me.ButtonEdit5.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit5.Name = "ButtonEdit5"
        Me.ButtonEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit5.Properties.ReadOnly = True
        Me.ButtonEdit5.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit5.TabIndex = 7
        '
        'CheckEdit8
        '
        Me.CheckEdit8.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.Caption = "Start Program after Export"
        Me.CheckEdit8.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit8.TabIndex = 6
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit5.TabIndex = 16
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit6.TabIndex = 13
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.Label21)
        Me.XtraTabPage8.Controls.Add(Me.Label22)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit10)
        Me.XtraTabPage8.Controls.Add(Me.Label23)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit11)
        Me.XtraTabPage8.Controls.Add(Me.Label24)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit12)
        Me.XtraTabPage8.Controls.Add(Me.Label25)
        Me.XtraTabPage8.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage8.Controls.Add(Me.ComboBoxEdit7)
        Me.XtraTabPage8.Controls.Add(Me.ComboBoxEdit8)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(628, 265)
        Me.XtraTabPage8.Text = "Custom 3"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(353, 148)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 17)
        Me.Label21.TabIndex = 22
        Me.Label21.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label21.Text = "Export Tags"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(353, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 17)
        Me.Label22.TabIndex = 21
        Me.Label22.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label22.Text = "Export Tags"
        '
        'TextEdit10
        '
        Me.TextEdit10.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit10.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(14, 122)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 17)
        Me.Label23.TabIndex = 20
        Me.Label23.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label23.Text = "Footer Format"
        '
        'TextEdit11
        '
        Me.TextEdit11.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit11.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(14, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 17)
        Me.Label24.TabIndex = 19
        Me.Label24.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label24.Text = "Header Format"
        '
        'TextEdit12
        '
        Me.TextEdit12.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit12.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(14, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 17)
        Me.Label25.TabIndex = 18
        Me.Label25.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label25.Text = "Export Format"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.CheckEdit10)
    End Sub
End Class
