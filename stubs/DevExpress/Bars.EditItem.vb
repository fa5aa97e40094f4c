' Stand-in for DevExpress.XtraBars.BarEditItem: an editor in a bar, made from the item's repository
' item (progress bar, button edit, combo box, date, check, text …). Written from the program's
' callers and designers.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Class BarEditItem
        Inherits BarItem

        Private _edit As RepositoryItem
        Private _editValue As Object
        Private syncing As Boolean

        ''' <summary>Raised when the value changes, by the user or by code.</summary>
        Public Event EditValueChanged As EventHandler

        Public Property EditHeight As Integer = -1

        ''' <summary>The settings of the editor shown in the bar.</summary>
        Public Property Edit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(ByVal value As RepositoryItem)
                _edit = value
                For Each v As ToolStripItem In Views.ToArray()
                    Dim host As ToolStripControlHost = TryCast(v, ToolStripControlHost)
                    If host Is Nothing Then Continue For
                    Dim old As Control = host.Control
                    Dim link As LinkPersistInfo = CType(v.Tag, LinkPersistInfo)
                    Dim owner As ToolStrip = host.Owner
                    Dim at As Integer = If(owner IsNot Nothing, owner.Items.IndexOf(host), -1)
                    Views.Remove(host)
                    If owner IsNot Nothing Then
                        owner.Items.Remove(host)
                        owner.Items.Insert(at, CreateView(link, LinkPlace.Toolbar))
                    End If
                    host.Dispose()
                    old.Dispose()
                Next
            End Set
        End Property

        ''' <summary>The value the editor shows. Setting it raises the repository item's events only
        ''' in the open editor (the form's active control), as the user's edits do.</summary>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                Dim changed As Boolean = Not BaseEdit.SameValue(_editValue, value)
                _editValue = value
                ShowValue(Nothing)
                If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function MakeView(ByVal link As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim ed As BaseEdit = If(_edit IsNot Nothing, _edit.CreateEditor(), New TextEdit())
            Dim w As Integer = If(link IsNot Nothing AndAlso link.ShownWidth > 0, link.ShownWidth, If(Width > 0, Width, 100))
            ed.Width = w
            If EditHeight > 0 Then ed.Height = EditHeight
            SetSilently(ed, _editValue)
            AddHandler ed.EditValueChanged,
                Sub(s, e)
                    If syncing Then Return
                    Dim changed As Boolean = Not BaseEdit.SameValue(_editValue, ed.EditValue)
                    _editValue = ed.EditValue
                    ShowValue(ed)
                    If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
                End Sub
            AddHandler ed.Click, Sub(s, e) OnClick(link)
            Dim host As New EditorHost(ed, New Size(w, ed.Height))
            host.AutoSize = False
            host.Size = host.FixedSize
            Return host
        End Function

        ''' <summary>Shows the value in every editor but the one it came from.</summary>
        Private Sub ShowValue(ByVal source As BaseEdit)
            For Each v As ToolStripItem In Views
                Dim host As ToolStripControlHost = TryCast(v, ToolStripControlHost)
                If host Is Nothing OrElse host.Control Is source Then Continue For
                Dim ed As BaseEdit = TryCast(host.Control, BaseEdit)
                If ed Is Nothing Then Continue For
                Dim open As Boolean = ed.ContainsFocus OrElse (ed.FindForm() IsNot Nothing AndAlso ed.FindForm().ActiveControl Is ed)
                If open Then ed.ChangeValue(_editValue, True) Else SetSilently(ed, _editValue)
            Next
        End Sub

        ''' <summary>Puts a value into an editor without raising its events.</summary>
        Private Sub SetSilently(ByVal ed As BaseEdit, ByVal value As Object)
            syncing = True
            Try
                ed.SetValueSilently(value)
            Finally
                syncing = False
            End Try
        End Sub
    End Class

    ''' <summary>Hosts an editor at the width its link or item asks for.</summary>
    Friend Class EditorHost
        Inherits ToolStripControlHost

        Friend ReadOnly FixedSize As Size

        Public Sub New(ByVal c As Control, ByVal size As Size)
            MyBase.New(c)
            FixedSize = size
        End Sub

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return FixedSize
        End Function
    End Class

End Namespace
