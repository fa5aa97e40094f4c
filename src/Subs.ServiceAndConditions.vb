' Checks the local SQL Server Express service and starts it if needed, colours the profit, change
' and APR columns of the Start form's grid by sign, and escapes single quotes for SQL text.
' SQLservice logs each step through Log and ends the whole program when the service cannot be
' found. Conditions builds ten format rules in minus/plus pairs from Config colours and attaches
' them to Start.GridView1. SQLEncode is a standalone string helper that the other two methods do
' not call.
Imports System.Management
Imports System.ServiceProcess
Imports System.Deployment.Application

Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Imports System.Data.OleDb

Imports System.Security.Cryptography

Imports QC1x.Module1
Imports QC1x.CBIRFfunc
Imports QC1x.QC1Module

Partial Module Subs

    ''' <summary>
    ''' Reads the service status, logs it, and starts the service only when it is Stopped or
    ''' StopPending, blocking until it reports Running.
    ''' </summary>
    Sub SQLservice()

        Dim ServiceName As String = "MSSQL$SQLEXPRESS"
        Dim sm As String = "Service " + ServiceName
        ' Creating the controller does not contact the service manager, so an unknown service name
        ' only fails once Status is read below.
        Dim service As New ServiceController(ServiceName)

        Dim statusString As String
        Try
            ' Reading Status is the first real query, so a missing service throws here rather than
            ' on the line above.
            statusString = service.Status.ToString()
        Catch ex As Exception
            ' End stops the entire application at once, so a missing SQL Express instance is
            ' treated as fatal, while a failed start below is only logged.
            Log(sm + " not found. SQL Server Express is probably not installed. [exception=" + ex.Message + "]")
            End
        End Try
        Log(sm + " status: " + statusString)

        'check the status
        If service.Status.Equals(ServiceControllerStatus.Stopped) Or service.Status.Equals(ServiceControllerStatus.StopPending) Then
            ' Start the service if the current status is stopped.

            Try
                ' Start the service, and wait until its status is "Running".
                Log("Starting " + sm + " ...")

                ' A service that is still stopping must reach Stopped before it can be started.
                If service.Status.Equals(ServiceControllerStatus.StopPending) Then
                    ' WaitForStatus has no timeout here, so a service stuck in StopPending blocks
                    ' this call indefinitely.
                    service.WaitForStatus(ServiceControllerStatus.Stopped)
                End If

                service.Start()
                ' Also waits with no timeout; an exception from Start, such as missing rights,
                ' skips this wait and goes to the catch block.
                service.WaitForStatus(ServiceControllerStatus.Running)

                ' Display the current service status.
                Log(sm + " is now " + service.Status.ToString)

            Catch ex As Exception
                ' Process the exception raised.
                Log("Error in starting " + sm + ". " + ex.Message)
            End Try
        End If

    End Sub

    Public Sub Conditions()

        ' Each column gets a pair: the first rule paints values below zero with FGcolor_minus, the
        ' second paints values above zero with FGcolor_plus.
        Dim c1date As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c1datep As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c2date As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c2datep As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c1 As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c1p As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c2 As New DevExpress.XtraGrid.StyleFormatCondition
        Dim c2p As New DevExpress.XtraGrid.StyleFormatCondition
        Dim cAPR As New DevExpress.XtraGrid.StyleFormatCondition
        Dim cAPRp As New DevExpress.XtraGrid.StyleFormatCondition

        c1date.Appearance.ForeColor = Config.FGcolor_minus
        c1date.Appearance.Options.UseForeColor = True
        c1date.Column = Start.colChange
        c1date.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        ' Worked example: a cell of -1.5 matches Less and gets the minus colour, 2 matches Greater
        ' and gets the plus colour, and exactly 0 matches neither and keeps the grid's normal
        ' colour.
        c1date.Value1 = Decimal.Zero
        c1date.Value2 = "0"

        c1datep.Appearance.ForeColor = Config.FGcolor_plus
        c1datep.Appearance.Options.UseForeColor = True
        c1datep.Column = Start.colChange
        c1datep.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        c1datep.Value1 = Decimal.Zero
        c1datep.Value2 = "0"

        c2date.Appearance.ForeColor = Config.FGcolor_minus
        c2date.Appearance.Options.UseForeColor = True
        c2date.Column = Start.colChangeId
        c2date.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        c2date.Value1 = Decimal.Zero
        c2date.Value2 = "0"

        c2datep.Appearance.ForeColor = Config.FGcolor_plus
        c2datep.Appearance.Options.UseForeColor = True
        c2datep.Column = Start.colChangeId
        c2datep.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        c2datep.Value1 = Decimal.Zero
        c2datep.Value2 = "0"

        c1.Appearance.ForeColor = Config.FGcolor_minus
        c1.Appearance.Options.UseForeColor = True
        c1.Column = Start.colGain
        c1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        c1.Value1 = Decimal.Zero
        c1.Value2 = "0"

        c1p.Appearance.ForeColor = Config.FGcolor_plus
        c1p.Appearance.Options.UseForeColor = True
        c1p.Column = Start.colGain
        c1p.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        c1p.Value1 = Decimal.Zero
        c1p.Value2 = "0"

        c2.Appearance.ForeColor = Config.FGcolor_minus
        c2.Appearance.Options.UseForeColor = True
        c2.Column = Start.colGainPro
        c2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        c2.Value1 = Decimal.Zero
        c2.Value2 = "0"

        c2p.Appearance.ForeColor = Config.FGcolor_plus
        c2p.Appearance.Options.UseForeColor = True
        c2p.Column = Start.colGainPro
        c2p.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        c2p.Value1 = Decimal.Zero
        c2p.Value2 = "0"

        cAPR.Appearance.ForeColor = Config.FGcolor_minus
        cAPR.Appearance.Options.UseForeColor = True
        cAPR.Column = Start.colAPR
        cAPR.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        cAPR.Value1 = Decimal.Zero
        cAPR.Value2 = "0"

        cAPRp.Appearance.ForeColor = Config.FGcolor_plus
        cAPRp.Appearance.Options.UseForeColor = True
        cAPRp.Column = Start.colAPR
        cAPRp.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        cAPRp.Value1 = Decimal.Zero
        cAPRp.Value2 = "0"

        ' AddRange appends, so each call adds ten more conditions alongside any already on the
        ' view.
        Start.GridView1.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {c1date, c1datep, c2date, c2datep, c1, c1p, c2, c2p, cAPR, cAPRp})

    End Sub

    'This is for replace "'" by "''" in the field for send to SQL DB
    Public Function SQLEncode(ByVal strText)
        Dim m1 As Object 'position of [ sign
        Dim m2 As Object 'position of ] sign

        ' Len of Nothing is 0, so a null argument also returns an empty string instead of failing
        ' in Replace.
        If Len(strText) = 0 Or strText = "" Then
            SQLEncode = ""

        Else
            'Positioning the brackets
            m1 = InStr(1, strText, "[")
            m2 = InStr(1, strText, "]")

            ' Doubling every quote lets the result sit inside a single-quoted SQL literal; for
            ' example, it's becomes it''s.
            strText = Replace(strText, "'", "''") 'First find O'Brian, replace it and change it to O''Brian
            SQLEncode = strText
        End If
    End Function

End Module
