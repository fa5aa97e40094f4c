' Stand-in for the Chart control of dotnetCHARTING.WinForms: a Windows Forms control that draws
' its chart areas with System.Drawing - the title, the legend (series names and colours), a time
' X axis and a value Y axis per area (normal, range or logarithmic scale, fixed or automatic
' bounds), the series as lines, splines, mountains, bars, markers, candlesticks, high-low and stock
' bars, or the main series as pies; element labels, axis markers, tooltips and the no-data text.
' The same drawing gives GetChartBitmap, which FileManager.SaveImage writes to a file.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions

Namespace dotnetCHARTING.WinForms

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Class Hit
            Public Point As PointF
            Public Path As GraphicsPath
            Public Element As Element
            Public Series As Series
        End Class

        Private Structure MarkerStyle
            Public Visible As Boolean
            Public Type As ElementMarkerType
            Public Size As Integer
            Public Color As Color
        End Structure

        ''' <summary>Scale of one area's Y axis, worked out before drawing.</summary>
        Private Class YScale
            Public Min, Max As Double
            Public Log As Boolean
            Public Ticks As New List(Of Double)
            Public Minor As New List(Of Double)
            Public Format As String = "N0"
            Public MinorFormat As String

            Public Function ToPx(ByVal v As Double, ByVal plot As Rectangle) As Single
                Dim f0 As Double = If(Log, Math.Log10(Min), Min)
                Dim f1 As Double = If(Log, Math.Log10(Max), Max)
                If Log AndAlso v <= 0 Then Return plot.Bottom + 10
                Dim f As Double = If(Log, Math.Log10(v), v)
                Dim y As Double = plot.Bottom - (f - f0) / (f1 - f0) * plot.Height
                Return CSng(Math.Max(plot.Top - 10000, Math.Min(plot.Bottom + 10000, y)))
            End Function
        End Class

        Private Shared ReadOnly DefaultPalette As Color() = {Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.Goldenrod, Color.MediumOrchid, Color.Teal, Color.Crimson, Color.SlateGray, Color.SaddleBrown, Color.DeepPink}

        Private ReadOnly _hits As New List(Of Hit)
        Private ReadOnly _tip As New ToolTip
        Private _tipText As String = ""
        Private _paletteName As Palette

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            FileManager = New FileManager(Me)
        End Sub

#Region "Settings"
        Public Property Title As String = ""
        Public Property Type As ChartType = ChartType.Combo
        Public Property PieLabelMode As Integer
        Public Property Use3D As Boolean
        Public Property Palette As Color()
        Public Property Debug As Boolean
        Public Property ShadingEffect As Boolean
        Public Property ShadingEffectMode As ShadingEffectMode
        Public Property DateGrouping As TimeInterval
        Public Property FileName As String = ""
        Public ReadOnly Property FileManager As FileManager
        Public Property NoDataLabel As New Label With {.Text = "No Data"}
        Public ReadOnly Property ChartArea As New ChartArea
        Public ReadOnly Property ExtraChartAreas As New Collection(Of ChartArea)
        Public Property DefaultSeries As New Series
        Public Property DefaultElement As New Element
        Public Property Background As New Background(Color.White)
        ''' <summary>Licence key of the charting product; kept, nothing here checks it.</summary>
        Public Property Application As String = ""
        Public Property ApplicationDNC As String = ""
        Public Property DataGrid As Object
        Public Property DefaultAxis As New Axis
        Public Property DefaultCultureName As String = ""
        Public Property DefaultShadow As New Shadow
        Public Property FunnelNozzleWidthPercentage As Integer
        Public Property SmartLabelLine As New Line
        Public Property SpacingPercentageNested As Integer
        Public Property StartDateOfYear As Date
        Public Property ToolTipTemplate As String = ""
        Public Property VolumeArea As ChartArea

        ''' <summary>Picks the colours of the series (or pie slices) by name.</summary>
        Public Property PaletteName As Palette
            Get
                Return _paletteName
            End Get
            Set(ByVal value As Palette)
                _paletteName = value
                Palette = PaletteColors(value)
            End Set
        End Property

        Public Property TempDirectory As String
            Get
                Return FileManager.TempDirectory
            End Get
            Set(ByVal value As String)
                FileManager.TempDirectory = value
            End Set
        End Property

        Public Property NoDataText As String
            Get
                Return NoDataLabel.Text
            End Get
            Set(ByVal value As String)
                NoDataLabel.Text = value
            End Set
        End Property

        ''' <summary>The main chart area (the same object as ChartArea).</summary>
        Public ReadOnly Property DefaultChartArea As ChartArea
            Get
                Return ChartArea
            End Get
        End Property

        Public ReadOnly Property XAxis As Axis
            Get
                Return ChartArea.XAxis
            End Get
        End Property

        Public ReadOnly Property YAxis As Axis
            Get
                Return ChartArea.YAxis
            End Get
        End Property

        Public ReadOnly Property LegendBox As LegendBox
            Get
                Return ChartArea.LegendBox
            End Get
        End Property

        Public ReadOnly Property TitleBox As Box
            Get
                Return ChartArea.TitleBox
            End Get
        End Property

        Public ReadOnly Property SeriesCollection As SeriesCollection
            Get
                Return ChartArea.SeriesCollection
            End Get
        End Property
#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Draws the chart again from its current series and settings.</summary>
        Public Sub RefreshChart()
            Invalidate()
        End Sub

        ''' <summary>The chart drawn at the control's size into a new bitmap.</summary>
        Public Function GetChartBitmap() As Bitmap
            Dim w As Integer = If(Width > 0, Width, 800)
            Dim h As Integer = If(Height > 0, Height, 500)
            Dim bmp As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(bmp)
                Draw(g, New Rectangle(0, 0, w, h), Nothing)
            End Using
            Return bmp
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            _hits.Clear()
            Draw(e.Graphics, ClientRectangle, _hits)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim text As String = ""
            Dim best As Single = 64
            For Each h As Hit In _hits
                If h.Path IsNot Nothing Then
                    If h.Path.IsVisible(e.X, e.Y) Then text = ToolTipText(h.Series, h.Element)
                Else
                    Dim d As Single = (h.Point.X - e.X) ^ 2 + (h.Point.Y - e.Y) ^ 2
                    If d <= best Then
                        best = d
                        text = ToolTipText(h.Series, h.Element)
                    End If
                End If
            Next
            If text <> _tipText Then
                _tipText = text
                _tip.SetToolTip(Me, text)
            End If
            MyBase.OnMouseMove(e)
        End Sub

#Region "Drawing"
        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal hits As List(Of Hit))
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim back As Color = Background.Color
            If back.IsEmpty OrElse back.A = 0 Then back = BackColor
            Using b As New SolidBrush(back)
                g.FillRectangle(b, bounds)
            End Using
            Dim r As Rectangle = Rectangle.Inflate(bounds, -6, -6)
            If r.Width < 60 OrElse r.Height < 60 Then Return

            If Title <> "" AndAlso TitleBox.Visible Then
                Dim f As Font = If(TitleBox.Label.Font, New Font(Font.FontFamily, 10, FontStyle.Bold))
                Dim pad As Integer = Math.Max(2, TitleBox.Padding)
                Dim tr As New Rectangle(r.X, r.Y, r.Width, CInt(g.MeasureString(Title.Trim(), f, r.Width - 2 * pad).Height) + 2 * pad)
                FillBox(g, tr, TitleBox.Background.Color, TitleBox.Line.Color)
                Using br As New SolidBrush(ColorOr(TitleBox.Label.Color, Color.Black))
                    g.DrawString(Title.Trim(), f, br, New RectangleF(tr.X + pad, tr.Y + pad, tr.Width - 2 * pad, tr.Height - 2 * pad))
                End Using
                r = New Rectangle(r.X, tr.Bottom + 4, r.Width, r.Bottom - tr.Bottom - 4)
            End If

            Dim areas As New List(Of ChartArea) From {ChartArea}
            areas.AddRange(ExtraChartAreas)
            Dim pie As Boolean = Type = ChartType.Pie

            Dim entries As New List(Of KeyValuePair(Of String, Color))
            If pie Then
                For Each s As Series In SeriesCollection
                    Dim j As Integer = 0
                    For Each e As Element In s.Elements
                        If e.PlotValue > 0 Then
                            entries.Add(New KeyValuePair(Of String, Color)(e.Name, SliceColor(e, j)))
                            j += 1
                        End If
                    Next
                Next
            Else
                Dim idx As Integer = 0
                For Each a As ChartArea In areas
                    For Each s As Series In a.SeriesCollection
                        If Trim(s.Name) <> "" Then entries.Add(New KeyValuePair(Of String, Color)(Trim(s.Name), SeriesColor(s, idx)))
                        idx += 1
                    Next
                Next
            End If
            If LegendBox.Visible AndAlso entries.Count > 0 Then r = DrawLegend(g, r, entries)

            Dim hasData As Boolean = areas.Any(Function(a) a.SeriesCollection.Any(Function(s) s.Elements.Count > 0))
            If Not hasData Then
                Using br As New SolidBrush(ColorOr(NoDataLabel.Color, Color.Black))
                    Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(NoDataLabel.Text, If(NoDataLabel.Font, Font), br, r, sf)
                End Using
                Return
            End If

            If pie Then
                DrawPies(g, r, hits)
            Else
                DrawAreas(g, r, areas, hits)
            End If
        End Sub

        Private Function DrawLegend(ByVal g As Graphics, ByVal r As Rectangle, ByVal entries As List(Of KeyValuePair(Of String, Color))) As Rectangle
            Dim f As Font = If(LegendBox.LabelStyle IsNot Nothing AndAlso LegendBox.LabelStyle.Font IsNot Nothing, LegendBox.LabelStyle.Font, Font)
            Dim template As String = If(LegendBox.Template, "%Name")
            Dim lh As Integer = CInt(f.GetHeight(g)) + 4
            Dim pad As Integer = Math.Max(2, LegendBox.Padding)
            Dim icon As Integer = If(template.Contains("%Icon"), lh - 6, 0)
            Dim texts As List(Of String) = entries.Select(Function(en) template.Replace("%Icon", "").Replace("%Name", en.Key.Replace(vbCr, "").Replace(vbLf, " "))).ToList()
            Dim widths As List(Of Integer) = texts.Select(Function(t) icon + 4 + CInt(g.MeasureString(t, f).Width) + 10).ToList()
            Dim textColor As Color = If(LegendBox.LabelStyle Is Nothing, Color.Black, ColorOr(LegendBox.LabelStyle.Color, Color.Black))
            Dim bottom As Boolean = LegendBox.Orientation = Orientation.Bottom OrElse LegendBox.Orientation = Orientation.BottomRight
            Dim pos As New List(Of Point)
            Dim box As Rectangle
            Dim rest As Rectangle
            If bottom Then
                Dim x As Integer = 0, y As Integer = 0, widest As Integer = 0
                For i As Integer = 0 To entries.Count - 1
                    If x > 0 AndAlso x + widths(i) > r.Width - 2 * pad Then
                        x = 0
                        y += lh
                    End If
                    pos.Add(New Point(x, y))
                    x += widths(i)
                    widest = Math.Max(widest, x)
                Next
                Dim h As Integer = y + lh + 2 * pad
                Dim w As Integer = Math.Min(r.Width, widest + 2 * pad)
                box = New Rectangle(If(LegendBox.Orientation = Orientation.BottomRight, r.Right - w, r.X), r.Bottom - h, w, h)
                rest = New Rectangle(r.X, r.Y, r.Width, r.Height - h - 4)
            Else
                Dim w As Integer = Math.Min(r.Width \ 3, widths.Max() + 2 * pad)
                For i As Integer = 0 To entries.Count - 1
                    pos.Add(New Point(0, i * lh))
                Next
                box = New Rectangle(r.Right - w, r.Y, w, Math.Min(r.Height, entries.Count * lh + 2 * pad))
                rest = New Rectangle(r.X, r.Y, r.Width - w - 6, r.Height)
            End If
            FillBox(g, box, LegendBox.Background.Color, ColorOr(LegendBox.Line.Color, Color.Gray))
            Dim clip As Region = g.Clip
            g.SetClip(box)
            Using br As New SolidBrush(textColor)
                For i As Integer = 0 To entries.Count - 1
                    Dim x As Integer = box.X + pad + pos(i).X
                    Dim y As Integer = box.Y + pad + pos(i).Y
                    If icon > 0 Then
                        Using ib As New SolidBrush(entries(i).Value)
                            g.FillRectangle(ib, x, y + 3, icon, icon)
                        End Using
                    End If
                    g.DrawString(texts(i), f, br, x + icon + 4, y + 2)
                Next
            End Using
            g.Clip = clip
            Return rest
        End Function

        Private Sub DrawAreas(ByVal g As Graphics, ByVal r As Rectangle, ByVal areas As List(Of ChartArea), ByVal hits As List(Of Hit))
            Dim xFont As Font = If(XAxis.DefaultTick.Label.Font, Font)
            Dim xLabelH As Integer = CInt(xFont.GetHeight(g)) + 6
            Dim yearText As String = XAxis.TimeScaleLabels.YearTick.Label.Text
            Dim bottomMargin As Integer = xLabelH * If(yearText <> "", 2, 1) + 4

            ' Heights: each extra area its percentage (25 when not set), the main area the rest.
            Dim pcts As List(Of Double) = areas.Skip(1).Select(Function(a) CDbl(If(a.HeightPercentage > 0, a.HeightPercentage, 25))).ToList()
            Dim sumPct As Double = pcts.Sum()
            If sumPct > 70 Then pcts = pcts.Select(Function(p) p * 70 / sumPct).ToList()
            Dim avail As Integer = r.Height - bottomMargin - 6 * (areas.Count - 1)
            Dim heights As New List(Of Integer) From {CInt(avail * (100 - pcts.Sum()) / 100)}
            heights.AddRange(pcts.Select(Function(p) CInt(avail * p / 100)))

            ' X range shared by all areas.
            Dim t0 As Date = Date.MaxValue, t1 As Date = Date.MinValue
            For Each a As ChartArea In areas
                For Each s As Series In a.SeriesCollection
                    For Each e As Element In s.Elements
                        If e.XDateTime < t0 Then t0 = e.XDateTime
                        If e.XDateTime > t1 Then t1 = e.XDateTime
                    Next
                Next
            Next
            If TypeOf XAxis.Minimum Is Date Then t0 = CDate(XAxis.Minimum)
            If TypeOf XAxis.Maximum Is Date Then t1 = CDate(XAxis.Maximum)
            If t1 <= t0 Then
                t0 = t0.AddDays(-1)
                t1 = t0.AddDays(2)
            End If

            Dim scales As New List(Of YScale)
            For i As Integer = 0 To areas.Count - 1
                scales.Add(MakeYScale(areas(i), heights(i), t0, t1))
            Next
            Dim yFont As Font = If(YAxis.DefaultTick.Label.Font, Font)
            Dim leftMargin As Integer = 30
            For Each ys As YScale In scales
                For Each v As Double In ys.Ticks
                    leftMargin = Math.Max(leftMargin, CInt(g.MeasureString(v.ToString(ys.Format), yFont).Width) + 10)
                Next
            Next
            Dim plotLeft As Integer = r.X + leftMargin
            Dim plotWidth As Integer = r.Right - 8 - plotLeft
            If plotWidth < 20 Then Return

            Dim timeFormat As String = ""
            Dim xTicks As List(Of Date) = TimeTicks(t0, t1, plotWidth, XAxis, timeFormat)
            Dim spanTicks As Double = t1.Ticks - t0.Ticks
            Dim toX As Func(Of Date, Single) = Function(d) CSng(Math.Max(plotLeft - 10000, Math.Min(plotLeft + plotWidth + 10000, plotLeft + (d.Ticks - t0.Ticks) / spanTicks * plotWidth)))

            Dim top As Integer = r.Y
            Dim seriesIndex As Integer = 0
            Dim plot As Rectangle
            For i As Integer = 0 To areas.Count - 1
                Dim a As ChartArea = areas(i)
                Dim ys As YScale = scales(i)
                plot = New Rectangle(plotLeft, top, plotWidth, Math.Max(10, heights(i)))
                top = plot.Bottom + 6
                a.XAxis.SetMap(plot.Left, plot.Right, t0.Ticks, t1.Ticks, 3)
                If ys.Log Then
                    a.YAxis.SetMap(plot.Bottom, plot.Top, Math.Log10(ys.Min), Math.Log10(ys.Max), 2)
                Else
                    a.YAxis.SetMap(plot.Bottom, plot.Top, ys.Min, ys.Max, 1)
                End If

                Using b As New SolidBrush(ColorOr(a.Background.Color, Color.White))
                    g.FillRectangle(b, plot)
                End Using
                ' Grid and Y labels.
                Using gridPen As New Pen(ColorOr(a.YAxis.DefaultTick.GridLine.Color, Color.LightGray)),
                      xGridPen As New Pen(ColorOr(a.XAxis.DefaultTick.GridLine.Color, Color.LightGray)),
                      minorPen As New Pen(Color.FromArgb(120, Color.LightGray)),
                      labelBrush As New SolidBrush(ColorOr(a.YAxis.DefaultTick.Label.Color, Color.Black)),
                      minorBrush As New SolidBrush(ColorOr(a.YAxis.DefaultMinorTick.Label.Color, Color.DimGray))
                    Dim yf As Font = If(a.YAxis.DefaultTick.Label.Font, Font)
                    Dim mf As Font = If(a.YAxis.DefaultMinorTick.Label.Font, yf)
                    Dim labelYs As New List(Of Single)
                    For Each v As Double In ys.Ticks
                        Dim y As Single = ys.ToPx(v, plot)
                        g.DrawLine(gridPen, plot.Left, y, plot.Right, y)
                        Dim t As String = v.ToString(ys.Format)
                        Dim sz As SizeF = g.MeasureString(t, yf)
                        g.DrawString(t, yf, labelBrush, plot.Left - sz.Width - 4, y - sz.Height / 2)
                        labelYs.Add(y)
                    Next
                    Dim minorText As String = a.YAxis.DefaultMinorTick.Label.Text
                    For Each v As Double In ys.Minor
                        Dim y As Single = ys.ToPx(v, plot)
                        g.DrawLine(minorPen, plot.Left, y, plot.Right, y)
                        g.DrawLine(Pens.Gray, plot.Left - 3, y, plot.Left, y)
                        If minorText <> "" Then
                            Dim h As Single = mf.GetHeight(g)
                            If labelYs.All(Function(ly) Math.Abs(ly - y) > h) Then
                                Dim t As String = FillTemplate(minorText, Nothing, Nothing, v, If(ys.MinorFormat, ys.Format))
                                Dim sz As SizeF = g.MeasureString(t, mf)
                                g.DrawString(t, mf, minorBrush, plot.Left - sz.Width - 4, y - sz.Height / 2)
                                labelYs.Add(y)
                            End If
                        End If
                    Next
                    For Each d As Date In xTicks
                        Dim x As Single = toX(d)
                        g.DrawLine(xGridPen, x, plot.Top, x, plot.Bottom)
                    Next
                End Using
                If a.Label IsNot Nothing AndAlso a.Label.Text <> "" Then
                    Using b As New SolidBrush(ColorOr(a.Label.Color, Color.DimGray))
                        g.DrawString(a.Label.Text, If(a.Label.Font, Font), b, plot.Left + 3, plot.Top + 2)
                    End Using
                End If

                ' Series, clipped to the plot.
                Dim clip As Region = g.Clip
                g.SetClip(plot)
                For Each s As Series In a.SeriesCollection
                    DrawSeries(g, s, seriesIndex, plot, toX, ys, hits)
                    seriesIndex += 1
                Next
                For Each m As AxisMarker In a.YAxis.Markers
                    Dim v As Double = Axis.Bound(m.Value)
                    If Double.IsNaN(v) Then Continue For
                    Dim y As Single = ys.ToPx(v, plot)
                    Using p As New Pen(ColorOr(m.Line.Color, Color.Red), Math.Max(1, m.Line.Width)), b As New SolidBrush(ColorOr(m.Line.Color, Color.Red))
                        g.DrawLine(p, plot.Left, y, plot.Right, y)
                        Dim sz As SizeF = g.MeasureString(m.Text, Font)
                        g.DrawString(m.Text, Font, b, plot.Right - sz.Width - 2, y - sz.Height)
                    End Using
                Next
                g.Clip = clip
                Using p As New Pen(ColorOr(a.Line.Color, Color.Gray))
                    g.DrawRectangle(p, plot)
                End Using
            Next

            ' X labels under the last area.
            Using b As New SolidBrush(ColorOr(XAxis.DefaultTick.Label.Color, Color.Black))
                Dim lastRight As Single = Single.MinValue
                For Each d As Date In xTicks
                    Dim x As Single = toX(d)
                    g.DrawLine(Pens.Gray, x, plot.Bottom, x, plot.Bottom + 4)
                    Dim t As String = d.ToString(timeFormat)
                    Dim sz As SizeF = g.MeasureString(t, xFont)
                    Dim lx As Single = Math.Max(r.X, Math.Min(r.Right - sz.Width, x - sz.Width / 2))
                    If lx > lastRight Then
                        g.DrawString(t, xFont, b, lx, plot.Bottom + 4)
                        lastRight = lx + sz.Width + 4
                    End If
                Next
                If yearText <> "" Then
                    lastRight = Single.MinValue
                    For y As Integer = t0.Year To t1.Year
                        Dim d As Date = If(y = t0.Year, t0, New Date(y, 1, 1))
                        Dim t As String = FillTemplate(yearText, Nothing, Nothing, d, "yyyy")
                        Dim lx As Single = toX(d) + 2
                        If lx > lastRight Then
                            g.DrawString(t, xFont, b, lx, plot.Bottom + 4 + xLabelH)
                            lastRight = lx + g.MeasureString(t, xFont).Width + 4
                        End If
                    Next
                End If
            End Using
        End Sub

        Private Function MakeYScale(ByVal a As ChartArea, ByVal heightPx As Integer, ByVal t0 As Date, ByVal t1 As Date) As YScale
            Dim ax As Axis = a.YAxis
            Dim ys As New YScale With {.Log = ax.Scale = Global.dotnetCHARTING.WinForms.Scale.Logarithmic}
            Dim lo As Double = Double.MaxValue, hi As Double = Double.MinValue
            Dim minPositive As Double = Double.MaxValue
            Dim take As Action(Of Double) = Sub(v)
                                                If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Return
                                                lo = Math.Min(lo, v)
                                                hi = Math.Max(hi, v)
                                                If v > 0 Then minPositive = Math.Min(minPositive, v)
                                            End Sub
            For Each s As Series In a.SeriesCollection
                Dim t As Object = ResolveType(s)
                Dim ohlc As Boolean = TypeOf t Is SeriesTypeFinancial AndAlso CType(t, SeriesTypeFinancial) <> SeriesTypeFinancial.Line
                Dim fin As Boolean = TypeOf t Is SeriesTypeFinancial
                For Each e As Element In s.Elements
                    If e.XDateTime < t0 OrElse e.XDateTime > t1 Then Continue For
                    If ohlc Then
                        take(e.LowValue)
                        take(e.HighValue)
                    Else
                        take(If(fin, e.CloseValue, e.PlotValue))
                    End If
                Next
                If Not fin AndAlso CInt(t) = SeriesType.Bar AndAlso lo <= hi Then
                    lo = Math.Min(lo, 0)
                    hi = Math.Max(hi, 0)
                End If
            Next
            If lo > hi Then
                lo = 0
                hi = 1
            End If
            Dim bMin As Double = Axis.Bound(ax.Minimum), bMax As Double = Axis.Bound(ax.Maximum)
            If Not Double.IsNaN(bMin) Then lo = bMin
            If Not Double.IsNaN(bMax) Then hi = bMax
            If hi < lo Then
                Dim sw As Double = lo
                lo = hi
                hi = sw
            End If
            If ys.Log Then
                If lo <= 0 Then lo = If(minPositive < Double.MaxValue, minPositive, 1)
                If hi <= lo Then hi = lo * 10
            ElseIf hi = lo Then
                lo -= 1
                hi += 1
            End If

            Dim n As Integer = Math.Max(2, heightPx \ 40)
            If ys.Log Then
                ys.Min = lo
                ys.Max = hi
                Dim k0 As Integer = CInt(Math.Floor(Math.Log10(lo))), k1 As Integer = CInt(Math.Ceiling(Math.Log10(hi)))
                Dim mults As Double() = If(k1 - k0 > 3, {1.0}, {1.0, 2.0, 5.0})
                For k As Integer = k0 To k1
                    For Each m As Double In mults
                        Dim v As Double = m * Math.Pow(10, k)
                        If v >= lo AndAlso v <= hi Then ys.Ticks.Add(v)
                    Next
                    If ax.SmartMinorTicks OrElse ax.MinorInterval > 0 Then
                        For m As Integer = 2 To 9
                            Dim v As Double = m * Math.Pow(10, k)
                            If v >= lo AndAlso v <= hi AndAlso Not ys.Ticks.Contains(v) Then ys.Minor.Add(v)
                        Next
                    End If
                Next
                If ys.Ticks.Count < 2 Then
                    ys.Ticks.Clear()
                    Dim st As Double = NiceStep((hi - lo) / n)
                    Dim v As Double = Math.Ceiling(lo / st) * st
                    While v <= hi + st * 0.000001
                        ys.Ticks.Add(v)
                        v += st
                    End While
                    ys.Minor.RemoveAll(Function(mv) ys.Ticks.Contains(mv))
                End If
                Dim smallest As Double = If(ys.Ticks.Count > 0, ys.Ticks.Min(), lo)
                ys.Format = "N" & Math.Max(0, Math.Min(4, CInt(Math.Ceiling(-Math.Log10(smallest))) + 1))
                Return ys
            End If

            Dim stp As Double = If(ax.Interval > 0 AndAlso (hi - lo) / ax.Interval <= 100, ax.Interval, NiceStep((hi - lo) / n))
            ' Normal rounds automatic bounds out to whole steps; Range keeps them at the data.
            Dim fit As Boolean = ax.Scale = Global.dotnetCHARTING.WinForms.Scale.Range
            If Double.IsNaN(bMin) AndAlso Not fit Then lo = Math.Floor(lo / stp) * stp
            If Double.IsNaN(bMax) AndAlso Not fit Then hi = Math.Ceiling(hi / stp) * stp
            ys.Min = lo
            ys.Max = hi
            Dim tv As Double = Math.Ceiling(lo / stp - 0.000001) * stp
            While tv <= hi + stp * 0.000001
                ys.Ticks.Add(If(Math.Abs(tv) < stp * 0.000001, 0, tv))
                tv += stp
            End While
            If ax.SmartMinorTicks OrElse ax.MinorInterval > 0 Then
                Dim ms As Double = If(ax.MinorInterval > 0 AndAlso stp / ax.MinorInterval >= 2 AndAlso stp / ax.MinorInterval <= 10, ax.MinorInterval, stp / 5)
                Dim mv As Double = Math.Ceiling(lo / ms - 0.000001) * ms
                While mv <= hi
                    If ys.Ticks.All(Function(t) Math.Abs(t - mv) > ms * 0.001) Then ys.Minor.Add(mv)
                    mv += ms
                End While
                ys.MinorFormat = StepFormat(ms)
            End If
            ys.Format = StepFormat(stp)
            Return ys
        End Function

        ''' <summary>The number format that writes every multiple of a step exactly (up to 6 decimals).</summary>
        Private Shared Function StepFormat(ByVal stp As Double) As String
            Dim d As Integer = 0
            While d < 6 AndAlso Math.Abs(Math.Round(stp, d) - stp) > stp * 0.0001
                d += 1
            End While
            Return "N" & d
        End Function

        Private Shared Function NiceStep(ByVal raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim p As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f As Double = raw / p
            If f <= 1 Then Return p
            If f <= 2 Then Return 2 * p
            If f <= 2.5 Then Return 2.5 * p
            If f <= 5 Then Return 5 * p
            Return 10 * p
        End Function

        ''' <summary>Tick dates between t0 and t1: the axis' TimeIntervalAdvanced or TimeInterval step
        ''' when set, else a step that fits the width; thinned so that the labels do not overlap.</summary>
        Private Shared Function TimeTicks(ByVal t0 As Date, ByVal t1 As Date, ByVal widthPx As Integer, ByVal ax As Axis, ByRef format As String) As List(Of Date)
            Dim months As Integer = 0
            Dim span As TimeSpan = TimeSpan.Zero
            Dim adv As TimeIntervalAdvanced = ax.TimeIntervalAdvanced
            If adv IsNot Nothing AndAlso adv.HasStep Then
                months = adv.Months
                span = adv.TimeSpan
            ElseIf ax.TimeInterval = TimeInterval.Minutes Then
                span = TimeSpan.FromMinutes(1)
            ElseIf ax.TimeInterval = TimeInterval.Days Then
                span = TimeSpan.FromDays(1)
            ElseIf ax.TimeInterval = TimeInterval.Months Then
                months = 1
            ElseIf ax.TimeInterval = TimeInterval.Years Then
                months = 12
            Else
                Dim maxTicks As Double = Math.Max(2, widthPx \ 90)
                Dim total As Double = (t1 - t0).TotalDays
                Dim spans As Double() = {1 / 1440.0, 5 / 1440.0, 15 / 1440.0, 30 / 1440.0, 1 / 24.0, 3 / 24.0, 6 / 24.0, 0.5, 1, 2, 7, 14}
                For Each d As Double In spans
                    If total / d <= maxTicks Then
                        span = TimeSpan.FromDays(d)
                        Exit For
                    End If
                Next
                If span = TimeSpan.Zero Then
                    For Each m As Integer In {1, 3, 6, 12, 24, 60, 120, 240, 600}
                        months = m
                        If total / (m * 30.44) <= maxTicks Then Exit For
                    Next
                End If
            End If

            Dim ticks As New List(Of Date)
            If months > 0 Then
                Dim idx As Integer = t0.Year * 12 + t0.Month - 1
                idx -= idx Mod months
                Dim d As New Date(idx \ 12, idx Mod 12 + 1, 1)
                While d < t0
                    d = d.AddMonths(months)
                End While
                While d <= t1 AndAlso ticks.Count < 5000
                    ticks.Add(d)
                    d = d.AddMonths(months)
                End While
            Else
                Dim st As Long = span.Ticks
                Dim first As Long = If(span.TotalDays >= 1, t0.Date.Ticks, t0.Ticks - t0.Ticks Mod st)
                While first < t0.Ticks
                    first += st
                End While
                Dim v As Long = first
                While v <= t1.Ticks AndAlso ticks.Count < 5000
                    ticks.Add(New Date(v))
                    v += st
                End While
            End If
            Dim maxLabels As Integer = Math.Max(2, widthPx \ 60)
            If ticks.Count > maxLabels Then
                Dim k As Integer = CInt(Math.Ceiling(ticks.Count / maxLabels))
                ticks = ticks.Where(Function(d, i) i Mod k = 0).ToList()
            End If

            If ax.FormatString <> "" Then
                format = ax.FormatString
            ElseIf months >= 12 Then
                format = "yyyy"
            ElseIf months > 0 Then
                format = "MMM yy"
            ElseIf span.TotalDays >= 1 Then
                format = If(ax.TimeScaleLabels.DayFormatString <> "", ax.TimeScaleLabels.DayFormatString, "d")
            Else
                format = If((t1 - t0).TotalDays > 1, "g", "t")
            End If
            Return ticks
        End Function

        Private Sub DrawSeries(ByVal g As Graphics, ByVal s As Series, ByVal index As Integer, ByVal plot As Rectangle, ByVal toX As Func(Of Date, Single), ByVal ys As YScale, ByVal hits As List(Of Hit))
            Dim els As List(Of Element) = s.Ordered().Where(Function(e) Not Double.IsNaN(e.PlotValue) AndAlso Not Double.IsInfinity(e.PlotValue)).ToList()
            If els.Count = 0 Then Return
            Dim t As Object = ResolveType(s)
            Dim col As Color = SeriesColor(s, index)
            Dim width As Integer = If(s.Line.Width > 0, s.Line.Width, If(DefaultSeries.Line.Width > 0, DefaultSeries.Line.Width, 1))
            Dim fin As Boolean = TypeOf t Is SeriesTypeFinancial
            Dim pts As PointF() = els.Select(Function(e) New PointF(toX(e.XDateTime), ys.ToPx(If(fin, e.CloseValue, e.PlotValue), plot))).ToArray()

            ' Bar width: most of the smallest gap between two dates.
            Dim gap As Single = plot.Width / 10.0F
            For i As Integer = 1 To pts.Length - 1
                Dim d As Single = pts(i).X - pts(i - 1).X
                If d > 0.01 Then gap = Math.Min(gap, d)
            Next
            Dim barW As Single = Math.Max(1, Math.Min(40, gap * 0.7F))

            Using pen As New Pen(col, width), brush As New SolidBrush(col)
                If fin Then
                    Select Case CType(t, SeriesTypeFinancial)
                        Case SeriesTypeFinancial.Line
                            If pts.Length > 1 Then g.DrawLines(pen, pts)
                        Case SeriesTypeFinancial.Candlestick
                            For i As Integer = 0 To els.Count - 1
                                Dim e As Element = els(i)
                                Dim x As Single = pts(i).X
                                Dim yo As Single = ys.ToPx(e.OpenValue, plot), yc As Single = ys.ToPx(e.CloseValue, plot)
                                g.DrawLine(pen, x, ys.ToPx(e.HighValue, plot), x, ys.ToPx(e.LowValue, plot))
                                Dim body As New RectangleF(x - barW / 2, Math.Min(yo, yc), barW, Math.Max(1, Math.Abs(yo - yc)))
                                If e.CloseValue >= e.OpenValue Then
                                    g.FillRectangle(Brushes.White, body)
                                Else
                                    g.FillRectangle(brush, body)
                                End If
                                g.DrawRectangle(pen, body.X, body.Y, body.Width, body.Height)
                            Next
                        Case SeriesTypeFinancial.StockBars
                            Using outline As New Pen(ControlPaint.Dark(col))
                                For i As Integer = 0 To els.Count - 1
                                    Dim e As Element = els(i)
                                    Dim yh As Single = ys.ToPx(e.HighValue, plot), yl As Single = ys.ToPx(e.LowValue, plot)
                                    Dim bar As New RectangleF(pts(i).X - barW / 2, yh, barW, Math.Max(1, yl - yh))
                                    g.FillRectangle(brush, bar)
                                    g.DrawRectangle(outline, bar.X, bar.Y, bar.Width, bar.Height)
                                    g.DrawLine(outline, bar.X, pts(i).Y, bar.Right, pts(i).Y)
                                Next
                            End Using
                        Case Else ' HighLowA: high-low line, open tick left, close tick right
                            For i As Integer = 0 To els.Count - 1
                                Dim e As Element = els(i)
                                Dim x As Single = pts(i).X
                                g.DrawLine(pen, x, ys.ToPx(e.HighValue, plot), x, ys.ToPx(e.LowValue, plot))
                                Dim yo As Single = ys.ToPx(e.OpenValue, plot)
                                g.DrawLine(pen, x - barW / 2, yo, x, yo)
                                g.DrawLine(pen, x, pts(i).Y, x + barW / 2, pts(i).Y)
                            Next
                    End Select
                Else
                    Dim st As SeriesType = CType(CInt(t), SeriesType)
                    Dim baseY As Single = If(ys.Log, plot.Bottom, ys.ToPx(Math.Max(ys.Min, Math.Min(ys.Max, 0)), plot))
                    Select Case st
                        Case SeriesType.Bar
                            For Each p As PointF In pts
                                g.FillRectangle(brush, p.X - barW / 2, Math.Min(p.Y, baseY), barW, Math.Max(1, Math.Abs(baseY - p.Y)))
                            Next
                        Case SeriesType.Mountain
                            If pts.Length > 1 Then
                                Dim poly As New List(Of PointF)(pts)
                                poly.Add(New PointF(pts(pts.Length - 1).X, baseY))
                                poly.Add(New PointF(pts(0).X, baseY))
                                Using fill As New SolidBrush(Color.FromArgb(110, col))
                                    g.FillPolygon(fill, poly.ToArray())
                                End Using
                                g.DrawLines(pen, pts)
                            End If
                        Case SeriesType.Spline
                            If pts.Length > 2 Then
                                g.DrawCurve(pen, pts, 0.5F)
                            ElseIf pts.Length = 2 Then
                                g.DrawLines(pen, pts)
                            End If
                        Case SeriesType.Point, SeriesType.Scatter
                        Case Else
                            If pts.Length > 1 Then g.DrawLines(pen, pts)
                    End Select
                    If st <> SeriesType.Bar Then
                        For i As Integer = 0 To els.Count - 1
                            Dim m As MarkerStyle = ResolveMarker(s, els(i), col)
                            If m.Visible AndAlso m.Type <> ElementMarkerType.None Then DrawMarker(g, m, pts(i), col)
                        Next
                    End If
                End If
            End Using

            For i As Integer = 0 To els.Count - 1
                Dim e As Element = els(i)
                If ResolveShowValue(s, e) Then
                    Dim text As String = FillTemplate(ResolveLabelText(s, e), e, s, Nothing, "")
                    Using b As New SolidBrush(ResolveLabelColor(s, e))
                        Dim sz As SizeF = g.MeasureString(text, Font)
                        g.DrawString(text, Font, b, pts(i).X - sz.Width / 2, pts(i).Y - sz.Height - 4)
                    End Using
                End If
                If hits IsNot Nothing Then hits.Add(New Hit With {.Point = pts(i), .Element = e, .Series = s})
            Next
        End Sub

        Private Shared Sub DrawMarker(ByVal g As Graphics, ByVal m As MarkerStyle, ByVal p As PointF, ByVal outline As Color)
            Dim r As Single = Math.Max(2, m.Size) / 2.0F
            Dim x As Single = p.X, y As Single = p.Y
            Dim poly As PointF() = Nothing
            Select Case m.Type
                Case ElementMarkerType.Square
                    poly = {New PointF(x - r, y - r), New PointF(x + r, y - r), New PointF(x + r, y + r), New PointF(x - r, y + r)}
                Case ElementMarkerType.Triangle
                    poly = {New PointF(x, y - r), New PointF(x + r, y + r), New PointF(x - r, y + r)}
                Case ElementMarkerType.Pyramid
                    poly = {New PointF(x, y - 1.6F * r), New PointF(x + r, y + r), New PointF(x - r, y + r)}
                Case ElementMarkerType.ArrowUp
                    poly = {New PointF(x, y - r), New PointF(x + r, y), New PointF(x + r / 2, y), New PointF(x + r / 2, y + r), New PointF(x - r / 2, y + r), New PointF(x - r / 2, y), New PointF(x - r, y)}
                Case ElementMarkerType.Star
                    Dim pts As New List(Of PointF)
                    For k As Integer = 0 To 9
                        Dim rr As Single = If(k Mod 2 = 0, r, r * 0.45F)
                        Dim ang As Double = -Math.PI / 2 + k * Math.PI / 5
                        pts.Add(New PointF(x + rr * CSng(Math.Cos(ang)), y + rr * CSng(Math.Sin(ang))))
                    Next
                    poly = pts.ToArray()
                Case ElementMarkerType.Cross
                    Using p2 As New Pen(m.Color, 2)
                        g.DrawLine(p2, x - r, y - r, x + r, y + r)
                        g.DrawLine(p2, x - r, y + r, x + r, y - r)
                    End Using
                    Return
            End Select
            Using b As New SolidBrush(m.Color), pen As New Pen(outline)
                If poly Is Nothing Then
                    g.FillEllipse(b, x - r, y - r, 2 * r, 2 * r)
                    g.DrawEllipse(pen, x - r, y - r, 2 * r, 2 * r)
                Else
                    g.FillPolygon(b, poly)
                    g.DrawPolygon(pen, poly)
                End If
            End Using
        End Sub

        ''' <summary>Each series of the main area as a pie of its positive values, side by side.</summary>
        Private Sub DrawPies(ByVal g As Graphics, ByVal r As Rectangle, ByVal hits As List(Of Hit))
            Dim list As List(Of Series) = SeriesCollection.Where(Function(s) s.Elements.Any(Function(e) e.PlotValue > 0)).ToList()
            If list.Count = 0 Then Return
            Dim cellW As Integer = r.Width \ list.Count
            For i As Integer = 0 To list.Count - 1
                Dim s As Series = list(i)
                Dim cell As New Rectangle(r.X + i * cellW, r.Y, cellW, r.Height)
                Dim side As Integer = Math.Min(cell.Width, cell.Height)
                Dim pad As Integer = Math.Min(If(ChartArea.Padding > 0, ChartArea.Padding, 40), side \ 3)
                Dim d As Single = Math.Max(10, side - 2 * pad)
                Dim pr As New RectangleF(cell.X + (cell.Width - d) / 2, cell.Y + (cell.Height - d) / 2, d, d)
                Dim cx As Single = pr.X + d / 2, cy As Single = pr.Y + d / 2
                Dim els As List(Of Element) = s.Elements.Where(Function(e) e.PlotValue > 0).ToList()
                Dim total As Double = els.Sum(Function(e) e.PlotValue)
                Dim angle As Single = -90
                For j As Integer = 0 To els.Count - 1
                    Dim e As Element = els(j)
                    Dim sweep As Single = CSng(e.PlotValue / total * 360)
                    Using b As New SolidBrush(SliceColor(e, j))
                        g.FillPie(b, pr.X, pr.Y, pr.Width, pr.Height, angle, sweep)
                    End Using
                    g.DrawPie(Pens.White, pr.X, pr.Y, pr.Width, pr.Height, angle, sweep)
                    Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                    Dim cos As Single = CSng(Math.Cos(mid)), sin As Single = CSng(Math.Sin(mid))
                    If hits IsNot Nothing Then
                        Dim path As New GraphicsPath
                        path.AddPie(pr.X, pr.Y, pr.Width, pr.Height, angle, Math.Max(sweep, 0.1F))
                        hits.Add(New Hit With {.Path = path, .Element = e, .Series = s})
                    End If
                    If ResolveShowValue(s, e) Then
                        Dim text As String = FillTemplate(ResolveLabelText(s, e), e, s, Nothing, "")
                        Dim rad As Single = d / 2
                        g.DrawLine(Pens.Gray, cx + cos * rad, cy + sin * rad, cx + cos * (rad + 10), cy + sin * (rad + 10))
                        Dim sz As SizeF = g.MeasureString(text, Font)
                        Dim lx As Single = cx + cos * (rad + 12) - If(cos < 0, sz.Width, 0)
                        Dim ly As Single = cy + sin * (rad + 12) - sz.Height / 2
                        Using b As New SolidBrush(ResolveLabelColor(s, e))
                            g.DrawString(text, Font, b, lx, ly)
                        End Using
                    End If
                    angle += sweep
                Next
            Next
        End Sub

        Private Shared Sub FillBox(ByVal g As Graphics, ByVal r As Rectangle, ByVal fill As Color, ByVal border As Color)
            If Not fill.IsEmpty AndAlso fill.A > 0 Then
                Using b As New SolidBrush(fill)
                    g.FillRectangle(b, r)
                End Using
            End If
            If Not border.IsEmpty AndAlso border.A > 0 Then
                Using p As New Pen(border)
                    g.DrawRectangle(p, r)
                End Using
            End If
        End Sub
#End Region

#Region "Defaults: element, series, default series, chart"
        Private Function ResolveType(ByVal s As Series) As Object
            If s.Type IsNot Nothing Then Return s.Type
            If DefaultSeries.Type IsNot Nothing Then Return DefaultSeries.Type
            Return SeriesType.Line
        End Function

        Private Function Chain(ByVal s As Series, ByVal e As Element) As Element()
            Return {e, s.DefaultElement, DefaultSeries.DefaultElement, DefaultElement}
        End Function

        Private Function SeriesColor(ByVal s As Series, ByVal index As Integer) As Color
            If Not s.DefaultElement.Color.IsEmpty Then Return s.DefaultElement.Color
            If Not DefaultSeries.DefaultElement.Color.IsEmpty Then Return DefaultSeries.DefaultElement.Color
            Return PaletteColor(index)
        End Function

        Private Function SliceColor(ByVal e As Element, ByVal index As Integer) As Color
            Return If(e.Color.IsEmpty, PaletteColor(index), e.Color)
        End Function

        Private Function PaletteColor(ByVal index As Integer) As Color
            Dim pal As Color() = If(Palette IsNot Nothing AndAlso Palette.Length > 0, Palette, DefaultPalette)
            Return pal(index Mod pal.Length)
        End Function

        Private Function ResolveMarker(ByVal s As Series, ByVal e As Element, ByVal seriesColor As Color) As MarkerStyle
            Dim m As New MarkerStyle With {.Visible = True, .Type = ElementMarkerType.Circle, .Size = 5, .Color = Color.Empty}
            Dim vis As Boolean = False, typ As Boolean = False, siz As Boolean = False
            For Each d As Element In Chain(s, e)
                If d Is Nothing Then Continue For
                Dim mk As ElementMarker = d.MarkerIfAny
                If mk Is Nothing Then Continue For
                If Not vis AndAlso mk.VisibleSet.HasValue Then m.Visible = mk.VisibleSet.Value : vis = True
                If Not typ AndAlso mk.TypeSet.HasValue Then m.Type = mk.TypeSet.Value : typ = True
                If Not siz AndAlso mk.SizeSet.HasValue Then m.Size = mk.SizeSet.Value : siz = True
                If m.Color.IsEmpty Then m.Color = mk.Color
            Next
            If m.Color.IsEmpty Then m.Color = If(e.Color.IsEmpty, seriesColor, e.Color)
            Return m
        End Function

        Private Function ResolveShowValue(ByVal s As Series, ByVal e As Element) As Boolean
            For Each d As Element In Chain(s, e)
                If d IsNot Nothing AndAlso d.ShowValueSet.HasValue Then Return d.ShowValueSet.Value
            Next
            Return False
        End Function

        Private Function ResolveLabelText(ByVal s As Series, ByVal e As Element) As String
            For Each d As Element In {e, s.DefaultElement}
                If d.SmartLabelIfAny IsNot Nothing AndAlso d.SmartLabelIfAny.Text <> "" Then Return d.SmartLabelIfAny.Text
            Next
            For Each d As Element In Chain(s, e)
                If d IsNot Nothing AndAlso d.LabelTemplate <> "" Then Return d.LabelTemplate
            Next
            Return "%YValue"
        End Function

        Private Function ResolveLabelColor(ByVal s As Series, ByVal e As Element) As Color
            For Each d As Element In Chain(s, e)
                If d IsNot Nothing AndAlso d.SmartLabelIfAny IsNot Nothing AndAlso Not d.SmartLabelIfAny.Color.IsEmpty Then Return d.SmartLabelIfAny.Color
            Next
            Return Color.Black
        End Function

        Private Function ToolTipText(ByVal s As Series, ByVal e As Element) As String
            Dim t As String = ""
            For Each d As Element In {e, s.DefaultElement, DefaultSeries.DefaultElement}
                If d.ToolTip <> "" Then t = d.ToolTip
                If t = "" AndAlso d.HotspotIfAny IsNot Nothing Then t = d.HotspotIfAny.ToolTip
                If t <> "" Then Exit For
            Next
            If t = "" Then t = ToolTipTemplate
            If t = "" Then t = "%Name: %YValue"
            Return FillTemplate(t, e, s, Nothing, "")
        End Function

        ''' <summary>Replaces %Token and &lt;%Token,format&gt; (YValue, Value, XValue, Name) in a label text.
        ''' For axis labels value is the tick value and defaultFormat its format.</summary>
        Private Shared Function FillTemplate(ByVal template As String, ByVal e As Element, ByVal s As Series, ByVal value As Object, ByVal defaultFormat As String) As String
            Return Regex.Replace(template, "<%(\w+)(?:,([^>]*))?>|%(\w+)",
                Function(m As Match) As String
                    Dim name As String = If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(3).Value).ToLowerInvariant()
                    Dim fmt As String = If(m.Groups(2).Success, m.Groups(2).Value, "")
                    Select Case name
                        Case "value", "yvalue"
                            If value IsNot Nothing Then Return Microsoft.VisualBasic.Format(value, If(fmt <> "", fmt, defaultFormat))
                            If e Is Nothing Then Return m.Value
                            Return Microsoft.VisualBasic.Format(e.PlotValue, If(fmt <> "", fmt, "#,##0.##"))
                        Case "xvalue"
                            If e Is Nothing Then Return m.Value
                            Return e.XDateTime.ToString(If(fmt <> "", fmt, "d"))
                        Case "name"
                            If e IsNot Nothing AndAlso e.Name <> "" Then Return e.Name
                            If s IsNot Nothing Then Return Trim(s.Name)
                            Return ""
                        Case Else
                            Return m.Value
                    End Select
                End Function)
        End Function

        Private Shared Function ColorOr(ByVal c As Color, ByVal fallback As Color) As Color
            Return If(c.IsEmpty, fallback, c)
        End Function

        ''' <summary>The colours of a named palette: fixed sets for One, Two and Grayscale, hues
        ''' turned by the palette's number for the others.</summary>
        Private Shared Function PaletteColors(ByVal p As Palette) As Color()
            Select Case p
                Case Global.dotnetCHARTING.WinForms.Palette.One
                    Return {Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.Goldenrod, Color.MediumOrchid, Color.Teal, Color.Crimson, Color.SlateGray}
                Case Global.dotnetCHARTING.WinForms.Palette.Two
                    Return {Color.Navy, Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.SteelBlue, Color.Olive, Color.Purple, Color.Sienna}
                Case Global.dotnetCHARTING.WinForms.Palette.Grayscale
                    Return {Color.Black, Color.DimGray, Color.Gray, Color.DarkGray, Color.Silver, Color.LightGray}
            End Select
            Dim result(11) As Color
            For k As Integer = 0 To 11
                Dim h As Double = ((k * 137 + CInt(p) * 23) Mod 360) / 60.0
                Dim x As Double = 1 - Math.Abs(h Mod 2 - 1)
                Dim rgb As Double() = Choose3(h, x)
                result(k) = Color.FromArgb(CInt(40 + rgb(0) * 180), CInt(40 + rgb(1) * 180), CInt(40 + rgb(2) * 180))
            Next
            Return result
        End Function

        Private Shared Function Choose3(ByVal h As Double, ByVal x As Double) As Double()
            Select Case CInt(Math.Floor(h))
                Case 0 : Return {1, x, 0}
                Case 1 : Return {x, 1, 0}
                Case 2 : Return {0, 1, x}
                Case 3 : Return {0, x, 1}
                Case 4 : Return {x, 0, 1}
                Case Else : Return {1, 0, x}
            End Select
        End Function
#End Region

    End Class

End Namespace
