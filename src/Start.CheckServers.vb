Imports DevExpress.XtraBars
Imports dotnetCHARTING
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.Management
Imports DevExpress.XtraReports
Imports System.Data.OleDb

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Check_Servers()
        Dim a, Zid As Integer
        Dim conn As New Data.SqlClient.SqlConnection(Module1.connectionString)
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("", conn)
        Dim L As String
        Dim Servers As String
        Dim tmpe() As String
        Dim count As Integer
        Dim Start, Tpos As Short
        Dim Failed As Boolean

        Dim row As QCDataSet.ServersRow
        L = ""
        On Error Resume Next
        ' A failed download is logged and ends the check; LastServerUpdate stays as it was.
        Servers = Subs.DL2("http://servers.example/servers.txt", L)
        If Servers <> "" Then LogErr(q(120) & ": " & Servers) : Exit Sub
        tmpe = Split(L, vbLf, -1, CompareMethod.Text)
        count = tmpe.GetUpperBound(0)
        If tmpe(0) = Config.LastServerUpdate Then Exit Sub
        For a = 1 To tmpe.GetUpperBound(0)
            L = tmpe(a)
            If Mid(L, 1, 1) = ":" Then
                count = InStr(2, L, ":", CompareMethod.Text)
                If count = 0 Then Continue For
                Err.Clear()
                Zid = Mid(L, 2, count - 2)
                If Err.Number <> 0 Then Failed = True : Continue For
                row = QCDataSet.Servers.Select("ZID=" & Zid)(0) : SqlCmd.CommandText = "SELECT * FROM Servers WHERE ZID=" & Zid
                ' A failing lookup or insert of the row marks the check as failed and skips the
                ' line.
                Err.Clear()
                conn.Open() : count = 0 : count = If(SqlCmd.ExecuteScalar Is Nothing, 0, 1) : conn.Close()
                If count = 0 Then         ' neue Zeile in Serverliste eintragen
                    SqlCmd.CommandText = "INSERT Servers (ZID) VALUES (" & Zid & ")"
                    conn.Open() : count = SqlCmd.ExecuteNonQuery() : conn.Close()
                End If
                If Err.Number <> 0 Then Failed = True : LogErr(q(120) & " " & Zid & ": " & Err.Description) : Continue For

                Err.Clear()
                SqlCmd.Parameters.Clear()
                SqlCmd.CommandText = "UPDATE Servers SET "
                Start = 1
                Tpos = InStr(2, L, ":", CompareMethod.Text)
                Start = Tpos + 1 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Name=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Servers = Mid(L, Start, Tpos - Start)
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "URL=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Comment=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Thousand=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Decimal=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "conv=" & CInt(Mid(L, Start, Tpos - Start)).ToString & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dd_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dd_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dd_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "dd_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "dd_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dd_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dd_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dm_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dm_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dm_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "dm_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "dm_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dm_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dm_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dy_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dy_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dy_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "dy_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "dy_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dy_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "dy_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "th_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "th_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "th_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "th_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "th_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "th_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "th_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "tm_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "tm_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "tm_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "tm_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "tm_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "tm_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "tm_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Vol_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Vol_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Vol_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "Vol_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "Vol_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Vol_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Vol_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Open_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Open_string2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Open_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "Open_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "Open_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Open_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Open_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Close_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Close_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Close_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "Close_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "Close_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Close_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Close_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "High_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "High_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "High_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "High_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "High_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "High_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "High_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ","

                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Low_String1=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Low_String2=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Low_String3=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                If Mid(L, 1, 1) = ":" Then
                    Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                    SqlCmd.CommandText = SqlCmd.CommandText & "Low_String4=" & SqlParam(SqlCmd, Mid(L, Start, Tpos - Start)) & ","
                Else : SqlCmd.CommandText = SqlCmd.CommandText & "Low_String4='',"
                End If
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Low_Html=" & CInt(Mid(L, Start, Tpos - Start)) & ","
                Start = Tpos + 2 : Tpos = InStr(Start, L, "||", CompareMethod.Text)
                SqlCmd.CommandText = SqlCmd.CommandText & "Low_Number=" & CInt(Mid(L, Start, Tpos - Start)) & ""

                Start = Tpos + 2
                If Mid(L, Start, 2) <> "__" Or Err.Number <> 0 Then
                    LogErr(q(167))
                    Failed = True
                Else
                    SqlCmd.CommandText = SqlCmd.CommandText & " WHERE ZID=" & Zid
                    conn.Open() : count = SqlCmd.ExecuteNonQuery() : conn.Close()
                    If Err.Number <> 0 Then Failed = True : LogErr(q(120) & " " & Servers & ": " & Err.Description) Else Log(q(120) & " " & Servers & " " & q(168))
                    LogSQL(count, SqlCmd.CommandText)
                End If
            End If
        Next
        If Not Failed Then
            Config.LastServerUpdate = tmpe(0)
            Subs.save_Configfile()
        End If
    End Sub

    Private Function SqlParam(ByVal cmd As SqlClient.SqlCommand, ByVal value As String) As String
        Dim name As String = "@p" & cmd.Parameters.Count.ToString()
        cmd.Parameters.AddWithValue(name, value)
        Return name
    End Function

End Class
