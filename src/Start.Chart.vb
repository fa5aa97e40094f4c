' Draws the price chart for one record, handles Ctrl+C on the form's grid views, and opens a
' ticker label's target when it is clicked. Charting turns a range code into a date window and
' loads quote history as a candlestick series. Depending on Config flags it adds transactions, a
' flat cost line and two flat SL/SB lines, then fits both axes around the data. The series are
' gathered inside the Try, but the Finally block adds them to Chart1 and sets the axes, so the
' chart is still refreshed after a failed load or an early Exit Sub.
Imports QC1x.Module1
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository


Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds Chart1 from scratch for record ID. Range picks the window: 0 uses the configured
    ''' Chart_Start/Chart_End, 1 starts at midnight today, 2 to 10 reach back from now, and any
    ''' other value falls back to twenty years. ResetChart is not read.
    ''' </summary>
    Public Sub Charting(ByVal ID As Long, ByVal Range As Integer, ByVal ResetChart As Boolean)

        Dim ToDay1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim ToDay2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim Start_Date As Date, End_Date As Date
        Dim SeriesAll As dotnetCHARTING.WinForms.SeriesCollection
        Dim Series_Hist As dotnetCHARTING.WinForms.Series = New dotnetCHARTING.WinForms.Series
        Dim Series_Cost As dotnetCHARTING.WinForms.Series = New dotnetCHARTING.WinForms.Series
        Dim Series_Trans As dotnetCHARTING.WinForms.Series = New dotnetCHARTING.WinForms.Series
        Dim DE As dotnetCHARTING.WinForms.DataEngine
        Dim MinEl As Double, MaxEl As Double
        Dim Min_Cost As Double, Max_Cost As Double
        Dim Start_Date2 As Date

        ' Relative windows keep the current time of day, so Range 2 runs from exactly seven days
        ' ago up to this moment.
        Select Case Range

            Case 0
                Start_Date = [Config].Chart_Start
                End_Date = [Config].Chart_End
            Case 1
                Start_Date = Now.Date
                End_Date = Now
            Case 2
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -7, Now)
                End_Date = Now
            Case 3
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -1, Now)
                End_Date = Now
            Case 4
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -3, Now)
                End_Date = Now
            Case 5
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -6, Now)
                End_Date = Now
            Case 6
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -1, Now)
                End_Date = Now
            Case 7
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -3, Now)
                End_Date = Now
            Case 8
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -5, Now)
                End_Date = Now
            Case 9
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -10, Now)
                End_Date = Now
            Case 10
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -20, Now)
                End_Date = Now
            Case Else
                Start_Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -20, Now)
                End_Date = Now

        End Select

        Try

            Chart1.SeriesCollection.Clear()

            '' select the recored we work with
            Try
                ' FindById yields Nothing for an unknown ID, so the property access throws and the
                ' Catch leaves the method. The outer Finally still runs, so an empty chart with
                ' the current axes is drawn.
                Chart1.Title = QCDataSet.QCview.FindById(ID).Item
            Catch ex As Exception
                ' NOP currently
                Exit Sub
            End Try
            Chart1.NoDataText = q(493)
            DE = New dotnetCHARTING.WinForms.DataEngine

            DE.ConnectionString = connectionString
            DE.DataProviderType = dotnetCHARTING.WinForms.DataProviderType.SqlClient
            DE.StartDate = Start_Date
            DE.EndDate = End_Date
            DE.SqlStatement = "SELECT QuoteDate,Quote FROM Hist WHERE ID=" & ID & " ORDER BY QuoteDate"
            Try
                SeriesAll = DE.GetFinancialSeries()
                If SeriesAll.Count > 0 Then
                    Series_Hist = SeriesAll.Item(0)
                    Series_Hist.Type = dotnetCHARTING.WinForms.SeriesTypeFinancial.Candlestick
                    Series_Hist.Name = q(520)
                    If [Config].Chart_Linear = False Then
                        Series_Hist.Name = Series_Hist.Name & " (" & q(650) & ")"
                    End If
                    Series_Hist.DefaultElement.Color = Color.Black

                    ' Records the date of the first quote so that the Finally block can move the
                    ' axis start forward to where the data begins.
                    Start_Date2 = Series_Hist.Elements.Item(0).XDateTime

                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Try
                If [Config].Chart_Trans = True Then
                    ' GetTrans on the Chart form supplies the transaction points for the same
                    ' window. They are drawn as a line with white circle markers.
                    Series_Trans = My.Forms.Chart.GetTrans(ID, Start_Date, End_Date)
                    Series_Trans.Name = q(399)
                    Series_Trans.Type = dotnetCHARTING.WinForms.SeriesType.Line
                    Series_Trans.DefaultElement.ToolTip = Series_Trans.Name
                    Series_Trans.DefaultElement.Marker.Visible = True
                    Series_Trans.DefaultElement.Marker.Type = dotnetCHARTING.WinForms.ElementMarkerType.Circle
                    Series_Trans.DefaultElement.Marker.Color = Color.White
                    Series_Trans.DefaultElement.Marker.Size = 6
                    If Series_Trans.Elements.Count > 0 Then
                        ' A transaction earlier than the first quote pulls the start back, so that
                        ' transaction stays visible.
                        If Start_Date2 > Series_Trans.Elements.Item(0).XDateTime Then
                            Start_Date2 = Series_Trans.Elements.Item(0).XDateTime
                        End If
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Chart1.ExtraChartAreas.Clear()

        Catch ex As Exception
            LogExc(ex)
        Finally

            ' Start_Date2 stays at its default Date value when nothing was loaded, which leaves
            ' the window unchanged. For example, a one-year window whose quotes begin three months
            ' ago gets an axis that starts three months ago.
            If Start_Date2 > Start_Date Then
                Start_Date = Start_Date2
            End If

            Chart1.XAxis.Minimum = Start_Date
            Chart1.XAxis.Maximum = End_Date


            If Not Series_Hist Is Nothing Then
                ' Each series is trimmed to the same window that the X axis shows.
                Series_Hist.Trim(Start_Date, End_Date, dotnetCHARTING.WinForms.ElementValue.YValue)
                Chart1.SeriesCollection.Add(Series_Hist)
            End If

            If [Config].Chart_Trans = True Then
                ' Only a transaction series that has at least one point is added. The empty branch
                ' skips a Nothing series.
                If Series_Trans Is Nothing Then
                Else
                    If Series_Trans.Elements.Count > 0 Then
                        Series_Trans.Trim(Start_Date, End_Date, dotnetCHARTING.WinForms.ElementValue.YValue)
                        Chart1.SeriesCollection.Add(Series_Trans)
                    End If
                End If

                ' The cost line has two points, one at each end of the window, both at the
                ' record's Paid value, so it draws as a horizontal line. If the record is missing,
                ' YValue stays 0.
                ToDay1.XDateTime = Start_Date
                If Not QCDataSet.QCview.FindById(ID) Is Nothing Then
                    ToDay1.YValue = QCDataSet.QCview.FindById(ID).Paid
                End If
                Series_Cost.Elements.Add(ToDay1)
                ToDay2.XDateTime = End_Date
                ToDay2.YValue = ToDay1.YValue

                Series_Cost.Elements.Add(ToDay2)

                Series_Cost.Name = q(105)
                Series_Cost.Type = dotnetCHARTING.WinForms.SeriesType.Spline
                Series_Cost.DefaultElement.ToolTip = Series_Cost.Name
                Series_Cost.DefaultElement.Marker.Visible = False
                Series_Cost.Line.Width = 2
                Series_Cost.DefaultElement.Color = Color.Violet
                If Series_Cost.Elements.Count > 0 Then
                    ' A cost of 0 or less is never drawn.
                    If ToDay1.YValue > 0 Then
                        Chart1.SeriesCollection.Add(Series_Cost)
                    End If
                End If

            End If

            Try
                If [Config].Chart_slsb = True Then
                    Dim Series_SL As dotnetCHARTING.WinForms.Series = New dotnetCHARTING.WinForms.Series
                    Dim Series_SB As dotnetCHARTING.WinForms.Series = New dotnetCHARTING.WinForms.Series

                    Dim Sb_Start As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
                    Dim Sb_End As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
                    Dim Sl_Start As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
                    Dim Sl_End As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element


                    Sl_Start.XDateTime = Start_Date

                    ' If the SL lookup throws, for example because the item row is missing, the SL
                    ' line is skipped and the code jumps to the SB part. An SB failure likewise
                    ' jumps past SB.
                    Try
                        Sl_Start.YValue = QCDataSet.Items.FindByID(ID).SL
                    Catch
                        GoTo SB_Part
                    End Try
                    Series_SL.Elements.Add(Sl_Start)

                    Sl_End.XDateTime = End_Date
                    Sl_End.YValue = Sl_Start.YValue
                    Series_SL.Elements.Add(Sl_End)


                    Series_SL.Name = q(102)
                    Series_SL.Type = dotnetCHARTING.WinForms.SeriesType.Spline
                    Series_SL.DefaultElement.ToolTip = Series_SL.Name
                    Series_SL.DefaultElement.Marker.Visible = False
                    Series_SL.Line.Width = 2
                    Series_SL.DefaultElement.Color = Color.YellowGreen

                    ' Both flat lines are drawn only when their level is above zero. SL and SB
                    ' share the same colour.
                    If Series_SL.Elements.Count > 0 And Sl_Start.YValue > 0 Then
                        Chart1.SeriesCollection.Add(Series_SL)
                    End If

SB_Part:
                    Sb_Start.XDateTime = Start_Date
                    Try
                        Sb_Start.YValue = QCDataSet.Items.FindByID(ID).SB
                    Catch
                        GoTo END_SL_SB
                    End Try
                    Series_SB.Elements.Add(Sb_Start)

                    Sb_End.XDateTime = End_Date
                    Sb_End.YValue = Sb_Start.YValue
                    Series_SB.Elements.Add(Sb_End)

                    Series_SB.Name = q(103)
                    Series_SB.Type = dotnetCHARTING.WinForms.SeriesType.Spline
                    Series_SB.DefaultElement.ToolTip = Series_SB.Name
                    Series_SB.DefaultElement.Marker.Visible = False
                    Series_SB.Line.Width = 2
                    Series_SB.DefaultElement.Color = Color.YellowGreen

                    If Series_SB.Elements.Count > 0 And Sb_Start.YValue > 0 Then
                        Chart1.SeriesCollection.Add(Series_SB)
                    End If
END_SL_SB:
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try


            Try
                If Series_Hist Is Nothing = False Then
                    ' The lowest and highest closing prices set the starting Y bounds.
                    Min_Cost = Series_Hist.Calculate("test", dotnetCHARTING.WinForms.Calculation.Minimum).Close
                    Max_Cost = Series_Hist.Calculate("test", dotnetCHARTING.WinForms.Calculation.Maximum).Close
                End If
                If Series_Cost Is Nothing = False Then
                    MinEl = Series_Cost.Calculate("test", dotnetCHARTING.WinForms.Calculation.Minimum).YValue
                    MaxEl = Series_Cost.Calculate("test", dotnetCHARTING.WinForms.Calculation.Maximum).YValue
                    ' A positive cost value widens the bounds when it lies outside the price
                    ' range. A cost of 0 is ignored.
                    If ((Min_Cost > MinEl) And (MinEl > 0)) Then
                        Min_Cost = MinEl
                    End If
                    If ((Max_Cost < MaxEl) And (MaxEl > 0)) Then
                        Max_Cost = MaxEl
                    End If
                End If
                ' Pads 10% outward in both directions, whatever the sign. With closes from 50 to
                ' 80 and a cost of 90, the bounds become 45 and 99. A negative minimum is
                ' multiplied by 1.1, and a negative maximum by 0.9, so both still move outward.
                If Min_Cost > 0 Then
                    Min_Cost = Min_Cost * 0.9
                Else
                    Min_Cost = Min_Cost * 1.1
                End If


                If Max_Cost > 0 Then
                    Max_Cost = Max_Cost * 1.1
                Else
                    Max_Cost = Max_Cost * 0.9
                End If

                ' Explicit bounds are set only when Chart_Linear is False. Otherwise NaN lets the
                ' chart scale the axis itself, which is also the fallback when any calculation
                ' fails.
                If [Config].Chart_Linear = False Then
                    Chart1.YAxis.Minimum = Min_Cost
                    Chart1.YAxis.Maximum = Max_Cost
                Else
                    Chart1.YAxis.Minimum = Double.NaN
                    Chart1.YAxis.Maximum = Double.NaN
                End If
            Catch ex As Exception
                LogExc(ex)
                Chart1.YAxis.Minimum = Double.NaN
                Chart1.YAxis.Maximum = Double.NaN
            End Try

            Chart1.RefreshChart()

        End Try

    End Sub

    ''' <summary>
    ''' Copies the focused cell's display text from whichever grid view has focus.
    ''' </summary>
    Private Sub Start_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key is marked handled even if neither grid view has focus.
        ' KeyCode, not KeyValue: Mono's KeyValue keeps the modifier bits (Ctrl+C is not Keys.C there).
        If e.Control And e.KeyCode = Keys.C Then
            If GridView1.IsFocusedView Then
                set_Clipboard(GridView1.GetFocusedDisplayText())
            End If
            If CardView1.IsFocusedView Then
                set_Clipboard(CardView1.GetFocusedDisplayText())
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next silently skips any failure, such as a sender that is not a LabelControl
    ''' or a target that cannot be started.
    ''' </summary>
    Private Sub Ticker_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        KeyClick()
        Dim LC As DevExpress.XtraEditors.LabelControl
        LC = CType(sender, DevExpress.XtraEditors.LabelControl)
        Dim Counter As Integer = -1, Ctr As Integer
        ' Finds the clicked label in TickerLabel by reference identity. Counter stays -1 when the
        ' sender is not in the array.
        For Ctr = LBound(TickerLabel) To UBound(TickerLabel)
            If TickerLabel(Ctr) Is LC Then Counter = Ctr : Exit For
        Next Ctr
        If Counter >= 0 Then
            ' The label's ToolTip text is passed to Process.Start, so it must hold something the
            ' shell can open.
            Process.Start(TickerLabel(Counter).ToolTip)
        End If

    End Sub
End Class
