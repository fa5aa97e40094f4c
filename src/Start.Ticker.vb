' Runs a horizontal news ticker on the form. Anzeige is called repeatedly and moves a chain of
' labels one pixel to the left on each call. Once the last label has left the left edge, it
' rewinds the chain to the right and calls getTickerText for the next category. getTickerText
' picks the next enabled category from 0 to 4, fills the labels with that category's text, tooltip
' and colour, and writes the same items as an HTML page into WebBrowser1. The scroll offset iT and
' the counters TickerType and TickerLoad carry the state between calls.
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Anzeige()
        ' Beschriftungen nach links verschieben
        ' und an den rechten Rand verschieben,
        ' wenn diese aus dem linken Bild laufen
        ' die Start-Positionen werden in der
        ' Verwaltung der Beschriftungen festgelegt.


        On Error Resume Next
        ' Only the first label is placed from iT. Every later label is chained to its left
        ' neighbour, so the whole row moves together.
        TickerLabel(0).Left = iT
        Dim i As Integer
        TickerLabel(0).Top = Me.Label2.Top + 4
        For i = 1 To (TickerLabel.GetUpperBound(0))
            ' Each label starts 25 pixels after the right edge of the one before it. For example,
            ' if label 0 has Left 100 and Width 80, label 1 is placed at Left 205.
            TickerLabel(i).Left = (TickerLabel(i - 1).Left + TickerLabel(i - 1).Width) + 25
            TickerLabel(i).Top = Me.Label2.Top + 4
        Next
        ' Checks whether the last label is completely off-screen, meaning its right edge is left
        ' of 0. For example, with Width 60 the chain rewinds once its Left drops below -60.
        If (TickerLabel(TickerLabel.GetUpperBound(0)).Left < (0 - TickerLabel(TickerLabel.GetUpperBound(0)).Width)) Then
            ' Alle Beschriftungen nach rechts verschieben
            iT = Me.Width - 10
            ' Startpositionen festlegen
            TickerLabel(0).Left = iT
            ' TickerType is passed ByRef, so the advanced category index is written back here
            ' before the next pass.
            getTickerText(TickerType, True)
        Else
            ' Beschriftung nach links schieben
            iT = iT - 1
        End If

        If TickerChanged Then
            TickerChanged = False
        End If
    End Sub

    Private Sub getTickerText(ByRef TickerType As Short, ByVal increase_Ticker As Boolean)

        'init ticker
        '0=author,1=article,2=comment

        '0=overall, 1=top com, 2 = class com, 5 custom,6 news, 7 = rsd, 9=techn
        '2019-10-06
        Dim tickeron = False

        ' Only indices 0 to 4 are checked, which matches the wrap-around at 4 below. If none of
        ' them is enabled, the skip loop at label 198 is never entered.
        For i = 0 To 4
            If Config.Ticker(i) Then
                tickeron = True
            End If
        Next

        With DockPanel3
            Dim i As Integer
            Dim HTMLtext As String
            If (tickeron) And Config.RSS_Enabled Then
                Me.Label2.Visible = Config.Ticker_on
                Me.Bar4.Visible = Config.Ticker_on
          198:  If increase_Ticker Then
                    ' Advances TickerType; when it passes 4 it wraps to 0. For example, 4 becomes
                    ' 5 and is then reset to 0, which completes one full cycle and adds 1 to
                    ' TickerLoad.
                    TickerType = TickerType + 1
                End If
                If TickerType > 4 Then
                    TickerType = 0
                    TickerLoad = TickerLoad + 1
                    ' After TickerReload full cycles the news is reloaded and the cycle counter
                    ' restarts.
                    If TickerLoad = Config.TickerReload Then
                        Update_News()
                        TickerLoad = 0
                    End If
                End If
                ' A disabled category is skipped by forcing an increment and jumping back. For
                ' example, with Ticker = {True, False, True, False, False} and TickerType 0, index
                ' 1 is skipped and index 2 is used. This loop ends because tickeron guarantees at
                ' least one enabled index.
                If Config.Ticker(TickerType) = False Then
                    increase_Ticker = True
                    GoTo 198
                End If

                HTMLtext = "<html><head><style type=""text/css"">"
                HTMLtext = HTMLtext & "a {font-family:Arial; font-size:11px;color:" & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ";text-decoration:none }"
                HTMLtext = HTMLtext & "div a {font-family:Arial; font-size:13px;color:" & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ";text-decoration:none }"
                HTMLtext = HTMLtext & "div {font-family:Arial; font-size:9px;color:#ffffff;text-decoration:none;padding:5px; border: 1px solid " & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & "; }"
                HTMLtext = HTMLtext & "</style></head><body bgcolor=#101040 style=""margin-top:8;"">"
                HTMLtext = HTMLtext & "<span style=""font-family:Arial; font-size:11px;color:#A0A0A0;"">"

                For i = 0 To TickerLabel.GetUpperBound(0)
                    TickerLabel(i).Visible = Config.Ticker_on
                    If i = 0 Then
                        ' Item 0 serves as the header label. It shows field 0, then field 2, then
                        ' " > ". The other items show field 2 in front of field 0 only when field
                        ' 2 is not empty.
                        TickerLabel(i).Text = TickerText(TickerType, i, 0) + "  " + TickerText(TickerType, i, 2) + " > "
                    Else
                        If TickerText(TickerType, i, 2) <> "" Then
                            TickerLabel(i).Text = TickerText(TickerType, i, 2) + " : " + TickerText(TickerType, i, 0)
                        Else
                            TickerLabel(i).Text = TickerText(TickerType, i, 0)
                        End If

                    End If
                    TickerLabel(i).ToolTip = TickerText(TickerType, i, 1)
                    TickerLabel(i).ForeColor = Config.Ticker_Color(TickerType)

                    ' In the HTML, item 0 is wrapped in a bold bordered div followed by a rule in
                    ' the category colour. Later items are separated by blank lines.
                    If i = 0 Then
                        HTMLtext = HTMLtext + "<b><div> "
                    End If

                    If TickerText(TickerType, i, 2) <> "" Then
                        HTMLtext = HTMLtext + "  <i><span style=""font-size:9px;"">" + System.Net.WebUtility.HtmlEncode(TickerText(TickerType, i, 2)) + "</span></i><br>"
                    End If


                    ' Field 1 is the link target and also the tooltip. Field 0 has "<" removed
                    ' before it is encoded.
                    HTMLtext = HTMLtext + "<a href=""" + System.Net.WebUtility.HtmlEncode(TickerText(TickerType, i, 1)) + """ > "
                    HTMLtext = HTMLtext + "  <b>" + System.Net.WebUtility.HtmlEncode(Replace(TickerText(TickerType, i, 0), "<", "")) + "</b></a>"


                    If i = 0 Then
                        HTMLtext = HTMLtext + "</div></b><hr size=3 color=" & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ">"
                    Else
                        HTMLtext = HTMLtext + "<br><br>"
                    End If

                    HTMLtext = HTMLtext + "</a>"
                Next
            Else
                For i = 0 To TickerLabel.GetUpperBound(0)
                    TickerLabel(i).Visible = False
                Next
                Me.Label2.Visible = False
                Me.Bar4.Visible = False
            End If

            ' In the disabled branch HTMLtext was never assigned, so VB treats it as empty and the
            ' browser receives only these closing tags.
            HTMLtext = HTMLtext + "</span></html></body>"
            Navi = True
            WebBrowser1.DocumentText = HTMLtext
            ' Lets pending window messages be processed so the browser can take in the new
            ' document.
            My.Application.DoEvents()

        End With
    End Sub


End Class
