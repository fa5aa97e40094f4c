Partial Class report
    Inherits DevExpress.XtraEditors.XtraForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit Hilfe des Windows Form-Designers möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(report))
        Dim Background1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background2 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line2 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line3 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line4 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot3 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox1 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background3 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry2 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line5 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label2 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow2 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry3 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line6 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label3 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line7 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line8 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line9 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line10 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line11 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line12 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line13 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line14 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced2 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick2 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line15 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line16 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis2 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick3 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line17 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line18 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced3 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced4 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis4 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange4 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Background14 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element4 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue4 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line43 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot19 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry6 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background15 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line44 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot20 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line45 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line46 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label9 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot21 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow17 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation11 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox2 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background16 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry7 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background17 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line47 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot22 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label10 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot23 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow18 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation12 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background18 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry8 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background19 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line48 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot24 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label11 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot25 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow19 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation13 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line49 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line50 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow20 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line51 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow21 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box3 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background20 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background21 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label12 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot26 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow22 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation14 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line52 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label13 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot27 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow23 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation15 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line53 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow24 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis5 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick9 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line54 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line55 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced7 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange5 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line56 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick10 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line57 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line58 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis6 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick11 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line59 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line60 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim ScaleRange6 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line61 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced9 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick12 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line62 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line63 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis7 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick13 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line64 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line65 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim ScaleRange7 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line66 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced10 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick14 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line67 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line68 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element5 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue5 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line69 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot28 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry9 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background22 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line70 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot29 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line71 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel2 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot30 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line72 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow25 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation16 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow26 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot31 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow27 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation17 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea2 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background23 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element6 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue6 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line73 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot32 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry10 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background24 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line74 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot33 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line75 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line76 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label14 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot34 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow28 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation18 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line77 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow29 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box4 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background25 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background26 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label15 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot35 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow30 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation19 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line78 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label16 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot36 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow31 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation20 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line79 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow32 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis8 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick15 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line80 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line81 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced11 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange8 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line82 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced12 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick16 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line83 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line84 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroup2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem2 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem7 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem8 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem9 = New DevExpress.XtraNavBar.NavBarItem
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.TransGridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDepot = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTransID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colISIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTransDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colShares = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTotal = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurrencyRate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Chart2 = New dotnetCHARTING.WinForms.Chart
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.PrintControl1 = New DevExpress.XtraPrinting.Control.PrintControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Prog = New DevExpress.XtraEditors.ProgressBarControl
        Me.PrintBarManager1 = New DevExpress.XtraPrinting.Preview.PrintBarManager
        Me.PreviewBar1 = New DevExpress.XtraPrinting.Preview.PreviewBar
        Me.PrintPreviewBarItem8 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem15 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.ZoomBarEditItem1 = New DevExpress.XtraPrinting.Preview.ZoomBarEditItem
        Me.PrintPreviewRepositoryItemComboBox1 = New DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
        Me.PrintPreviewBarItem16 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem17 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem18 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem19 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem20 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem21 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem26 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PreviewBar2 = New DevExpress.XtraPrinting.Preview.PreviewBar
        Me.PrintPreviewStaticItem1 = New DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.ProgressBarEditItem1 = New DevExpress.XtraPrinting.Preview.ProgressBarEditItem
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.PrintPreviewBarItem1 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.PrintPreviewStaticItem2 = New DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.PrintPreviewBarItem2 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem3 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem4 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem5 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem6 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem7 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem9 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem10 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem11 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem12 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem13 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem14 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem22 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem23 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem24 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem25 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewSubItem1 = New DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
        Me.PrintPreviewSubItem2 = New DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
        Me.PrintPreviewSubItem4 = New DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
        Me.PrintPreviewBarItem27 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.PrintPreviewBarItem28 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
        Me.PrintPreviewSubItem3 = New DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
        Me.PrintPreviewBarCheckItem1 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem2 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem3 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem4 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem5 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem6 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem7 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem8 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem9 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem10 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem11 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem12 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem13 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem14 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem15 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem16 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        Me.PrintPreviewBarCheckItem17 = New DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.TransGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Prog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintPreviewRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11})
        Me.DataTable1.TableName = "Transact"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "Depot"
        Me.DataColumn1.DefaultValue = "0"
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.ColumnName = "TransID"
        Me.DataColumn2.DataType = GetType(Long)
        Me.DataColumn2.DefaultValue = CType(0, Long)
        '
        'DataColumn3
        '
        Me.DataColumn3.AllowDBNull = False
        Me.DataColumn3.ColumnName = "ID"
        Me.DataColumn3.DefaultValue = "0"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "TransDate"
        Me.DataColumn4.DataType = GetType(Date)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Type"
        Me.DataColumn5.DataType = GetType(Short)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Shares"
        Me.DataColumn6.DataType = GetType(Decimal)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Price"
        Me.DataColumn7.DataType = GetType(Decimal)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Fee"
        Me.DataColumn8.DataType = GetType(Decimal)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Total"
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.Expression = "IIF(Fee is null,IIF(Type=3,-Price,Shares*Price),IIF(Type=3,-Price,Shares*Price+" & _
            "Fee))"
        Me.DataColumn9.ReadOnly = True
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "CurrencyRate"
        Me.DataColumn10.DataType = GetType(Decimal)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ISIN"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroup1
        Me.NavBarControl1.ContentButtonHint = Nothing
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup1, Me.NavBarGroup2})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavBarItem1, Me.NavBarItem2, Me.NavBarItem3, Me.NavBarItem4, Me.NavBarItem5, Me.NavBarItem6, Me.NavBarItem7, Me.NavBarItem8, Me.NavBarItem9})
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.NavBarControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 146
        Me.NavBarControl1.Size = New System.Drawing.Size(218, 236)
        Me.NavBarControl1.TabIndex = 0
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "Report"
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem1), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem5)})
        Me.NavBarGroup1.Name = "NavBarGroup1"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "Depot Bericht"
        Me.NavBarItem1.Name = "NavBarItem1"
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "Transaktionen"
        Me.NavBarItem5.Name = "NavBarItem5"
        '
        'NavBarGroup2
        '
        Me.NavBarGroup2.Caption = "Charts"
        Me.NavBarGroup2.Expanded = True
        Me.NavBarGroup2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem2), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem3), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem4), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem6), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem7), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem8), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem9)})
        Me.NavBarGroup2.Name = "NavBarGroup2"
        '
        'NavBarItem2
        '
        Me.NavBarItem2.Caption = "Wertentwicklung"
        Me.NavBarItem2.Name = "NavBarItem2"
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Caption = "Wert & Investition"
        Me.NavBarItem3.Name = "NavBarItem3"
        '
        'NavBarItem4
        '
        Me.NavBarItem4.Caption = "Gewinne"
        Me.NavBarItem4.Name = "NavBarItem4"
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Caption = "Kategorie Typ"
        Me.NavBarItem6.Name = "NavBarItem6"
        '
        'NavBarItem7
        '
        Me.NavBarItem7.Caption = "Kategorie Region"
        Me.NavBarItem7.Name = "NavBarItem7"
        '
        'NavBarItem8
        '
        Me.NavBarItem8.Caption = "Kategorie Branche"
        Me.NavBarItem8.Name = "NavBarItem8"
        '
        'NavBarItem9
        '
        Me.NavBarItem9.Caption = "Kategorie Frei"
        Me.NavBarItem9.Name = "NavBarItem9"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 26)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavBarControl1)
        Me.SplitContainerControl1.Panel1.Text = "SplitContainerControl1_Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainerControl1.Panel2.Text = "SplitContainerControl1_Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(742, 380)
        Me.SplitContainerControl1.SplitterPosition = 218
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(518, 380)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.TransGridControl)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(516, 378)
        Me.XtraTabPage1.Text = "Transactions"
        '
        'TransGridControl
        '
        Me.TransGridControl.DataMember = "Transact"
        Me.TransGridControl.DataSource = Me.DataSet1
        Me.TransGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TransGridControl.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.TransGridControl.Location = New System.Drawing.Point(0, 32)
        Me.TransGridControl.MainView = Me.GridView3
        Me.TransGridControl.Margin = New System.Windows.Forms.Padding(2)
        Me.TransGridControl.Name = "TransGridControl"
        Me.TransGridControl.Size = New System.Drawing.Size(516, 346)
        Me.TransGridControl.TabIndex = 1
        Me.TransGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepot, Me.colTransID, Me.colISIN, Me.colID, Me.colTransDate, Me.colType, Me.colShares, Me.colPrice, Me.colFee, Me.colTotal, Me.colCurrencyRate})
        Me.GridView3.GridControl = Me.TransGridControl
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        '
        'colDepot
        '
        Me.colDepot.Caption = "Depot"
        Me.colDepot.FieldName = "Depot"
        Me.colDepot.Name = "colDepot"
        Me.colDepot.Visible = True
        Me.colDepot.VisibleIndex = 0
        '
        'colTransID
        '
        Me.colTransID.Caption = "TransID"
        Me.colTransID.FieldName = "TransID"
        Me.colTransID.Name = "colTransID"
        Me.colTransID.OptionsColumn.ReadOnly = True
        '
        'colISIN
        '
        Me.colISIN.Caption = "ISIN"
        Me.colISIN.FieldName = "ISIN"
        Me.colISIN.Name = "colISIN"
        Me.colISIN.Visible = True
        Me.colISIN.VisibleIndex = 2
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 1
        '
        'colTransDate
        '
        Me.colTransDate.Caption = "TransDate"
        Me.colTransDate.FieldName = "TransDate"
        Me.colTransDate.Name = "colTransDate"
        Me.colTransDate.Visible = True
        Me.colTransDate.VisibleIndex = 3
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.FieldName = "Type"
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 4
        '
        'colShares
        '
        Me.colShares.Caption = "Shares"
        Me.colShares.FieldName = "Shares"
        Me.colShares.Name = "colShares"
        Me.colShares.Visible = True
        Me.colShares.VisibleIndex = 5
        '
        'colPrice
        '
        Me.colPrice.Caption = "Price"
        Me.colPrice.FieldName = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Visible = True
        Me.colPrice.VisibleIndex = 6
        '
        'colFee
        '
        Me.colFee.Caption = "Fee"
        Me.colFee.FieldName = "Fee"
        Me.colFee.Name = "colFee"
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 7
        '
        'colTotal
        '
        Me.colTotal.Caption = "Total"
        Me.colTotal.FieldName = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.OptionsColumn.ReadOnly = True
        Me.colTotal.Visible = True
        Me.colTotal.VisibleIndex = 8
        '
        'colCurrencyRate
        '
        Me.colCurrencyRate.Caption = "CurrencyRate"
        Me.colCurrencyRate.FieldName = "CurrencyRate"
        Me.colCurrencyRate.Name = "colCurrencyRate"
        Me.colCurrencyRate.Visible = True
        Me.colCurrencyRate.VisibleIndex = 9
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SimpleButton13)
        Me.PanelControl1.Controls.Add(Me.SimpleButton12)
        Me.PanelControl1.Controls.Add(Me.SimpleButton11)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.DateEdit2)
        Me.PanelControl1.Controls.Add(Me.DateEdit1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(516, 32)
        Me.PanelControl1.TabIndex = 2
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton13.Image = CType(resources.GetObject("SimpleButton13.Image"), System.Drawing.Image)
        Me.SimpleButton13.Location = New System.Drawing.Point(441, 3)
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(24, 26)
        Me.SimpleButton13.TabIndex = 15
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton12.Image = CType(resources.GetObject("SimpleButton12.Image"), System.Drawing.Image)
        Me.SimpleButton12.Location = New System.Drawing.Point(465, 3)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(24, 26)
        Me.SimpleButton12.TabIndex = 16
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton11.Image = CType(resources.GetObject("SimpleButton11.Image"), System.Drawing.Image)
        Me.SimpleButton11.Location = New System.Drawing.Point(489, 3)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(24, 26)
        Me.SimpleButton11.TabIndex = 17
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Location = New System.Drawing.Point(205, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "To"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(31, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "From"
        '
        'DateEdit2
        '
        Me.DateEdit2.EditValue = Nothing
        Me.DateEdit2.Location = New System.Drawing.Point(221, 6)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit2.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit2.TabIndex = 1
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(55, 6)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit1.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit1.TabIndex = 0
        Me.DateEdit1.Tag = ""
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Chart2)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(513, 374)
        Me.XtraTabPage2.Text = "Wertentwicklung"
        '
        'Chart2
        '
        Me.Chart2.Application = ""
        Me.Chart2.ApplicationDNC = ""
        Me.Chart2.Background.Color = System.Drawing.Color.White
        Me.Chart2.Background.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Background1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background1.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Me.Chart2.ChartArea.Background = Background1
        Me.Chart2.ChartArea.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Line1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue1.Line = Line1
        SubValue1.Name = ""
        Element1.DefaultSubValue = SubValue1
        Element1.Hotspot = Hotspot1
        Background2.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry1.Background = Background2
        Line2.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line2
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = Line3
        Element1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element1.XAxisTick = Nothing
        Element1.YAxisTick = Nothing
        Me.Chart2.ChartArea.DefaultElement = Element1
        Line4.Color = System.Drawing.Color.LightGray
        Me.Chart2.ChartArea.InteriorLine = Line4
        Label1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label1.GlowColor = System.Drawing.Color.Empty
        Label1.Hotspot = Hotspot3
        Label1.Shadow = Shadow1
        Label1.Truncation = Truncation1
        Label1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart2.ChartArea.Label = Label1
        Background3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background3.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.Background = Background3
        LegendBox1.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Background4.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry2.Background = Background4
        Line5.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line5
        LegendEntry2.Hotspot = Hotspot4
        Label2.GlowColor = System.Drawing.Color.Empty
        Label2.Hotspot = Hotspot5
        Label2.Shadow = Shadow2
        Label2.Truncation = Truncation2
        Label2.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry2.LabelStyle = Label2
        LegendEntry2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry3.Background = Background6
        Line6.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line6
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry3.SortOrder = -1
        LegendEntry3.Value = "Value"
        LegendEntry3.Visible = False
        LegendBox1.HeaderEntry = LegendEntry3
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot7
        Label3.Shadow = Shadow3
        Label3.Truncation = Truncation3
        Label3.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox1.HeaderLabel = Label3
        Line7.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox1.InteriorLine = Line7
        LegendBox1.LabelStyle = Label2
        Line8.Color = System.Drawing.Color.Gray
        LegendBox1.Line = Line8
        LegendBox1.Padding = 4
        LegendBox1.Position = CType(0, dotnetCHARTING.WinForms.LegendBoxPosition)
        LegendBox1.Shadow = Shadow4
        LegendBox1.Visible = True
        Me.Chart2.ChartArea.LegendBox = LegendBox1
        Line9.Color = System.Drawing.Color.Gray
        Me.Chart2.ChartArea.Line = Line9
        Me.Chart2.ChartArea.Shadow = Shadow5
        Me.Chart2.ChartArea.StartDateOfYear = New Date(CType(0, Long))
        Background7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background7.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box1.Background = Background7
        Background8.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box1.HeaderBackground = Background8
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot8
        Label4.Shadow = Shadow6
        Label4.Truncation = Truncation4
        Label4.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box1.HeaderLabel = Label4
        Line10.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box1.InteriorLine = Line10
        Label5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot9
        Label5.Shadow = Shadow7
        Label5.Truncation = Truncation5
        Label5.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box1.Label = Label5
        Line11.Color = System.Drawing.Color.Gray
        Box1.Line = Line11
        Box1.Position = Nothing
        Box1.Shadow = Shadow8
        Box1.Visible = True
        Me.Chart2.ChartArea.TitleBox = Box1
        Line12.Color = System.Drawing.Color.LightGray
        AxisTick1.GridLine = Line12
        Line13.Length = 3
        AxisTick1.Line = Line13
        Axis1.DefaultTick = AxisTick1
        Axis1.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis1.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis1.LabelMarker = Nothing
        TimeIntervalAdvanced1.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis1.ScaleRange = ScaleRange1
        Axis1.SmartScaleBreakLimit = 2
        Axis1.TickLabelSeparatorLine = Line14
        Axis1.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced2.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced2.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.TimeIntervalAdvanced = TimeIntervalAdvanced2
        Line15.Color = System.Drawing.Color.Red
        AxisTick2.GridLine = Line15
        Line16.Length = 3
        AxisTick2.Line = Line16
        Axis1.ZeroTick = AxisTick2
        Me.Chart2.ChartArea.XAxis = Axis1
        Line17.Color = System.Drawing.Color.LightGray
        AxisTick3.GridLine = Line17
        Line18.Length = 3
        AxisTick3.Line = Line18
        Axis2.DefaultTick = AxisTick3
        Axis2.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis2.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis2.LabelMarker = Nothing
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line19
        Axis2.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced3.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced3.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.TimeIntervalAdvanced = TimeIntervalAdvanced3
        Line20.Color = System.Drawing.Color.Red
        AxisTick4.GridLine = Line20
        Line21.Length = 3
        AxisTick4.Line = Line21
        Axis2.ZeroTick = AxisTick4
        Me.Chart2.ChartArea.YAxis = Axis2
        Me.Chart2.DataGrid = Nothing
        Line22.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Line22
        Line23.Length = 3
        AxisTick5.Line = Line23
        Axis3.DefaultTick = AxisTick5
        Axis3.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis3.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis3.LabelMarker = Nothing
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line24
        Axis3.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced4.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced4.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced4
        Line25.Color = System.Drawing.Color.Red
        AxisTick6.GridLine = Line25
        Line26.Length = 3
        AxisTick6.Line = Line26
        Axis3.ZeroTick = AxisTick6
        Me.Chart2.DefaultAxis = Axis3
        Me.Chart2.DefaultCultureName = ""
        SubValue2.Line = Line27
        SubValue2.Name = ""
        Element2.DefaultSubValue = SubValue2
        Element2.Hotspot = Hotspot10
        Background9.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry4.Background = Background9
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element2.LegendEntry = LegendEntry4
        Element2.Outline = Line29
        Element2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot12
        SmartLabel1.Line = Line30
        SmartLabel1.Shadow = Shadow9
        SmartLabel1.Truncation = Truncation6
        SmartLabel1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Element2.SmartLabel = SmartLabel1
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        Me.Chart2.DefaultElement = Element2
        Me.Chart2.DefaultShadow = Shadow10
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart2.FunnelNozzleWidthPercentage = 35
        Me.Chart2.Location = New System.Drawing.Point(0, 32)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart2.NoDataLabel.Hotspot = Hotspot13
        Me.Chart2.NoDataLabel.Shadow = Shadow11
        Me.Chart2.NoDataLabel.Text = "No Data"
        Me.Chart2.NoDataLabel.Truncation = Truncation7
        Me.Chart2.NoDataLabel.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Dim Color1 As System.Drawing.Color() = New System.Drawing.Color(55) {}
        Color1(0) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(1) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color1(2) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer))
        Color1(3) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(4) = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer))
        Color1(5) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(6) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer))
        Color1(7) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(8) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(9) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(10) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(11) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(12) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(13) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(14) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(15) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(16) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(17) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(18) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer))
        Color1(19) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer))
        Color1(20) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(21) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Color1(22) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(23) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer))
        Color1(24) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(25) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer))
        Color1(26) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(27) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(28) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(29) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(30) = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer))
        Color1(31) = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer))
        Color1(32) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color1(33) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer))
        Color1(34) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(35) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(36) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(37) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color1(38) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Color1(39) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer))
        Color1(40) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(41) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(42) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(43) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(44) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(45) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(46) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(47) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color1(48) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(49) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(50) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(51) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer))
        Color1(52) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(53) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color1(54) = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer))
        Color1(55) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.Chart2.Palette = Color1
        Me.Chart2.Size = New System.Drawing.Size(513, 342)
        Me.Chart2.SmartLabelLine = Line30
        Me.Chart2.SpacingPercentageNested = 4
        Me.Chart2.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart2.TabIndex = 4
        Me.Chart2.TempDirectory = "C:\Dokumente und Einstellungen\demo\Lokale Einstellungen\Temp\"
        Me.Chart2.ToolTipTemplate = ""
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background10.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        ChartArea1.Background = Background10
        ChartArea1.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        SubValue3.Line = Line31
        SubValue3.Name = ""
        Element3.DefaultSubValue = SubValue3
        Element3.Hotspot = Hotspot14
        Background11.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry5.Background = Background11
        Line32.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line32
        LegendEntry5.Hotspot = Hotspot15
        LegendEntry5.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line33
        Element3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element3.XAxisTick = Nothing
        Element3.YAxisTick = Nothing
        ChartArea1.DefaultElement = Element3
        Line34.Color = System.Drawing.Color.LightGray
        ChartArea1.InteriorLine = Line34
        Label6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label6.GlowColor = System.Drawing.Color.Empty
        Label6.Hotspot = Hotspot16
        Label6.Shadow = Shadow12
        Label6.Truncation = Truncation8
        Label6.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea1.Label = Label6
        ChartArea1.LegendBox = Nothing
        Line35.Color = System.Drawing.Color.Gray
        ChartArea1.Line = Line35
        ChartArea1.Shadow = Shadow13
        ChartArea1.StartDateOfYear = New Date(CType(0, Long))
        Background12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background12.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box2.Background = Background12
        Background13.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box2.HeaderBackground = Background13
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot17
        Label7.Shadow = Shadow14
        Label7.Truncation = Truncation9
        Label7.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box2.HeaderLabel = Label7
        Line36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line36
        Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot18
        Label8.Shadow = Shadow15
        Label8.Truncation = Truncation10
        Label8.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box2.Label = Label8
        Line37.Color = System.Drawing.Color.Gray
        Box2.Line = Line37
        Box2.Position = Nothing
        Box2.Shadow = Shadow16
        Box2.Visible = True
        ChartArea1.TitleBox = Box2
        ChartArea1.XAxis = Axis1
        Line38.Color = System.Drawing.Color.LightGray
        AxisTick7.GridLine = Line38
        Line39.Length = 3
        AxisTick7.Line = Line39
        Axis4.DefaultTick = AxisTick7
        Axis4.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis4.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis4.LabelMarker = Nothing
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis4.ScaleRange = ScaleRange4
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line40
        Axis4.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced6
        Line41.Color = System.Drawing.Color.Red
        AxisTick8.GridLine = Line41
        Line42.Length = 3
        AxisTick8.Line = Line42
        Axis4.ZeroTick = AxisTick8
        ChartArea1.YAxis = Axis4
        Me.Chart2.VolumeArea = ChartArea1
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.ButtonEdit1)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.SimpleButton1)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(513, 32)
        Me.PanelControl2.TabIndex = 3
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(375, 6)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.ButtonEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(3, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ButtonEdit1.Properties.Mask.EditMask = "n0"
        Me.ButtonEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit1.Size = New System.Drawing.Size(57, 20)
        Me.ButtonEdit1.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(317, 17)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Stützstellen"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton1.ImageIndex = 3
        Me.SimpleButton1.ImageList = Me.ImageCollection1
        Me.SimpleButton1.Location = New System.Drawing.Point(436, 2)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 28)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "Export"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(3, "image.png")
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(136, 18)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Portfolio"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(177, 6)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit1.TabIndex = 2
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit2.Margin = New System.Windows.Forms.Padding(20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit2.TabIndex = 1
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.PrintControl1)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(513, 374)
        Me.XtraTabPage3.Text = "XtraTabPage3"
        '
        'PrintControl1
        '
        Me.PrintControl1.BackColor = System.Drawing.Color.Empty
        Me.PrintControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintControl1.ForeColor = System.Drawing.Color.Empty
        Me.PrintControl1.IsMetric = True
        Me.PrintControl1.Location = New System.Drawing.Point(0, 32)
        Me.PrintControl1.Name = "PrintControl1"
        Me.PrintControl1.Size = New System.Drawing.Size(513, 342)
        Me.PrintControl1.TabIndex = 5
        Me.PrintControl1.TooltipFont = New System.Drawing.Font("Tahoma", 8.25!)
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit3)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(513, 32)
        Me.PanelControl3.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(27, 18)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = "Portfolio"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(68, 6)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit3.TabIndex = 2
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.Chart1)
        Me.XtraTabPage4.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(513, 374)
        Me.XtraTabPage4.Text = "XtraTabPage4"
        '
        'Chart1
        '
        Me.Chart1.Application = ""
        Me.Chart1.ApplicationDNC = ""
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.Background.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Background14.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background14.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Me.Chart1.ChartArea.Background = Background14
        Me.Chart1.ChartArea.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Line43.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue4.Line = Line43
        SubValue4.Name = ""
        Element4.DefaultSubValue = SubValue4
        Element4.Hotspot = Hotspot19
        Background15.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry6.Background = Background15
        Line44.Color = System.Drawing.Color.Empty
        LegendEntry6.DividerLine = Line44
        LegendEntry6.Hotspot = Hotspot20
        LegendEntry6.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element4.LegendEntry = LegendEntry6
        Element4.Outline = Line45
        Element4.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element4.XAxisTick = Nothing
        Element4.YAxisTick = Nothing
        Me.Chart1.ChartArea.DefaultElement = Element4
        Line46.Color = System.Drawing.Color.LightGray
        Me.Chart1.ChartArea.InteriorLine = Line46
        Label9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label9.GlowColor = System.Drawing.Color.Empty
        Label9.Hotspot = Hotspot21
        Label9.Shadow = Shadow17
        Label9.Truncation = Truncation11
        Label9.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart1.ChartArea.Label = Label9
        Background16.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background16.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox2.Background = Background16
        LegendBox2.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Background17.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry7.Background = Background17
        Line47.Color = System.Drawing.Color.Empty
        LegendEntry7.DividerLine = Line47
        LegendEntry7.Hotspot = Hotspot22
        Label10.GlowColor = System.Drawing.Color.Empty
        Label10.Hotspot = Hotspot23
        Label10.Shadow = Shadow18
        Label10.Truncation = Truncation12
        Label10.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry7.LabelStyle = Label10
        LegendEntry7.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox2.DefaultEntry = LegendEntry7
        Background18.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox2.HeaderBackground = Background18
        Background19.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry8.Background = Background19
        Line48.Color = System.Drawing.Color.Gray
        LegendEntry8.DividerLine = Line48
        LegendEntry8.Hotspot = Hotspot24
        LegendEntry8.Name = "Name"
        LegendEntry8.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry8.SortOrder = -1
        LegendEntry8.Value = "Value"
        LegendEntry8.Visible = False
        LegendBox2.HeaderEntry = LegendEntry8
        Label11.GlowColor = System.Drawing.Color.Empty
        Label11.Hotspot = Hotspot25
        Label11.Shadow = Shadow19
        Label11.Truncation = Truncation13
        Label11.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox2.HeaderLabel = Label11
        Line49.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox2.InteriorLine = Line49
        LegendBox2.LabelStyle = Label10
        Line50.Color = System.Drawing.Color.Gray
        LegendBox2.Line = Line50
        LegendBox2.Padding = 4
        LegendBox2.Position = CType(0, dotnetCHARTING.WinForms.LegendBoxPosition)
        LegendBox2.Shadow = Shadow20
        LegendBox2.Visible = True
        Me.Chart1.ChartArea.LegendBox = LegendBox2
        Line51.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.Line = Line51
        Me.Chart1.ChartArea.Shadow = Shadow21
        Me.Chart1.ChartArea.StartDateOfYear = New Date(CType(0, Long))
        Background20.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background20.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box3.Background = Background20
        Background21.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box3.HeaderBackground = Background21
        Label12.GlowColor = System.Drawing.Color.Empty
        Label12.Hotspot = Hotspot26
        Label12.Shadow = Shadow22
        Label12.Truncation = Truncation14
        Label12.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box3.HeaderLabel = Label12
        Line52.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box3.InteriorLine = Line52
        Label13.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label13.GlowColor = System.Drawing.Color.Empty
        Label13.Hotspot = Hotspot27
        Label13.Shadow = Shadow23
        Label13.Truncation = Truncation15
        Label13.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box3.Label = Label13
        Line53.Color = System.Drawing.Color.Gray
        Box3.Line = Line53
        Box3.Position = Nothing
        Box3.Shadow = Shadow24
        Box3.Visible = True
        Me.Chart1.ChartArea.TitleBox = Box3
        Line54.Color = System.Drawing.Color.LightGray
        AxisTick9.GridLine = Line54
        Line55.Length = 3
        AxisTick9.Line = Line55
        Axis5.DefaultTick = AxisTick9
        Axis5.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis5.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis5.LabelMarker = Nothing
        TimeIntervalAdvanced7.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
        Axis5.ScaleRange = ScaleRange5
        Axis5.SmartScaleBreakLimit = 2
        Axis5.TickLabelSeparatorLine = Line56
        Axis5.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.TimeIntervalAdvanced = TimeIntervalAdvanced8
        Line57.Color = System.Drawing.Color.Red
        AxisTick10.GridLine = Line57
        Line58.Length = 3
        AxisTick10.Line = Line58
        Axis5.ZeroTick = AxisTick10
        Me.Chart1.ChartArea.XAxis = Axis5
        Line59.Color = System.Drawing.Color.LightGray
        AxisTick11.GridLine = Line59
        Line60.Length = 3
        AxisTick11.Line = Line60
        Axis6.DefaultTick = AxisTick11
        Axis6.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis6.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis6.LabelMarker = Nothing
        Axis6.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
        Axis6.ScaleRange = ScaleRange6
        Axis6.SmartScaleBreakLimit = 2
        Axis6.TickLabelSeparatorLine = Line61
        Axis6.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced9.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis6.TimeIntervalAdvanced = TimeIntervalAdvanced9
        Line62.Color = System.Drawing.Color.Red
        AxisTick12.GridLine = Line62
        Line63.Length = 3
        AxisTick12.Line = Line63
        Axis6.ZeroTick = AxisTick12
        Me.Chart1.ChartArea.YAxis = Axis6
        Me.Chart1.DataGrid = Nothing
        Line64.Color = System.Drawing.Color.LightGray
        AxisTick13.GridLine = Line64
        Line65.Length = 3
        AxisTick13.Line = Line65
        Axis7.DefaultTick = AxisTick13
        Axis7.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis7.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis7.LabelMarker = Nothing
        Axis7.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
        Axis7.ScaleRange = ScaleRange7
        Axis7.SmartScaleBreakLimit = 2
        Axis7.TickLabelSeparatorLine = Line66
        Axis7.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced10.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis7.TimeIntervalAdvanced = TimeIntervalAdvanced10
        Line67.Color = System.Drawing.Color.Red
        AxisTick14.GridLine = Line67
        Line68.Length = 3
        AxisTick14.Line = Line68
        Axis7.ZeroTick = AxisTick14
        Me.Chart1.DefaultAxis = Axis7
        Me.Chart1.DefaultCultureName = ""
        SubValue5.Line = Line69
        SubValue5.Name = ""
        Element5.DefaultSubValue = SubValue5
        Element5.Hotspot = Hotspot28
        Background22.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry9.Background = Background22
        Line70.Color = System.Drawing.Color.Empty
        LegendEntry9.DividerLine = Line70
        LegendEntry9.Hotspot = Hotspot29
        LegendEntry9.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element5.LegendEntry = LegendEntry9
        Element5.Outline = Line71
        Element5.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        SmartLabel2.Color = System.Drawing.Color.Empty
        SmartLabel2.GlowColor = System.Drawing.Color.Empty
        SmartLabel2.Hotspot = Hotspot30
        SmartLabel2.Line = Line72
        SmartLabel2.Shadow = Shadow25
        SmartLabel2.Truncation = Truncation16
        SmartLabel2.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Element5.SmartLabel = SmartLabel2
        Element5.XAxisTick = Nothing
        Element5.YAxisTick = Nothing
        Me.Chart1.DefaultElement = Element5
        Me.Chart1.DefaultShadow = Shadow26
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.FunnelNozzleWidthPercentage = 35
        Me.Chart1.Location = New System.Drawing.Point(0, 32)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart1.NoDataLabel.Hotspot = Hotspot31
        Me.Chart1.NoDataLabel.Shadow = Shadow27
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.NoDataLabel.Truncation = Truncation17
        Me.Chart1.NoDataLabel.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Dim Color2 As System.Drawing.Color() = New System.Drawing.Color(55) {}
        Color2(0) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(1) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color2(2) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer))
        Color2(3) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(4) = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer))
        Color2(5) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(6) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer))
        Color2(7) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(8) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(9) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(10) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(11) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(12) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(13) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(14) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(15) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(16) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(17) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(18) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer))
        Color2(19) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer))
        Color2(20) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(21) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Color2(22) = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(23) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer))
        Color2(24) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(25) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer))
        Color2(26) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(27) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(28) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(29) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(30) = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer))
        Color2(31) = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer))
        Color2(32) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color2(33) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer))
        Color2(34) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(35) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(36) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(37) = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer))
        Color2(38) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Color2(39) = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer))
        Color2(40) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(41) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(42) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(43) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(44) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(45) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(46) = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(47) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Color2(48) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(49) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(50) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(51) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer))
        Color2(52) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(53) = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Color2(54) = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer))
        Color2(55) = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.Chart1.Palette = Color2
        Me.Chart1.Size = New System.Drawing.Size(513, 342)
        Me.Chart1.SmartLabelLine = Line72
        Me.Chart1.SpacingPercentageNested = 4
        Me.Chart1.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart1.TabIndex = 6
        Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\demo\Lokale Einstellungen\Temp\"
        Me.Chart1.ToolTipTemplate = ""
        Background23.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background23.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        ChartArea2.Background = Background23
        ChartArea2.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        SubValue6.Line = Line73
        SubValue6.Name = ""
        Element6.DefaultSubValue = SubValue6
        Element6.Hotspot = Hotspot32
        Background24.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry10.Background = Background24
        Line74.Color = System.Drawing.Color.Empty
        LegendEntry10.DividerLine = Line74
        LegendEntry10.Hotspot = Hotspot33
        LegendEntry10.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element6.LegendEntry = LegendEntry10
        Element6.Outline = Line75
        Element6.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element6.XAxisTick = Nothing
        Element6.YAxisTick = Nothing
        ChartArea2.DefaultElement = Element6
        Line76.Color = System.Drawing.Color.LightGray
        ChartArea2.InteriorLine = Line76
        Label14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label14.GlowColor = System.Drawing.Color.Empty
        Label14.Hotspot = Hotspot34
        Label14.Shadow = Shadow28
        Label14.Truncation = Truncation18
        Label14.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea2.Label = Label14
        ChartArea2.LegendBox = Nothing
        Line77.Color = System.Drawing.Color.Gray
        ChartArea2.Line = Line77
        ChartArea2.Shadow = Shadow29
        ChartArea2.StartDateOfYear = New Date(CType(0, Long))
        Background25.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background25.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box4.Background = Background25
        Background26.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box4.HeaderBackground = Background26
        Label15.GlowColor = System.Drawing.Color.Empty
        Label15.Hotspot = Hotspot35
        Label15.Shadow = Shadow30
        Label15.Truncation = Truncation19
        Label15.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box4.HeaderLabel = Label15
        Line78.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box4.InteriorLine = Line78
        Label16.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label16.GlowColor = System.Drawing.Color.Empty
        Label16.Hotspot = Hotspot36
        Label16.Shadow = Shadow31
        Label16.Truncation = Truncation20
        Label16.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box4.Label = Label16
        Line79.Color = System.Drawing.Color.Gray
        Box4.Line = Line79
        Box4.Position = Nothing
        Box4.Shadow = Shadow32
        Box4.Visible = True
        ChartArea2.TitleBox = Box4
        ChartArea2.XAxis = Axis5
        Line80.Color = System.Drawing.Color.LightGray
        AxisTick15.GridLine = Line80
        Line81.Length = 3
        AxisTick15.Line = Line81
        Axis8.DefaultTick = AxisTick15
        Axis8.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis8.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis8.LabelMarker = Nothing
        TimeIntervalAdvanced11.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis8.MinorTimeIntervalAdvanced = TimeIntervalAdvanced11
        Axis8.ScaleRange = ScaleRange8
        Axis8.SmartScaleBreakLimit = 2
        Axis8.TickLabelSeparatorLine = Line82
        Axis8.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced12.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced12.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis8.TimeIntervalAdvanced = TimeIntervalAdvanced12
        Line83.Color = System.Drawing.Color.Red
        AxisTick16.GridLine = Line83
        Line84.Length = 3
        AxisTick16.Line = Line84
        Axis8.ZeroTick = AxisTick16
        ChartArea2.YAxis = Axis8
        Me.Chart1.VolumeArea = ChartArea2
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.SimpleButton2)
        Me.PanelControl4.Controls.Add(Me.LabelControl5)
        Me.PanelControl4.Controls.Add(Me.ComboBoxEdit4)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(513, 32)
        Me.PanelControl4.TabIndex = 5
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton2.ImageIndex = 3
        Me.SimpleButton2.ImageList = Me.ImageCollection1
        Me.SimpleButton2.Location = New System.Drawing.Point(436, 2)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 28)
        Me.SimpleButton2.TabIndex = 5
        Me.SimpleButton2.Text = "Export"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(27, 14)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Portfolio"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(68, 6)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit4.TabIndex = 2
        '
        'Prog
        '
        Me.Prog.Location = New System.Drawing.Point(300, 161)
        Me.Prog.Name = "Prog"
        Me.Prog.Size = New System.Drawing.Size(247, 14)
        Me.Prog.TabIndex = 2
        '
        'PrintBarManager1
        '
        Me.PrintBarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.PreviewBar1, Me.PreviewBar2})
        Me.PrintBarManager1.DockControls.Add(Me.barDockControlTop)
        Me.PrintBarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.PrintBarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.PrintBarManager1.DockControls.Add(Me.barDockControlRight)
        Me.PrintBarManager1.Form = Me
        Me.PrintBarManager1.ImageStream = CType(resources.GetObject("PrintBarManager1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.PrintPreviewStaticItem1, Me.BarStaticItem1, Me.ProgressBarEditItem1, Me.PrintPreviewBarItem1, Me.BarButtonItem1, Me.PrintPreviewStaticItem2, Me.PrintPreviewBarItem2, Me.PrintPreviewBarItem3, Me.PrintPreviewBarItem4, Me.PrintPreviewBarItem5, Me.PrintPreviewBarItem6, Me.PrintPreviewBarItem7, Me.PrintPreviewBarItem8, Me.PrintPreviewBarItem9, Me.PrintPreviewBarItem10, Me.PrintPreviewBarItem11, Me.PrintPreviewBarItem12, Me.PrintPreviewBarItem13, Me.PrintPreviewBarItem14, Me.PrintPreviewBarItem15, Me.ZoomBarEditItem1, Me.PrintPreviewBarItem16, Me.PrintPreviewBarItem17, Me.PrintPreviewBarItem18, Me.PrintPreviewBarItem19, Me.PrintPreviewBarItem20, Me.PrintPreviewBarItem21, Me.PrintPreviewBarItem22, Me.PrintPreviewBarItem23, Me.PrintPreviewBarItem24, Me.PrintPreviewBarItem25, Me.PrintPreviewBarItem26, Me.PrintPreviewSubItem1, Me.PrintPreviewSubItem2, Me.PrintPreviewSubItem3, Me.PrintPreviewSubItem4, Me.PrintPreviewBarItem27, Me.PrintPreviewBarItem28, Me.BarToolbarsListItem1, Me.PrintPreviewBarCheckItem1, Me.PrintPreviewBarCheckItem2, Me.PrintPreviewBarCheckItem3, Me.PrintPreviewBarCheckItem4, Me.PrintPreviewBarCheckItem5, Me.PrintPreviewBarCheckItem6, Me.PrintPreviewBarCheckItem7, Me.PrintPreviewBarCheckItem8, Me.PrintPreviewBarCheckItem9, Me.PrintPreviewBarCheckItem10, Me.PrintPreviewBarCheckItem11, Me.PrintPreviewBarCheckItem12, Me.PrintPreviewBarCheckItem13, Me.PrintPreviewBarCheckItem14, Me.PrintPreviewBarCheckItem15, Me.PrintPreviewBarCheckItem16, Me.PrintPreviewBarCheckItem17})
        Me.PrintBarManager1.MaxItemId = 56
        Me.PrintBarManager1.PreviewBar = Me.PreviewBar1
        Me.PrintBarManager1.PrintControl = Me.PrintControl1
        Me.PrintBarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1, Me.PrintPreviewRepositoryItemComboBox1})
        Me.PrintBarManager1.StatusBar = Me.PreviewBar2
        '
        'PreviewBar1
        '
        Me.PreviewBar1.BarName = "Toolbar"
        Me.PreviewBar1.DockCol = 0
        Me.PreviewBar1.DockRow = 0
        Me.PreviewBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.PreviewBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem8, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem15, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomBarEditItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem17, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem19), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem21, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem26, True)})
        Me.PreviewBar1.OptionsBar.AllowQuickCustomization = False
        Me.PreviewBar1.OptionsBar.DisableClose = True
        Me.PreviewBar1.OptionsBar.DisableCustomization = True
        Me.PreviewBar1.OptionsBar.DrawDragBorder = False
        Me.PreviewBar1.OptionsBar.UseWholeRow = True
        Me.PreviewBar1.Text = "Toolbar"
        '
        'PrintPreviewBarItem8
        '
        Me.PrintPreviewBarItem8.Caption = "&Print..."
        Me.PrintPreviewBarItem8.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Print
        Me.PrintPreviewBarItem8.Enabled = False
        Me.PrintPreviewBarItem8.Hint = "Print"
        Me.PrintPreviewBarItem8.Id = 12
        Me.PrintPreviewBarItem8.ImageIndex = 0
        Me.PrintPreviewBarItem8.Name = "PrintPreviewBarItem8"
        '
        'PrintPreviewBarItem15
        '
        Me.PrintPreviewBarItem15.Caption = "Zoom Out"
        Me.PrintPreviewBarItem15.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomOut
        Me.PrintPreviewBarItem15.Enabled = False
        Me.PrintPreviewBarItem15.Hint = "Zoom Out"
        Me.PrintPreviewBarItem15.Id = 19
        Me.PrintPreviewBarItem15.ImageIndex = 5
        Me.PrintPreviewBarItem15.Name = "PrintPreviewBarItem15"
        '
        'ZoomBarEditItem1
        '
        Me.ZoomBarEditItem1.Caption = "Zoom"
        Me.ZoomBarEditItem1.Edit = Me.PrintPreviewRepositoryItemComboBox1
        Me.ZoomBarEditItem1.EditValue = "100%"
        Me.ZoomBarEditItem1.Enabled = False
        Me.ZoomBarEditItem1.Hint = "Zoom"
        Me.ZoomBarEditItem1.Id = 20
        Me.ZoomBarEditItem1.Name = "ZoomBarEditItem1"
        Me.ZoomBarEditItem1.Width = 70
        '
        'PrintPreviewRepositoryItemComboBox1
        '
        Me.PrintPreviewRepositoryItemComboBox1.AutoComplete = False
        Me.PrintPreviewRepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PrintPreviewRepositoryItemComboBox1.DropDownRows = 11
        Me.PrintPreviewRepositoryItemComboBox1.Name = "PrintPreviewRepositoryItemComboBox1"
        '
        'PrintPreviewBarItem16
        '
        Me.PrintPreviewBarItem16.Caption = "Zoom In"
        Me.PrintPreviewBarItem16.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomIn
        Me.PrintPreviewBarItem16.Enabled = False
        Me.PrintPreviewBarItem16.Hint = "Zoom In"
        Me.PrintPreviewBarItem16.Id = 21
        Me.PrintPreviewBarItem16.ImageIndex = 4
        Me.PrintPreviewBarItem16.Name = "PrintPreviewBarItem16"
        '
        'PrintPreviewBarItem17
        '
        Me.PrintPreviewBarItem17.Caption = "First Page"
        Me.PrintPreviewBarItem17.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowFirstPage
        Me.PrintPreviewBarItem17.Enabled = False
        Me.PrintPreviewBarItem17.Hint = "First Page"
        Me.PrintPreviewBarItem17.Id = 22
        Me.PrintPreviewBarItem17.ImageIndex = 7
        Me.PrintPreviewBarItem17.Name = "PrintPreviewBarItem17"
        '
        'PrintPreviewBarItem18
        '
        Me.PrintPreviewBarItem18.Caption = "Previous Page"
        Me.PrintPreviewBarItem18.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowPrevPage
        Me.PrintPreviewBarItem18.Enabled = False
        Me.PrintPreviewBarItem18.Hint = "Previous Page"
        Me.PrintPreviewBarItem18.Id = 23
        Me.PrintPreviewBarItem18.ImageIndex = 8
        Me.PrintPreviewBarItem18.Name = "PrintPreviewBarItem18"
        '
        'PrintPreviewBarItem19
        '
        Me.PrintPreviewBarItem19.Caption = "Next Page"
        Me.PrintPreviewBarItem19.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowNextPage
        Me.PrintPreviewBarItem19.Enabled = False
        Me.PrintPreviewBarItem19.Hint = "Next Page"
        Me.PrintPreviewBarItem19.Id = 24
        Me.PrintPreviewBarItem19.ImageIndex = 9
        Me.PrintPreviewBarItem19.Name = "PrintPreviewBarItem19"
        '
        'PrintPreviewBarItem20
        '
        Me.PrintPreviewBarItem20.Caption = "Last Page"
        Me.PrintPreviewBarItem20.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowLastPage
        Me.PrintPreviewBarItem20.Enabled = False
        Me.PrintPreviewBarItem20.Hint = "Last Page"
        Me.PrintPreviewBarItem20.Id = 25
        Me.PrintPreviewBarItem20.ImageIndex = 10
        Me.PrintPreviewBarItem20.Name = "PrintPreviewBarItem20"
        '
        'PrintPreviewBarItem21
        '
        Me.PrintPreviewBarItem21.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem21.Caption = "Multiple Pages"
        Me.PrintPreviewBarItem21.Command = DevExpress.XtraPrinting.PrintingSystemCommand.MultiplePages
        Me.PrintPreviewBarItem21.Enabled = False
        Me.PrintPreviewBarItem21.Hint = "Multiple Pages"
        Me.PrintPreviewBarItem21.Id = 26
        Me.PrintPreviewBarItem21.ImageIndex = 11
        Me.PrintPreviewBarItem21.Name = "PrintPreviewBarItem21"
        '
        'PrintPreviewBarItem26
        '
        Me.PrintPreviewBarItem26.Caption = "E&xit"
        Me.PrintPreviewBarItem26.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ClosePreview
        Me.PrintPreviewBarItem26.Enabled = False
        Me.PrintPreviewBarItem26.Hint = "Close Preview"
        Me.PrintPreviewBarItem26.Id = 31
        Me.PrintPreviewBarItem26.ImageIndex = 13
        Me.PrintPreviewBarItem26.Name = "PrintPreviewBarItem26"
        '
        'PreviewBar2
        '
        Me.PreviewBar2.BarName = "Status Bar"
        Me.PreviewBar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.PreviewBar2.DockCol = 0
        Me.PreviewBar2.DockRow = 0
        Me.PreviewBar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.PreviewBar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ProgressBarEditItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewStaticItem2, True)})
        Me.PreviewBar2.OptionsBar.AllowQuickCustomization = False
        Me.PreviewBar2.OptionsBar.DrawDragBorder = False
        Me.PreviewBar2.OptionsBar.UseWholeRow = True
        Me.PreviewBar2.Text = "Status Bar"
        Me.PreviewBar2.Visible = False
        '
        'PrintPreviewStaticItem1
        '
        Me.PrintPreviewStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PrintPreviewStaticItem1.Caption = "Nothing"
        Me.PrintPreviewStaticItem1.Id = 0
        Me.PrintPreviewStaticItem1.LeftIndent = 1
        Me.PrintPreviewStaticItem1.Name = "PrintPreviewStaticItem1"
        Me.PrintPreviewStaticItem1.RightIndent = 1
        Me.PrintPreviewStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.PrintPreviewStaticItem1.Type = "PageOfPages"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem1.Id = 1
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime
        '
        'ProgressBarEditItem1
        '
        Me.ProgressBarEditItem1.Edit = Me.RepositoryItemProgressBar1
        Me.ProgressBarEditItem1.EditHeight = 12
        Me.ProgressBarEditItem1.Id = 2
        Me.ProgressBarEditItem1.Name = "ProgressBarEditItem1"
        Me.ProgressBarEditItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.ProgressBarEditItem1.Width = 150
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        '
        'PrintPreviewBarItem1
        '
        Me.PrintPreviewBarItem1.Caption = "Stop"
        Me.PrintPreviewBarItem1.Command = DevExpress.XtraPrinting.PrintingSystemCommand.StopPageBuilding
        Me.PrintPreviewBarItem1.Enabled = False
        Me.PrintPreviewBarItem1.Hint = "Stop"
        Me.PrintPreviewBarItem1.Id = 3
        Me.PrintPreviewBarItem1.Name = "PrintPreviewBarItem1"
        Me.PrintPreviewBarItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.BarButtonItem1.Enabled = False
        Me.BarButtonItem1.Id = 4
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime
        '
        'PrintPreviewStaticItem2
        '
        Me.PrintPreviewStaticItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.PrintPreviewStaticItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PrintPreviewStaticItem2.Caption = "100%"
        Me.PrintPreviewStaticItem2.Id = 5
        Me.PrintPreviewStaticItem2.Name = "PrintPreviewStaticItem2"
        Me.PrintPreviewStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        Me.PrintPreviewStaticItem2.Type = "ZoomFactor"
        Me.PrintPreviewStaticItem2.Width = 40
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(742, 26)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 406)
        Me.barDockControlBottom.Size = New System.Drawing.Size(742, 24)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 26)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 380)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(742, 26)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 380)
        '
        'PrintPreviewBarItem2
        '
        Me.PrintPreviewBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem2.Caption = "Document Map"
        Me.PrintPreviewBarItem2.Command = DevExpress.XtraPrinting.PrintingSystemCommand.DocumentMap
        Me.PrintPreviewBarItem2.Enabled = False
        Me.PrintPreviewBarItem2.Hint = "Document Map"
        Me.PrintPreviewBarItem2.Id = 6
        Me.PrintPreviewBarItem2.ImageIndex = 19
        Me.PrintPreviewBarItem2.Name = "PrintPreviewBarItem2"
        '
        'PrintPreviewBarItem3
        '
        Me.PrintPreviewBarItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem3.Caption = "Parameters"
        Me.PrintPreviewBarItem3.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Parameters
        Me.PrintPreviewBarItem3.Enabled = False
        Me.PrintPreviewBarItem3.Hint = "Parameters"
        Me.PrintPreviewBarItem3.Id = 7
        Me.PrintPreviewBarItem3.ImageIndex = 22
        Me.PrintPreviewBarItem3.Name = "PrintPreviewBarItem3"
        '
        'PrintPreviewBarItem4
        '
        Me.PrintPreviewBarItem4.Caption = "Search"
        Me.PrintPreviewBarItem4.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Find
        Me.PrintPreviewBarItem4.Enabled = False
        Me.PrintPreviewBarItem4.Hint = "Search"
        Me.PrintPreviewBarItem4.Id = 8
        Me.PrintPreviewBarItem4.ImageIndex = 20
        Me.PrintPreviewBarItem4.Name = "PrintPreviewBarItem4"
        '
        'PrintPreviewBarItem5
        '
        Me.PrintPreviewBarItem5.Caption = "Customize"
        Me.PrintPreviewBarItem5.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Customize
        Me.PrintPreviewBarItem5.Enabled = False
        Me.PrintPreviewBarItem5.Hint = "Customize"
        Me.PrintPreviewBarItem5.Id = 9
        Me.PrintPreviewBarItem5.ImageIndex = 14
        Me.PrintPreviewBarItem5.Name = "PrintPreviewBarItem5"
        '
        'PrintPreviewBarItem6
        '
        Me.PrintPreviewBarItem6.Caption = "Open"
        Me.PrintPreviewBarItem6.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Open
        Me.PrintPreviewBarItem6.Enabled = False
        Me.PrintPreviewBarItem6.Hint = "Open a document"
        Me.PrintPreviewBarItem6.Id = 10
        Me.PrintPreviewBarItem6.ImageIndex = 23
        Me.PrintPreviewBarItem6.Name = "PrintPreviewBarItem6"
        '
        'PrintPreviewBarItem7
        '
        Me.PrintPreviewBarItem7.Caption = "Save"
        Me.PrintPreviewBarItem7.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Save
        Me.PrintPreviewBarItem7.Enabled = False
        Me.PrintPreviewBarItem7.Hint = "Save the document"
        Me.PrintPreviewBarItem7.Id = 11
        Me.PrintPreviewBarItem7.ImageIndex = 24
        Me.PrintPreviewBarItem7.Name = "PrintPreviewBarItem7"
        '
        'PrintPreviewBarItem9
        '
        Me.PrintPreviewBarItem9.Caption = "P&rint"
        Me.PrintPreviewBarItem9.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PrintDirect
        Me.PrintPreviewBarItem9.Enabled = False
        Me.PrintPreviewBarItem9.Hint = "Quick Print"
        Me.PrintPreviewBarItem9.Id = 13
        Me.PrintPreviewBarItem9.ImageIndex = 1
        Me.PrintPreviewBarItem9.Name = "PrintPreviewBarItem9"
        '
        'PrintPreviewBarItem10
        '
        Me.PrintPreviewBarItem10.Caption = "Page Set&up..."
        Me.PrintPreviewBarItem10.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageSetup
        Me.PrintPreviewBarItem10.Enabled = False
        Me.PrintPreviewBarItem10.Hint = "Page Setup"
        Me.PrintPreviewBarItem10.Id = 14
        Me.PrintPreviewBarItem10.ImageIndex = 2
        Me.PrintPreviewBarItem10.Name = "PrintPreviewBarItem10"
        '
        'PrintPreviewBarItem11
        '
        Me.PrintPreviewBarItem11.Caption = "Header And Footer"
        Me.PrintPreviewBarItem11.Command = DevExpress.XtraPrinting.PrintingSystemCommand.EditPageHF
        Me.PrintPreviewBarItem11.Enabled = False
        Me.PrintPreviewBarItem11.Hint = "Header And Footer"
        Me.PrintPreviewBarItem11.Id = 15
        Me.PrintPreviewBarItem11.ImageIndex = 15
        Me.PrintPreviewBarItem11.Name = "PrintPreviewBarItem11"
        '
        'PrintPreviewBarItem12
        '
        Me.PrintPreviewBarItem12.ActAsDropDown = True
        Me.PrintPreviewBarItem12.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem12.Caption = "Scale"
        Me.PrintPreviewBarItem12.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Scale
        Me.PrintPreviewBarItem12.Enabled = False
        Me.PrintPreviewBarItem12.Hint = "Scale"
        Me.PrintPreviewBarItem12.Id = 16
        Me.PrintPreviewBarItem12.ImageIndex = 25
        Me.PrintPreviewBarItem12.Name = "PrintPreviewBarItem12"
        '
        'PrintPreviewBarItem13
        '
        Me.PrintPreviewBarItem13.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem13.Caption = "Hand Tool"
        Me.PrintPreviewBarItem13.Command = DevExpress.XtraPrinting.PrintingSystemCommand.HandTool
        Me.PrintPreviewBarItem13.Enabled = False
        Me.PrintPreviewBarItem13.Hint = "Hand Tool"
        Me.PrintPreviewBarItem13.Id = 17
        Me.PrintPreviewBarItem13.ImageIndex = 16
        Me.PrintPreviewBarItem13.Name = "PrintPreviewBarItem13"
        '
        'PrintPreviewBarItem14
        '
        Me.PrintPreviewBarItem14.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem14.Caption = "Magnifier"
        Me.PrintPreviewBarItem14.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Magnifier
        Me.PrintPreviewBarItem14.Enabled = False
        Me.PrintPreviewBarItem14.Hint = "Magnifier"
        Me.PrintPreviewBarItem14.Id = 18
        Me.PrintPreviewBarItem14.ImageIndex = 3
        Me.PrintPreviewBarItem14.Name = "PrintPreviewBarItem14"
        '
        'PrintPreviewBarItem22
        '
        Me.PrintPreviewBarItem22.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem22.Caption = "&Color..."
        Me.PrintPreviewBarItem22.Command = DevExpress.XtraPrinting.PrintingSystemCommand.FillBackground
        Me.PrintPreviewBarItem22.Enabled = False
        Me.PrintPreviewBarItem22.Hint = "Background"
        Me.PrintPreviewBarItem22.Id = 27
        Me.PrintPreviewBarItem22.ImageIndex = 12
        Me.PrintPreviewBarItem22.Name = "PrintPreviewBarItem22"
        '
        'PrintPreviewBarItem23
        '
        Me.PrintPreviewBarItem23.Caption = "&Watermark..."
        Me.PrintPreviewBarItem23.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Watermark
        Me.PrintPreviewBarItem23.Enabled = False
        Me.PrintPreviewBarItem23.Hint = "Watermark"
        Me.PrintPreviewBarItem23.Id = 28
        Me.PrintPreviewBarItem23.ImageIndex = 21
        Me.PrintPreviewBarItem23.Name = "PrintPreviewBarItem23"
        '
        'PrintPreviewBarItem24
        '
        Me.PrintPreviewBarItem24.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem24.Caption = "Export Document..."
        Me.PrintPreviewBarItem24.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile
        Me.PrintPreviewBarItem24.Enabled = False
        Me.PrintPreviewBarItem24.Hint = "Export Document..."
        Me.PrintPreviewBarItem24.Id = 29
        Me.PrintPreviewBarItem24.ImageIndex = 18
        Me.PrintPreviewBarItem24.Name = "PrintPreviewBarItem24"
        '
        'PrintPreviewBarItem25
        '
        Me.PrintPreviewBarItem25.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.PrintPreviewBarItem25.Caption = "Send via E-Mail..."
        Me.PrintPreviewBarItem25.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendFile
        Me.PrintPreviewBarItem25.Enabled = False
        Me.PrintPreviewBarItem25.Hint = "Send via E-Mail..."
        Me.PrintPreviewBarItem25.Id = 30
        Me.PrintPreviewBarItem25.ImageIndex = 17
        Me.PrintPreviewBarItem25.Name = "PrintPreviewBarItem25"
        '
        'PrintPreviewSubItem1
        '
        Me.PrintPreviewSubItem1.Caption = "&File"
        Me.PrintPreviewSubItem1.Command = DevExpress.XtraPrinting.PrintingSystemCommand.File
        Me.PrintPreviewSubItem1.Id = 32
        Me.PrintPreviewSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem24, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem26, True)})
        Me.PrintPreviewSubItem1.Name = "PrintPreviewSubItem1"
        '
        'PrintPreviewSubItem2
        '
        Me.PrintPreviewSubItem2.Caption = "&View"
        Me.PrintPreviewSubItem2.Command = DevExpress.XtraPrinting.PrintingSystemCommand.View
        Me.PrintPreviewSubItem2.Id = 33
        Me.PrintPreviewSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewSubItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToolbarsListItem1, True)})
        Me.PrintPreviewSubItem2.Name = "PrintPreviewSubItem2"
        '
        'PrintPreviewSubItem4
        '
        Me.PrintPreviewSubItem4.Caption = "&Page Layout"
        Me.PrintPreviewSubItem4.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageLayout
        Me.PrintPreviewSubItem4.Id = 35
        Me.PrintPreviewSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem27), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem28)})
        Me.PrintPreviewSubItem4.Name = "PrintPreviewSubItem4"
        '
        'PrintPreviewBarItem27
        '
        Me.PrintPreviewBarItem27.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem27.Caption = "&Facing"
        Me.PrintPreviewBarItem27.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageLayoutFacing
        Me.PrintPreviewBarItem27.Enabled = False
        Me.PrintPreviewBarItem27.GroupIndex = 100
        Me.PrintPreviewBarItem27.Id = 36
        Me.PrintPreviewBarItem27.Name = "PrintPreviewBarItem27"
        '
        'PrintPreviewBarItem28
        '
        Me.PrintPreviewBarItem28.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.PrintPreviewBarItem28.Caption = "&Continuous"
        Me.PrintPreviewBarItem28.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageLayoutContinuous
        Me.PrintPreviewBarItem28.Down = True
        Me.PrintPreviewBarItem28.Enabled = False
        Me.PrintPreviewBarItem28.GroupIndex = 100
        Me.PrintPreviewBarItem28.Id = 37
        Me.PrintPreviewBarItem28.Name = "PrintPreviewBarItem28"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Caption = "Bars"
        Me.BarToolbarsListItem1.Id = 38
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'PrintPreviewSubItem3
        '
        Me.PrintPreviewSubItem3.Caption = "&Background"
        Me.PrintPreviewSubItem3.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Background
        Me.PrintPreviewSubItem3.Id = 34
        Me.PrintPreviewSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewBarItem23)})
        Me.PrintPreviewSubItem3.Name = "PrintPreviewSubItem3"
        '
        'PrintPreviewBarCheckItem1
        '
        Me.PrintPreviewBarCheckItem1.Caption = "PDF File"
        Me.PrintPreviewBarCheckItem1.Checked = True
        Me.PrintPreviewBarCheckItem1.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf
        Me.PrintPreviewBarCheckItem1.Enabled = False
        Me.PrintPreviewBarCheckItem1.GroupIndex = 2
        Me.PrintPreviewBarCheckItem1.Hint = "PDF File"
        Me.PrintPreviewBarCheckItem1.Id = 39
        Me.PrintPreviewBarCheckItem1.Name = "PrintPreviewBarCheckItem1"
        '
        'PrintPreviewBarCheckItem2
        '
        Me.PrintPreviewBarCheckItem2.Caption = "HTML File"
        Me.PrintPreviewBarCheckItem2.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportHtm
        Me.PrintPreviewBarCheckItem2.Enabled = False
        Me.PrintPreviewBarCheckItem2.GroupIndex = 2
        Me.PrintPreviewBarCheckItem2.Hint = "HTML File"
        Me.PrintPreviewBarCheckItem2.Id = 40
        Me.PrintPreviewBarCheckItem2.Name = "PrintPreviewBarCheckItem2"
        '
        'PrintPreviewBarCheckItem3
        '
        Me.PrintPreviewBarCheckItem3.Caption = "MHT File"
        Me.PrintPreviewBarCheckItem3.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportMht
        Me.PrintPreviewBarCheckItem3.Enabled = False
        Me.PrintPreviewBarCheckItem3.GroupIndex = 2
        Me.PrintPreviewBarCheckItem3.Hint = "MHT File"
        Me.PrintPreviewBarCheckItem3.Id = 41
        Me.PrintPreviewBarCheckItem3.Name = "PrintPreviewBarCheckItem3"
        '
        'PrintPreviewBarCheckItem4
        '
        Me.PrintPreviewBarCheckItem4.Caption = "RTF File"
        Me.PrintPreviewBarCheckItem4.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportRtf
        Me.PrintPreviewBarCheckItem4.Enabled = False
        Me.PrintPreviewBarCheckItem4.GroupIndex = 2
        Me.PrintPreviewBarCheckItem4.Hint = "RTF File"
        Me.PrintPreviewBarCheckItem4.Id = 42
        Me.PrintPreviewBarCheckItem4.Name = "PrintPreviewBarCheckItem4"
        '
        'PrintPreviewBarCheckItem5
        '
        Me.PrintPreviewBarCheckItem5.Caption = "XLS File"
        Me.PrintPreviewBarCheckItem5.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls
        Me.PrintPreviewBarCheckItem5.Enabled = False
        Me.PrintPreviewBarCheckItem5.GroupIndex = 2
        Me.PrintPreviewBarCheckItem5.Hint = "XLS File"
        Me.PrintPreviewBarCheckItem5.Id = 43
        Me.PrintPreviewBarCheckItem5.Name = "PrintPreviewBarCheckItem5"
        '
        'PrintPreviewBarCheckItem6
        '
        Me.PrintPreviewBarCheckItem6.Caption = "XLSX File"
        Me.PrintPreviewBarCheckItem6.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXlsx
        Me.PrintPreviewBarCheckItem6.Enabled = False
        Me.PrintPreviewBarCheckItem6.GroupIndex = 2
        Me.PrintPreviewBarCheckItem6.Hint = "XLSX File"
        Me.PrintPreviewBarCheckItem6.Id = 44
        Me.PrintPreviewBarCheckItem6.Name = "PrintPreviewBarCheckItem6"
        '
        'PrintPreviewBarCheckItem7
        '
        Me.PrintPreviewBarCheckItem7.Caption = "CSV File"
        Me.PrintPreviewBarCheckItem7.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportCsv
        Me.PrintPreviewBarCheckItem7.Enabled = False
        Me.PrintPreviewBarCheckItem7.GroupIndex = 2
        Me.PrintPreviewBarCheckItem7.Hint = "CSV File"
        Me.PrintPreviewBarCheckItem7.Id = 45
        Me.PrintPreviewBarCheckItem7.Name = "PrintPreviewBarCheckItem7"
        '
        'PrintPreviewBarCheckItem8
        '
        Me.PrintPreviewBarCheckItem8.Caption = "Text File"
        Me.PrintPreviewBarCheckItem8.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportTxt
        Me.PrintPreviewBarCheckItem8.Enabled = False
        Me.PrintPreviewBarCheckItem8.GroupIndex = 2
        Me.PrintPreviewBarCheckItem8.Hint = "Text File"
        Me.PrintPreviewBarCheckItem8.Id = 46
        Me.PrintPreviewBarCheckItem8.Name = "PrintPreviewBarCheckItem8"
        '
        'PrintPreviewBarCheckItem9
        '
        Me.PrintPreviewBarCheckItem9.Caption = "Image File"
        Me.PrintPreviewBarCheckItem9.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportGraphic
        Me.PrintPreviewBarCheckItem9.Enabled = False
        Me.PrintPreviewBarCheckItem9.GroupIndex = 2
        Me.PrintPreviewBarCheckItem9.Hint = "Image File"
        Me.PrintPreviewBarCheckItem9.Id = 47
        Me.PrintPreviewBarCheckItem9.Name = "PrintPreviewBarCheckItem9"
        '
        'PrintPreviewBarCheckItem10
        '
        Me.PrintPreviewBarCheckItem10.Caption = "PDF File"
        Me.PrintPreviewBarCheckItem10.Checked = True
        Me.PrintPreviewBarCheckItem10.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendPdf
        Me.PrintPreviewBarCheckItem10.Enabled = False
        Me.PrintPreviewBarCheckItem10.GroupIndex = 1
        Me.PrintPreviewBarCheckItem10.Hint = "PDF File"
        Me.PrintPreviewBarCheckItem10.Id = 48
        Me.PrintPreviewBarCheckItem10.Name = "PrintPreviewBarCheckItem10"
        '
        'PrintPreviewBarCheckItem11
        '
        Me.PrintPreviewBarCheckItem11.Caption = "MHT File"
        Me.PrintPreviewBarCheckItem11.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendMht
        Me.PrintPreviewBarCheckItem11.Enabled = False
        Me.PrintPreviewBarCheckItem11.GroupIndex = 1
        Me.PrintPreviewBarCheckItem11.Hint = "MHT File"
        Me.PrintPreviewBarCheckItem11.Id = 49
        Me.PrintPreviewBarCheckItem11.Name = "PrintPreviewBarCheckItem11"
        '
        'PrintPreviewBarCheckItem12
        '
        Me.PrintPreviewBarCheckItem12.Caption = "RTF File"
        Me.PrintPreviewBarCheckItem12.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendRtf
        Me.PrintPreviewBarCheckItem12.Enabled = False
        Me.PrintPreviewBarCheckItem12.GroupIndex = 1
        Me.PrintPreviewBarCheckItem12.Hint = "RTF File"
        Me.PrintPreviewBarCheckItem12.Id = 50
        Me.PrintPreviewBarCheckItem12.Name = "PrintPreviewBarCheckItem12"
        '
        'PrintPreviewBarCheckItem13
        '
        Me.PrintPreviewBarCheckItem13.Caption = "XLS File"
        Me.PrintPreviewBarCheckItem13.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXls
        Me.PrintPreviewBarCheckItem13.Enabled = False
        Me.PrintPreviewBarCheckItem13.GroupIndex = 1
        Me.PrintPreviewBarCheckItem13.Hint = "XLS File"
        Me.PrintPreviewBarCheckItem13.Id = 51
        Me.PrintPreviewBarCheckItem13.Name = "PrintPreviewBarCheckItem13"
        '
        'PrintPreviewBarCheckItem14
        '
        Me.PrintPreviewBarCheckItem14.Caption = "XLSX File"
        Me.PrintPreviewBarCheckItem14.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXlsx
        Me.PrintPreviewBarCheckItem14.Enabled = False
        Me.PrintPreviewBarCheckItem14.GroupIndex = 1
        Me.PrintPreviewBarCheckItem14.Hint = "XLSX File"
        Me.PrintPreviewBarCheckItem14.Id = 52
        Me.PrintPreviewBarCheckItem14.Name = "PrintPreviewBarCheckItem14"
        '
        'PrintPreviewBarCheckItem15
        '
        Me.PrintPreviewBarCheckItem15.Caption = "CSV File"
        Me.PrintPreviewBarCheckItem15.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendCsv
        Me.PrintPreviewBarCheckItem15.Enabled = False
        Me.PrintPreviewBarCheckItem15.GroupIndex = 1
        Me.PrintPreviewBarCheckItem15.Hint = "CSV File"
        Me.PrintPreviewBarCheckItem15.Id = 53
        Me.PrintPreviewBarCheckItem15.Name = "PrintPreviewBarCheckItem15"
        '
        'PrintPreviewBarCheckItem16
        '
        Me.PrintPreviewBarCheckItem16.Caption = "Text File"
        Me.PrintPreviewBarCheckItem16.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendTxt
        Me.PrintPreviewBarCheckItem16.Enabled = False
        Me.PrintPreviewBarCheckItem16.GroupIndex = 1
        Me.PrintPreviewBarCheckItem16.Hint = "Text File"
        Me.PrintPreviewBarCheckItem16.Id = 54
        Me.PrintPreviewBarCheckItem16.Name = "PrintPreviewBarCheckItem16"
        '
        'PrintPreviewBarCheckItem17
        '
        Me.PrintPreviewBarCheckItem17.Caption = "Image File"
        Me.PrintPreviewBarCheckItem17.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendGraphic
        Me.PrintPreviewBarCheckItem17.Enabled = False
        Me.PrintPreviewBarCheckItem17.GroupIndex = 1
        Me.PrintPreviewBarCheckItem17.Hint = "Image File"
        Me.PrintPreviewBarCheckItem17.Id = 55
        Me.PrintPreviewBarCheckItem17.Name = "PrintPreviewBarCheckItem17"
        '
        'report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 430)
        Me.Controls.Add(Me.Prog)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "report"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "report"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.TransGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Prog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintPreviewRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
