' Stand-in for the enumerations of dotnetCHARTING.WinForms that the program names or casts from
' integers. The integer values follow the program's own casts: CType(7, ElementValue) trims by date,
' XAxis.Scale = 3 is the time scale, Type = 4 is the pie chart, DateGrouping 8 is days, and so on.

Namespace dotnetCHARTING.WinForms

    Public Enum ChartType
        Combo = 0
        Pie = 4
    End Enum

    Public Enum Scale
        Normal = 0
        Range = 1
        Logarithmic = 2
        Time = 3
    End Enum

    Public Enum SeriesType
        Bar = 1
        Line = 3
        Spline = 4
        Mountain = 5
        Point = 6
        Scatter = 7
    End Enum

    Public Enum SeriesTypeFinancial
        Candlestick = 0
        HighLowA = 1
        StockBars = 2
        Line = 3
    End Enum

    Public Enum Orientation
        Bottom = 1
        BottomRight = 2
        Right = 3
    End Enum

    Public Enum TitleBoxPosition
        FullWidth = 3
        Full = 4
        FullWithLegend = 5
    End Enum

    Public Enum Palette
        One = 1
        Two = 2
        Grayscale = 3
    End Enum

    Public Enum TimeInterval
        Auto = 0
        Minutes = 6
        Days = 8
        Months = 10
        Years = 12
    End Enum

    Public Enum TimeScaleLabelMode
        Days = 1
    End Enum

    Public Enum TimeScaleLabelRangeMode
        OnePerUnit = 1
    End Enum

    Public Enum ElementMarkerType
        None = 0
        Circle = 1
        Square = 2
        Triangle = 3
        Pyramid = 4
        ArrowUp = 5
        Cross = 6
        Star = 7
    End Enum

    Public Enum ElementValue
        YValue = 0
        Close = 4
        XDateTime = 7
    End Enum

    Public Enum Calculation
        Minimum
        Maximum
    End Enum

    Public Enum DataProviderType
        SqlClient = 0
        OleDb = 1
    End Enum

    Public Enum ImageFormat
        Gif
        Png
        Jpg
        Svg
    End Enum

    Public Enum ShadingEffectMode
        None = 0
        Augment = 1
    End Enum

    Public Enum BoxCorner
        Square = 0
        Round = 1
    End Enum

    Public Enum ShapeType
        [Default] = 0
    End Enum

    Public Enum LabelType
        Auto = 0
    End Enum

    Public Enum LegendBoxPosition
        [Default] = 0
    End Enum

    Public Enum GaugeLabelMode
        Auto = 0
    End Enum

    Public Enum GaugeNeedleType
        Auto = 0
    End Enum

End Namespace
