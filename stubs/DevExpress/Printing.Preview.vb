' Stand-in for DevExpress.XtraPrinting.Preview (the preview's bar manager and bar items): each item
' runs its PrintingSystemCommand on the manager's PrintControl, is enabled when that control can run
' it, and the status items show the page and zoom; the captions come from the active preview
' localizer. Written from the program's designers.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting.Control
Imports DevExpress.XtraPrinting.Localization

Namespace DevExpress.XtraPrinting.Preview

    Public Class PreviewBar
        Inherits Bar
    End Class

    ''' <summary>A bar button that runs a preview command.</summary>
    Public Class PrintPreviewBarItem
        Inherits BarButtonItem

        Public Property Command As PrintingSystemCommand

        Friend Overrides Sub OnClick(ByVal link As LinkPersistInfo)
            MyBase.OnClick(link)
            Dim m As PrintBarManager = TryCast(Manager, PrintBarManager)
            If m IsNot Nothing Then m.Run(Command)
        End Sub
    End Class

    ''' <summary>A check item that chooses (within its group) and runs an export command.</summary>
    Public Class PrintPreviewBarCheckItem
        Inherits BarCheckItem

        Public Property Command As PrintingSystemCommand

        Friend Overrides Sub OnClick(ByVal link As LinkPersistInfo)
            If GroupIndex <> 0 Then
                Checked = True
                If Manager IsNot Nothing Then
                    For Each it As BarItem In Manager.Items
                        Dim c As PrintPreviewBarCheckItem = TryCast(it, PrintPreviewBarCheckItem)
                        If c IsNot Nothing AndAlso c IsNot Me AndAlso c.GroupIndex = GroupIndex Then c.Checked = False
                    Next
                End If
                RaiseItemClick(link)
            Else
                MyBase.OnClick(link)
            End If
            Dim m As PrintBarManager = TryCast(Manager, PrintBarManager)
            If m IsNot Nothing Then m.Run(Command)
        End Sub
    End Class

    Public Class PrintPreviewSubItem
        Inherits BarSubItem

        Public Property Command As PrintingSystemCommand
    End Class

    ''' <summary>A status text: "PageOfPages" or "ZoomFactor".</summary>
    Public Class PrintPreviewStaticItem
        Inherits BarStaticItem

        Public Property Type As String = ""
    End Class

    ''' <summary>The zoom factor as an editable combo box ("100%").</summary>
    Public Class ZoomBarEditItem
        Inherits BarEditItem

        Public Sub New()
            AddHandler EditValueChanged, Sub(s, e) If TypeOf Manager Is PrintBarManager Then CType(Manager, PrintBarManager).ApplyZoom(EditValue)
        End Sub
    End Class

    ''' <summary>The progress of making the pages.</summary>
    Public Class ProgressBarEditItem
        Inherits BarEditItem
    End Class

    ''' <summary>The zoom factors offered.</summary>
    Public Class PrintPreviewRepositoryItemComboBox
        Inherits RepositoryItemComboBox

        Public Sub New()
            For Each z As String In New String() {"500%", "200%", "150%", "100%", "75%", "50%", "25%", "10%"}
                Items.Add(z)
            Next
        End Sub

        Public Property AutoComplete As Boolean = True
    End Class

    ''' <summary>The bar manager of a preview: links its items to a PrintControl.</summary>
    Public Class PrintBarManager
        Inherits BarManager

        Private _printControl As PrintControl
        Private updating As Boolean

        ''' <summary>The localizer's ids of the commands' captions.</summary>
        Private Shared ReadOnly CaptionIds As New Dictionary(Of PrintingSystemCommand, PreviewStringId) From {
            {PrintingSystemCommand.Print, PreviewStringId.Print}, {PrintingSystemCommand.PageSetup, PreviewStringId.PageSetup},
            {PrintingSystemCommand.ZoomIn, PreviewStringId.ZoomIn}, {PrintingSystemCommand.ZoomOut, PreviewStringId.ZoomOut},
            {PrintingSystemCommand.ShowFirstPage, PreviewStringId.FirstPage}, {PrintingSystemCommand.ShowPrevPage, PreviewStringId.PreviousPage},
            {PrintingSystemCommand.ShowNextPage, PreviewStringId.NextPage}, {PrintingSystemCommand.ShowLastPage, PreviewStringId.LastPage},
            {PrintingSystemCommand.ExportFile, PreviewStringId.ExportDocument}, {PrintingSystemCommand.SendFile, PreviewStringId.SendEmail},
            {PrintingSystemCommand.Open, PreviewStringId.Open}, {PrintingSystemCommand.Save, PreviewStringId.Save},
            {PrintingSystemCommand.ClosePreview, PreviewStringId.Close}}

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property PreviewBar As Bar
        Public Property ImageStream As Object

        Public Property PrintControl As PrintControl
            Get
                Return _printControl
            End Get
            Set(ByVal value As PrintControl)
                If _printControl IsNot Nothing Then RemoveHandler _printControl.StateChanged, AddressOf StateChanged
                _printControl = value
                If _printControl IsNot Nothing Then AddHandler _printControl.StateChanged, AddressOf StateChanged
                UpdateItems()
            End Set
        End Property

        Private Sub StateChanged(ByVal sender As Object, ByVal e As EventArgs)
            UpdateItems()
        End Sub

        ''' <summary>The export (and send) buttons open the list of their formats.</summary>
        Friend Overrides Sub OnBuilding()
            For Each it As BarItem In Items
                Dim b As PrintPreviewBarItem = TryCast(it, PrintPreviewBarItem)
                If b Is Nothing OrElse b.DropDownControl IsNot Nothing Then Continue For
                Dim prefix As String
                Select Case b.Command
                    Case PrintingSystemCommand.ExportFile : prefix = "Export"
                    Case PrintingSystemCommand.SendFile : prefix = "Send"
                    Case Else : Continue For
                End Select
                Dim popup As New PopupMenu() With {.Manager = Me}
                For Each other As BarItem In Items
                    Dim c As PrintPreviewBarCheckItem = TryCast(other, PrintPreviewBarCheckItem)
                    If c IsNot Nothing AndAlso c.Command.ToString().StartsWith(prefix) Then popup.ItemLinks.Add(c)
                Next
                If popup.ItemLinks.Count > 0 Then
                    b.ButtonStyle = BarButtonStyle.DropDown
                    b.DropDownControl = popup
                End If
            Next
            UpdateItems()
        End Sub

        ''' <summary>Runs an item's command on the PrintControl.</summary>
        Friend Sub Run(ByVal command As PrintingSystemCommand)
            If _printControl Is Nothing Then Return
            If command = PrintingSystemCommand.ExportFile OrElse command = PrintingSystemCommand.SendFile Then
                Dim prefix As String = If(command = PrintingSystemCommand.ExportFile, "Export", "Send")
                Dim chosen As PrintingSystemCommand = If(command = PrintingSystemCommand.ExportFile, PrintingSystemCommand.ExportPdf, PrintingSystemCommand.SendPdf)
                For Each it As BarItem In Items
                    Dim c As PrintPreviewBarCheckItem = TryCast(it, PrintPreviewBarCheckItem)
                    If c IsNot Nothing AndAlso c.Checked AndAlso c.Command.ToString().StartsWith(prefix) Then chosen = c.Command
                Next
                command = chosen
            End If
            _printControl.ExecCommand(command)
        End Sub

        Friend Sub ApplyZoom(ByVal value As Object)
            If updating OrElse _printControl Is Nothing OrElse value Is Nothing Then Return
            Dim percent As Double = Val(value.ToString().Replace("%", "").Trim())
            If percent > 0 Then _printControl.Zoom = CSng(percent / 100)
        End Sub

        ''' <summary>Enables the items whose command can run, names them in the active localizer's words and shows page and zoom.</summary>
        Friend Sub UpdateItems()
            If updating Then Return
            updating = True
            Try
                Dim pc As PrintControl = _printControl
                Dim hasDoc As Boolean = pc IsNot Nothing AndAlso pc.PrintingSystem IsNot Nothing AndAlso pc.PrintingSystem.HasDocument
                Dim loc As PreviewLocalizer = PreviewLocalizer.Active
                For Each it As BarItem In Items
                    If TypeOf it Is PrintPreviewBarItem Then
                        Dim cmd As PrintingSystemCommand = CType(it, PrintPreviewBarItem).Command
                        it.Enabled = hasDoc AndAlso (pc.CanExec(cmd) OrElse cmd = PrintingSystemCommand.ExportFile)
                        If CaptionIds.ContainsKey(cmd) Then it.Caption = loc.GetLocalizedString(CaptionIds(cmd))
                    ElseIf TypeOf it Is PrintPreviewBarCheckItem Then
                        it.Enabled = hasDoc AndAlso pc.CanExec(CType(it, PrintPreviewBarCheckItem).Command)
                    ElseIf TypeOf it Is PrintPreviewSubItem Then
                        it.Enabled = hasDoc
                    ElseIf TypeOf it Is ZoomBarEditItem Then
                        it.Enabled = hasDoc
                        If pc IsNot Nothing Then CType(it, ZoomBarEditItem).EditValue = CInt(pc.Zoom * 100) & "%"
                    ElseIf TypeOf it Is PrintPreviewStaticItem AndAlso pc IsNot Nothing Then
                        Dim st As PrintPreviewStaticItem = CType(it, PrintPreviewStaticItem)
                        Select Case st.Type
                            Case "PageOfPages" : st.Caption = If(hasDoc, String.Format(loc.GetLocalizedString(PreviewStringId.PageOfPages), pc.SelectedPageIndex + 1, pc.PageCount), "")
                            Case "ZoomFactor" : st.Caption = CInt(pc.Zoom * 100) & "%"
                        End Select
                    End If
                Next
            Finally
                updating = False
            End Try
        End Sub
    End Class

    ''' <summary>The preview window of a link: a PrintControl under a preview bar.</summary>
    Friend Class PreviewForm
        Inherits Form

        Friend Shared Function Create(ByVal ps As PrintingSystem) As Form
            Dim f As New PreviewForm()
            f.Text = PreviewLocalizer.Active.GetLocalizedString(PreviewStringId.PrintPreview)
            f.Size = New Size(800, 700)
            Dim pc As New PrintControl() With {.Dock = DockStyle.Fill}
            f.Controls.Add(pc)
            Dim m As New PrintBarManager()
            m.BeginInit()
            Dim bar As New PreviewBar() With {.BarName = "Toolbar", .Text = "Toolbar"}
            Dim status As New PreviewBar() With {.BarName = "Status Bar", .Text = "Status Bar", .DockStyle = BarDockStyle.Bottom}
            m.Bars.AddRange(New Bar() {bar, status})
            m.PreviewBar = bar
            m.StatusBar = status
            Dim zoomEdit As New ZoomBarEditItem() With {.Caption = "Zoom", .Edit = New PrintPreviewRepositoryItemComboBox(), .Width = 70, .Name = "Zoom"}
            Dim exportItem As PrintPreviewBarItem = Item("Export", PrintingSystemCommand.ExportFile)
            exportItem.ButtonStyle = BarButtonStyle.DropDown
            Dim links As New List(Of LinkPersistInfo)
            For Each it As BarItem In New BarItem() {Item("Print...", PrintingSystemCommand.Print), Item("Quick Print", PrintingSystemCommand.PrintDirect),
                                                     Item("Page Setup", PrintingSystemCommand.PageSetup), Item("Zoom Out", PrintingSystemCommand.ZoomOut), zoomEdit,
                                                     Item("Zoom In", PrintingSystemCommand.ZoomIn), Item("|<", PrintingSystemCommand.ShowFirstPage),
                                                     Item("<", PrintingSystemCommand.ShowPrevPage), Item(">", PrintingSystemCommand.ShowNextPage),
                                                     Item(">|", PrintingSystemCommand.ShowLastPage), Item("Multiple Pages", PrintingSystemCommand.MultiplePages),
                                                     exportItem, Item("Close", PrintingSystemCommand.ClosePreview)}
                m.Items.Add(it)
                links.Add(New LinkPersistInfo(it))
            Next
            bar.LinksPersistInfo.AddRange(links.ToArray())
            Dim formats As New Dictionary(Of String, PrintingSystemCommand) From {
                {"PDF File", PrintingSystemCommand.ExportPdf}, {"HTML File", PrintingSystemCommand.ExportHtm}, {"MHT File", PrintingSystemCommand.ExportMht},
                {"RTF File", PrintingSystemCommand.ExportRtf}, {"XLS File", PrintingSystemCommand.ExportXls}, {"XLSX File", PrintingSystemCommand.ExportXlsx},
                {"CSV File", PrintingSystemCommand.ExportCsv}, {"Text File", PrintingSystemCommand.ExportTxt}, {"Image File", PrintingSystemCommand.ExportGraphic}}
            For Each kv In formats
                m.Items.Add(New PrintPreviewBarCheckItem() With {.Caption = kv.Key, .Command = kv.Value, .GroupIndex = 2, .Checked = (kv.Value = PrintingSystemCommand.ExportPdf)})
            Next
            Dim page As New PrintPreviewStaticItem() With {.Type = "PageOfPages"}
            Dim zoom As New PrintPreviewStaticItem() With {.Type = "ZoomFactor", .Alignment = BarItemLinkAlignment.Right}
            m.Items.AddRange(New BarItem() {page, zoom})
            status.LinksPersistInfo.AddRange(New LinkPersistInfo() {New LinkPersistInfo(page), New LinkPersistInfo(zoom)})
            m.Form = f
            m.PrintControl = pc
            m.EndInit()
            pc.PrintingSystem = ps
            Return f
        End Function

        Private Shared Function Item(ByVal caption As String, ByVal command As PrintingSystemCommand) As PrintPreviewBarItem
            Return New PrintPreviewBarItem() With {.Caption = caption, .Command = command, .Name = command.ToString()}
        End Function
    End Class

End Namespace
