' Stand-in for DevExpress.XtraPrinting (printing system, printable component link, commands): a
' document made from the component it is given (a grid's visible rows as a table, a chart or other
' control as a picture), laid out on pages, printed through System.Drawing.Printing and exported
' to PDF, HTML, MHT, RTF, XLS, XLSX, CSV, text or image files. Written from the program's callers.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Namespace DevExpress.XtraPrinting

    Public Enum PrintingSystemCommand
        None
        Print
        PrintDirect
        PageSetup
        EditPageHF
        Scale
        HandTool
        Magnifier
        ZoomOut
        ZoomIn
        Zoom
        ShowFirstPage
        ShowPrevPage
        ShowNextPage
        ShowLastPage
        MultiplePages
        FillBackground
        Watermark
        ExportFile
        SendFile
        ClosePreview
        StopPageBuilding
        DocumentMap
        Parameters
        Find
        Customize
        Open
        Save
        File
        View
        Background
        PageLayout
        PageLayoutFacing
        PageLayoutContinuous
        ExportPdf
        ExportHtm
        ExportMht
        ExportRtf
        ExportXls
        ExportXlsx
        ExportCsv
        ExportTxt
        ExportGraphic
        SendPdf
        SendMht
        SendRtf
        SendXls
        SendXlsx
        SendCsv
        SendTxt
        SendGraphic
    End Enum

    ''' <summary>What a document shows: a table of texts (a grid's visible rows) or a picture.</summary>
    Friend Class PrintContent
        Public Columns As New List(Of String)
        Public Rows As New List(Of String())
        Public Picture As Image

        ''' <summary>Reads a component: a grid (through its MainView) or any other control.</summary>
        Public Shared Function FromComponent(ByVal component As Object) As PrintContent
            Dim pc As New PrintContent()
            If component Is Nothing Then Return pc
            Dim view As Object = Nothing
            Try
                view = component.MainView
            Catch ex As MissingMemberException
            End Try
            If view IsNot Nothing Then
                pc.ReadView(view)
            ElseIf TypeOf component Is System.Windows.Forms.Control Then
                pc.Picture = TakePicture(CType(component, System.Windows.Forms.Control))
            End If
            Return pc
        End Function

        ''' <summary>The visible columns (in their order) and rows of a grid view, as displayed.</summary>
        Private Sub ReadView(ByVal view As Object)
            Dim cols As New List(Of Object)
            For Each col As Object In view.Columns
                If CBool(col.Visible) AndAlso CInt(col.VisibleIndex) >= 0 Then cols.Add(col)
            Next
            cols = cols.OrderBy(Function(c) CInt(c.VisibleIndex)).ToList()
            For Each col As Object In cols
                Dim caption As String = CStr(col.Caption)
                Columns.Add(If(caption <> "", caption, CStr(col.FieldName)))
            Next
            Dim n As Integer = CInt(view.RowCount)
            For i As Integer = 0 To n - 1
                Dim handle As Integer = CInt(view.GetVisibleRowHandle(i))
                If CBool(view.IsGroupRow(handle)) Then Continue For
                Dim cells(cols.Count - 1) As String
                For j As Integer = 0 To cols.Count - 1
                    cells(j) = CStr(view.GetRowCellDisplayText(handle, cols(j)))
                Next
                Rows.Add(cells)
            Next
        End Sub

        ''' <summary>A control's picture (a chart's own bitmap where it has one).</summary>
        Private Shared Function TakePicture(ByVal c As System.Windows.Forms.Control) As Image
            Try
                Dim o As Object = c
                Dim bmp As Object = o.GetChartBitmap()
                If TypeOf bmp Is Image Then Return CType(bmp, Image)
            Catch ex As MissingMemberException
            End Try
            Dim b As New Bitmap(Math.Max(1, c.Width), Math.Max(1, c.Height))
            c.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            Return b
        End Function
    End Class

    ''' <summary>One thing drawn on a page, in hundredths of an inch from the page's corner.</summary>
    Friend Class PageElement
        Public Kind As Char  ' T text, H header text, L line, F filled header cell, P picture
        Public Bounds As RectangleF
        Public Text As String
    End Class

    ''' <summary>Lays a content out on pages of a paper size and draws them.</summary>
    Friend Class PageLayout
        Public Const FontSize As Single = 11.0F   ' hundredths of an inch (about 8 pt)
        Public ReadOnly Pages As New List(Of List(Of PageElement))
        Public ReadOnly PageSize As Size
        Private ReadOnly content As PrintContent

        Public Shared Function MakeFont(ByVal bold As Boolean) As Font
            Return New Font(FontFamily.GenericSansSerif, FontSize, If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World)
        End Function

        Public Sub New(ByVal content As PrintContent, ByVal pageSize As Size, ByVal margins As Margins)
            Me.content = content
            Me.PageSize = pageSize
            Dim area As New RectangleF(margins.Left, margins.Top, pageSize.Width - margins.Left - margins.Right, pageSize.Height - margins.Top - margins.Bottom)
            If content.Picture IsNot Nothing Then
                Dim pic As Image = content.Picture
                Dim f As Single = Math.Min(area.Width / pic.Width, area.Height / pic.Height)
                ' Not larger than the picture's own size at 96 dots per inch.
                f = Math.Min(f, 100.0F / 96.0F)
                Dim page As New List(Of PageElement)
                page.Add(New PageElement With {.Kind = "P"c, .Bounds = New RectangleF(area.Left, area.Top, pic.Width * f, pic.Height * f)})
                Pages.Add(page)
            End If
            If content.Columns.Count > 0 Then LayTable(area)
            If Pages.Count = 0 Then Pages.Add(New List(Of PageElement))
        End Sub

        ''' <summary>Column widths from the texts (shrunk to the page width), a header row on each page.</summary>
        Private Sub LayTable(ByVal area As RectangleF)
            Dim ncol As Integer = content.Columns.Count
            Dim widths(ncol - 1) As Single
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), f As Font = MakeFont(False), fb As Font = MakeFont(True)
                g.PageUnit = GraphicsUnit.Pixel
                For j As Integer = 0 To ncol - 1
                    widths(j) = g.MeasureString(content.Columns(j), fb).Width
                Next
                For Each r As String() In content.Rows
                    For j As Integer = 0 To ncol - 1
                        widths(j) = Math.Max(widths(j), g.MeasureString(If(r(j), ""), f).Width)
                    Next
                Next
                For j As Integer = 0 To ncol - 1
                    widths(j) = Math.Min(widths(j) + 8, 300)
                Next
                Dim total As Single = widths.Sum()
                If total > area.Width Then
                    For j As Integer = 0 To ncol - 1
                        widths(j) = widths(j) * area.Width / total
                    Next
                End If
                Dim rowH As Single = f.GetHeight(g) * 1.4F
                Dim perPage As Integer = Math.Max(1, CInt(Math.Floor((area.Height - rowH) / rowH)))
                Dim i As Integer = 0
                Do
                    Dim page As New List(Of PageElement)
                    Dim y As Single = area.Top
                    AddRow(page, g, content.Columns.ToArray(), widths, area.Left, y, rowH, True, fb)
                    y += rowH
                    Dim k As Integer = 0
                    Do While k < perPage AndAlso i < content.Rows.Count
                        AddRow(page, g, content.Rows(i), widths, area.Left, y, rowH, False, f)
                        y += rowH
                        i += 1
                        k += 1
                    Loop
                    Pages.Add(page)
                Loop While i < content.Rows.Count
            End Using
        End Sub

        Private Shared Sub AddRow(ByVal page As List(Of PageElement), ByVal g As Graphics, ByVal cells As String(), ByVal widths As Single(), ByVal left As Single, ByVal top As Single, ByVal h As Single, ByVal header As Boolean, ByVal f As Font)
            Dim x As Single = left
            For j As Integer = 0 To widths.Length - 1
                Dim cell As New RectangleF(x, top, widths(j), h)
                If header Then page.Add(New PageElement With {.Kind = "F"c, .Bounds = cell})
                page.Add(New PageElement With {.Kind = "L"c, .Bounds = cell})
                Dim t As String = Fit(g, If(cells(j), ""), f, widths(j) - 6)
                If t <> "" Then page.Add(New PageElement With {.Kind = If(header, "H"c, "T"c), .Bounds = New RectangleF(x + 3, top + h * 0.15F, widths(j) - 6, h * 0.8F), .Text = t})
                x += widths(j)
            Next
        End Sub

        ''' <summary>The text cut to a width.</summary>
        Private Shared Function Fit(ByVal g As Graphics, ByVal s As String, ByVal f As Font, ByVal w As Single) As String
            s = s.Replace(vbCr, " ").Replace(vbLf, " ")
            If g.MeasureString(s, f).Width <= w + 4 Then Return s
            Do While s.Length > 1 AndAlso g.MeasureString(s & "…", f).Width > w + 4
                s = s.Substring(0, s.Length - 1)
            Loop
            Return s & "…"
        End Function

        ''' <summary>Draws a page; the graphics' world unit is a hundredth of an inch.</summary>
        Public Sub DrawPage(ByVal g As Graphics, ByVal index As Integer)
            If index < 0 OrElse index >= Pages.Count Then Return
            Using f As Font = MakeFont(False), fb As Font = MakeFont(True), pen As New Pen(Color.Gray, 1)
                For Each e As PageElement In Pages(index)
                    Select Case e.Kind
                        Case "F"c : g.FillRectangle(Brushes.Gainsboro, e.Bounds)
                        Case "L"c : g.DrawRectangle(pen, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        Case "T"c : g.DrawString(e.Text, f, Brushes.Black, e.Bounds.Location)
                        Case "H"c : g.DrawString(e.Text, fb, Brushes.Black, e.Bounds.Location)
                        Case "P"c : g.DrawImage(content.Picture, e.Bounds)
                    End Select
                Next
                Dim footer As String = String.Format("{0} / {1}", index + 1, Pages.Count)
                Dim sz As SizeF = g.MeasureString(footer, f)
                g.DrawString(footer, f, Brushes.Black, (PageSize.Width - sz.Width) / 2, PageSize.Height - 60)
            End Using
        End Sub

        ''' <summary>A page as a bitmap at a resolution (dots per inch).</summary>
        Public Function RenderPage(ByVal index As Integer, ByVal dpi As Single) As Bitmap
            Dim b As New Bitmap(CInt(PageSize.Width * dpi / 100), CInt(PageSize.Height * dpi / 100))
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
                g.PageUnit = GraphicsUnit.Pixel
                g.ScaleTransform(dpi / 100, dpi / 100)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                DrawPage(g, index)
            End Using
            Return b
        End Function
    End Class

    ''' <summary>Writes a content to files of the export formats.</summary>
    Friend Module ExportWriter

        Private Function AllRows(ByVal c As PrintContent) As List(Of String())
            Dim l As New List(Of String())
            If c.Columns.Count > 0 Then l.Add(c.Columns.ToArray())
            l.AddRange(c.Rows)
            Return l
        End Function

        Public Sub WriteText(ByVal c As PrintContent, ByVal file As String, ByVal separator As String)
            Dim sb As New StringBuilder()
            For Each r As String() In AllRows(c)
                If separator = "," Then
                    sb.AppendLine(String.Join(",", r.Select(Function(s) CsvField(s))))
                Else
                    sb.AppendLine(String.Join(separator, r))
                End If
            Next
            IO.File.WriteAllText(file, sb.ToString(), Encoding.UTF8)
        End Sub

        Private Function CsvField(ByVal s As String) As String
            s = If(s, "")
            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & s.Replace("""", """""") & """"
            Return s
        End Function

        Private Function Html(ByVal s As String) As String
            Return System.Net.WebUtility.HtmlEncode(If(s, ""))
        End Function

        Private Function PngBytes(ByVal img As Image) As Byte()
            Using ms As New MemoryStream()
                img.Save(ms, ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

        Private Function HtmlDocument(ByVal c As PrintContent, ByVal imageSource As String) As String
            Dim sb As New StringBuilder()
            sb.AppendLine("<html><head><meta charset=""utf-8""></head><body>")
            If c.Picture IsNot Nothing Then sb.AppendLine("<img src=""" & imageSource & """>")
            If c.Columns.Count > 0 Then
                sb.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""2"">")
                sb.Append("<tr>")
                For Each h As String In c.Columns
                    sb.Append("<th>" & Html(h) & "</th>")
                Next
                sb.AppendLine("</tr>")
                For Each r As String() In c.Rows
                    sb.Append("<tr>")
                    For Each s As String In r
                        sb.Append("<td>" & Html(s) & "</td>")
                    Next
                    sb.AppendLine("</tr>")
                Next
                sb.AppendLine("</table>")
            End If
            sb.AppendLine("</body></html>")
            Return sb.ToString()
        End Function

        Public Sub WriteHtml(ByVal c As PrintContent, ByVal file As String)
            Dim src As String = ""
            If c.Picture IsNot Nothing Then src = "data:image/png;base64," & Convert.ToBase64String(PngBytes(c.Picture))
            IO.File.WriteAllText(file, HtmlDocument(c, src), Encoding.UTF8)
        End Sub

        ''' <summary>A web archive: the HTML page and its picture as MIME parts.</summary>
        Public Sub WriteMht(ByVal c As PrintContent, ByVal file As String)
            Const boundary As String = "----=_NextPart_QC1x"
            Dim sb As New StringBuilder()
            sb.Append("MIME-Version: 1.0" & vbCrLf)
            sb.Append("Content-Type: multipart/related; boundary=""" & boundary & """; type=""text/html""" & vbCrLf & vbCrLf)
            sb.Append("--" & boundary & vbCrLf)
            sb.Append("Content-Type: text/html; charset=""utf-8""" & vbCrLf)
            sb.Append("Content-Transfer-Encoding: base64" & vbCrLf)
            sb.Append("Content-Location: file:///document.htm" & vbCrLf & vbCrLf)
            sb.Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(HtmlDocument(c, "picture.png")), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            If c.Picture IsNot Nothing Then
                sb.Append("--" & boundary & vbCrLf)
                sb.Append("Content-Type: image/png" & vbCrLf)
                sb.Append("Content-Transfer-Encoding: base64" & vbCrLf)
                sb.Append("Content-Location: file:///picture.png" & vbCrLf & vbCrLf)
                sb.Append(Convert.ToBase64String(PngBytes(c.Picture), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            End If
            sb.Append("--" & boundary & "--" & vbCrLf)
            IO.File.WriteAllText(file, sb.ToString(), Encoding.ASCII)
        End Sub

        Private Function Rtf(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In If(s, "")
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\" & ch)
                    Case Else
                        If AscW(ch) < 128 Then sb.Append(ch) Else sb.Append("\u" & CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?")
                End Select
            Next
            Return sb.ToString()
        End Function

        Public Sub WriteRtf(ByVal c As PrintContent, ByVal file As String)
            Dim sb As New StringBuilder()
            sb.Append("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs16" & vbCrLf)
            If c.Picture IsNot Nothing Then
                Dim png As Byte() = PngBytes(c.Picture)
                sb.Append("{\pict\pngblip\picw" & c.Picture.Width & "\pich" & c.Picture.Height & vbCrLf)
                sb.Append(BitConverter.ToString(png).Replace("-", "") & "}\par" & vbCrLf)
            End If
            For Each r As String() In AllRows(c)
                sb.Append("\trowd\trgaph60")
                For j As Integer = 1 To r.Length
                    sb.Append("\clbrdrt\brdrs\clbrdrl\brdrs\clbrdrb\brdrs\clbrdrr\brdrs\cellx" & (j * 1600))
                Next
                For Each s As String In r
                    sb.Append("\pard\intbl " & Rtf(s) & "\cell")
                Next
                sb.Append("\row" & vbCrLf)
            Next
            sb.Append("}")
            IO.File.WriteAllText(file, sb.ToString(), Encoding.ASCII)
        End Sub

        Private Function Xml(ByVal s As String) As String
            Return System.Security.SecurityElement.Escape(If(s, ""))
        End Function

        ''' <summary>An Excel XML (SpreadsheetML) workbook, which Excel opens as .xls.</summary>
        Public Sub WriteXls(ByVal c As PrintContent, ByVal file As String)
            Dim sb As New StringBuilder()
            sb.AppendLine("<?xml version=""1.0""?>")
            sb.AppendLine("<?mso-application progid=""Excel.Sheet""?>")
            sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            sb.AppendLine("<Worksheet ss:Name=""Sheet1""><Table>")
            For Each r As String() In AllRows(c)
                sb.Append("<Row>")
                For Each s As String In r
                    sb.Append("<Cell><Data ss:Type=""String"">" & Xml(s) & "</Data></Cell>")
                Next
                sb.AppendLine("</Row>")
            Next
            sb.AppendLine("</Table></Worksheet></Workbook>")
            IO.File.WriteAllText(file, sb.ToString(), Encoding.UTF8)
        End Sub

        ''' <summary>An Office Open XML workbook (a zip of XML parts, stored uncompressed).</summary>
        Public Sub WriteXlsx(ByVal c As PrintContent, ByVal file As String)
            Dim sheet As New StringBuilder()
            sheet.Append("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
            Dim rowNo As Integer = 1
            For Each r As String() In AllRows(c)
                sheet.Append("<row r=""" & rowNo & """>")
                For j As Integer = 0 To r.Length - 1
                    sheet.Append("<c r=""" & ColumnName(j) & rowNo & """ t=""inlineStr""><is><t>" & Xml(r(j)) & "</t></is></c>")
                Next
                sheet.Append("</row>")
                rowNo += 1
            Next
            sheet.Append("</sheetData></worksheet>")
            Dim parts As New List(Of KeyValuePair(Of String, String)) From {
                New KeyValuePair(Of String, String)("[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"),
                New KeyValuePair(Of String, String)("_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"),
                New KeyValuePair(Of String, String)("xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"),
                New KeyValuePair(Of String, String)("xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"),
                New KeyValuePair(Of String, String)("xl/worksheets/sheet1.xml", sheet.ToString())}
            WriteZip(file, parts)
        End Sub

        Private Function ColumnName(ByVal index As Integer) As String
            Dim s As String = ""
            index += 1
            Do While index > 0
                Dim m As Integer = (index - 1) Mod 26
                s = ChrW(65 + m) & s
                index = (index - 1) \ 26
            Loop
            Return s
        End Function

        Private Function Crc32(ByVal data As Byte()) As UInteger
            Dim crc As UInteger = &HFFFFFFFFUI
            For Each b As Byte In data
                crc = crc Xor b
                For k As Integer = 0 To 7
                    If (crc And 1UI) <> 0 Then crc = (crc >> 1) Xor &HEDB88320UI Else crc >>= 1
                Next
            Next
            Return Not crc
        End Function

        ''' <summary>A zip archive with its entries stored (method 0).</summary>
        Private Sub WriteZip(ByVal file As String, ByVal parts As List(Of KeyValuePair(Of String, String)))
            Using fs As New FileStream(file, FileMode.Create), w As New BinaryWriter(fs)
                Dim central As New MemoryStream()
                Dim cw As New BinaryWriter(central)
                For Each p In parts
                    Dim name As Byte() = Encoding.ASCII.GetBytes(p.Key)
                    Dim data As Byte() = Encoding.UTF8.GetBytes(p.Value)
                    Dim crc As UInteger = Crc32(data)
                    Dim offset As UInteger = CUInt(fs.Position)
                    w.Write(&H4034B50UI) : w.Write(CUShort(20)) : w.Write(CUShort(0)) : w.Write(CUShort(0))
                    w.Write(CUShort(0)) : w.Write(CUShort(&H21)) : w.Write(crc) : w.Write(CUInt(data.Length)) : w.Write(CUInt(data.Length))
                    w.Write(CUShort(name.Length)) : w.Write(CUShort(0)) : w.Write(name) : w.Write(data)
                    cw.Write(&H2014B50UI) : cw.Write(CUShort(20)) : cw.Write(CUShort(20)) : cw.Write(CUShort(0)) : cw.Write(CUShort(0))
                    cw.Write(CUShort(0)) : cw.Write(CUShort(&H21)) : cw.Write(crc) : cw.Write(CUInt(data.Length)) : cw.Write(CUInt(data.Length))
                    cw.Write(CUShort(name.Length)) : cw.Write(CUShort(0)) : cw.Write(CUShort(0)) : cw.Write(CUShort(0)) : cw.Write(CUShort(0))
                    cw.Write(0UI) : cw.Write(offset) : cw.Write(name)
                Next
                Dim cdStart As UInteger = CUInt(fs.Position)
                w.Write(central.ToArray())
                w.Write(&H6054B50UI) : w.Write(CUShort(0)) : w.Write(CUShort(0)) : w.Write(CUShort(parts.Count)) : w.Write(CUShort(parts.Count))
                w.Write(CUInt(central.Length)) : w.Write(cdStart) : w.Write(CUShort(0))
            End Using
        End Sub

        ''' <summary>All pages one under the other as one picture (its format from the file name).</summary>
        Public Sub WriteImage(ByVal layout As PageLayout, ByVal file As String)
            Dim pages As New List(Of Bitmap)
            For i As Integer = 0 To layout.Pages.Count - 1
                pages.Add(layout.RenderPage(i, 96))
            Next
            Using all As New Bitmap(pages(0).Width, pages.Sum(Function(p) p.Height))
                Using g As Graphics = Graphics.FromImage(all)
                    Dim y As Integer = 0
                    For Each p As Bitmap In pages
                        g.DrawImageUnscaled(p, 0, y)
                        y += p.Height
                        p.Dispose()
                    Next
                End Using
                Dim fmt As ImageFormat = ImageFormat.Png
                Select Case Path.GetExtension(file).ToLowerInvariant()
                    Case ".bmp" : fmt = ImageFormat.Bmp
                    Case ".jpg", ".jpeg" : fmt = ImageFormat.Jpeg
                    Case ".gif" : fmt = ImageFormat.Gif
                    Case ".tif", ".tiff" : fmt = ImageFormat.Tiff
                End Select
                all.Save(file, fmt)
            End Using
        End Sub

        ''' <summary>A PDF with the laid-out pages: texts in Helvetica, lines, the picture as JPEG.</summary>
        Public Sub WritePdf(ByVal layout As PageLayout, ByVal content As PrintContent, ByVal file As String)
            Dim latin As Encoding = Encoding.GetEncoding("iso-8859-1")
            Dim objects As New List(Of Byte())
            Dim pageIds As New List(Of Integer)
            Dim k As Single = 0.72F
            Dim ph As Single = layout.PageSize.Height * k
            Dim jpeg As Byte() = Nothing
            If content.Picture IsNot Nothing Then
                Using ms As New MemoryStream()
                    content.Picture.Save(ms, ImageFormat.Jpeg)
                    jpeg = ms.ToArray()
                End Using
            End If
            ' 1 catalog, 2 pages, 3 and 4 fonts, 5 image; then a page and its content per page.
            Dim firstPage As Integer = 6
            For i As Integer = 0 To layout.Pages.Count - 1
                Dim sb As New StringBuilder()
                sb.Append("0.5 G 0.5 w" & vbLf)
                For Each e As PageElement In layout.Pages(i)
                    Dim x As String = Num(e.Bounds.X * k), w As String = Num(e.Bounds.Width * k), h As String = Num(e.Bounds.Height * k)
                    Dim yb As String = Num(ph - e.Bounds.Bottom * k)
                    Select Case e.Kind
                        Case "F"c : sb.Append("0.86 g " & x & " " & yb & " " & w & " " & h & " re f 0 g" & vbLf)
                        Case "L"c : sb.Append(x & " " & yb & " " & w & " " & h & " re S" & vbLf)
                        Case "T"c, "H"c
                            Dim baseY As String = Num(ph - (e.Bounds.Top + PageLayout.FontSize * 0.85F) * k)
                            sb.Append("BT /" & If(e.Kind = "H"c, "F2", "F1") & " " & Num(PageLayout.FontSize * k) & " Tf " & x & " " & baseY & " Td (" & PdfText(e.Text) & ") Tj ET" & vbLf)
                        Case "P"c : sb.Append("q " & w & " 0 0 " & h & " " & x & " " & yb & " cm /Im1 Do Q" & vbLf)
                    End Select
                Next
                Dim footer As String = String.Format("{0} / {1}", i + 1, layout.Pages.Count)
                sb.Append("BT /F1 " & Num(PageLayout.FontSize * k) & " Tf " & Num(layout.PageSize.Width * k / 2 - 10) & " " & Num(60 * k - PageLayout.FontSize * k) & " Td (" & footer & ") Tj ET" & vbLf)
                Dim stream As Byte() = latin.GetBytes(sb.ToString())
                Dim id As Integer = firstPage + i * 2
                pageIds.Add(id)
                objects.Add(latin.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(layout.PageSize.Width * k) & " " & Num(ph) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >>" & If(jpeg IsNot Nothing, " /XObject << /Im1 5 0 R >>", "") & " >> /Contents " & (id + 1) & " 0 R >>"))
                objects.Add(Concat(latin.GetBytes("<< /Length " & stream.Length & " >>" & vbLf & "stream" & vbLf), stream, latin.GetBytes(vbLf & "endstream")))
            Next
            Dim head As New List(Of Byte())
            head.Add(latin.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"))
            head.Add(latin.GetBytes("<< /Type /Pages /Kids [" & String.Join(" ", pageIds.Select(Function(p) p & " 0 R")) & "] /Count " & pageIds.Count & " >>"))
            head.Add(latin.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"))
            head.Add(latin.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>"))
            If jpeg IsNot Nothing Then
                head.Add(Concat(latin.GetBytes("<< /Type /XObject /Subtype /Image /Width " & content.Picture.Width & " /Height " & content.Picture.Height & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & jpeg.Length & " >>" & vbLf & "stream" & vbLf), jpeg, latin.GetBytes(vbLf & "endstream")))
            Else
                head.Add(latin.GetBytes("null"))
            End If
            head.AddRange(objects)
            Using fs As New FileStream(file, FileMode.Create)
                Dim offsets As New List(Of Long)
                Dim hdr As Byte() = latin.GetBytes("%PDF-1.4" & vbLf)
                fs.Write(hdr, 0, hdr.Length)
                For i As Integer = 0 To head.Count - 1
                    offsets.Add(fs.Position)
                    Dim b As Byte() = Concat(latin.GetBytes((i + 1) & " 0 obj" & vbLf), head(i), latin.GetBytes(vbLf & "endobj" & vbLf))
                    fs.Write(b, 0, b.Length)
                Next
                Dim xrefPos As Long = fs.Position
                Dim sb As New StringBuilder()
                sb.Append("xref" & vbLf & "0 " & (head.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                sb.Append("trailer" & vbLf & "<< /Size " & (head.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xrefPos & vbLf & "%%EOF" & vbLf)
                Dim t As Byte() = latin.GetBytes(sb.ToString())
                fs.Write(t, 0, t.Length)
            End Using
        End Sub

        Private Function Num(ByVal v As Single) As String
            Return v.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Function PdfText(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "\"c, "("c, ")"c : sb.Append("\" & ch)
                    Case "…"c : sb.Append("...")
                    Case Else : sb.Append(If(AscW(ch) < 256, ch, "?"c))
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Function Concat(ByVal ParamArray parts As Byte()()) As Byte()
            Return parts.SelectMany(Function(p) p).ToArray()
        End Function
    End Module

    ''' <summary>Holds a document (made by a link from a component), prints and exports it.</summary>
    Public Class PrintingSystem
        Inherits Component

        Friend Content As New PrintContent()
        Friend Layout As PageLayout
        Private ReadOnly _margins As New Margins(100, 100, 100, 100)
        Private _landscape As Boolean
        Private _paperSize As Size = If(Globalization.RegionInfo.CurrentRegion.IsMetric, New Size(827, 1169), New Size(850, 1100))

        ''' <summary>Raised when the document or its pages change.</summary>
        Public Event DocumentChanged As EventHandler

        Public Sub New()
            Layout = New PageLayout(Content, PageSize, _margins)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Landscape As Boolean
            Get
                Return _landscape
            End Get
            Set(ByVal value As Boolean)
                _landscape = value : Relayout()
            End Set
        End Property

        Public ReadOnly Property Margins As Margins
            Get
                Return _margins
            End Get
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(HasDocument, Layout.Pages.Count, 0)
            End Get
        End Property

        Friend ReadOnly Property HasDocument As Boolean
            Get
                Return Content.Columns.Count > 0 OrElse Content.Picture IsNot Nothing
            End Get
        End Property

        Friend ReadOnly Property PageSize As Size
            Get
                Return If(_landscape, New Size(_paperSize.Height, _paperSize.Width), _paperSize)
            End Get
        End Property

        Friend Sub SetContent(ByVal c As PrintContent)
            Content = c
            Relayout()
        End Sub

        Friend Sub Relayout()
            Layout = New PageLayout(Content, PageSize, _margins)
            RaiseEvent DocumentChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub ClearContent()
            SetContent(New PrintContent())
        End Sub

        ''' <summary>A PrintDocument that prints the pages.</summary>
        Friend Function CreatePrintDocument() As PrintDocument
            Dim doc As New PrintDocument()
            doc.DocumentName = "QC1x"
            doc.DefaultPageSettings.Landscape = _landscape
            doc.DefaultPageSettings.Margins = CType(_margins.Clone(), Margins)
            Dim page As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e) page = 0
            AddHandler doc.PrintPage,
                Sub(s, e)
                    ' In points scaled to hundredths of an inch: Mono's printer graphics draws text in points
                    ' whatever the page unit, so any other unit scales text and lines differently.
                    e.Graphics.PageUnit = GraphicsUnit.Point
                    e.Graphics.ScaleTransform(0.72F, 0.72F)
                    Layout.DrawPage(e.Graphics, page)
                    page += 1
                    e.HasMorePages = page < Layout.Pages.Count
                End Sub
            Return doc
        End Function

        ''' <summary>Prints on the default printer.</summary>
        Public Sub Print()
            CreatePrintDocument().Print()
        End Sub

        ''' <summary>Prints on the printer of that name.</summary>
        Public Sub Print(ByVal printerName As String)
            Dim doc As PrintDocument = CreatePrintDocument()
            If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
            doc.Print()
        End Sub

        ''' <summary>Asks for the printer, then prints.</summary>
        Public Sub PrintDlg()
            Dim doc As PrintDocument = CreatePrintDocument()
            Using dlg As New PrintDialog()
                dlg.Document = doc
                dlg.UseEXDialog = True
                If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
            End Using
        End Sub

        ''' <summary>Asks for orientation and margins.</summary>
        Public Sub PageSetup()
            Dim doc As PrintDocument = CreatePrintDocument()
            Using dlg As New PageSetupDialog()
                dlg.Document = doc
                If dlg.ShowDialog() = DialogResult.OK Then
                    _landscape = doc.DefaultPageSettings.Landscape
                    Dim m As Margins = doc.DefaultPageSettings.Margins
                    _margins.Left = m.Left : _margins.Right = m.Right : _margins.Top = m.Top : _margins.Bottom = m.Bottom
                    Relayout()
                End If
            End Using
        End Sub

        Public Sub ExportToPdf(ByVal filePath As String)
            ExportWriter.WritePdf(Layout, Content, filePath)
        End Sub

        Public Sub ExportToHtml(ByVal filePath As String)
            ExportWriter.WriteHtml(Content, filePath)
        End Sub

        Public Sub ExportToMht(ByVal filePath As String)
            ExportWriter.WriteMht(Content, filePath)
        End Sub

        Public Sub ExportToRtf(ByVal filePath As String)
            ExportWriter.WriteRtf(Content, filePath)
        End Sub

        Public Sub ExportToXls(ByVal filePath As String)
            ExportWriter.WriteXls(Content, filePath)
        End Sub

        Public Sub ExportToXlsx(ByVal filePath As String)
            ExportWriter.WriteXlsx(Content, filePath)
        End Sub

        Public Sub ExportToCsv(ByVal filePath As String)
            ExportWriter.WriteText(Content, filePath, ",")
        End Sub

        Public Sub ExportToText(ByVal filePath As String)
            ExportWriter.WriteText(Content, filePath, vbTab)
        End Sub

        Public Sub ExportToImage(ByVal filePath As String)
            ExportWriter.WriteImage(Layout, filePath)
        End Sub

        ''' <summary>The file dialog filter and writer of an export command.</summary>
        Friend Function ExportTo(ByVal command As PrintingSystemCommand) As Boolean
            Dim filter As String
            Select Case command
                Case PrintingSystemCommand.ExportPdf : filter = "PDF (*.pdf)|*.pdf"
                Case PrintingSystemCommand.ExportHtm : filter = "HTML (*.htm)|*.htm;*.html"
                Case PrintingSystemCommand.ExportMht : filter = "MHT (*.mht)|*.mht"
                Case PrintingSystemCommand.ExportRtf : filter = "RTF (*.rtf)|*.rtf"
                Case PrintingSystemCommand.ExportXls : filter = "XLS (*.xls)|*.xls"
                Case PrintingSystemCommand.ExportXlsx : filter = "XLSX (*.xlsx)|*.xlsx"
                Case PrintingSystemCommand.ExportCsv : filter = "CSV (*.csv)|*.csv"
                Case PrintingSystemCommand.ExportTxt : filter = "Text (*.txt)|*.txt"
                Case PrintingSystemCommand.ExportGraphic : filter = "PNG (*.png)|*.png|BMP (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|TIFF (*.tif)|*.tif"
                Case Else : Return False
            End Select
            Using dlg As New SaveFileDialog()
                dlg.Filter = filter
                If dlg.ShowDialog() <> DialogResult.OK Then Return True
                ExportFile(command, dlg.FileName)
            End Using
            Return True
        End Function

        Friend Sub ExportFile(ByVal command As PrintingSystemCommand, ByVal file As String)
            Select Case command
                Case PrintingSystemCommand.ExportPdf : ExportToPdf(file)
                Case PrintingSystemCommand.ExportHtm : ExportToHtml(file)
                Case PrintingSystemCommand.ExportMht : ExportToMht(file)
                Case PrintingSystemCommand.ExportRtf : ExportToRtf(file)
                Case PrintingSystemCommand.ExportXls : ExportToXls(file)
                Case PrintingSystemCommand.ExportXlsx : ExportToXlsx(file)
                Case PrintingSystemCommand.ExportCsv : ExportToCsv(file)
                Case PrintingSystemCommand.ExportTxt : ExportToText(file)
                Case PrintingSystemCommand.ExportGraphic : ExportToImage(file)
            End Select
        End Sub

        ''' <summary>Whether the printing system runs a command on its own.</summary>
        Friend Function CanExec(ByVal command As PrintingSystemCommand) As Boolean
            If Not HasDocument Then Return False
            Select Case command
                Case PrintingSystemCommand.Print, PrintingSystemCommand.PrintDirect, PrintingSystemCommand.PageSetup
                    Return PrinterSettings.InstalledPrinters.Count > 0
                Case PrintingSystemCommand.ExportFile, PrintingSystemCommand.ExportPdf, PrintingSystemCommand.ExportHtm,
                     PrintingSystemCommand.ExportMht, PrintingSystemCommand.ExportRtf, PrintingSystemCommand.ExportXls,
                     PrintingSystemCommand.ExportXlsx, PrintingSystemCommand.ExportCsv, PrintingSystemCommand.ExportTxt,
                     PrintingSystemCommand.ExportGraphic
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>Runs a command that needs no preview window.</summary>
        Public Sub ExecCommand(ByVal command As PrintingSystemCommand)
            If Not CanExec(command) Then Return
            Select Case command
                Case PrintingSystemCommand.Print : PrintDlg()
                Case PrintingSystemCommand.PrintDirect : Print()
                Case PrintingSystemCommand.PageSetup : PageSetup()
                Case PrintingSystemCommand.ExportFile : ExportTo(PrintingSystemCommand.ExportPdf)
                Case Else : ExportTo(command)
            End Select
        End Sub
    End Class

    ''' <summary>Makes a printing system's document from a component (a grid or a chart).</summary>
    Public Class PrintableComponentLink
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal ps As PrintingSystem)
            PrintingSystem = ps
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Component As Object
        Public Property PrintingSystem As PrintingSystem
        Public Property Landscape As Boolean

        Public Sub CreateDocument()
            If PrintingSystem Is Nothing Then PrintingSystem = New PrintingSystem()
            PrintingSystem.Landscape = Landscape
            PrintingSystem.SetContent(PrintContent.FromComponent(Component))
        End Sub

        Public Sub CreateDocument(ByVal ps As PrintingSystem)
            PrintingSystem = ps
            CreateDocument()
        End Sub

        Public Sub Print(ByVal printerName As String)
            If PrintingSystem Is Nothing OrElse Not PrintingSystem.HasDocument Then CreateDocument()
            PrintingSystem.Print(printerName)
        End Sub

        Public Sub PrintDlg()
            If PrintingSystem Is Nothing OrElse Not PrintingSystem.HasDocument Then CreateDocument()
            PrintingSystem.PrintDlg()
        End Sub

        ''' <summary>Opens a preview window of the document.</summary>
        Public Sub ShowPreview()
            MakePreviewForm().Show()
        End Sub

        Public Sub ShowPreviewDialog()
            Using f As Form = MakePreviewForm()
                f.ShowDialog()
            End Using
        End Sub

        Private Function MakePreviewForm() As Form
            If PrintingSystem Is Nothing OrElse Not PrintingSystem.HasDocument Then CreateDocument()
            Return Preview.PreviewForm.Create(PrintingSystem)
        End Function
    End Class

End Namespace
