' Handles the Chart form's toolbar, date, benchmark, export and drawing commands, turning each
' into Config settings, a save_Configfile call and a redraw through Charting. Every redraw uses
' the grid row focused on the Start form and a time-range index. Helper functions do three jobs:
' they rescale series to percent of a benchmark base, they cut series to a date window, and they
' load buy and sell transactions from the Trans table as marker points. In drawing mode (Zeiger >
' 0), chart clicks add points to the last series in customSeriesList. ElementCount counts the
' points of that series, and customSeriesCount tracks the length of the list.
Imports System.Drawing

Imports dotnetCHARTING.WinForms
Imports System.Data
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports System.Security.Principal
Imports Microsoft.Win32
Imports System.Net.IPAddress
Imports System.Net.Dns
Imports System.Management
Imports DevExpress.XtraBars.Docking
Imports System.IO.Path

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rescales ser to percent of its first close on or after date1 and returns that base close. The
    ''' caller's series is replaced because ser is ByRef. With no benchmark selected, ser is
    ''' unchanged and 1 is returned.
    ''' </summary>
    Private Function BenchMarking(ByRef ser As Series, ByVal date1 As Date) As Double


        Dim p As Integer
        Dim a As Double = 1

        If IndexBenchmark > 0 Then

            ' Takes the first element on or after date1. If none is found, a stays 1 and
            ' the series is only divided by 0.01.
            For p = 0 To ser.Elements.Count - 1
                If ser.Elements(p).XDateTime >= date1 Then
                    a = ser.Elements(p).Close
                    Exit For

                End If
            Next

            ' The legend name gets " [%] " plus the Item of the QCview row found by the ID of the
            ' focused grid row.
            ser.Name = ser.Name & " [%] " & "(" & C_QCDataset.QCview.FindById(Start.GridView1.GetFocusedRowCellValue("ID")).Item & ")"
            ' Dividing by a hundredth of the base puts every value in percent of it: with a base
            ' close of 50 the divisor is 0.5, so a close of 60 becomes 120.
            ser = Series.Divide(ser, a * 0.01)
            ' Linear mode shifts to percent change, so the base point reads 0 and the 120 above
            ' becomes 20.
            If Config.Chart_Linear = True Then
                ser = Series.Add(ser, -100)
            End If

        End If
        Return a

    End Function
    ''' <summary>
    ''' Applies the same percent transform as BenchMarking but divides by the stored Factor instead
    ''' of searching for a base; it does not rename the series and does not return anything.
    ''' Example: with Factor 80, a value of 100 becomes 125, or 25 in linear mode.
    ''' </summary>
    Private Sub Bench(ByRef ser As Series)


        If IndexBenchmark > 0 Then

            ser = Series.Divide(ser, Factor * 0.01)

            If Config.Chart_Linear = True Then

                ser = Series.Add(ser, -100)

            End If


        End If

    End Sub

    ''' <summary>
    ''' Builds a new series from the elements of sx whose XDateTime lies between date1 and date2,
    ''' both ends included, keeping the order of sx.
    ''' </summary>
    Public Function sc_Limit(ByVal sx As Series, ByVal date1 As Date, ByVal date2 As Date) As Series

        Dim j As Long
        Dim s As New Series

        ' Because of this, an error on one element moves on to the next statement, so the loop
        ' keeps going and whatever was collected is still returned.
        On Error Resume Next

        For j = 0 To sx.Elements.Count - 1

            If sx(j).XDateTime >= date1 And sx(j).XDateTime <= date2 Then

                s.AddElements(sx(j))

            End If

        Next

        Return s

    End Function


    ''' <summary>
    ''' Returns one point per trade for this ID between the two dates, ordered by TransDate. Y is
    ''' the trade price, and the tooltip shows the date, price, shares and total cost.
    ''' </summary>
    Public Function GetTrans(ByVal ID As Long, ByVal Date1 As Date, ByVal Date2 As Date) As Series

        Dim sqlconnection1 As New System.Data.SqlClient.SqlConnection(connectionString)
        Dim sqlcommand1 As New SqlClient.SqlCommand("", sqlconnection1)
        Dim sqlReader As System.Data.SqlClient.SqlDataReader = Nothing
        Dim result As Series
        Dim element As Element
        Dim e As System.Exception

        result = New Series

        Try

            sqlconnection1.Open()
            sqlcommand1.CommandText = "SELECT TransDate,Type,Shares,Price, Fee FROM Trans WHERE ID=@ID AND TransDate >= @Date1 AND TransDate <= @Date2 ORDER BY TransDate"
            sqlcommand1.Parameters.AddWithValue("@ID", ID)
            ' The dates are sent as text in "yyyyMMdd HH:mm:ss" form, so the server converts them
            ' to the column's type.
            sqlcommand1.Parameters.AddWithValue("@Date1", Format(Date1, "yyyyMMdd HH:mm:ss"))
            sqlcommand1.Parameters.AddWithValue("@Date2", Format(Date2, "yyyyMMdd HH:mm:ss"))
            sqlReader = sqlcommand1.ExecuteReader()

            While sqlReader.Read()

                element = New Element

                element.XDateTime = sqlReader.GetDateTime(0)
                ' Column 3 is Price; it becomes the point's Y value so the marker sits at the
                ' traded price.
                element.Close = sqlReader.GetDouble(3)

                ' The Type byte selects the style: 1 gives a light-green marker labelled q(177),
                ' and 2 a salmon marker labelled q(178). Rows of any other type are skipped.
                Select Case sqlReader.GetByte(1)

                    Case 1
                        element.Marker.Color = Color.LightGreen

                        ' The arithmetic runs before the & joins, so the last line shows shares
                        ' times price plus fee: 10 shares at 20 with a fee of 5 shows 205.
                        element.ToolTip = q(177) & ": " & element.XDateTime _
                            & vbCrLf & q(165) & ": " & element.Close _
                            & vbCrLf & q(163) & ": " & sqlReader.GetDouble(2) _
                            & vbCrLf & q(166) & ": " & sqlReader.GetDouble(2) * element.Close + sqlReader.GetDouble(4)
                        result.Elements.Add(element)

                    Case 2
                        element.Marker.Color = Color.LightSalmon

                        element.ToolTip = q(178) & ": " & element.XDateTime _
                            & vbCrLf & q(165) & ": " & element.Close _
                            & vbCrLf & q(163) & ": " & sqlReader.GetDouble(2) _
                            & vbCrLf & q(166) & ": " & sqlReader.GetDouble(2) * element.Close + sqlReader.GetDouble(4)
                        result.Elements.Add(element)

                End Select

            End While

        Catch e

        Finally
            ' In the Finally block the reader and connection are always closed, and the function
            ' returns the rows read so far, or an empty series if the query failed, since the
            ' Catch block swallows the error.
            If sqlReader IsNot Nothing Then
                sqlReader.Close()
            End If
            sqlconnection1.Close()
            GetTrans = result
        End Try

    End Function
    Private Sub Chart_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub
    Private Sub Chart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        ' Pressing Escape closes the chart form.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Finds the index of the chosen range text among combo items 0..TimeRange, stores it as
    ''' Config.Chart_Range, saves the settings and redraws with that index.
    ''' </summary>
    Private Sub RepositoryItemComboBox1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox1.EditValueChanged

        Dim i As Integer
        Dim j As Integer

        On Error Resume Next

        KeyClick()

        ' If no item matches, j stays 0. If texts repeat, the last match wins.
        For i = 0 To TimeRange
            If sender.editvalue = RepositoryItemComboBox1.Items(i) Then
                j = i
            End If
        Next
        Config.Chart_Range = j
        save_Configfile()
        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), j, False)

    End Sub


    Private Sub RepositoryItemDateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemDateEdit1.EditValueChanged


        On Error Resume Next

        KeyClick()

        ' Choosing a start date shows q(495) in the range box and sets range index 0, so the chart
        ' uses the explicit dates instead of a preset range.
        BarEditItem3.EditValue = q(495)
        BarEditItem1.EditValue = sender.editvalue
        Config.Chart_Start = CDate(sender.editvalue)
        Config.Chart_Range = 0
        save_Configfile()

        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), 0, False)

    End Sub


    Private Sub RepositoryItemDateEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemDateEdit2.EditValueChanged


        On Error Resume Next


        KeyClick()

        ' Works like the start-date handler, but for the end date.
        BarEditItem3.EditValue = q(495)
        BarEditItem2.EditValue = sender.editvalue
        Config.Chart_End = CDate(sender.editvalue)


        Config.Chart_Range = 0
        save_Configfile()
        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), 0, False)


    End Sub


    Private Sub BarSubItem1_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarSubItem1.CloseUp


        ' Copies the Down state of every indicator toggle into Config once the menu closes.
        ' DoEvents processes pending window messages before the states are read.
        On Error Resume Next
        My.Application.DoEvents()
        Config.Chart_MA5 = BarButtonItem1.Down
        Config.Chart_MA38 = BarButtonItem2.Down
        Config.Chart_MA90 = BarButtonItem21.Down
        Config.Chart_MA200 = BarButtonItem3.Down
        Config.Chart_Volume = BarButtonItem4.Down
        Config.Chart_Trans = BarButtonItem6.Down
        Config.Chart_Momentum = BarButtonItem11.Down
        Config.Chart_BB = BarButtonItem12.Down
        Config.Chart_slsb = BarButtonItem13.Down
        Config.Chart_Aroon = BarButtonItem19.Down

        ' If more than one type button is down, the later check wins, so the highest type number
        ' is stored.
        If BarButtonItem15.Down = True Then
            Config.Chart_Type = 0
        End If

        If BarButtonItem16.Down = True Then
            Config.Chart_Type = 1
        End If

        If BarButtonItem17.Down = True Then
            Config.Chart_Type = 2
        End If

        If BarButtonItem18.Down = True Then
            Config.Chart_Type = 3
        End If

        save_Configfile()

        Redraw_Chart()

    End Sub

    ''' <summary>
    ''' Redraws for the range whose text is shown in BarEditItem3. When no item matches, it falls
    ''' back to TimeRange, whereas the combo handler falls back to 0.
    ''' </summary>
    Public Sub Redraw_Chart()
        Dim j As Integer
        Dim i As Integer

        i = TimeRange
        For j = 0 To TimeRange
            If BarEditItem3.EditValue = RepositoryItemComboBox1.Items(j) Then
                i = j
            End If

        Next
        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), i, False)
        My.Application.DoEvents()
        ResultClick()
    End Sub
    ''' <summary>
    ''' Renders the chart to a bitmap, saves it in the given format under the user's personal
    ''' documents folder, logs the path and opens the file with its associated program.
    ''' </summary>
    Private Sub Export(ByVal ext As ImageFormat)

        Dim b As Bitmap
        Dim p As String
        Dim C As Cursor
        Dim e As Exception
        My.Application.DoEvents()
        KeyClick()
        C = Chart1.Cursor
        ' The previous cursor is kept in C, and the Finally block puts it back even if saving or
        ' opening fails.
        Chart1.Cursor = Cursors.WaitCursor
        Try
            My.Application.DoEvents()
            Chart1.FileName = "QuoteCompilerChart"
            Chart1.FileManager.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            b = Chart1.GetChartBitmap()

            ' The format must be set before SaveImage, which writes the file in that format and
            ' returns its path.
            Chart1.FileManager.ImageFormat = ext
            p = Chart1.FileManager.SaveImage(b)
            Log(q(513) & ": " & p)

            ResultClick()

            Process.Start(p)

            Chart1.RefreshChart()

        Catch e

            LogExc(e)

        Finally

            Chart1.Cursor = C

        End Try

        My.Application.DoEvents()

    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick

        Export(dotnetCHARTING.WinForms.ImageFormat.Gif)

    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick

        Export(ImageFormat.Jpg)

    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick

        Export(ImageFormat.Svg)

    End Sub

    Private Sub BarButtonItem10_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick

        Export(ImageFormat.Png)

    End Sub

    Private Sub Chart1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseMove

        ' Every mouse move over the chart resets its cursor to CURS, the cursor that setZeiger is
        ' called after each mode change.
        Chart1.Cursor = CURS

    End Sub

    ''' <summary>
    ''' In drawing mode, a click turns the pixel position into axis values and appends a point to
    ''' the current custom series. Otherwise the click shows the coordinates in the window title.
    ''' </summary>
    Private Sub Chart1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseClick


        Dim customElement As Element

        If Zeiger > 0 Then
            KeyClick()

            customElement = New Element
            ' The first point of a series adds the custom series collection to the chart, so an
            ' empty series is never drawn.
            If ElementCount = 0 Then
                Chart1.SeriesCollection.Add(customSeriescollection)
            End If

            ElementCount = ElementCount + 1
            SimpleButton3.Enabled = True
            customElement.XDateTime = Chart1.XAxis.GetValueAtX(e.X)
            customElement.YValue = Chart1.YAxis.GetValueAtX(e.Y)
            ' In mode 2, each point gets its own label text, typed into the Text1 dialog.
            If RadioGroup1.EditValue = 2 Then
                Text1.ShowDialog()
                DirectCast(customElement.SmartLabel, dotnetCHARTING.WinForms.Label).Text = Text1.TextEdit1.Text

            End If
            Dim dt As Date = customElement.XDateTime
            ' The point is kept only when its X value has a time-of-day part and its Y value is
            ' not 0. ElementCount has already been raised either way.
            If dt.Date <> customElement.XDateTime And customElement.YValue <> 0 Then
                customSeriesList(customSeriesCount - 1).Elements.Add(customElement)
            End If
            customSeriescollection = customSeriesList
            Chart1.RefreshChart()

        Else
            ' The Y value is shown with up to three decimals, for example 12.3456 as 12.346.
            Me.Text = "  " & q(524) & ": " & sender.XAxis.GetValueAtx(e.X) & " :: " & Format(sender.YAxis.GetValueAtx(e.Y), "0.###")

        End If
    End Sub


    ''' <summary>
    ''' Works like Redraw_Chart but passes True as the third argument to Charting.
    ''' </summary>
    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick

        Dim j As Integer
        Dim i As Integer


        My.Application.DoEvents()

        i = TimeRange
        For j = 0 To TimeRange
            If BarEditItem3.EditValue = RepositoryItemComboBox1.Items(j) Then
                i = j
            End If

        Next
        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), i, True)
        ResultClick()


    End Sub

    ''' <summary>
    ''' Makes the four chart-type buttons act as one radio group: it clears them all, then marks the
    ''' clicked one and stores its type, 0 to 3 in button order, the same mapping the menu close-up
    ''' handler uses.
    ''' </summary>
    Private Sub BarButtonItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick, BarButtonItem16.ItemClick, BarButtonItem17.ItemClick, BarButtonItem18.ItemClick

        BarButtonItem15.Down = False
        BarButtonItem16.Down = False
        BarButtonItem17.Down = False
        BarButtonItem18.Down = False

        If e.Item.Name = "BarButtonItem15" Then
            Config.Chart_Type = 0
            BarButtonItem15.Down = True
        End If
        If e.Item.Name = "BarButtonItem16" Then
            Config.Chart_Type = 1
            BarButtonItem16.Down = True
        End If
        If e.Item.Name = "BarButtonItem17" Then
            Config.Chart_Type = 2
            BarButtonItem17.Down = True
        End If
        If e.Item.Name = "BarButtonItem18" Then
            Config.Chart_Type = 3
            BarButtonItem18.Down = True
        End If

        save_Configfile()

        Redraw_Chart()
    End Sub

    Private Sub BarEditItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEditItem5.ItemClick

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        KeyClick()
        ' Zeiger 0 leaves drawing mode, so later chart clicks only show coordinates.
        Zeiger = 0
        setZeiger()

    End Sub
    ''' <summary>
    ''' Starts a new custom series styled from the colour, width, marker and label controls, and
    ''' switches clicks into drawing mode.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        KeyClick()

        On Error Resume Next
        Zeiger = 1

        ' If the current series never got a point, it is dropped and its slot reused, so empty
        ' series don't pile up. Example: with two series and none of the second's points drawn,
        ' the count goes from 2 to 1 and the new series takes index 1, named q(529) & " 1".
        If ElementCount = 0 And customSeriesCount > 0 Then
            customSeriesList.Remove(customSeriesList(customSeriesCount - 1))
            customSeriesCount = customSeriesCount - 1
        Else

            SimpleButton3.Enabled = False
            ElementCount = 0
        End If
        Dim cs As New Series

        cs.DefaultElement.Color = ColorEdit1.EditValue
        cs.DefaultElement.Marker.Color = ColorEdit1.EditValue
        ' Adds and removes here keep customSeriesCount equal to the list length, so the series
        ' just added sits at index customSeriesCount until the count is raised below.
        customSeriesList.Add(cs)
        customSeriesList(customSeriesCount).Name = q(529) & " " & customSeriesCount
        customSeriesList(customSeriesCount).Type = SeriesType.Line
        customSeriesList(customSeriesCount).DefaultElement.Hotspot.ToolTip = q(529) & " " & customSeriesCount

        customSeriesList(customSeriesCount).DefaultElement.Marker.Visible = True
        customSeriesList(customSeriesCount).Line.Width = SpinEdit1.EditValue
        ' A width of 0 turns the series into a scatter, so only markers are drawn.
        If SpinEdit1.EditValue = 0 Then
            customSeriesList(customSeriesCount).Type = SeriesType.Scatter
        End If

        ' Marker choice 0 hides the markers; choices 1 to 7 pick a marker shape.
        Select Case ImageComboBoxEdit1.EditValue

            Case 0

                customSeriesList(customSeriesCount).DefaultElement.Marker.Visible = False

            Case 1

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Circle

            Case 2

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.ArrowUp

            Case 3

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Cross

            Case 4

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Pyramid

            Case 5

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Square

            Case 6

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Star

            Case 7

                customSeriesList(customSeriesCount).DefaultElement.Marker.Type = ElementMarkerType.Triangle

        End Select

        ' Label mode 0 adds nothing. Mode 1 shows each point as "(Y, X as date)". Mode 2 shows the
        ' value with the text typed per click in the mouse handler.
        Select Case RadioGroup1.EditValue

            Case 0

            Case 1

                customSeriesList(customSeriesCount).DefaultElement.Hotspot.ToolTip = q(530) & " " & customSeriesCount
                customSeriesList(customSeriesCount).DefaultElement.ShowValue = True
                DirectCast(customSeriesList(customSeriesCount).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Text = "(<%YValue>, <%XValue,d>)"

            Case 2

                customSeriesList(customSeriesCount).DefaultElement.Hotspot.ToolTip = q(530) & " " & customSeriesCount
                customSeriesList(customSeriesCount).DefaultElement.ShowValue = True

        End Select

        customSeriesList(customSeriesCount).DefaultElement.Marker.Size = 7


        customSeriescollection = customSeriesList

        ' Raised last, so customSeriesCount - 1 now points at this series for the click and undo
        ' handlers.
        customSeriesCount = customSeriesCount + 1

        setZeiger()

    End Sub


    ''' <summary>
    ''' Removes the last drawn point. A series with no points left stays as a new line's series:
    ''' the next click draws on it, and the next new line drops and reuses it.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        KeyClick()
        If ElementCount > 0 Then

            ' The last point's index is ElementCount - 1: with three points drawn, index 2 is
            ' removed.
            customSeriesList(customSeriesCount - 1).Elements.RemoveAt(ElementCount - 1)

            ElementCount = ElementCount - 1

            ' With no points left, undo is disabled until the next click adds one.
            If ElementCount = 0 Then

                customSeriescollection = customSeriesList

                SimpleButton3.Enabled = False

            End If
            Chart1.RefreshChart()

        End If
    End Sub


    Private Sub BarButtonItem11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick

    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick

    End Sub

    Private Sub RepositoryItemGridLookUpEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEdit1.ButtonClick

        ' Button index 1 of the benchmark lookup clears the selection.
        If e.Button.Index = 1 Then
            BarEditItem4.EditValue = Nothing

        End If

    End Sub

    Private Sub RepositoryItemGridLookUpEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEdit1.EditValueChanged

        KeyClick()

        ' A value above 0 turns on percent scaling in BenchMarking and Bench for the next redraw.
        IndexBenchmark = sender.editvalue


        Redraw_Chart()

        ResultClick()


    End Sub

    Private Sub Chart_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd


        ' Stores the final size and position so they are saved with the other chart settings.
        Config.Chart_Width = sender.width
        Config.Chart_Height = sender.height
        Config.Chart_Left = sender.left
        Config.Chart_Top = sender.top



        save_Configfile()
    End Sub

    Private Sub BarEditItem4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarEditItem4.EditValueChanged

        ' The clear button is enabled only while a benchmark is selected. Under Visual Basic's
        ' comparison with Nothing, a value of 0 or an empty string also counts as no selection.
        If BarEditItem4.EditValue = Nothing Then

            RepositoryItemGridLookUpEdit1.Buttons(1).Enabled = False

        Else

            RepositoryItemGridLookUpEdit1.Buttons(1).Enabled = True

        End If

    End Sub

End Class
