' Stand-in for DevExpress.XtraPrinting.Control.PrintControl: shows the pages of a printing system's
' document (zoom, page navigation, several pages side by side) and runs the preview commands.
' Written from the program's designers and the preview bar items' commands.
Imports System.ComponentModel

Namespace DevExpress.XtraPrinting.Control

    <ToolboxItem(False)>
    Public Class PrintControl
        Inherits ScrollableControl

        Private _ps As PrintingSystem
        Private _zoom As Single = 1.0F
        Private _page As Integer
        Private _pagesAcross As Integer = 1
        Private Const Gap As Integer = 16

        ''' <summary>Raised when the document, page or zoom changes.</summary>
        Friend Event StateChanged As EventHandler

        Public Sub New()
            DoubleBuffered = True
            AutoScroll = True
            ResizeRedraw = True
            BackColor = SystemColors.AppWorkspace
        End Sub

        Public Property IsMetric As Boolean = True
        Public Property TooltipFont As Font

        Public Property PrintingSystem As PrintingSystem
            Get
                Return _ps
            End Get
            Set(ByVal value As PrintingSystem)
                If _ps IsNot Nothing Then RemoveHandler _ps.DocumentChanged, AddressOf DocumentChanged
                _ps = value
                If _ps IsNot Nothing Then AddHandler _ps.DocumentChanged, AddressOf DocumentChanged
                DocumentChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(_ps Is Nothing, 0, _ps.PageCount)
            End Get
        End Property

        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(ByVal value As Single)
                _zoom = Math.Max(0.1F, Math.Min(5.0F, value))
                Changed()
            End Set
        End Property

        Public Property SelectedPageIndex As Integer
            Get
                Return _page
            End Get
            Set(ByVal value As Integer)
                _page = Math.Max(0, Math.Min(value, PageCount - 1))
                Changed()
            End Set
        End Property

        Private Sub DocumentChanged(ByVal sender As Object, ByVal e As EventArgs)
            _page = Math.Max(0, Math.Min(_page, PageCount - 1))
            Changed()
        End Sub

        Private Sub Changed()
            Dim sz As Size = PageSizePx()
            AutoScrollMinSize = New Size(Gap + (sz.Width + Gap) * _pagesAcross, sz.Height + 2 * Gap)
            Invalidate()
            RaiseEvent StateChanged(Me, EventArgs.Empty)
        End Sub

        Private Function Scale100() As Single
            Using g As Graphics = CreateGraphics()
                Return _zoom * g.DpiX / 100.0F
            End Using
        End Function

        Private Function PageSizePx() As Size
            If _ps Is Nothing Then Return Size.Empty
            Dim s As Single = Scale100()
            Return New Size(CInt(_ps.PageSize.Width * s), CInt(_ps.PageSize.Height * s))
        End Function

        Friend Function CanExec(ByVal command As PrintingSystemCommand) As Boolean
            If _ps Is Nothing OrElse Not _ps.HasDocument Then Return False
            Select Case command
                Case PrintingSystemCommand.ZoomIn : Return _zoom < 5.0F
                Case PrintingSystemCommand.ZoomOut : Return _zoom > 0.1F
                Case PrintingSystemCommand.Zoom, PrintingSystemCommand.MultiplePages : Return True
                Case PrintingSystemCommand.ShowFirstPage, PrintingSystemCommand.ShowPrevPage : Return _page > 0
                Case PrintingSystemCommand.ShowNextPage, PrintingSystemCommand.ShowLastPage : Return _page < PageCount - 1
                Case PrintingSystemCommand.ClosePreview : Return FindForm() IsNot Nothing
            End Select
            Return _ps.CanExec(command)
        End Function

        ''' <summary>Runs a preview command on the shown document.</summary>
        Public Sub ExecCommand(ByVal command As PrintingSystemCommand)
            If Not CanExec(command) Then Return
            Select Case command
                Case PrintingSystemCommand.ZoomIn : Zoom = _zoom * 1.25F
                Case PrintingSystemCommand.ZoomOut : Zoom = _zoom / 1.25F
                Case PrintingSystemCommand.Zoom : Zoom = 1.0F
                Case PrintingSystemCommand.ShowFirstPage : SelectedPageIndex = 0
                Case PrintingSystemCommand.ShowPrevPage : SelectedPageIndex = _page - 1
                Case PrintingSystemCommand.ShowNextPage : SelectedPageIndex = _page + 1
                Case PrintingSystemCommand.ShowLastPage : SelectedPageIndex = PageCount - 1
                Case PrintingSystemCommand.MultiplePages
                    _pagesAcross = If(_pagesAcross = 1, 2, 1)
                    Changed()
                Case PrintingSystemCommand.ClosePreview : FindForm().Close()
                Case Else : _ps.ExecCommand(command)
            End Select
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _ps Is Nothing OrElse Not _ps.HasDocument Then Return
            Dim g As Graphics = e.Graphics
            Dim s As Single = _zoom * g.DpiX / 100.0F
            Dim sz As Size = PageSizePx()
            For k As Integer = 0 To _pagesAcross - 1
                Dim index As Integer = _page + k
                If index >= PageCount Then Exit For
                Dim x As Integer = AutoScrollPosition.X + Gap + k * (sz.Width + Gap)
                Dim y As Integer = AutoScrollPosition.Y + Gap
                g.FillRectangle(Brushes.DimGray, x + 3, y + 3, sz.Width, sz.Height)
                g.FillRectangle(Brushes.White, x, y, sz.Width, sz.Height)
                Dim state = g.Save()
                g.TranslateTransform(x, y)
                g.ScaleTransform(s, s)
                _ps.Layout.DrawPage(g, index)
                g.Restore(state)
            Next
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.PageDown : ExecCommand(PrintingSystemCommand.ShowNextPage)
                Case Keys.PageUp : ExecCommand(PrintingSystemCommand.ShowPrevPage)
            End Select
        End Sub
    End Class

End Namespace
