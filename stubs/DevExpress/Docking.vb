' Stand-in for DevExpress.XtraBars.Docking (dock manager and dock panels): panels docked to the
' edges of the form with a caption bar and a splitter, panels joined into containers (one under the
' other, or as tabs), and the layout (visibility, dock side, order, size) saved to and restored
' from an XML file. Written from the program's callers and designers.
Imports System.ComponentModel
Imports System.Xml

Namespace DevExpress.XtraBars.Docking

    Public Enum DockVisibility
        Visible
        Hidden
        AutoHide
    End Enum

    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    ''' <summary>The client area of a dock panel that holds its controls.</summary>
    <ToolboxItem(False)>
    Public Class ControlContainer
        Inherits Panel
    End Class

    Public Class DockPanelCollection
        Inherits System.Collections.ObjectModel.Collection(Of DockPanel)

        Friend Event Added As EventHandler(Of DockPanelEventArgs)

        Public Sub AddRange(ByVal panels As DockPanel())
            For Each p As DockPanel In panels
                Add(p)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As DockPanel
            Get
                For Each p As DockPanel In Me
                    If p.Name = name Then Return p
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DockPanel)
            MyBase.InsertItem(index, item)
            RaiseEvent Added(Me, New DockPanelEventArgs(item))
        End Sub
    End Class

    Public Class DockPanelEventArgs
        Inherits EventArgs

        Public Sub New(ByVal panel As DockPanel)
            Me.Panel = panel
        End Sub

        Public ReadOnly Property Panel As DockPanel
    End Class

    Public Delegate Sub DockPanelEventHandler(ByVal sender As Object, ByVal e As DockPanelEventArgs)

    ''' <summary>Names of controls kept above the dock panels (kept only).</summary>
    Public Class ZIndexControls
        Inherits List(Of String)

        Public Overloads Sub AddRange(ByVal names As String())
            MyBase.AddRange(names)
        End Sub
    End Class

    ''' <summary>Puts the root panels on the form and saves and restores the layout.</summary>
    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _rootPanels As New DockPanelCollection()
        Friend ReadOnly AllPanels As New List(Of DockPanel)
        Private _form As Control
        Private initCount As Integer
        Private attached As Boolean

        Public Event ClosedPanel As DockPanelEventHandler

        Public Sub New()
            AddHandler _rootPanels.Added, Sub(s, e) Register(e.Panel)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property RootPanels As DockPanelCollection
            Get
                Return _rootPanels
            End Get
        End Property

        ''' <summary>Every panel of the manager, containers included.</summary>
        Public ReadOnly Property Panels As DockPanel()
            Get
                Return AllPanels.ToArray()
            End Get
        End Property

        Public ReadOnly Property TopZIndexControls As New ZIndexControls()
        Public Property Controller As BarAndDockingController
        Public Property MenuManager As Object
        Public Property Images As Object
        Public ReadOnly Property DockingOptions As Object = New SettingsBag()

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(ByVal value As Control)
                _form = value
                If _form Is Nothing Then Return
                If _form.IsHandleCreated Then
                    Attach()
                Else
                    AddHandler _form.HandleCreated, Sub(s, e) Attach()
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            If initCount = 0 Then Attach()
        End Sub

        ''' <summary>A new panel docked to a side of the form.</summary>
        Public Function AddPanel(ByVal dock As DockingStyle) As DockPanel
            Dim p As New DockPanel()
            p.Name = UniqueName("dockPanel")
            p.Text = p.Name
            p.SetDock(dock)
            _rootPanels.Add(p)
            If attached Then Arrange()
            Return p
        End Function

        Friend Sub Register(ByVal p As DockPanel)
            If p.Manager IsNot Me Then p.Manager = Me
            If Not AllPanels.Contains(p) Then AllPanels.Add(p)
            For Each c As DockPanel In p.ChildPanels
                Register(c)
            Next
        End Sub

        Friend Function UniqueName(ByVal prefix As String) As String
            Dim n As Integer = 1
            Do While AllPanels.Any(Function(x) x.Name = prefix & n)
                n += 1
            Loop
            Return prefix & n
        End Function

        Friend Sub RaiseClosed(ByVal p As DockPanel)
            RaiseEvent ClosedPanel(Me, New DockPanelEventArgs(p))
        End Sub

        Private Sub Attach()
            If attached OrElse _form Is Nothing OrElse initCount > 0 Then Return
            attached = True
            Arrange()
        End Sub

        ''' <summary>Docks the root panels to the form: after the bars, before the rest.</summary>
        Friend Sub Arrange()
            If Not attached Then Return
            _form.SuspendLayout()
            For i As Integer = _rootPanels.Count - 1 To 0 Step -1
                Dim p As DockPanel = _rootPanels(i)
                If p.Parent IsNot _form Then _form.Controls.Add(p)
                p.ApplyRootDock()
                If p.SplitBar.Parent IsNot _form Then _form.Controls.Add(p.SplitBar)
                p.SplitBar.SendToBack()
                p.SendToBack()
            Next
            Dim bars As New List(Of Control)
            For Each c As Control In _form.Controls
                If TypeOf c Is BarDockControl Then bars.Add(c)
            Next
            ' Controls' order runs from the innermost docked to the outermost.
            For Each c As Control In bars
                c.SendToBack()
            Next
            _form.ResumeLayout(True)
        End Sub

        ''' <summary>Takes a panel out of the roots (its place on the form).</summary>
        Friend Sub RemoveRoot(ByVal p As DockPanel)
            _rootPanels.Remove(p)
            If p.Parent Is _form AndAlso _form IsNot Nothing Then _form.Controls.Remove(p)
            If p.SplitBar.Parent IsNot Nothing Then p.SplitBar.Parent.Controls.Remove(p.SplitBar)
        End Sub

        Friend Sub InsertRoot(ByVal index As Integer, ByVal p As DockPanel)
            p.ParentPanel = Nothing
            If _rootPanels.Contains(p) Then _rootPanels.Remove(p)
            _rootPanels.Insert(Math.Max(0, Math.Min(index, _rootPanels.Count)), p)
            Arrange()
        End Sub

        ''' <summary>Writes each panel's place, dock side, visibility and size.</summary>
        Public Sub SaveLayoutToXml(ByVal xmlFile As String)
            Dim doc As New XmlDocument()
            Dim root As XmlElement = doc.CreateElement("DockLayout")
            doc.AppendChild(root)
            For Each p As DockPanel In _rootPanels
                WritePanel(doc, root, p, "")
            Next
            doc.Save(xmlFile)
        End Sub

        Private Sub WritePanel(ByVal doc As XmlDocument, ByVal root As XmlElement, ByVal p As DockPanel, ByVal parentName As String)
            Dim e As XmlElement = doc.CreateElement("Panel")
            e.SetAttribute("Name", p.Name)
            e.SetAttribute("Parent", parentName)
            e.SetAttribute("Text", p.Text)
            e.SetAttribute("Dock", p.Dock.ToString())
            e.SetAttribute("Visibility", p.Visibility.ToString())
            e.SetAttribute("Tabbed", p.Tabbed.ToString())
            e.SetAttribute("Width", p.Width.ToString())
            e.SetAttribute("Height", p.Height.ToString())
            root.AppendChild(e)
            For Each c As DockPanel In p.ChildPanels
                WritePanel(doc, root, c, p.Name)
            Next
        End Sub

        ''' <summary>Puts the panels back as a saved layout has them.</summary>
        Public Sub RestoreLayoutFromXml(ByVal xmlFile As String)
            Dim doc As New XmlDocument()
            doc.Load(xmlFile)
            Dim entries As New List(Of XmlElement)
            For Each e As XmlElement In doc.DocumentElement.SelectNodes("Panel")
                entries.Add(e)
            Next
            If entries.Count = 0 Then Return
            Dim found As New Dictionary(Of String, DockPanel)
            For Each e As XmlElement In entries
                Dim name As String = e.GetAttribute("Name")
                Dim p As DockPanel = AllPanels.FirstOrDefault(Function(x) x.Name = name)
                If p Is Nothing Then
                    ' A container a former session made by joining panels.
                    If Not entries.Any(Function(x) x.GetAttribute("Parent") = name) Then Continue For
                    p = New DockPanel()
                    p.Name = name
                    Register(p)
                End If
                found(name) = p
            Next
            If _form IsNot Nothing Then _form.SuspendLayout()
            For Each p As DockPanel In found.Values
                p.Detach()
            Next
            For Each e As XmlElement In entries
                Dim p As DockPanel = Nothing
                If Not found.TryGetValue(e.GetAttribute("Name"), p) Then Continue For
                Dim dock As DockingStyle = DockingStyle.Right
                [Enum].TryParse(e.GetAttribute("Dock"), dock)
                Dim vis As DockVisibility = DockVisibility.Visible
                [Enum].TryParse(e.GetAttribute("Visibility"), vis)
                Dim tabbed As Boolean
                Boolean.TryParse(e.GetAttribute("Tabbed"), tabbed)
                p.SetDock(dock)
                p.Tabbed = tabbed
                p.Size = New Size(CInt(Val(e.GetAttribute("Width"))), CInt(Val(e.GetAttribute("Height"))))
                p.Visibility = vis
                Dim parentPanel As DockPanel = Nothing
                If found.TryGetValue(e.GetAttribute("Parent"), parentPanel) Then
                    parentPanel.AddChild(p, parentPanel.ChildPanels.Count)
                Else
                    _rootPanels.Add(p)
                End If
            Next
            Arrange()
            If _form IsNot Nothing Then _form.ResumeLayout(True)
        End Sub
    End Class

    ''' <summary>A panel with a caption bar docked to the form, or a container of panels shown one
    ''' under the other (or side by side) or as tabs.</summary>
    <ToolboxItem(False)>
    Public Class DockPanel
        Inherits Panel

        Private Const CaptionHeight As Integer = 20
        Private ReadOnly header As New Panel()
        Private ReadOnly captionLabel As New Label()
        Private ReadOnly closeButton As New Label()
        Private tabs As TabControl
        Private _dock As DockingStyle = DockingStyle.Float
        Private _visibility As DockVisibility = DockVisibility.Visible
        Private _tabbed As Boolean
        Private _container As ControlContainer
        Friend ReadOnly ChildPanels As New List(Of DockPanel)
        Friend ReadOnly SplitBar As New Splitter()
        Private _parentPanel As DockPanel
        ''' <summary>The size the panel asks for in its container (changed by code, not by layout).</summary>
        Friend WeightSize As Size
        Private layingOut As Boolean
        Friend Manager As DockManager

        Public Sub New()
            header.Height = CaptionHeight
            header.BackColor = SystemColors.ActiveCaption
            captionLabel.TextAlign = ContentAlignment.MiddleLeft
            captionLabel.ForeColor = SystemColors.ActiveCaptionText
            closeButton.Text = "x"
            closeButton.TextAlign = ContentAlignment.MiddleCenter
            closeButton.ForeColor = SystemColors.ActiveCaptionText
            closeButton.Cursor = Cursors.Hand
            AddHandler closeButton.Click, Sub(s, e) Close()
            header.Controls.Add(closeButton)
            header.Controls.Add(captionLabel)
            Controls.Add(header)
            SplitBar.Width = 4
            SplitBar.Height = 4
        End Sub

        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public Property FloatVertical As Boolean
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer
        Public Property SavedParent As DockPanel
        Public Property SavedTabbed As Boolean
        Public Property ActiveChild As DockPanel
        Public ReadOnly Property Options As Object = New SettingsBag()

        Public ReadOnly Property ControlContainer As ControlContainer
            Get
                Return _container
            End Get
        End Property

        ''' <summary>The container this panel is in (Nothing for a root panel).</summary>
        Public Property ParentPanel As DockPanel
            Get
                Return _parentPanel
            End Get
            Friend Set(ByVal value As DockPanel)
                _parentPanel = value
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return ChildPanels.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DockPanel
            Get
                Return ChildPanels(index)
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                captionLabel.Text = value
                If ParentPanel IsNot Nothing Then ParentPanel.UpdateTabs()
            End Set
        End Property

        Public Property Tabbed As Boolean
            Get
                Return _tabbed
            End Get
            Set(ByVal value As Boolean)
                If _tabbed = value Then Return
                _tabbed = value
                PlaceChildren()
            End Set
        End Property

        ''' <summary>The side of the form the panel is docked to (Fill inside a container).</summary>
        Public Shadows Property Dock As DockingStyle
            Get
                Return _dock
            End Get
            Set(ByVal value As DockingStyle)
                If Manager Is Nothing OrElse (ParentPanel Is Nothing AndAlso Not Manager.RootPanels.Contains(Me)) Then
                    SetDock(value)
                    Return
                End If
                If ParentPanel IsNot Nothing Then
                    If value = DockingStyle.Fill OrElse value = DockingStyle.Float Then
                        _dock = DockingStyle.Fill
                        Return
                    End If
                    Dim m As DockManager = Manager
                    Detach()
                    SetDock(value)
                    m.InsertRoot(0, Me)
                Else
                    SetDock(value)
                    Manager.Arrange()
                End If
            End Set
        End Property

        Friend Sub SetDock(ByVal value As DockingStyle)
            _dock = value
            For Each c As DockPanel In ChildPanels
                c.PerformLayout()
            Next
            PerformLayout()
        End Sub

        Public Property Visibility As DockVisibility
            Get
                Return _visibility
            End Get
            Set(ByVal value As DockVisibility)
                _visibility = value
                UpdateShown()
            End Set
        End Property

        ''' <summary>Position among the panels of its container (or among the root panels).</summary>
        Public Property Index As Integer
            Get
                If ParentPanel IsNot Nothing Then Return ParentPanel.ChildPanels.IndexOf(Me)
                If Manager IsNot Nothing Then Return Manager.RootPanels.IndexOf(Me)
                Return 0
            End Get
            Set(ByVal value As Integer)
                If ParentPanel IsNot Nothing Then
                    Dim pp As DockPanel = ParentPanel
                    pp.ChildPanels.Remove(Me)
                    pp.ChildPanels.Insert(Math.Max(0, Math.Min(value, pp.ChildPanels.Count)), Me)
                    pp.PlaceChildren()
                ElseIf Manager IsNot Nothing AndAlso Manager.RootPanels.Contains(Me) Then
                    Manager.InsertRoot(value, Me)
                End If
            End Set
        End Property

        Public Sub Close()
            Visibility = DockVisibility.Hidden
            If Manager IsNot Nothing Then Manager.RaiseClosed(Me)
        End Sub

        ''' <summary>Joins this panel to another one: both share the other's place in a container.</summary>
        Public Sub DockTo(ByVal panel As DockPanel)
            If panel Is Nothing OrElse panel Is Me Then Return
            If Manager Is Nothing Then Manager = panel.Manager
            Detach()
            If panel.ParentPanel IsNot Nothing Then
                panel.ParentPanel.AddChild(Me, panel.Index + 1)
                Return
            End If
            Dim m As DockManager = panel.Manager
            If m Is Nothing Then Return
            Dim idx As Integer = m.RootPanels.IndexOf(panel)
            Dim c As New DockPanel()
            c.Name = m.UniqueName("panelContainer")
            m.Register(c)
            c.SetDock(panel.Dock)
            c.Size = panel.Size
            panel.Detach()
            c.AddChild(panel, 0)
            c.AddChild(Me, 1)
            m.InsertRoot(idx, c)
        End Sub

        ''' <summary>Docks the panel to a side of the form as a root panel.</summary>
        Public Sub DockTo(ByVal dock As DockingStyle)
            Me.Dock = dock
        End Sub

        ''' <summary>Takes the panel out of its container or off the form. A container left with one
        ''' panel gives its place to that panel.</summary>
        Friend Sub Detach()
            If ParentPanel IsNot Nothing Then
                Dim pp As DockPanel = ParentPanel
                pp.ChildPanels.Remove(Me)
                If Parent IsNot Nothing Then Parent.Controls.Remove(Me)
                ParentPanel = Nothing
                If pp.ChildPanels.Count = 1 AndAlso pp.Manager IsNot Nothing Then
                    Dim last As DockPanel = pp.ChildPanels(0)
                    last.Size = pp.Size
                    If pp.ParentPanel IsNot Nothing Then
                        Dim gp As DockPanel = pp.ParentPanel
                        Dim at As Integer = pp.Index
                        pp.Detach()
                        last.Detach()
                        gp.AddChild(last, at)
                    ElseIf pp.Manager.RootPanels.Contains(pp) Then
                        Dim m As DockManager = pp.Manager
                        Dim at As Integer = m.RootPanels.IndexOf(pp)
                        Dim d As DockingStyle = pp.Dock
                        m.RemoveRoot(pp)
                        last.Detach()
                        last.SetDock(d)
                        m.InsertRoot(at, last)
                    End If
                Else
                    pp.PlaceChildren()
                End If
            ElseIf Manager IsNot Nothing AndAlso Manager.RootPanels.Contains(Me) Then
                Manager.RemoveRoot(Me)
            End If
        End Sub

        Friend Sub AddChild(ByVal p As DockPanel, ByVal index As Integer)
            p.ParentPanel = Me
            p.SetDock(DockingStyle.Fill)
            If Manager IsNot Nothing Then Manager.Register(p)
            If Not ChildPanels.Contains(p) Then ChildPanels.Insert(Math.Max(0, Math.Min(index, ChildPanels.Count)), p)
            PlaceChildren()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            If _parentPanel Is Nothing OrElse Not _parentPanel.layingOut Then WeightSize = Size
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is DockPanel Then
                Dim p As DockPanel = CType(e.Control, DockPanel)
                If Not ChildPanels.Contains(p) Then
                    p.ParentPanel = Me
                    ChildPanels.Add(p)
                    If Manager IsNot Nothing Then Manager.Register(p)
                    If _tabbed Then PlaceChildren()
                End If
            ElseIf TypeOf e.Control Is ControlContainer Then
                _container = CType(e.Control, ControlContainer)
            End If
            PerformLayout()
        End Sub

        ''' <summary>Puts the child panels into tabs or straight into this container.</summary>
        Friend Sub PlaceChildren()
            SuspendLayout()
            If _tabbed Then
                If tabs Is Nothing Then
                    tabs = New TabControl()
                    tabs.Alignment = TabAlignment.Bottom
                    AddHandler tabs.SelectedIndexChanged, Sub(s, e) If tabs.SelectedTab IsNot Nothing Then ActiveChild = CType(tabs.SelectedTab.Tag, DockPanel)
                    Controls.Add(tabs)
                End If
                For Each c As DockPanel In ChildPanels
                    Dim page As TabPage = Nothing
                    For Each tp As TabPage In tabs.TabPages
                        If tp.Tag Is c Then page = tp
                    Next
                    If page Is Nothing Then
                        page = New TabPage(c.Text)
                        page.Tag = c
                        tabs.TabPages.Add(page)
                    End If
                    If c.Parent IsNot page Then page.Controls.Add(c)
                    c.Bounds = page.ClientRectangle
                    c.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
                Next
                UpdateTabs()
            Else
                For Each c As DockPanel In ChildPanels
                    If c.Parent IsNot Me Then Controls.Add(c)
                    c.Anchor = AnchorStyles.None
                Next
                If tabs IsNot Nothing Then
                    Controls.Remove(tabs)
                    tabs.Dispose()
                    tabs = Nothing
                End If
            End If
            ResumeLayout(True)
            UpdateShown()
        End Sub

        ''' <summary>Shows one tab per visible child panel, in order.</summary>
        Friend Sub UpdateTabs()
            If tabs Is Nothing Then Return
            For Each tp As TabPage In tabs.TabPages.Cast(Of TabPage)().ToArray()
                Dim c As DockPanel = CType(tp.Tag, DockPanel)
                If Not ChildPanels.Contains(c) Then tabs.TabPages.Remove(tp)
            Next
            For Each c As DockPanel In ChildPanels
                For Each tp As TabPage In tabs.TabPages
                    If tp.Tag Is c Then tp.Text = c.Text
                Next
            Next
            If ActiveChild IsNot Nothing Then
                For Each tp As TabPage In tabs.TabPages
                    If tp.Tag Is ActiveChild Then tabs.SelectedTab = tp
                Next
            End If
        End Sub

        ''' <summary>A root panel docks to its side of the form with a splitter inside it.</summary>
        Friend Sub ApplyRootDock()
            Dim side As DockStyle
            Select Case _dock
                Case DockingStyle.Left : side = DockStyle.Left
                Case DockingStyle.Top : side = DockStyle.Top
                Case DockingStyle.Bottom : side = DockStyle.Bottom
                Case DockingStyle.Fill : side = DockStyle.Fill
                Case Else : side = DockStyle.Right
            End Select
            MyBase.Dock = side
            SplitBar.Dock = side
            UpdateShown()
        End Sub

        ''' <summary>Shows the panel when it or (for a container) any of its children is visible.</summary>
        Friend Sub UpdateShown()
            Dim shown As Boolean = _visibility <> DockVisibility.Hidden
            If ChildPanels.Count > 0 Then shown = shown AndAlso ChildPanels.Any(Function(c) c.Visibility <> DockVisibility.Hidden)
            MyBase.Visible = shown
            SplitBar.Visible = shown AndAlso ParentPanel Is Nothing AndAlso MyBase.Dock <> DockStyle.Fill
            If ParentPanel IsNot Nothing Then
                ParentPanel.UpdateShown()
                ParentPanel.PerformLayout()
            End If
        End Sub

        ''' <summary>Caption bar on top and the client area under it; a container lays out its
        ''' children one under the other (left or right side) or side by side (top or bottom).</summary>
        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            Dim r As Rectangle = ClientRectangle
            Dim showHeader As Boolean = ChildPanels.Count = 0 AndAlso Not (ParentPanel IsNot Nothing AndAlso ParentPanel.Tabbed)
            header.Visible = showHeader
            If showHeader Then
                header.Bounds = New Rectangle(r.Left, r.Top, r.Width, CaptionHeight)
                captionLabel.Bounds = New Rectangle(0, 0, Math.Max(0, r.Width - CaptionHeight), CaptionHeight)
                closeButton.Bounds = New Rectangle(Math.Max(0, r.Width - CaptionHeight), 0, CaptionHeight, CaptionHeight)
                r = New Rectangle(r.Left, r.Top + CaptionHeight, r.Width, Math.Max(0, r.Height - CaptionHeight))
            End If
            If ChildPanels.Count = 0 Then
                For Each c As Control In Controls
                    If c IsNot header AndAlso Not TypeOf c Is DockPanel AndAlso c IsNot tabs Then c.Bounds = r
                Next
            ElseIf _tabbed Then
                If tabs IsNot Nothing Then tabs.Bounds = r
            Else
                Dim shown As List(Of DockPanel) = ChildPanels.Where(Function(c) c.Visibility <> DockVisibility.Hidden).ToList()
                Dim across As Boolean = (_dock = DockingStyle.Top OrElse _dock = DockingStyle.Bottom)
                Dim total As Integer = If(across, r.Width, r.Height)
                Dim weightOf As Func(Of DockPanel, Integer) = Function(c) Math.Max(1, If(across, c.WeightSize.Width, c.WeightSize.Height))
                Dim weights As Integer = shown.Sum(weightOf)
                layingOut = True
                Dim pos As Integer = If(across, r.Left, r.Top)
                For i As Integer = 0 To shown.Count - 1
                    Dim c As DockPanel = shown(i)
                    Dim len As Integer
                    If i = shown.Count - 1 Then
                        len = If(across, r.Right, r.Bottom) - pos
                    Else
                        len = CInt(total * weightOf(c) / weights)
                    End If
                    If across Then
                        c.Bounds = New Rectangle(pos, r.Top, len, r.Height)
                    Else
                        c.Bounds = New Rectangle(r.Left, pos, r.Width, len)
                    End If
                    pos += len
                Next
                layingOut = False
            End If
            MyBase.OnLayout(levent)
        End Sub
    End Class

End Namespace
