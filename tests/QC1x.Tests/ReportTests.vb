Imports System.Reflection
Imports System.Windows.Forms
Imports QC1x

' The report window (opened from the main window's menu), the first-run language dialog and the
' German localizers, run through the program's own code on the main window's fixture.
<Collection("Start")>
Public Class ReportTests

    Private ReadOnly f As StartFixture

    Public Sub New(fixture As StartFixture)
        f = fixture
        f.Answer = Nothing
        ' The key click calls kernel32's Beep, which Mono does not have.
        Config.KeyClick = False
    End Sub

    Private Shared Function M(form As Object, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    Private Shared Sub Run(form As Object, name As String, ParamArray args As Object())
        form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, args)
    End Sub

    ' Subs is a module of the program (Friend), so its subs are called by name.
    Private Shared Sub Subs(name As String)
        GetType(Start).Assembly.GetType("QC1x.Subs").GetMethod(name).Invoke(Nothing, Nothing)
    End Sub

    Private Shared Sub Link(form As Object, item As String)
        Run(form, item & "_LinkClicked", M(form, item), Nothing)
    End Sub

    ''' <summary>A portfolio with two items (types 1 and 2) and their trades and quotes.</summary>
    Private Function Depot(name As String, Optional tradeDate As String = "20240105", Optional scale As Integer = 1) As Integer
        f.Answer = StartFixture.Accept(name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Dim d As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
        ' A: 10 shares quoted 30, type/region category 1; B: 5 shares quoted 60, category 2.
        For Each it In {New With {.Name = name & "A", .Cat = 1, .Shares = 10 * scale, .Price = 20.0, .Quote = 30.0},
                        New With {.Name = name & "B", .Cat = 2, .Shares = 5, .Price = 40.0, .Quote = 60.0}}
            f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID) VALUES (" & d & ",'" & it.Name & "','W" & it.Name & "',0,0,0,0," & it.Cat & "," & it.Cat & ",1,0)")
            Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
            f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & tradeDate & " 10:00:00',1," & it.Shares & "," & it.Price & ",1)")
            f.Exec("INSERT Hist (ID,QuoteDate,Quote) VALUES (" & id & ",'" & tradeDate & " 18:00:00'," & it.Quote & ")")
        Next
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(d)
        Return d
    End Function

    ''' <summary>Opens the report from the main window's menu and runs a job in it before it closes.</summary>
    Private Sub InReport(job As Action(Of Form))
        Dim err As Exception = Nothing
        f.Answer = Sub(w As Form)
                       If w.GetType().Name = "report" Then
                           ' Load lets the answering timer in (DoEvents) before it is done.
                           If Not w.GetType().GetField("Loaded1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(w) Then Return
                           Try
                               job(w)
                           Catch ex As Exception
                               err = ex
                           End Try
                       End If
                       w.Close()
                   End Sub
        f.Click("BarButtonItem53")
        f.Answer = Nothing
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    <Fact>
    Public Sub Report_lists_the_transactions_of_the_date_range_entered()
        Depot("RepDates", "20230610")
        InReport(Sub(r)
                     CType(M(r, "DateEdit1"), DevExpress.XtraEditors.DateEdit).EditValue = New Date(2023, 6, 1)
                     CType(M(r, "DateEdit2"), DevExpress.XtraEditors.DateEdit).EditValue = New Date(2023, 6, 30)
                     Dim t As DataTable = CType(M(r, "DataSet1"), DataSet).Tables("Transact")
                     Assert.Equal(2, t.Rows.Count)
                     Assert.Equal("RepDatesA", t.Select("Shares = 10")(0)("ID"))
                     Assert.Equal(201.0, CDbl(t.Select("Shares = 10")(0)("Total")))
                     ' An emptied end date leaves the range open at its end.
                     CType(M(r, "DateEdit2"), DevExpress.XtraEditors.DateEdit).EditValue = Nothing
                     Assert.Equal(1, t.Select("ID = 'RepDatesA'").Length)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Report_exports_the_transactions_as_xls_text_and_html()
        Depot("RepExport")
        Dim file As String = Path.Combine(f.Data, "rep.csv")
        Config.exportfile = file
        InReport(Sub(r)
                     CType(M(r, "DateEdit1"), DevExpress.XtraEditors.DateEdit).EditValue = New Date(2024, 1, 1)
                     For Each b In {"SimpleButton13", "SimpleButton12", "SimpleButton11"}
                         CType(M(r, b), Button).PerformClick()
                     Next
                 End Sub)
        For Each ext In {"xls", "txt", "htm"}
            Assert.Contains("RepExportB", IO.File.ReadAllText(Path.ChangeExtension(file, ext)))
        Next
    End Sub

    <Fact>
    Public Sub Value_chart_has_the_sample_points_of_the_portfolio_chosen()
        Dim d As Integer = Depot("RepValue", Format(Now.AddDays(-20), "yyyyMMdd"))
        InReport(Sub(r)
                     CType(M(r, "ComboBoxEdit1"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "RepValue"
                     Link(r, "NavBarItem2")
                     CType(M(r, "ComboBoxEdit2"), DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex = 1
                     Dim pts As DevExpress.XtraEditors.ButtonEdit = M(r, "ButtonEdit1")
                     pts.EditValue = 4
                     Run(r, "ButtonEdit1_ButtonClick", pts, Nothing)
                     Dim s = CType(M(r, "Chart2"), dotnetCHARTING.WinForms.Chart).SeriesCollection(0)
                     Assert.Equal(4, s.Elements.Count)
                     ' Newest first: today's point holds 10*30 + 5*60; a month ago nothing was held.
                     Assert.Equal(600.0, s.Elements(0).Close)
                     Assert.Equal(0.0, s.Elements(3).Close)
                 End Sub)
    End Sub

    Private Shared Function Slices(chart As dotnetCHARTING.WinForms.Chart) As String
        Dim s = chart.SeriesCollection(0)
        Return String.Join("|", Enumerable.Range(0, s.Elements.Count).Select(Function(i) s.Elements(i).Name & "=" & s.Elements(i).YValue & " " & Split(s.Elements(i).SmartLabel.Text, vbLf)(2)).OrderBy(Function(t) t))
    End Function

    <Fact>
    Public Sub Pie_charts_share_the_portfolio_value_by_category()
        Depot("RepPie")
        Dim half As String = Format(0.5, "0.0 %"), all As String = Format(1, "0.0 %")
        InReport(Sub(r)
                     Dim chart As dotnetCHARTING.WinForms.Chart = M(r, "Chart1")
                     Dim expected As New Dictionary(Of String, String) From {
                         {"NavBarItem6", q(140) & "=300 " & half & "|" & q(141) & "=300 " & half},
                         {"NavBarItem7", q(150) & "=300 " & half & "|" & q(151) & "=300 " & half},
                         {"NavBarItem8", q(374) & "=600 " & all},
                         {"NavBarItem9", q(160) & "=600 " & all}}
                     Link(r, "NavBarItem6")
                     CType(M(r, "ComboBoxEdit4"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "RepPie"
                     For Each nav In expected.Keys
                         Link(r, nav)
                         Assert.Equal(3, CType(M(r, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex)
                         Assert.Equal(expected(nav), Slices(chart))
                         Assert.EndsWith(": RepPie", chart.Title)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub Pie_follows_the_portfolio_named_in_its_title()
        Depot("RepPieOne", scale:=3)
        Depot("RepPieTwo")
        InReport(Sub(r)
                     Link(r, "NavBarItem6")
                     CType(M(r, "ComboBoxEdit4"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "RepPieOne"
                     Dim chart As dotnetCHARTING.WinForms.Chart = M(r, "Chart1")
                     Assert.EndsWith(": RepPieOne", chart.Title)
                     Assert.Equal(q(140) & "=900 " & Format(0.75, "0.0 %") & "|" & q(141) & "=300 " & Format(0.25, "0.0 %"), Slices(chart))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Chart_export_saves_the_value_chart_picture()
        Depot("RepPic")
        Array.ForEach(ChartPictures(), AddressOf IO.File.Delete)
        InReport(Sub(r)
                     CType(M(r, "ComboBoxEdit1"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "RepPic"
                     Link(r, "NavBarItem2")
                     CType(M(r, "SimpleButton1"), Button).PerformClick()
                 End Sub)
        IO.File.Delete(ChartPictures().Single())
    End Sub

    <Fact>
    Public Sub Print_preview_shows_the_transactions_of_the_chosen_portfolio_and_exports_them()
        Depot("RepPrintOne")
        Depot("RepPrintTwo")
        Dim file As String = Path.Combine(f.Data, "preview.csv")
        InReport(Sub(r)
                     CType(M(r, "DateEdit1"), DevExpress.XtraEditors.DateEdit).EditValue = New Date(2024, 1, 1)
                     Link(r, "NavBarItem5")
                     CType(M(r, "ComboBoxEdit3"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "RepPrintOne"
                     Dim pc As DevExpress.XtraPrinting.Control.PrintControl = M(r, "PrintControl1")
                     Assert.Equal(2, CType(M(r, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex)
                     Assert.True(CType(M(r, "PreviewBar1"), DevExpress.XtraBars.Bar).Visible)
                     Assert.Equal(1, pc.PageCount)
                     pc.PrintingSystem.ExportToCsv(file)
                 End Sub)
        Dim text As String = IO.File.ReadAllText(file)
        Assert.Contains("RepPrintOneA", text)
        Assert.DoesNotContain("RepPrintTwo", text)
    End Sub

    <Fact>
    Public Sub Print_preview_prints_the_transactions_with_every_column_on_the_default_printer()
        ' A long name makes the table as wide as the page; the last column, the currency rate, gets a value of its own.
        Const name As String = "RepPrintEveryColumnOfTheTransactionsOnThePage"
        Depot(name)
        f.Exec("UPDATE Trans SET CurrencyRate=1.37 WHERE ID IN (SELECT ID FROM Items WHERE Item LIKE '" & name & "%')")
        ' A file printer (CUPS with cups-pdf) writes the job to ~/PDF; without a printer Print is off.
        Dim pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        Dim before As String() = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs), {})
        Dim printers As Integer = Drawing.Printing.PrinterSettings.InstalledPrinters.Count
        InReport(Sub(r)
                     CType(M(r, "DateEdit1"), DevExpress.XtraEditors.DateEdit).EditValue = New Date(2024, 1, 1)
                     Link(r, "NavBarItem5")
                     CType(M(r, "ComboBoxEdit3"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = name
                     Dim print As DevExpress.XtraBars.BarItem = M(r, "PrintPreviewBarItem9")
                     Assert.Equal(printers > 0, print.Enabled)
                     print.PerformClick()
                 End Sub)
        If printers = 0 Then Return
        Dim text As String = ""
        For i As Integer = 1 To 100
            If Directory.Exists(pdfs) Then text = String.Join(vbLf, Directory.GetFiles(pdfs).Except(before).Select(AddressOf PdfText))
            If text.Contains("RepPrintEvery") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(Format(1.37, "n"), text)
    End Sub

    ''' <summary>A PDF's text as pdftotext (poppler-utils) lays it out: text off the page is left out.</summary>
    Private Shared Function PdfText(pdf As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub Localizers_give_the_texts_of_the_language_chosen()
        Dim old As Integer = Config.Language
        Try
            For Each lang In {0, 1}
                Config.Language = lang
                f.Ui(Sub() Subs("Set_Language"))
                Dim loc = DevExpress.XtraEditors.Controls.Localizer.Active
                Assert.Equal(If(lang = 1, "Heute", "Today"), loc.GetLocalizedString(DevExpress.XtraEditors.Controls.StringId.DateEditToday))
                Assert.Equal(If(lang = 1, "Abbrechen", "Cancel"), loc.GetLocalizedString(DevExpress.XtraEditors.Controls.StringId.Cancel))
                Assert.Equal(lang = 1, TypeOf DevExpress.XtraGrid.Localization.GridLocalizer.Active Is GermanGridLocalizer)
                ' The print preview's bar asks the preview localizer.
                InReport(Sub(r)
                             Link(r, "NavBarItem5")
                             Assert.Equal(If(lang = 1, "Drucken", "Print"), CType(M(r, "PrintPreviewBarItem8"), DevExpress.XtraBars.BarItem).Caption)
                         End Sub)
            Next
        Finally
            Config.Language = old
            f.Ui(Sub() Subs("Set_Language"))
        End Try
    End Sub

    ''' <summary>The chart pictures in the personal folder, where the chart export writes its file.</summary>
    Private Shared Function ChartPictures() As String()
        Return Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "*Chart.png")
    End Function
End Class
