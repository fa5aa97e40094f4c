' Sets up a pie chart on the report form and fills it with portfolio values grouped by one of four
' category tables. Init_Chart1 applies the fixed styling once, fills the combo box with the
' caption of every tab page of Start.XtraTabControl1, and selects the current tab, whose caption
' later appears in chart titles. piechart reads a grand total from QCview, runs a grouped sum for
' the chosen mode, and turns each positive group into a labelled slice whose percentage is taken
' against that total. depotId decides whether both queries are limited to one depot or cover all
' of them, with 0 meaning all.
Imports System.Data.SqlClient

Partial Public Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets appearance only and adds no data, since piechart replaces the series on each run. The
    ''' date and time in the chart area label are captured when this runs and do not change on later
    ''' refreshes.
    ''' </summary>
    Sub Init_Chart1()
        Chart1.Type = 4 'Pie Chart 

        Chart1.PieLabelMode = 2
        Chart1.DefaultElement.ShowValue = True
        Chart1.Use3D = False
        Chart1.PaletteName = 18
        Chart1.DefaultChartArea.Label.Text = Now & " QuoteCompiler by Lanrira"
        Chart1.TitleBox.Label.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)

        Chart1.TitleBox.Padding = 10
        Chart1.LegendBox.Template = "%Icon%Name"
        Chart1.TitleBox.Position = CType(4, dotnetCHARTING.WinForms.TitleBoxPosition)

        Chart1.LegendBox.Visible = True
        Chart1.LegendBox.Orientation = 3
        Chart1.LegendBox.LabelStyle.Font = New System.Drawing.Font("Arial", 10)

        ' The chart library writes its temporary files here, in the per-user local application
        ' data folder.
        Chart1.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' This text shows when no series has elements, for example when every group sums to zero
        ' or less or the queries fail.
        Chart1.NoDataText = q(493)
        Chart1.DefaultChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)
        Chart1.ChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.Beige)
        Chart1.ChartArea.Padding = 100
        Chart1.Debug = True


        Chart1.ShadingEffect = True
        Chart1.ShadingEffectMode = 1

        Chart1.DefaultElement.SmartLabel.Color = Color.Black
        ' The list holds tab captions. The selected caption is used only as text in the chart
        ' title, and nothing here changes depotId from it.
        ComboBoxEdit4.Properties.TextEditStyle = 2
        ComboBoxEdit4.Properties.Items.Clear()
        Dim col1 As System.Drawing.Color
        For f = 0 To Start.XtraTabControl1.TabPages.Count - 1
            ComboBoxEdit4.Properties.Items.Add(Start.XtraTabControl1.TabPages.Item(f).Text)
        Next

        ' Starts with the active tab's caption so that the first title names the tab being viewed.
        ComboBoxEdit4.EditValue = Start.XtraTabControl1.SelectedTabPage.Text
    End Sub
    ''' <summary>
    ''' mode picks the grouping: 1 CategoryType, 2 CategoryRegion, 3 CategorySector, 4
    ''' CategoryCustom. Any other value leaves the chart cleared and refreshes it with no series.
    ''' One connection serves both the total and the grouped query, and it is disposed after the
    ''' Select.
    ''' </summary>
    Private Sub piechart(ByVal mode As Integer)
        Dim connection As SqlConnection
        connection = New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)
        Dim reader As SqlDataReader = Nothing
        Dim valuesum As Double

        Dim Currency As String
        ' Only EUR and USD are swapped for a symbol. Any other base currency code is printed as it
        ' is after the value.
        Currency = Configform.BaseCurrency
        If Currency = "EUR" Then Currency = "€"
        If Currency = "USD" Then Currency = "$"
        Dim myseries2 As New dotnetCHARTING.WinForms.Series
        Dim myseries3 As New dotnetCHARTING.WinForms.Series
        Dim myseries4 As New dotnetCHARTING.WinForms.Series
        Dim myseries5 As New dotnetCHARTING.WinForms.Series
        Dim element1 As New dotnetCHARTING.WinForms.Element
        Dim element2 As New dotnetCHARTING.WinForms.Element
        Dim element3 As New dotnetCHARTING.WinForms.Element
        ' Removes the previous grouping's slices before the new series is added.
        Chart1.SeriesCollection.Clear()

        Try
            ' The total must be read before the grouped query, because each slice's percentage
            ' divides by it. If opening fails, the error is logged, the reader call below then
            ' fails and is logged too, and the chart ends up with an empty series.
            connection.Open()
            command.CommandText = "SELECT coalesce(SUM(QCview.Quantity * QCview.CurRate * QCview.Quote),0) AS Value FROM QCview WHERE (DepotID = '" & depotId & "')"
            ' depotId 0 drops the WHERE clause so the total covers every depot.
            If depotId = 0 Then command.CommandText = "SELECT coalesce(SUM(QCview.Quantity * QCview.CurRate * QCview.Quote),0) AS Value FROM QCview"
            ' coalesce makes an empty view return 0 instead of NULL. The total comes from QCview
            ' alone, while the grouped queries inner join Depots and a category table. Rows
            ' without a matching category therefore count in the total but in no slice, and the
            ' shown percentages can add up to less than 100.
            valuesum = command.ExecuteScalar

        Catch ex As Exception
            LogExc(ex)
        End Try

        Select Case mode
            Case 1
                ' Same depot rule as the total: the filtered text is replaced by the unfiltered
                ' one when depotId is 0.
                command.CommandText = "SELECT CategoryType.CategoryType, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryType ON QCview.CategoryTypeID = CategoryType.CatID WHERE (Depots.DepotID = '" & depotId & "') GROUP BY CategoryType.CategoryType"
                If depotId = 0 Then command.CommandText = "SELECT CategoryType.CategoryType, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryType ON QCview.CategoryTypeID = CategoryType.CatID GROUP BY CategoryType.CategoryType"

                Try
                    reader = command.ExecuteReader
                    Dim element As dotnetCHARTING.WinForms.Element
                    Dim title As String
                    While reader.Read()
                        element = New dotnetCHARTING.WinForms.Element
                        If Not reader.IsDBNull(0) Then
                            element.Name = reader.Item(0)
                        Else
                            element.Name = ""
                        End If

                        ' Short label: names longer than 13 characters keep their first 12 plus
                        ' two dots, so a 16-character name becomes 12 characters and "..". A name
                        ' of exactly 13 characters stays whole. The tooltip still shows the full
                        ' name through %Name.
                        If Len(element.Name) > 13 Then
                            title = Mid(element.Name, 1, 12) & ".."
                        Else
                            title = element.Name
                        End If
                        If Not reader.IsDBNull(1) Then
                            ' A NULL sum becomes 0 and is then dropped by the positive check
                            ' below.
                            element.YValue = reader.Item(1)
                        Else
                            element.YValue = 0
                        End If
                        ' The chart fills in %YValue, and the percentage is computed here. For
                        ' example, YValue 250 with valuesum 1000 gives 0.25, which the "%" format
                        ' multiplies by 100 to show "25.0 %".
                        element.SmartLabel.Text = title & vbLf & "%YValue " & Currency & vbLf & Format((element.YValue / valuesum), "0.0 %")
                        element.ToolTip = "%Name" & vbLf & "%YValue " & Currency & vbLf & Format((element.YValue / valuesum), "0.0 %")

                        ' Only positive sums become slices. Zero or negative groups are left out
                        ' of the pie but remain in valuesum.
                        If element.YValue > 0 Then myseries2.Elements.Add(element)
                    End While
                    reader.Close()

                Catch ex As Exception
                    LogExc(ex)
                End Try

                ' The series is added even if the reader failed, so a failed query shows an empty
                ' chart rather than the previous one.
                Chart1.SeriesCollection.Add(myseries2)

                ' The title joins text from q with the combo box caption. The series name repeats
                ' it after two line feeds.
                Chart1.Title = " " & q(698) & " - " & q(5) & ": " & ComboBoxEdit4.EditValue
                myseries2.Name = vbLf & vbLf & Chart1.Title
            ' Cases 2 to 4 repeat case 1 with a different category table and title text, so any
            ' change to the slice logic has to be made in all four.
            Case 2
                command.CommandText = "SELECT CategoryRegion.CategoryRegion, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryRegion ON QCview.CategoryRegionID = CategoryRegion.CatID WHERE (Depots.DepotID = '" & depotId & "') GROUP BY CategoryRegion.CategoryRegion"
                If depotId = 0 Then command.CommandText = "SELECT CategoryRegion.CategoryRegion, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryRegion ON QCview.CategoryRegionID = CategoryRegion.CatID GROUP BY CategoryRegion.CategoryRegion"

                Try
                    reader = command.ExecuteReader
                    Dim title As String
                    While reader.Read()
                        element1 = New dotnetCHARTING.WinForms.Element
                        If Not reader.IsDBNull(0) Then
                            element1.Name = reader.Item(0)
                        Else
                            element1.Name = ""
                        End If

                        If Len(element1.Name) > 13 Then
                            title = Mid(element1.Name, 1, 12) & ".."
                        Else
                            title = element1.Name
                        End If
                        If Not reader.IsDBNull(1) Then
                            element1.YValue = reader.Item(1)
                        Else
                            element1.YValue = 0
                        End If
                        element1.SmartLabel.Text = title & vbLf & "%YValue " & Currency & vbLf & Format((element1.YValue / valuesum), "0.0 %")
                        element1.ToolTip = "%Name" & vbLf & "%YValue " & Currency & vbLf & Format((element1.YValue / valuesum), "0.0 %")
                        ' Same rule as in case 1: only positive region sums are drawn.
                        If element1.YValue > 0 Then myseries3.Elements.Add(element1)
                    End While
                    reader.Close()
                Catch ex As Exception
                    LogExc(ex)
                End Try

                Chart1.SeriesCollection.Add(myseries3)

                Chart1.Title = " " & q(699) & " - " & q(5) & ": " & ComboBoxEdit4.EditValue
                ' Region title. The series name again carries the title after two line feeds.
                myseries3.Name = vbLf & vbLf & Chart1.Title
            Case 3
                command.CommandText = "SELECT CategorySector.CategorySector, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategorySector ON QCview.CategorySectorID = CategorySector.CatID WHERE (Depots.DepotID = '" & depotId & "') GROUP BY CategorySector.CategorySector"
                If depotId = 0 Then command.CommandText = "SELECT CategorySector.CategorySector, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategorySector ON QCview.CategorySectorID = CategorySector.CatID GROUP BY CategorySector.CategorySector"


                Try
                    reader = command.ExecuteReader
                    Dim title As String
                    While reader.Read()

                        element2 = New dotnetCHARTING.WinForms.Element
                        If Not reader.IsDBNull(0) Then
                            element2.Name = reader.Item(0)
                        Else
                            element2.Name = ""
                        End If

                        If Len(element2.Name) > 13 Then
                            title = Mid(element2.Name, 1, 12) & ".."
                        Else
                            title = element2.Name
                        End If
                        If Not reader.IsDBNull(1) Then
                            element2.YValue = reader.Item(1)
                        Else
                            element2.YValue = 0
                        End If
                        element2.SmartLabel.Text = title & vbLf & "%YValue " & Currency & vbLf & Format((element2.YValue / valuesum), "0.0 %")
                        element2.ToolTip = "%Name" & vbLf & "%YValue " & Currency & vbLf & Format((element2.YValue / valuesum), "0.0 %")
                        ' Same rule as in case 1: only positive sector sums are drawn.
                        If element2.YValue > 0 Then myseries4.Elements.Add(element2)

                    End While

                    reader.Close()

                Catch ex As Exception
                    LogExc(ex)
                End Try

                Chart1.SeriesCollection.Add(myseries4)
                Chart1.Title = " " & q(700) & " - " & q(5) & ": " & ComboBoxEdit4.EditValue
                myseries4.Name = vbLf & vbLf & Chart1.Title
            Case 4
                command.CommandText = "SELECT CategoryCustom.CategoryCustom, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryCustom ON QCview.CategoryCustomID = CategoryCustom.CatID WHERE (Depots.DepotID = '" & depotId & "') GROUP BY CategoryCustom.CategoryCustom"
                If depotId = 0 Then command.CommandText = "SELECT CategoryCustom.CategoryCustom, SUM(QCview.Quantity * QCview.CurRate * QCview.Quote) AS Value FROM QCview INNER JOIN Depots ON QCview.DepotID = Depots.DepotID INNER JOIN CategoryCustom ON QCview.CategoryCustomID = CategoryCustom.CatID GROUP BY CategoryCustom.CategoryCustom"

                Try
                    reader = command.ExecuteReader
                    Dim title As String
                    While reader.Read()
                        element3 = New dotnetCHARTING.WinForms.Element
                        If Not reader.IsDBNull(0) Then
                            element3.Name = reader.Item(0)
                        Else
                            element3.Name = ""
                        End If

                        If Len(element3.Name) > 13 Then
                            title = Mid(element3.Name, 1, 12) & ".."
                        Else
                            title = element3.Name
                        End If
                        If Not reader.IsDBNull(1) Then
                            element3.YValue = reader.Item(1)
                        Else
                            element3.YValue = 0
                        End If
                        element3.SmartLabel.Text = title & vbLf & "%YValue " & Currency & vbLf & Format((element3.YValue / valuesum), "0.0 %")
                        element3.ToolTip = "%Name" & vbLf & "%YValue " & Currency & vbLf & Format((element3.YValue / valuesum), "0.0 %")
                        ' Same rule as in case 1: only positive custom-category sums are drawn.
                        If element3.YValue > 0 Then myseries5.Elements.Add(element3)

                    End While

                    reader.Close()
                Catch ex As Exception
                    LogExc(ex)
                End Try

                Chart1.SeriesCollection.Add(myseries5)
                Chart1.Title = " " & q(701) & " - " & q(5) & ": " & ComboBoxEdit4.EditValue
                myseries5.Name = vbLf & vbLf & Chart1.Title
        End Select
        ' Closes the connection after the one query of the selected case. Each case closes its own
        ' reader inside its Try.
        connection.Dispose()

        ' Redraws the chart from the series collection just built, which holds one series, or none
        ' for an unknown mode.
        Chart1.RefreshChart()
    End Sub

End Class
