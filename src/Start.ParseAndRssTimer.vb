Imports DevExpress.XtraEditors

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Finds one value of a quote page. The markers s1 to s4 are searched in this order, each after
    ''' the one before; empty markers are left out, and [&amp;wkn], [&amp;isin] and [&amp;ticker]
    ''' in a marker stand for the item's symbols. The value starts after the last marker (blanks
    ''' skipped): with number set it is the run of number characters (digits, sign, "." and the
    ''' server's thousands and decimal separators), with html set it ends before the next "&lt;",
    ''' otherwise at the end of the line. On success Mid(strText, iPos, iLen) is the value; on
    ''' failure errText names what was not found and iPos is where the value was looked for.
    ''' </summary>
    Public Function Parse(ByVal strText As String, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal html As Integer, ByVal number As Integer, ByRef errText As String, ByRef iPos As Long, ByRef iLen As Long, ByVal wkn As String, ByVal isin As String, ByVal ticker As String, ByVal thousand As String, ByVal dec As String) As Boolean
        Dim s As String
        Dim p As Long = 1
        Dim e As Long

        For Each s In New String() {s1, s2, s3, s4}
            If s <> "" Then
                s = Replace(s, "[&wkn]", wkn)
                s = Replace(s, "[&isin]", isin)
                s = Replace(s, "[&ticker]", ticker)
                e = InStr(CInt(p), strText, s)
                If e = 0 Then
                    iPos = p : iLen = 0
                    errText = "'" & s & "'"
                    Return False
                End If
                p = e + Len(s)
            End If
        Next

        Do While Mid(strText, p, 1) = " " Or Mid(strText, p, 1) = vbTab
            p = p + 1
        Loop
        e = p
        If number <> 0 Then
            Do While e <= Len(strText) AndAlso InStr("0123456789+-." & thousand & dec, Mid(strText, e, 1)) > 0
                e = e + 1
            Loop
        ElseIf html <> 0 Then
            e = InStr(CInt(p), strText & "<", "<")
        Else
            Do While e <= Len(strText) AndAlso Mid(strText, e, 1) <> vbCr AndAlso Mid(strText, e, 1) <> vbLf
                e = e + 1
            Loop
        End If

        iPos = p
        iLen = e - p
        If iLen <= 0 Then
            errText = "'" & Mid(strText, p, 20) & "'"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the row of ticker labels over Label2 once, sets Timer3 (scroll step from TickerSpeed
    ''' while the ticker runs, otherwise one feed per Ticker_DisplayTime seconds) and shows the
    ''' current feed. Reload is True when RSS was just switched on, so the feeds are loaded first.
    ''' </summary>
    Public Sub init_RSS_Timer(ByVal Reload As Boolean)
        Dim i As Integer

        If TickerLabel Is Nothing Then
            ReDim TickerLabel(10)
            ReDim TickerText(4, 10, 2)
            For i = 0 To TickerLabel.GetUpperBound(0)
                TickerLabel(i) = New LabelControl
                TickerLabel(i).Cursor = Cursors.Hand
                TickerLabel(i).Visible = False
                Me.Controls.Add(TickerLabel(i))
                TickerLabel(i).BringToFront()
                AddHandler TickerLabel(i).Click, AddressOf Ticker_Click
            Next
            iT = Me.Width - 10
        End If

        Timer3.Enabled = False
        If Config.Ticker_on Then
            Timer3.Interval = Config.TickerSpeed
        Else
            Timer3.Interval = Config.Ticker_DisplayTime * 1000
        End If
        If Config.RSS_Enabled And Reload Then Update_News()
        getTickerText(TickerType, False)
        Timer3.Enabled = Config.RSS_Enabled
    End Sub

    ''' <summary>
    ''' Exports the quotes of all visible items in the chosen export format.
    ''' </summary>
    Public Sub ExportQuotePortfolio()
        Export1Quote = False
        ExportQuoteData()
    End Sub

    Private Sub BarButtonItem34_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem34.ItemClick
        KeyClick()
        ExportQuotePortfolio()
    End Sub

    Private Sub BarButtonItem22_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        ' Overview: tab 0 shows the items of all portfolios.
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 0
    End Sub

    Private Sub BarButtonItem23_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        ' Refresh: reloads every table from the database.
        KeyClick()
        Fill_Tables()
    End Sub

End Class
