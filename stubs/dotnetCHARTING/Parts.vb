' Stand-in for the small setting objects of dotnetCHARTING.WinForms (backgrounds, lines, labels,
' boxes, legend entries, axis ticks, time steps, markers). They hold what the designers and the
' code set; the chart reads the colours, fonts, texts, visibility and steps it draws with.
Imports System.Collections.ObjectModel

Namespace dotnetCHARTING.WinForms

    Public Class Background
        Public Sub New()
        End Sub

        Public Sub New(ByVal color As Color)
            Me.Color = color
        End Sub

        Public Property Color As Color = Color.Empty
        Public Property ShadingEffectMode As ShadingEffectMode
    End Class

    Public Class Line
        Public Sub New()
        End Sub

        Public Sub New(ByVal color As Color)
            Me.Color = color
        End Sub

        Public Property Color As Color = Color.Empty
        Public Property Length As Integer
        ''' <summary>Pen width in pixels; 0 means the chart's default.</summary>
        Public Property Width As Integer
    End Class

    Public Class Label
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property Color As Color = Color.Empty
        Public Property GlowColor As Color = Color.Empty
        Public Property Hotspot As New Hotspot
        Public Property Shadow As New Shadow
        Public Property Truncation As New Truncation
        Public Property Type As LabelType
    End Class

    Public Class SmartLabel
        Inherits Label
        Public Property Line As New Line
    End Class

    Public Class Hotspot
        Public Property ToolTip As String = ""
    End Class

    Public Class Shadow
    End Class

    Public Class Truncation
    End Class

    Public Class ScaleRange
    End Class

    Public Class SubValue
        Public Property Line As New Line
        Public Property Name As String = ""
    End Class

    Public Class LegendEntry
        Public Property Background As New Background
        Public Property DividerLine As New Line
        Public Property Hotspot As New Hotspot
        Public Property LabelStyle As New Label
        Public Property Name As String = ""
        Public Property ShapeType As ShapeType
        Public Property SortOrder As Integer
        Public Property Value As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class LegendBox
        Public Property Orientation As Orientation = Orientation.Right
        Public Property Template As String = "%Icon%Name"
        Public Property Visible As Boolean = True
        Public Property LabelStyle As New Label
        Public Property Background As New Background
        Public Property CornerBottomRight As BoxCorner
        Public Property DefaultEntry As New LegendEntry
        Public Property HeaderBackground As New Background
        Public Property HeaderEntry As New LegendEntry
        Public Property HeaderLabel As New Label
        Public Property InteriorLine As New Line
        Public Property Line As New Line
        Public Property Padding As Integer = 4
        Public Property Position As LegendBoxPosition
        Public Property Shadow As New Shadow
    End Class

    Public Class Box
        Public Property Background As New Background
        Public Property HeaderBackground As New Background
        Public Property HeaderLabel As New Label
        Public Property InteriorLine As New Line
        Public Property Label As New Label
        Public Property Line As New Line
        Public Property Position As TitleBoxPosition
        Public Property Shadow As New Shadow
        Public Property Visible As Boolean = True
        Public Property Padding As Integer = 4
    End Class

    Public Class AxisTick
        Public Property GridLine As New Line
        Public Property Line As New Line
        Public Property Label As New Label
    End Class

    ''' <summary>A time step for the axis ticks: a TimeSpan, or whole months for Month, Quarter and
    ''' Year. An empty step (the designer's zero TimeSpan) leaves the choice to the chart.</summary>
    Public Class TimeIntervalAdvanced
        Friend Months As Integer

        Public Property Start As Date
        Public Property TimeSpan As TimeSpan

        Public Shared ReadOnly Property Day As TimeIntervalAdvanced
            Get
                Return New TimeIntervalAdvanced With {.TimeSpan = System.TimeSpan.FromDays(1)}
            End Get
        End Property

        Public Shared ReadOnly Property Week As TimeIntervalAdvanced
            Get
                Return New TimeIntervalAdvanced With {.TimeSpan = System.TimeSpan.FromDays(7)}
            End Get
        End Property

        Public Shared ReadOnly Property Month As TimeIntervalAdvanced
            Get
                Return New TimeIntervalAdvanced With {.Months = 1}
            End Get
        End Property

        Public Shared ReadOnly Property Quarter As TimeIntervalAdvanced
            Get
                Return New TimeIntervalAdvanced With {.Months = 3}
            End Get
        End Property

        Public Shared ReadOnly Property Year As TimeIntervalAdvanced
            Get
                Return New TimeIntervalAdvanced With {.Months = 12}
            End Get
        End Property

        Friend ReadOnly Property HasStep As Boolean
            Get
                Return Months > 0 OrElse TimeSpan.Ticks > 0
            End Get
        End Property
    End Class

    Public Class TimeScaleLabels
        Public Property Mode As TimeScaleLabelMode
        Public Property RangeMode As TimeScaleLabelRangeMode
        Public ReadOnly Property RangeIntervals As New List(Of TimeInterval)
        ''' <summary>Format of the tick labels when the ticks are days or weeks.</summary>
        Public Property DayFormatString As String = ""
        ''' <summary>A non-empty YearTick.Label.Text adds a row with the year under the tick labels.</summary>
        Public Property YearTick As New AxisTick
    End Class

    ''' <summary>A horizontal line at a value of the axis, with its text.</summary>
    Public Class AxisMarker
        Friend ReadOnly Text As String
        Friend ReadOnly Line As Line
        Friend ReadOnly Value As Object

        Public Sub New(ByVal label As String, ByVal line As Line, ByVal value As Object)
            Text = label
            Me.Line = If(line, New Line(Color.Red))
            Me.Value = value
        End Sub
    End Class

    ''' <summary>The marker drawn at an element. Values not set here come from the default elements
    ''' of the series and the chart.</summary>
    Public Class ElementMarker
        Friend VisibleSet As Boolean?
        Friend TypeSet As ElementMarkerType?
        Friend SizeSet As Integer?

        Public Property Visible As Boolean
            Get
                Return VisibleSet.GetValueOrDefault(True)
            End Get
            Set(ByVal value As Boolean)
                VisibleSet = value
            End Set
        End Property

        Public Property Type As ElementMarkerType
            Get
                Return TypeSet.GetValueOrDefault(ElementMarkerType.Circle)
            End Get
            Set(ByVal value As ElementMarkerType)
                TypeSet = value
            End Set
        End Property

        Public Property Size As Integer
            Get
                Return SizeSet.GetValueOrDefault(5)
            End Get
            Set(ByVal value As Integer)
                SizeSet = value
            End Set
        End Property

        Public Property Color As Color = Color.Empty
    End Class

    ''' <summary>Writes the chart's image into TempDirectory as FileName plus the extension of
    ''' ImageFormat.</summary>
    Public Class FileManager
        Private ReadOnly _chart As Chart

        Friend Sub New(ByVal chart As Chart)
            _chart = chart
        End Sub

        Public Property TempDirectory As String = ""
        Public Property ImageFormat As ImageFormat = ImageFormat.Png

        ''' <summary>Saves the bitmap and returns the full path of the file written.</summary>
        Public Function SaveImage(ByVal image As Bitmap) As String
            Dim dir As String = TempDirectory
            If dir = "" Then dir = IO.Path.GetTempPath()
            IO.Directory.CreateDirectory(dir)
            Dim name As String = _chart.FileName
            If name = "" Then name = "chart" & Now.ToString("yyyyMMddHHmmss")
            Dim path As String = IO.Path.Combine(dir, name & "." & ImageFormat.ToString().ToLowerInvariant())
            Select Case ImageFormat
                Case ImageFormat.Gif
                    image.Save(path, System.Drawing.Imaging.ImageFormat.Gif)
                Case ImageFormat.Jpg
                    image.Save(path, System.Drawing.Imaging.ImageFormat.Jpeg)
                Case ImageFormat.Svg
                    ' An SVG page that holds the drawn chart as an embedded PNG picture.
                    Dim png As String
                    Using ms As New IO.MemoryStream()
                        image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                        png = Convert.ToBase64String(ms.ToArray())
                    End Using
                    IO.File.WriteAllText(path, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf &
                        "<svg xmlns=""http://www.w3.org/2000/svg"" xmlns:xlink=""http://www.w3.org/1999/xlink"" width=""" & image.Width & """ height=""" & image.Height & """>" &
                        "<image width=""" & image.Width & """ height=""" & image.Height & """ xlink:href=""data:image/png;base64," & png & """/></svg>" & vbLf)
                Case Else
                    image.Save(path, System.Drawing.Imaging.ImageFormat.Png)
            End Select
            Return path
        End Function
    End Class

End Namespace
