' Stand-in for DevExpress.XtraTab (XtraTabControl, XtraTabPage, TabPageChangedEventArgs), built on
' the Windows Forms TabControl and TabPage. Written from the program's callers.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal prevPage As XtraTabPage, ByVal page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)

    ''' <summary>Appearance of a tab page (its header).</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject()
    End Class

    ''' <summary>A tab page; Tooltip holds any text the program keeps with the page.</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private _tooltip As String = ""

        Public Sub New()
            UseVisualStyleBackColor = True
        End Sub

        Public Property Tooltip As String
            Get
                Return _tooltip
            End Get
            Set(ByVal value As String)
                _tooltip = value
                ToolTipText = value
            End Set
        End Property

        Public ReadOnly Property Appearance As New PageAppearance()
    End Class

    ''' <summary>The pages of an XtraTabControl.</summary>
    Public Class XtraTabPageCollection
        Implements IEnumerable

        Private ReadOnly owner As XtraTabControl

        Friend Sub New(ByVal owner As XtraTabControl)
            Me.owner = owner
        End Sub

        Private ReadOnly Property Pages As TabControl.TabPageCollection
            Get
                Return owner.BasePages
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As XtraTabPage
            Get
                Return DirectCast(Pages(index), XtraTabPage)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Pages.Count
            End Get
        End Property

        ''' <summary>Adds a new empty page and returns it.</summary>
        Public Function Add() As XtraTabPage
            Return Add("")
        End Function

        Public Function Add(ByVal text As String) As XtraTabPage
            Dim p As New XtraTabPage With {.Text = text}
            Add(p)
            Return p
        End Function

        Public Sub Add(ByVal page As XtraTabPage)
            Pages.Add(page)
        End Sub

        Public Sub AddRange(ByVal pages As XtraTabPage())
            For Each p As XtraTabPage In pages
                Add(p)
            Next
        End Sub

        Public Sub Remove(ByVal page As XtraTabPage)
            Pages.Remove(page)
        End Sub

        Public Sub Clear()
            Pages.Clear()
        End Sub

        Public Function IndexOf(ByVal page As XtraTabPage) As Integer
            Return Pages.IndexOf(page)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Pages.GetEnumerator()
        End Function
    End Class

    ''' <summary>A tab control of XtraTabPages; SelectedPageChanged tells the old and the new page.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _pages As XtraTabPageCollection
        Private ReadOnly _appearance As New AppearanceObject()
        Private _showTabHeader As DefaultBoolean = DefaultBoolean.Default
        Private _images As Object
        Private lastPage As XtraTabPage

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
        End Sub

        Friend ReadOnly Property BasePages As TabPageCollection
            Get
                Return MyBase.TabPages
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
                RaisePageChanged()
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
                RaisePageChanged()
            End Set
        End Property

        ''' <summary>Kept for the headers; the control's own font is left as it is.</summary>
        Public Shadows ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>False hides the row of tab headers.</summary>
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _showTabHeader
            End Get
            Set(ByVal value As DefaultBoolean)
                _showTabHeader = value
                If value = DefaultBoolean.False Then
                    MyBase.Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                Else
                    MyBase.Appearance = TabAppearance.Normal
                    SizeMode = TabSizeMode.Normal
                End If
            End Set
        End Property

        ''' <summary>An ImageCollection or ImageList with the pages' images.</summary>
        Public Property Images As Object
            Get
                Return _images
            End Get
            Set(ByVal value As Object)
                _images = value
                If TypeOf value Is ImageCollection Then ImageList = DirectCast(value, ImageCollection).ImageList Else ImageList = TryCast(value, ImageList)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaisePageChanged()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            RaisePageChanged()
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            ' Mono moves the selected index only after the page has gone: until then it may point past the last page.
            If SelectedIndex < TabCount Then RaisePageChanged()
        End Sub

        ''' <summary>Raises SelectedPageChanged once for each change of the selected page.</summary>
        Private Sub RaisePageChanged()
            Dim p As XtraTabPage = SelectedTabPage
            If p Is lastPage Then Return
            Dim prev As XtraTabPage = lastPage
            lastPage = p
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, p))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
