' Stand-in for DevExpress.XtraNavBar (NavBarControl, groups, items, links, LinkClicked): a panel
' listing each group as a header button followed by its links (link labels) or its control
' container. Written from the program's callers.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.XtraNavBar

    Public Enum NavBarGroupStyle
        [Default]
        LargeIconsText
        SmallIconsText
        ControlContainer
    End Enum

    Public Class NavBarLinkEventArgs
        Inherits EventArgs

        Public Sub New(ByVal link As NavBarItemLink)
            Me.Link = link
        End Sub

        Public ReadOnly Property Link As NavBarItemLink
    End Class

    Public Delegate Sub NavBarLinkEventHandler(ByVal sender As Object, ByVal e As NavBarLinkEventArgs)

    ''' <summary>An entry that can be shown as links in groups; LinkClicked tells which link was clicked.</summary>
    Public Class NavBarItem
        Inherits Component

        Private _caption As String = ""

        Public Event LinkClicked As NavBarLinkEventHandler
        Friend Event Changed As EventHandler

        Public Property Name As String = ""

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Sub RaiseLinkClicked(ByVal link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub
    End Class

    ''' <summary>An item shown in a group.</summary>
    Public Class NavBarItemLink
        Public Sub New(ByVal item As NavBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As NavBarItem

        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
    End Class

    Public Class NavBarItemLinkCollection
        Inherits Collection(Of NavBarItemLink)

        Public Sub AddRange(ByVal links As NavBarItemLink())
            For Each l As NavBarItemLink In links
                Add(l)
            Next
        End Sub
    End Class

    ''' <summary>The panel a ControlContainer group shows.</summary>
    Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Public Class NavBarGroup
        Inherits Component

        Private _caption As String = ""
        Private _expanded As Boolean

        Friend Event Changed As EventHandler

        Public Property Name As String = ""
        Public Property GroupClientHeight As Integer = 80
        Public Property GroupStyle As NavBarGroupStyle = NavBarGroupStyle.Default
        Public Property ControlContainer As NavBarGroupControlContainer
        Public ReadOnly Property ItemLinks As New NavBarItemLinkCollection()

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(ByVal value As Boolean)
                _expanded = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class NavBarGroupCollection
        Inherits Collection(Of NavBarGroup)

        Public Sub AddRange(ByVal groups As NavBarGroup())
            For Each g As NavBarGroup In groups
                Add(g)
            Next
        End Sub
    End Class

    Public Class NavBarItemCollection
        Inherits Collection(Of NavBarItem)

        Public Sub AddRange(ByVal items As NavBarItem())
            For Each it As NavBarItem In items
                Add(it)
            Next
        End Sub
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class NavPaneOptions
        Public Property ExpandedWidth As Integer
    End Class

    ''' <summary>Lists groups with their links or control containers; a header click opens or closes
    ''' its group, a link click raises its item's LinkClicked.</summary>
    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly generated As New List(Of Control)
        Private initializing As Boolean

        Public Sub New()
            AutoScroll = True
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Groups As New NavBarGroupCollection()
        Public ReadOnly Property Items As New NavBarItemCollection()
        Public ReadOnly Property OptionsNavPane As New NavPaneOptions()
        Public Property ActiveGroup As NavBarGroup
        Public Property ContentButtonHint As String
        ''' <summary>The paint style (kept; the control draws with Windows Forms controls).</summary>
        Public Property View As ViewInfo.BaseViewInfoRegistrator

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            For Each g As NavBarGroup In Groups
                AddHandler g.Changed, AddressOf PartChanged
            Next
            For Each it As NavBarItem In Items
                AddHandler it.Changed, AddressOf PartChanged
            Next
            Rebuild()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If generated.Count = 0 Then Rebuild()
        End Sub

        Private Sub PartChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not initializing Then Rebuild()
        End Sub

        ''' <summary>Makes the header buttons and link labels and places them with the containers.</summary>
        Private Sub Rebuild()
            SuspendLayout()
            For Each c As Control In generated
                Controls.Remove(c)
                c.Dispose()
            Next
            generated.Clear()
            Dim y As Integer = 0
            Dim w As Integer = ClientSize.Width
            For Each g As NavBarGroup In Groups
                Dim grp As NavBarGroup = g
                Dim header As New Button With {.Text = g.Caption, .Bounds = New Rectangle(0, y, w, 24), .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top, .FlatStyle = FlatStyle.System, .UseMnemonic = False}
                AddHandler header.Click, Sub(s, e)
                                             ActiveGroup = grp
                                             grp.Expanded = Not grp.Expanded
                                         End Sub
                generated.Add(header)
                Controls.Add(header)
                y += 24
                If g.GroupStyle = NavBarGroupStyle.ControlContainer AndAlso g.ControlContainer IsNot Nothing Then
                    Dim cc As NavBarGroupControlContainer = g.ControlContainer
                    If cc.Parent IsNot Me Then Controls.Add(cc)
                    cc.Visible = g.Expanded
                    If g.Expanded Then
                        cc.Bounds = New Rectangle(0, y, w, g.GroupClientHeight)
                        cc.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
                        y += g.GroupClientHeight
                    End If
                ElseIf g.Expanded Then
                    For Each l As NavBarItemLink In g.ItemLinks
                        Dim link As NavBarItemLink = l
                        Dim ll As New LinkLabel With {.Text = l.Caption, .UseMnemonic = False, .Bounds = New Rectangle(12, y + 2, w - 14, 20), .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top}
                        AddHandler ll.LinkClicked, Sub(s, e) link.Item.RaiseLinkClicked(link)
                        generated.Add(ll)
                        Controls.Add(ll)
                        y += 22
                    Next
                    y += 4
                End If
            Next
            ResumeLayout()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    ''' <summary>A paint style of the NavBarControl.</summary>
    Public Class BaseViewInfoRegistrator
    End Class

    Public Class SkinExplorerBarViewInfoRegistrator
        Inherits BaseViewInfoRegistrator
    End Class

End Namespace
