' Stand-in for DevExpress.XtraBars (bar manager, bars, bar items, popup menus): the bars become a
' MenuStrip, ToolStrips and a StatusStrip on the form, sub items drop-down menus, and a click on an
' item raises its ItemClick. Written from the program's callers and designers.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
        KeyTip = 16
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem, ByVal link As LinkPersistInfo)
            Me.Item = item
            Me.Link = link
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As LinkPersistInfo
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    ''' <summary>Holds designer settings that nothing reads back (option objects).</summary>
    Friend Class SettingsBag
        Inherits System.Dynamic.DynamicObject

        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Overrides Function TryGetMember(ByVal binder As System.Dynamic.GetMemberBinder, ByRef result As Object) As Boolean
            If Not values.TryGetValue(binder.Name, result) Then
                result = New SettingsBag()
                values(binder.Name) = result
            End If
            Return True
        End Function

        Public Overrides Function TrySetMember(ByVal binder As System.Dynamic.SetMemberBinder, ByVal value As Object) As Boolean
            values(binder.Name) = value
            Return True
        End Function
    End Class

    ''' <summary>A place of an item in a bar, sub menu or popup menu.</summary>
    Public Class LinkPersistInfo
        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean, ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer, ByVal glyph As Object, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefine = userDefine
            Me.UserCaption = caption
            Me.BeginGroup = beginGroup
            Me.Visible = visible
            Me.MostRecentlyUsed = mostRecentlyUsed
            Me.UserWidth = width
            Me.UserGlyph = glyph
            Me.UserPaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean, ByVal visible As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal width As Integer, ByVal glyph As Object, ByVal paintStyle As BarItemPaintStyle, ByVal keyTip As String, ByVal dropDownKeyTip As String)
            Me.New(userDefine, item, caption, beginGroup, visible, mostRecentlyUsed, width, glyph, paintStyle)
            Me.KeyTip = keyTip
            Me.DropDownKeyTip = dropDownKeyTip
        End Sub

        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property UserDefine As BarLinkUserDefines
        Public Property UserCaption As String = ""
        Public Property Visible As Boolean = True
        Public Property MostRecentlyUsed As Boolean = True
        Public Property UserWidth As Integer
        Public Property UserGlyph As Object
        Public Property UserPaintStyle As BarItemPaintStyle
        Public Property KeyTip As String = ""
        Public Property DropDownKeyTip As String = ""

        ''' <summary>The caption this link shows (its own one where the designer set it).</summary>
        Friend ReadOnly Property ShownCaption As String
            Get
                If (UserDefine And BarLinkUserDefines.Caption) <> 0 AndAlso UserCaption <> "" Then Return UserCaption
                Return Item.Caption
            End Get
        End Property

        Friend ReadOnly Property ShownWidth As Integer
            Get
                If (UserDefine And BarLinkUserDefines.Width) <> 0 AndAlso UserWidth > 0 Then Return UserWidth
                Return 0
            End Get
        End Property
    End Class

    ''' <summary>The links of a bar, sub item or popup menu; a change rebuilds what shows them.</summary>
    Public Class LinksInfo
        Inherits System.Collections.ObjectModel.Collection(Of LinkPersistInfo)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal links As LinkPersistInfo())
            For Each l As LinkPersistInfo In links
                Items.Add(l)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The item links of a bar or menu, added by item.</summary>
    Public Class BarItemLinkCollection
        Implements IEnumerable

        Private ReadOnly links As LinksInfo

        Friend Sub New(ByVal links As LinksInfo)
            Me.links = links
        End Sub

        Public Function Add(ByVal item As BarItem) As LinkPersistInfo
            Dim l As New LinkPersistInfo(item)
            links.Add(l)
            Return l
        End Function

        Public Function Add(ByVal item As BarItem, ByVal beginGroup As Boolean) As LinkPersistInfo
            Dim l As New LinkPersistInfo(item, beginGroup)
            links.Add(l)
            Return l
        End Function

        Public Sub AddRange(ByVal items As BarItem())
            For Each it As BarItem In items
                Add(it)
            Next
        End Sub

        Public Sub Clear()
            links.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return links.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LinkPersistInfo
            Get
                Return links(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return links.GetEnumerator()
        End Function
    End Class

    ''' <summary>Where a link is shown.</summary>
    Friend Enum LinkPlace
        MainMenu
        Toolbar
        StatusBar
        DropDown
    End Enum

    ''' <summary>The base of all bar items. Each place the item is linked to shows it as a
    ''' ToolStripItem ("view"); the item keeps its views up to date.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class BarItem
        Inherits Component

        Friend ReadOnly Views As New List(Of ToolStripItem)
        Private _caption As String = ""
        Private _hint As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _imageIndex As Integer = -1

        Public Event ItemClick As ItemClickEventHandler

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Description As String = ""
        Public Property Tag As Object
        Public Property Border As BorderStyles = BorderStyles.Default
        Public Property Alignment As BarItemLinkAlignment
        Public Property Width As Integer
        Public Property Manager As BarManager

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = If(value, "") : RefreshViews()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(ByVal value As String)
                _hint = If(value, "") : RefreshViews()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value : RefreshViews()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(ByVal value As BarItemVisibility)
                _visibility = value : RefreshViews()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value : RefreshViews()
            End Set
        End Property

        ''' <summary>Shows the item as a user's click would and raises ItemClick.</summary>
        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub

        Friend Overridable Sub OnClick(ByVal link As LinkPersistInfo)
            RaiseItemClick(link)
        End Sub

        Friend Sub RaiseItemClick(ByVal link As LinkPersistInfo)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
            If Manager IsNot Nothing Then Manager.RaiseItemClick(Me, link)
        End Sub

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        Friend Function GetImage() As Image
            If _imageIndex < 0 OrElse Manager Is Nothing OrElse Manager.Images Is Nothing Then Return Nothing
            Try
                Dim imgs As Object = Manager.Images
                If TypeOf imgs Is ImageList Then Return CType(imgs, ImageList).Images(_imageIndex)
                Return CType(imgs.Images(_imageIndex), Image)
            Catch
                Return Nothing
            End Try
        End Function

        ''' <summary>Makes the view of one link.</summary>
        Friend Function CreateView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim v As ToolStripItem = MakeView(link, place)
            v.Tag = link
            v.Name = Name
            If Alignment = BarItemLinkAlignment.Right Then v.Alignment = ToolStripItemAlignment.Right
            Views.Add(v)
            UpdateView(v)
            Return v
        End Function

        Friend Overridable Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim v As ToolStripItem
            If place = LinkPlace.Toolbar OrElse place = LinkPlace.StatusBar Then
                v = New ToolStripButton()
            Else
                v = New ToolStripMenuItem()
            End If
            AddHandler v.Click, Sub(s, e) OnClick(link)
            Return v
        End Function

        ''' <summary>Shows the item's state on a view.</summary>
        Friend Overridable Sub UpdateView(ByVal v As ToolStripItem)
            Dim link As LinkPersistInfo = CType(v.Tag, LinkPersistInfo)
            If Not TypeOf v Is ToolStripControlHost Then
                v.Text = If(link IsNot Nothing, link.ShownCaption, _caption)
                Dim img As Image = GetImage()
                If img IsNot Nothing Then v.Image = img
                If img IsNot Nothing AndAlso Not TypeOf v Is ToolStripMenuItem AndAlso (link Is Nothing OrElse link.UserPaintStyle <> BarItemPaintStyle.Caption) Then
                    v.DisplayStyle = ToolStripItemDisplayStyle.Image
                End If
            End If
            v.ToolTipText = If(_hint <> "", _hint, _caption)
            v.Enabled = _enabled
            v.Available = IsShown AndAlso (link Is Nothing OrElse link.Visible)
        End Sub

        Friend Sub RefreshViews()
            For Each v As ToolStripItem In Views.ToArray()
                UpdateView(v)
            Next
        End Sub

        ''' <summary>Forgets the views of a strip or drop-down that is thrown away.</summary>
        Friend Shared Sub ForgetViews(ByVal items As ToolStripItemCollection)
            For Each v As ToolStripItem In items
                Dim link As LinkPersistInfo = TryCast(v.Tag, LinkPersistInfo)
                If link IsNot Nothing AndAlso link.Item IsNot Nothing Then link.Item.Views.Remove(v)
                Dim dd As ToolStripDropDownItem = TryCast(v, ToolStripDropDownItem)
                If dd IsNot Nothing AndAlso dd.HasDropDownItems Then ForgetViews(dd.DropDownItems)
            Next
        End Sub

        ''' <summary>Fills a strip or drop-down with the views of links.</summary>
        Friend Shared Sub FillItems(ByVal target As ToolStripItemCollection, ByVal links As IEnumerable(Of LinkPersistInfo), ByVal place As LinkPlace)
            For Each l As LinkPersistInfo In links
                If l.Item Is Nothing Then Continue For
                If l.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(l.Item.CreateView(l, place))
            Next
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Private _down As Boolean
        Private _buttonStyle As BarButtonStyle

        Public Sub New()
        End Sub

        Public Sub New(ByVal manager As BarManager, ByVal caption As String)
            Me.Caption = caption
            If manager IsNot Nothing Then manager.Items.Add(Me)
        End Sub

        Public Property CloseSubMenuOnClick As Boolean = True
        Public Property GroupIndex As Integer
        Public Property AllowAllUp As Boolean
        Public Property ActAsDropDown As Boolean

        ''' <summary>The popup menu a DropDown button opens.</summary>
        Public Property DropDownControl As PopupMenu

        Public Property ButtonStyle As BarButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(ByVal value As BarButtonStyle)
                _buttonStyle = value : RefreshViews()
            End Set
        End Property

        ''' <summary>Pressed state of a Check button.</summary>
        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(ByVal value As Boolean)
                If _down = value Then Return
                _down = value
                If value AndAlso GroupIndex <> 0 AndAlso Manager IsNot Nothing Then
                    For Each other As BarItem In Manager.Items
                        Dim b As BarButtonItem = TryCast(other, BarButtonItem)
                        If b IsNot Nothing AndAlso b IsNot Me AndAlso b.GroupIndex = GroupIndex Then b.Down = False
                    Next
                End If
                RefreshViews()
            End Set
        End Property

        Friend Overrides Sub OnClick(ByVal link As LinkPersistInfo)
            If _buttonStyle = BarButtonStyle.Check Then
                If Not _down OrElse GroupIndex = 0 OrElse AllowAllUp Then Down = Not _down
            End If
            MyBase.OnClick(link)
        End Sub

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            If _buttonStyle = BarButtonStyle.DropDown AndAlso DropDownControl IsNot Nothing Then
                Dim popup As PopupMenu = DropDownControl
                If place = LinkPlace.DropDown OrElse place = LinkPlace.MainMenu Then
                    Dim mi As New ToolStripMenuItem()
                    AddHandler mi.DropDownOpening, Sub(s, e) popup.FillDropDown(mi.DropDown)
                    mi.DropDownItems.Add(New ToolStripSeparator())
                    Return mi
                End If
                Dim sb As New ToolStripSplitButton()
                AddHandler sb.ButtonClick, Sub(s, e) If ActAsDropDown Then sb.ShowDropDown() Else OnClick(link)
                AddHandler sb.DropDownOpening, Sub(s, e) popup.FillDropDown(sb.DropDown)
                sb.DropDownItems.Add(New ToolStripSeparator())
                Return sb
            End If
            Dim v As ToolStripItem = MyBase.MakeView(link, place)
            Dim mItem As ToolStripMenuItem = TryCast(v, ToolStripMenuItem)
            If mItem IsNot Nothing AndAlso Not CloseSubMenuOnClick Then
                AddHandler mItem.MouseDown, Sub(s, e) KeepOpen(mItem)
            End If
            Return v
        End Function

        ''' <summary>Keeps the drop-down open after this click (CloseSubMenuOnClick = False).</summary>
        Private Shared Sub KeepOpen(ByVal mi As ToolStripMenuItem)
            Dim owner As ToolStripDropDown = TryCast(mi.Owner, ToolStripDropDown)
            If owner Is Nothing Then Return
            Dim h As ToolStripDropDownClosingEventHandler = Nothing
            h = Sub(s, e)
                    If e.CloseReason = ToolStripDropDownCloseReason.ItemClicked Then e.Cancel = True
                    RemoveHandler owner.Closing, h
                End Sub
            AddHandler owner.Closing, h
        End Sub

        Friend Overrides Sub UpdateView(ByVal v As ToolStripItem)
            MyBase.UpdateView(v)
            If TypeOf v Is ToolStripButton Then CType(v, ToolStripButton).Checked = _down
            If TypeOf v Is ToolStripMenuItem Then CType(v, ToolStripMenuItem).Checked = _down
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        Public Property GroupIndex As Integer

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                If _checked = value Then Return
                _checked = value
                RefreshViews()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, Nothing))
            End Set
        End Property

        Friend Overrides Sub OnClick(ByVal link As LinkPersistInfo)
            Checked = Not _checked
            MyBase.OnClick(link)
        End Sub

        Friend Overrides Sub UpdateView(ByVal v As ToolStripItem)
            MyBase.UpdateView(v)
            If TypeOf v Is ToolStripButton Then CType(v, ToolStripButton).Checked = _checked
            If TypeOf v Is ToolStripMenuItem Then CType(v, ToolStripMenuItem).Checked = _checked
        End Sub
    End Class

    ''' <summary>A menu that opens its links as a drop-down.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly _links As New LinksInfo()
        Private ReadOnly _itemLinks As BarItemLinkCollection

        Public Event CloseUp As EventHandler
        Public Event Popup As EventHandler

        Public Sub New()
            _itemLinks = New BarItemLinkCollection(_links)
            AddHandler _links.Changed, Sub(s, e) RebuildViews()
        End Sub

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim dd As ToolStripDropDownItem
            If place = LinkPlace.Toolbar OrElse place = LinkPlace.StatusBar Then
                dd = New ToolStripDropDownButton()
            Else
                dd = New ToolStripMenuItem()
            End If
            FillItems(dd.DropDownItems, _links, LinkPlace.DropDown)
            AddHandler dd.DropDownOpened, Sub(s, e) RaiseEvent Popup(Me, EventArgs.Empty)
            AddHandler dd.DropDownClosed, Sub(s, e) RaiseEvent CloseUp(Me, EventArgs.Empty)
            Return dd
        End Function

        Private Sub RebuildViews()
            For Each v As ToolStripItem In Views
                Dim dd As ToolStripDropDownItem = TryCast(v, ToolStripDropDownItem)
                If dd Is Nothing Then Continue For
                ForgetViews(dd.DropDownItems)
                dd.DropDownItems.Clear()
                FillItems(dd.DropDownItems, _links, LinkPlace.DropDown)
            Next
        End Sub
    End Class

    ''' <summary>A text in a bar (status texts).</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property TextAlignment As StringAlignment = StringAlignment.Center
        Public Property LeftIndent As Integer
        Public Property RightIndent As Integer

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim lbl As ToolStripLabel
            If place = LinkPlace.StatusBar Then
                Dim sl As New ToolStripStatusLabel()
                sl.Spring = (AutoSize = BarStaticItemSize.Spring)
                If Border <> BorderStyles.NoBorder Then sl.BorderSides = ToolStripStatusLabelBorderSides.All
                lbl = sl
            Else
                lbl = New ToolStripLabel()
            End If
            Dim w As Integer = If(link IsNot Nothing AndAlso link.ShownWidth > 0, link.ShownWidth, Width)
            If AutoSize = BarStaticItemSize.None AndAlso w > 0 Then
                lbl.AutoSize = False
                lbl.Width = w
                lbl.Height = 20
            End If
            Select Case TextAlignment
                Case StringAlignment.Near : lbl.TextAlign = ContentAlignment.MiddleLeft
                Case StringAlignment.Far : lbl.TextAlign = ContentAlignment.MiddleRight
                Case Else : lbl.TextAlign = ContentAlignment.MiddleCenter
            End Select
            lbl.Padding = New Padding(LeftIndent, 0, RightIndent, 0)
            AddHandler lbl.Click, Sub(s, e) OnClick(link)
            Return lbl
        End Function
    End Class

    ''' <summary>A menu listing the form's MDI children; a click activates one.</summary>
    Public Class BarMdiChildrenListItem
        Inherits BarItem

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim mi As New ToolStripMenuItem()
            mi.DropDownItems.Add(New ToolStripSeparator())
            AddHandler mi.DropDownOpening,
                Sub(s, e)
                    mi.DropDownItems.Clear()
                    Dim f As Form = If(Manager IsNot Nothing, TryCast(Manager.Form, Form), Nothing)
                    If f Is Nothing OrElse Not f.IsMdiContainer Then Return
                    For Each child As Form In f.MdiChildren
                        Dim c As Form = child
                        Dim ci As New ToolStripMenuItem(c.Text)
                        ci.Checked = (f.ActiveMdiChild Is c)
                        AddHandler ci.Click, Sub(s2, e2) c.Activate()
                        mi.DropDownItems.Add(ci)
                    Next
                End Sub
            Return mi
        End Function
    End Class

    ''' <summary>A menu listing the manager's bars; a click shows or hides one.</summary>
    Public Class BarToolbarsListItem
        Inherits BarItem

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim mi As New ToolStripMenuItem()
            mi.DropDownItems.Add(New ToolStripSeparator())
            AddHandler mi.DropDownOpening,
                Sub(s, e)
                    mi.DropDownItems.Clear()
                    If Manager Is Nothing Then Return
                    For Each b As Bar In Manager.Bars
                        Dim bar As Bar = b
                        Dim bi As New ToolStripMenuItem(bar.Text)
                        bi.Checked = bar.Visible
                        AddHandler bi.Click, Sub(s2, e2) bar.Visible = Not bar.Visible
                        mi.DropDownItems.Add(bi)
                    Next
                End Sub
            Return mi
        End Function
    End Class

    ''' <summary>A bar: becomes a MenuStrip (main menu), StatusStrip (status bar or bottom bar) or
    ''' ToolStrip when its manager is built.</summary>
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class Bar
        Inherits Component

        Private ReadOnly _links As New LinksInfo()
        Private ReadOnly _itemLinks As BarItemLinkCollection
        Private _visible As Boolean = True
        Private _text As String = ""
        Friend Strip As ToolStrip

        Public Sub New()
            _itemLinks = New BarItemLinkCollection(_links)
            AddHandler _links.Changed, Sub(s, e) If Strip IsNot Nothing Then Reset()
        End Sub

        Public Sub New(ByVal manager As BarManager, ByVal name As String)
            Me.New()
            BarName = name
            _text = name
            If manager IsNot Nothing Then manager.Bars.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property BarName As String = ""
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property FloatLocation As Point
        Public Property FloatSize As Size

        ''' <summary>Designer-only bar options.</summary>
        Public ReadOnly Property OptionsBar As Object = New SettingsBag()

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                If Strip IsNot Nothing Then Strip.Text = _text
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If Strip IsNot Nothing Then
                    Strip.Visible = value
                    Dim dc As BarDockControl = TryCast(Strip.Parent, BarDockControl)
                    If dc IsNot Nothing Then dc.Relayout()
                End If
            End Set
        End Property

        ''' <summary>Shows the bar again with the links the designer gave it.</summary>
        Public Sub Reset()
            If Manager Is Nothing OrElse Not Manager.IsBuilt Then Return
            Dim old As ToolStrip = Strip
            Dim index As Integer = -1
            Dim parent As Control = Nothing
            If old IsNot Nothing Then
                parent = old.Parent
                If parent IsNot Nothing Then index = parent.Controls.GetChildIndex(old)
                BarItem.ForgetViews(old.Items)
                If parent IsNot Nothing Then parent.Controls.Remove(old)
                old.Dispose()
            End If
            Strip = Nothing
            Manager.BuildBar(Me)
            If parent IsNot Nothing AndAlso Strip IsNot Nothing AndAlso Strip.Parent Is parent AndAlso index >= 0 Then
                parent.Controls.SetChildIndex(Strip, index)
                Dim dc As BarDockControl = TryCast(parent, BarDockControl)
                If dc IsNot Nothing Then dc.Relayout()
            End If
        End Sub

        ''' <summary>Makes the strip of the bar.</summary>
        Friend Function CreateStrip() As ToolStrip
            Dim place As LinkPlace
            If Manager.MainMenu Is Me Then
                Strip = New MenuStrip()
                place = LinkPlace.MainMenu
            ElseIf Manager.StatusBar Is Me Then
                Strip = New StatusStrip()
                place = LinkPlace.StatusBar
            Else
                Strip = New ToolStrip()
                Strip.GripStyle = ToolStripGripStyle.Hidden
                place = LinkPlace.Toolbar
            End If
            Strip.Name = BarName
            Strip.Text = _text
            If DockStyle = BarDockStyle.Left OrElse DockStyle = BarDockStyle.Right Then
                Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            End If
            BarItem.FillItems(Strip.Items, _links, place)
            Strip.Visible = _visible
            Return Strip
        End Function
    End Class

    Public Class Bars
        Inherits System.Collections.ObjectModel.Collection(Of Bar)

        Private ReadOnly owner As BarManager

        Friend Sub New(ByVal owner As BarManager)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal bars As Bar())
            For Each b As Bar In bars
                Add(b)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Bar
            Get
                For Each b As Bar In Me
                    If b.BarName = name Then Return b
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Bar)
            MyBase.InsertItem(index, item)
            item.Manager = owner
            If owner.IsBuilt Then owner.BuildBar(item)
        End Sub
    End Class

    Public Class BarItems
        Inherits System.Collections.ObjectModel.Collection(Of BarItem)

        Private ReadOnly owner As BarManager

        Friend Sub New(ByVal owner As BarManager)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal items As BarItem())
            For Each it As BarItem In items
                Add(it)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As BarItem
            Get
                For Each it As BarItem In Me
                    If it.Name = name Then Return it
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = owner
        End Sub
    End Class

    Public Class BarDockControls
        Inherits System.Collections.ObjectModel.Collection(Of BarDockControl)

        Public Sub AddRange(ByVal controls As BarDockControl())
            For Each c As BarDockControl In controls
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>The edge of the form that holds the bars docked there, one under the other.</summary>
    <ToolboxItem(False)>
    Public Class BarDockControl
        Inherits Panel

        Public Sub New()
            TabStop = False
            Size = Size.Empty
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent Is Nothing Then Return
            RemoveHandler Parent.Layout, AddressOf KeepOutermost : AddHandler Parent.Layout, AddressOf KeepOutermost
            RemoveHandler Parent.ControlAdded, AddressOf WatchDock : AddHandler Parent.ControlAdded, AddressOf WatchDock
            For Each c As Control In Parent.Controls
                RemoveHandler c.DockChanged, AddressOf Undocked : AddHandler c.DockChanged, AddressOf Undocked
            Next
        End Sub

        Private Shared Sub WatchDock(ByVal sender As Object, ByVal e As ControlEventArgs)
            RemoveHandler e.Control.DockChanged, AddressOf Undocked : AddHandler e.Control.DockChanged, AddressOf Undocked
        End Sub

        ''' <summary>Mono puts an undocked control back to its last own bounds without moving its
        ''' window, which a later message then reports at its docked place; moving it once puts the
        ''' window where the control is.</summary>
        Private Shared Sub Undocked(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As Control = CType(sender, Control)
            If c.Dock = DockStyle.None AndAlso c.IsHandleCreated Then c.Top += 1 : c.Top -= 1
        End Sub

        ''' <summary>The edges stay behind the form's other controls (the docking manager's
        ''' TopZIndexControls), so they are docked first and a control sent to the back later (the
        ''' ticker label) is docked inside them.</summary>
        Private Shared Sub KeepOutermost(ByVal sender As Object, ByVal e As LayoutEventArgs)
            Dim p As Control = CType(sender, Control)
            If p.Controls.Count = 0 OrElse TypeOf p.Controls(p.Controls.Count - 1) Is BarDockControl Then Return
            For Each d As BarDockControl In p.Controls.OfType(Of BarDockControl)().ToArray()
                d.SendToBack()
            Next
        End Sub

        ''' <summary>Sizes the edge to its visible bars.</summary>
        Friend Sub Relayout()
            Dim total As Integer = 0
            For Each c As Control In Controls
                Dim ts As ToolStrip = TryCast(c, ToolStrip)
                If ts Is Nothing Then Continue For
                Dim bar As Bar = FindBar(ts)
                If bar IsNot Nothing AndAlso Not bar.Visible Then Continue For
                total += If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, ts.Width, ts.Height)
            Next
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then Width = total Else Height = total
            Visible = total > 0
        End Sub

        Private Function FindBar(ByVal ts As ToolStrip) As Bar
            Dim m As BarManager = TryCast(Tag, BarManager)
            If m Is Nothing Then Return Nothing
            For Each b As Bar In m.Bars
                If b.Strip Is ts Then Return b
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Shared settings of bars and dock panels (kept only).</summary>
    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property PropertiesBar As Object = New SettingsBag()
        Public ReadOnly Property PropertiesDocking As Object = New SettingsBag()
        Public ReadOnly Property AppearancesBar As Object = New SettingsBag()
        Public ReadOnly Property AppearancesDocking As Object = New SettingsBag()
        Public ReadOnly Property LookAndFeel As Object = New SettingsBag()
        Public Property PaintStyleName As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Owns the bars and items of a form and puts the bars on it (at EndInit, or when the
    ''' form's handle is made).</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _bars As Bars
        Private ReadOnly _items As BarItems
        Private ReadOnly _dockControls As New BarDockControls()
        Private ReadOnly _repositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
        Private _form As Control
        Private initCount As Integer
        Private updateCount As Integer
        Friend IsBuilt As Boolean

        ''' <summary>Raised after any item's ItemClick.</summary>
        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            _bars = New Bars(Me)
            _items = New BarItems(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As Bars
            Get
                Return _bars
            End Get
        End Property

        Public ReadOnly Property Items As BarItems
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property DockControls As BarDockControls
            Get
                Return _dockControls
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As DevExpress.XtraEditors.Repository.RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property

        Public Property Controller As BarAndDockingController
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public Property ShowFullMenus As Boolean

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(ByVal value As Control)
                _form = value
                If _form IsNot Nothing Then
                    If _form.IsHandleCreated Then
                        Build()
                    Else
                        AddHandler _form.HandleCreated, Sub(s, e) Build()
                    End If
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            If initCount = 0 Then Build()
        End Sub

        Public Sub BeginUpdate()
            updateCount += 1
        End Sub

        Public Sub EndUpdate()
            If updateCount > 0 Then updateCount -= 1
            If updateCount = 0 AndAlso IsBuilt Then
                For Each b As Bar In _bars
                    b.Reset()
                Next
            End If
        End Sub

        Friend Sub RaiseItemClick(ByVal item As BarItem, ByVal link As LinkPersistInfo)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(item, link))
        End Sub

        ''' <summary>Puts every bar on the form.</summary>
        Private Sub Build()
            If IsBuilt OrElse _form Is Nothing OrElse initCount > 0 OrElse updateCount > 0 Then Return
            IsBuilt = True
            OnBuilding()
            For Each b As Bar In _bars.OrderBy(Function(x) x.DockRow).ThenBy(Function(x) x.DockCol)
                BuildBar(b)
            Next
            For Each c As BarDockControl In _dockControls
                c.Tag = Me
                c.Relayout()
            Next
            Dim f As Form = TryCast(_form, Form)
            If f IsNot Nothing AndAlso MainMenu IsNot Nothing AndAlso TypeOf MainMenu.Strip Is MenuStrip Then
                f.MainMenuStrip = CType(MainMenu.Strip, MenuStrip)
            End If
        End Sub

        ''' <summary>Called before the bars are put on the form.</summary>
        Friend Overridable Sub OnBuilding()
        End Sub

        ''' <summary>Makes the strip of a bar and puts it on the edge the bar docks to.</summary>
        Friend Sub BuildBar(ByVal b As Bar)
            If _form Is Nothing Then Return
            Dim strip As ToolStrip = b.CreateStrip()
            Dim side As DockStyle
            Select Case b.DockStyle
                Case BarDockStyle.Bottom : side = DockStyle.Bottom
                Case BarDockStyle.Left : side = DockStyle.Left
                Case BarDockStyle.Right : side = DockStyle.Right
                Case Else : side = DockStyle.Top
            End Select
            If b Is StatusBar Then side = DockStyle.Bottom
            Dim dc As BarDockControl = GetDockControl(side)
            strip.Dock = If(side = DockStyle.Left OrElse side = DockStyle.Right, DockStyle.Left, DockStyle.Top)
            dc.Controls.Add(strip)
            ' The first bar added is docked first, so it stays on top (or leftmost).
            strip.BringToFront()
            AddHandler strip.SizeChanged, Sub(s, e) dc.Relayout()
            dc.Relayout()
        End Sub

        Private Function GetDockControl(ByVal side As DockStyle) As BarDockControl
            For Each c As BarDockControl In _dockControls
                If c.Dock = side Then
                    c.Tag = Me
                    If c.Parent Is Nothing Then _form.Controls.Add(c) : c.SendToBack()
                    Return c
                End If
            Next
            Dim n As New BarDockControl()
            n.Dock = side
            n.Tag = Me
            _dockControls.Add(n)
            _form.Controls.Add(n)
            n.SendToBack()
            Return n
        End Function
    End Class

    ''' <summary>A context menu of bar items, opened by ShowPopup.</summary>
    Public Class PopupMenu
        Inherits Component

        Private ReadOnly _links As New LinksInfo()
        Private ReadOnly _itemLinks As BarItemLinkCollection
        Private menu As ContextMenuStrip

        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler

        Public Sub New()
            _itemLinks = New BarItemLinkCollection(_links)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property Name As String = ""

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
            Get
                Return _itemLinks
            End Get
        End Property

        ''' <summary>Opens the menu at a screen point.</summary>
        Public Sub ShowPopup(ByVal p As Point)
            If menu Is Nothing Then
                menu = New ContextMenuStrip()
                AddHandler menu.Closed, Sub(s, e) RaiseEvent CloseUp(Me, EventArgs.Empty)
            End If
            FillDropDown(menu)
            RaiseEvent Popup(Me, EventArgs.Empty)
            menu.Show(p)
        End Sub

        Public Sub HidePopup()
            If menu IsNot Nothing Then menu.Close()
        End Sub

        Public ReadOnly Property Opened As Boolean
            Get
                Return menu IsNot Nothing AndAlso menu.Visible
            End Get
        End Property

        ''' <summary>Refills a drop-down with the views of the menu's links.</summary>
        Friend Sub FillDropDown(ByVal dd As ToolStripDropDown)
            BarItem.ForgetViews(dd.Items)
            dd.Items.Clear()
            BarItem.FillItems(dd.Items, _links, LinkPlace.DropDown)
        End Sub
    End Class

End Namespace
