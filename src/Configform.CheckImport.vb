' Checks a user-defined import line format against a sample file and shows the result on the form.
' It reads the format and the number of lines to skip from whichever of the four tab pages is
' selected, then reads one line from the file named in ButtonEdit7. It walks the parts returned by
' format_Split and colours the line in RichTextBox3: blue for placeholder values, red for matched
' literal text, and gray for text left unmatched. Each placeholder value is test-converted to its
' expected type, and the first failure jumps to the shared result block. That block also requires
' the format to hold a quote field before writing the message to Label66.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports System.Data.SqlClient
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub Check_Import()

        Dim Format As String = ""
        Dim Error_Desc As String = ""
        ' Only indices 1 to Format_Fields are read, so index 0 is unused and a format can yield at
        ' most 99 usable parts.
        Dim Format_Parts(99) As String

        Dim Format_Pos1 As Integer
        Dim Position_match As Integer
        Dim No_Obs_Skip As Integer

        Dim i As Integer
        Dim Format_Fields As Byte
        Dim Keyword As String
        Dim Inhalt As String
        ' Receives each test conversion only so a bad value raises an error. The converted value
        ' itself is never kept.
        Dim s2 As Object
        Dim Seek_Counter As Integer
        Dim Line_Input As String = ""

        Dim FF_Tmp As Integer
        Dim LL_Tmp As String

        Dim integer_type As Integer
        On Error Resume Next

        ' Returns before touching any control while the form is hidden.
        If Me.Visible = False Then Exit Sub

        ' Clears the preview and the message first, so a later early jump cannot leave a previous
        ' run's result on screen.
        RichTextBox3.Text = ""
        Label66.Text = ""
        ' Each tab page has its own format box and spin editors, and the selected page decides
        ' which set is read.
        Select Case XtraTabControl4.SelectedTabPageIndex
            Case 0
                Format = Trim(TextEdit25.Text)
                Format_Pos1 = SpinEdit1.Value
                No_Obs_Skip = SpinEdit2.Value
            Case 1
                Format = Trim(TextEdit26.Text)
                Format_Pos1 = SpinEdit4.Value
                No_Obs_Skip = SpinEdit3.Value
            Case 2
                Format = Trim(TextEdit27.Text)
                Format_Pos1 = SpinEdit6.Value
                No_Obs_Skip = SpinEdit5.Value
            Case 3
                Format = Trim(TextEdit28.Text)
                Format_Pos1 = SpinEdit8.Value
                No_Obs_Skip = SpinEdit7.Value
        End Select
        If Not Trim(Format) = "" Then

            LL_Tmp = Module1.file_Tmp
            ' Removes the file at Module1.file_Tmp if it exists. Any error from Kill is discarded
            ' by the Err.Clear below, so it cannot be mistaken for an open failure.
            If IO.File.Exists(LL_Tmp) Then Kill(LL_Tmp)


            Err.Clear()

            LL_Tmp = Trim(ButtonEdit7.Text)

            FF_Tmp = FreeFile()
            FileOpen(FF_Tmp, LL_Tmp, OpenMode.Input)
            ' FileOpen does not throw here, so a missing or locked file shows up only as a nonzero
            ' Err.Number. Control then jumps to the result block with the path and the error text.
            If Err.Number Then
                Error_Desc = LL_Tmp & " (" & Err.Description & ")"
                GoTo m2
            End If
            'SKIP
            If Format_Pos1 > 0 Then
                ' Discards Format_Pos1 header lines, so the line read after format_Split is the
                ' first data line. For example, a value of 2 makes the third line the sample.
                For Seek_Counter = 1 To Format_Pos1
                    Line_Input = LineInput(FF_Tmp)
                Next

            End If
            format_Split(Format, Format_Parts, Format_Fields)

            Line_Input = LineInput(FF_Tmp)
            FileClose(FF_Tmp)


            ' Tabs become spaces before any comparison, so a format must use spaces where the file
            ' has tabs.
            Line_Input = Replace(Line_Input, vbTab, " ")
            RichTextBox3.Text = Line_Input
            ' Paints the whole line black first. The loop then recolours only the spans it
            ' recognises, leaving anything it skipped black.
            RichTextBox3.SelectionStart = 0
            RichTextBox3.SelectionLength = Len(Line_Input)
            RichTextBox3.SelectionColor = System.Drawing.Color.Black


            ' Position_match is a one-based character index into Line_Input, matching Mid and
            ' InStr. RichTextBox selections are zero-based, hence the "- 1" wherever
            ' SelectionStart is set.
            Position_match = 1
            For i = 1 To Format_Fields


                ' Parts beginning with "[&" are placeholders, and all other parts are literal
                ' text.
                If Mid(Format_Parts(i), 1, 2) = "[&" Then
                    If i < Format_Fields Then

                        RichTextBox3.SelectionStart = Position_match - 1
                        ' A placeholder's value runs up to the next occurrence of the following
                        ' part. That part is searched untrimmed, while literals are matched
                        ' trimmed below.
                        If InStr(Position_match, Line_Input, Format_Parts(i + 1), CompareMethod.Binary) > 0 Then
                            RichTextBox3.SelectionLength = InStr(Position_match, Line_Input, Format_Parts(i + 1), CompareMethod.Binary) - Position_match
                            RichTextBox3.SelectionColor = System.Drawing.Color.Blue


                            Keyword = Format_Parts(i)
                            ' For example, if the parts are "[&Name]", ";" and "[&Quote]" and the
                            ' line is "ABC;101.5", the ";" is found at 4. Inhalt is then Mid(line,
                            ' 1, 3) = "ABC" and Position_match becomes 4, the start of the
                            ' delimiter.
                            Inhalt = Mid(Line_Input, Position_match, InStr(Position_match, Line_Input, Format_Parts(i + 1), CompareMethod.Binary) - Position_match)
                            Position_match = InStr(Position_match, Line_Input, Format_Parts(i + 1), CompareMethod.Binary)
                            ' Debug.Print output appears only in debug builds.
                            System.Diagnostics.Debug.Print(Keyword & "  " & Inhalt & "  " & Line_Input)
                            Select Case Keyword
                                ' Text placeholders accept any content and are not converted.
                                Case "[&Variable]"
                                Case "[&WKN]"
                                Case "[&ISIN]"
                                Case "[&Ticker]"
                                Case "[&Name]"
                                Case "[&Volume]"
                                    ' CDbl parses using the current culture, so the decimal
                                    ' separator accepted depends on the machine settings.
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                ' Split numbers give the integer and fractional parts as separate
                                ' fields, and each must parse as a Long on its own.
                                Case "[&Volume.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Volume.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Quote]"
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Quote.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Quote.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Open]"
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Open.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Open.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Close]"
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Close.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Close.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&High]"
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&High.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&High.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If

                                Case "[&Low]"
                                    s2 = CDbl(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Low.Int]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Low.Frac]"
                                    s2 = CLng(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If

                                Case "[&Date]"
                                    ' CDate also follows the current culture's date format.
                                    s2 = CDate(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Date.Day]"
                                    s2 = CByte(Inhalt)
                                    ' CByte rejects values above 255 or negative, and the extra
                                    ' comparisons limit the day to 1 through 31.
                                    If Err.Number <> 0 Or s2 <= 0 Or s2 > 31 Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Date.Month]"
                                    ' Accepts either a three-letter English month abbreviation or
                                    ' a number, so "Mar" and "3" both give 3. A non-numeric value
                                    ' that is not in the list makes CInt fail, and the check below
                                    ' then reports it.
                                    Select Case Inhalt
                                        Case "Jan" : integer_type = 1
                                        Case "Feb" : integer_type = 2
                                        Case "Mar" : integer_type = 3
                                        Case "Apr" : integer_type = 4
                                        Case "May" : integer_type = 5
                                        Case "Jun" : integer_type = 6
                                        Case "Jul" : integer_type = 7
                                        Case "Aug" : integer_type = 8
                                        Case "Sep" : integer_type = 9
                                        Case "Oct" : integer_type = 10
                                        Case "Nov" : integer_type = 11
                                        Case "Dec" : integer_type = 12
                                        Case Else : integer_type = CInt(Inhalt)
                                    End Select
                                    s2 = CByte(integer_type)
                                    If Err.Number <> 0 Or s2 <= 0 Or s2 > 12 Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Date.Year]"
                                    s2 = CInt(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Time]"
                                    s2 = CDate(Inhalt)
                                    If Err.Number Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Time.Hour]"
                                    s2 = CByte(Inhalt)
                                    ' The hour may be 0 through 24 inclusive, and the minute below
                                    ' 0 through 59.
                                    If Err.Number <> 0 Or s2 < 0 Or s2 > 24 Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                Case "[&Time.Minute]"
                                    s2 = CByte(Inhalt)
                                    If Err.Number <> 0 Or s2 < 0 Or s2 >= 60 Then
                                        Error_Desc = q(321) & " - " & Keyword & ": " & Inhalt
                                        GoTo m99
                                    End If
                                ' A placeholder name not in this list fails with the keyword in
                                ' the message.
                                Case Else

                                    Error_Desc = q(321) & " - " & Keyword
                                    GoTo m99
                            End Select
                        Else

                            ' The following part never occurs in the rest of the line. The
                            ' remainder is shown gray and the check fails without naming a field.
                            RichTextBox3.SelectionLength = Len(Line_Input) - Position_match + 1
                            RichTextBox3.SelectionColor = System.Drawing.Color.Gray

                            Error_Desc = q(321)
                            GoTo m99
                        End If
                    Else

                        ' A placeholder that is the last part takes the rest of the line. Its
                        ' value is coloured but not converted, so its type is never checked.
                        RichTextBox3.SelectionStart = Position_match - 1
                        RichTextBox3.SelectionLength = Len(Line_Input) - Position_match + 1
                        RichTextBox3.SelectionColor = System.Drawing.Color.Blue

                        ' Puts Position_match at the end of the line, so any later text part
                        ' compares against at most the final character.
                        Position_match = Len(Line_Input)
                    End If
                Else
                    ' A whitespace-only part advances by its length without comparing characters.
                    ' For example, a part of two spaces moves Position_match from 5 to 7.
                    If Trim(Format_Parts(i)) = "" Then
                        Position_match = Position_match + Len(Format_Parts(i))
                    ElseIf Trim(Format_Parts(i)) = Mid(Line_Input, Position_match, Len(Trim(Format_Parts(i)))) Then

                        RichTextBox3.SelectionStart = Position_match - 1
                        RichTextBox3.SelectionLength = Len(Trim(Format_Parts(i)))
                        RichTextBox3.SelectionColor = System.Drawing.Color.Red

                        Position_match = Position_match + Len(Trim(Format_Parts(i)))
                    Else

                    End If
                End If
            Next
            ' Reached only when every part was handled without a jump to m99.
            Error_Desc = q(324)
m99:
' Open failures jump to m2 and field failures to m99, so both share this block with the success
' path.
m2:         If Trim(Format) = "" Then
                Error_Desc = q(323)
            Else

                ' The format must contain "[&Quote]", or both "[&Quote.Int]" and "[&Quote.Frac]".
                ' The product of the two InStr results is zero when either split tag is missing,
                ' so a format with only "[&Quote.Int]" gets q(322).
                If InStr(Format, "[&Quote]", CompareMethod.Binary) = 0 And _
                      InStr(Format, "[&Quote.Int]", CompareMethod.Binary) * InStr(Format, "[&Quote.Frac]", CompareMethod.Binary) = 0 Then
                    Error_Desc = q(322)
                Else


                    ' Shows the message from the open, the field check or the success path.
                    Label66.Text = Error_Desc


                    ' The box is still empty when the open failed before the sample line was
                    ' displayed. In that case whatever Line_Input holds is shown in black.
                    If RichTextBox3.Text = "" Then
                        RichTextBox3.Text = Line_Input

                        RichTextBox3.SelectionStart = 1
                        RichTextBox3.SelectionLength = Len(Line_Input)
                        RichTextBox3.SelectionColor = System.Drawing.Color.Black

                    End If

                    ' FileClose with no arguments closes every file opened through FileOpen,
                    ' including one left open by a jump out of the read sequence.
                    FileClose()
                    Exit Sub
                End If
            End If
        End If
        ' Reached when the format is blank, with Error_Desc still at its initial value, or when
        ' the quote check above set q(322).
        Label66.Text = Error_Desc
    End Sub

End Class
