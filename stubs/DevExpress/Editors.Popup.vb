' Stand-in for the DevExpress.XtraEditors drop-down editors (ComboBoxEdit, ImageComboBoxEdit,
' LookUpEdit, DateEdit, ColorEdit, MemoExEdit, PopupContainerEdit and PopupContainerControl): a text
' box with buttons whose drop-down button opens a Windows Forms list, calendar or panel. Written from
' the program's callers.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>An editor whose drop-down button (or F4, Alt+Down) opens a drop-down.</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private dropDown As ToolStripDropDown

        Friend Sub New(ByVal properties As RepositoryItemPopupBase)
            MyBase.New(properties)
            AddHandler Box.KeyDown, AddressOf PopupKeys
            AddHandler Box.MouseDown, Sub(s, e) If Box.ReadOnly AndAlso e.Button = MouseButtons.Left Then ShowPopup()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        ''' <summary>The control shown in the drop-down (Nothing: no drop-down).</summary>
        Friend Overridable Function CreatePopupContent() As Control
            Return Nothing
        End Function

        Public Sub ShowPopup()
            If Properties.ReadOnly Then Return
            If Not CommitText() Then Return
            Dim content As Control = CreatePopupContent()
            If content Is Nothing Then Return
            ClosePopup()
            Dim host As New ToolStripControlHost(content) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Size = content.Size}
            ' One drop-down for the editor's life, disposed with it: Mono's modal loop re-enables
            ' the top-level windows when a dialog closes, and one disposed before that makes it throw.
            If dropDown Is Nothing Then
                dropDown = New ToolStripDropDown With {.Padding = Padding.Empty}
                AddHandler dropDown.Closed, Sub(s, e)
                                                ' Mono's drop-down keeps the keyboard after Close: it lets it go, and after a
                                                ' pick or a key the editor takes the keys again (Up/Down step its value); a
                                                ' hidden one (a grid's in-place editor) gives them to its grid, also after a click.
                                                GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.SetValue(dropDown, False)
                                                If Not Visible Then
                                                    If e.CloseReason <> ToolStripDropDownCloseReason.AppFocusChange Then Parent?.Focus()
                                                ElseIf e.CloseReason = ToolStripDropDownCloseReason.CloseCalled OrElse e.CloseReason = ToolStripDropDownCloseReason.Keyboard Then
                                                    Box.Focus()
                                                End If
                                                OnPopupClosed()
                                            End Sub
                ' Mono's drop-down takes the arrow keys for its own items: they go to the list.
                AddHandler dropDown.PreviewKeyDown, Sub(s, e) e.IsInputKey = e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down
            End If
            For Each old As ToolStripItem In dropDown.Items.Cast(Of ToolStripItem)().ToArray()
                ' A popup container stays for the next drop-down; other contents go. The host left
                ' with its container is kept from the finalizer: Mono's would dispose the container there.
                dropDown.Items.Remove(old)
                If Not TypeOf CType(old, ToolStripControlHost).Control Is PopupContainerControl Then old.Dispose() Else GC.SuppressFinalize(old)
            Next
            dropDown.Items.Add(host)
            dropDown.Show(Me, New Point(0, Height))
            content.Focus()
        End Sub

        Public Sub ClosePopup()
            If dropDown IsNot Nothing AndAlso dropDown.Visible Then dropDown.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso dropDown IsNot Nothing Then dropDown.Dispose() : dropDown = Nothing
            MyBase.Dispose(disposing)
        End Sub

        Friend Overridable Sub OnPopupClosed()
        End Sub

        Friend Overrides Sub PerformButtonClick(ByVal button As EditorButton)
            If button.Kind = ButtonPredefines.Combo Then ShowPopup() Else MyBase.PerformButtonClick(button)
        End Sub

        Private Sub PopupKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then ShowPopup() : e.Handled = True
        End Sub

        ''' <summary>A list box for the drop-down, as wide as the editor, DropDownRows high.</summary>
        Friend Function NewPopupList(ByVal items As IEnumerable, ByVal selected As Integer, ByVal pick As Action(Of Integer)) As ListBox
            Dim lb As New ListBox With {.IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle, .Font = Font}
            For Each it As Object In items
                lb.Items.Add(it)
            Next
            lb.Width = Math.Max(Width, 60)
            lb.Height = lb.ItemHeight * Math.Max(1, Math.Min(Math.Max(lb.Items.Count, 1), Math.Max(Properties.DropDownRows, 1))) + 4
            If selected >= 0 AndAlso selected < lb.Items.Count Then lb.SelectedIndex = selected
            Dim done As Action = Sub()
                                     Dim i As Integer = lb.SelectedIndex
                                     ClosePopup()
                                     If i >= 0 Then pick(i)
                                 End Sub
            AddHandler lb.MouseClick, Sub(s, e) done()
            AddHandler lb.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter Then done() : e.Handled = True
                                       If e.KeyCode = Keys.Escape Then ClosePopup() : e.Handled = True
                                   End Sub
            Return lb
        End Function
    End Class

    ''' <summary>A text editor with a list of items to pick from.</summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Private lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemComboBox())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemComboBox)
            MyBase.New(properties)
            AddHandler Box.KeyDown, AddressOf StepKeys
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return Properties.TextEditStyle = TextEditStyles.Standard
            End Get
        End Property

        ''' <summary>Position of EditValue in the items, -1 when it is none of them.</summary>
        Public Property SelectedIndex As Integer
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return -1
                Dim items = Properties.Items
                For i As Integer = 0 To items.Count - 1
                    If Object.Equals(items(i), v) Then Return i
                Next
                For i As Integer = 0 To items.Count - 1
                    If items(i) IsNot Nothing AndAlso items(i).ToString() = v.ToString() Then Return i
                Next
                Return -1
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then EditValue = Nothing Else EditValue = Properties.Items(value)
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i As Integer = SelectedIndex
                Return If(i < 0, Nothing, Properties.Items(i))
            End Get
            Set(ByVal value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(ByVal e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim i As Integer = SelectedIndex
            If i <> lastIndex Then
                lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Friend Overrides Function CreatePopupContent() As Control
            Return NewPopupList(Properties.Items, SelectedIndex, Sub(i) SelectedIndex = i)
        End Function

        Private Sub StepKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.Alt OrElse Properties.ReadOnly OrElse Properties.Items.Count = 0 Then Return
            If e.KeyCode = Keys.Down Then SelectedIndex = Math.Min(SelectedIndex + 1, Properties.Items.Count - 1) : e.Handled = True
            If e.KeyCode = Keys.Up Then SelectedIndex = Math.Max(SelectedIndex - 1, 0) : e.Handled = True
        End Sub
    End Class

    ''' <summary>A list of items with descriptions and images; EditValue is the value of the chosen item.</summary>
    Public Class ImageComboBoxEdit
        Inherits PopupBaseEdit

        Private lastItem As ImageComboBoxItem

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemImageComboBox())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemImageComboBox)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Public Property ShowToolTips As Boolean = True

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
        End Property

        Public Property SelectedItem As ImageComboBoxItem
            Get
                Return Properties.FindItem(EditValue)
            End Get
            Set(ByVal value As ImageComboBoxItem)
                EditValue = If(value Is Nothing, Nothing, value.Value)
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Properties.Items.IndexOf(SelectedItem)
            End Get
            Set(ByVal value As Integer)
                SelectedItem = If(value < 0 OrElse value >= Properties.Items.Count, Nothing, Properties.Items(value))
            End Set
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Box.ReadOnly = True
        End Sub

        Protected Overrides Sub OnEditValueChanged(ByVal e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim it As ImageComboBoxItem = SelectedItem
            If it IsNot lastItem Then
                lastItem = it
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Friend Overrides Function CreatePopupContent() As Control
            Dim lb As ListBox = NewPopupList(Properties.Items, SelectedIndex, Sub(i) SelectedIndex = i)
            Dim images As Object = Properties.SmallImages
            lb.DrawMode = DrawMode.OwnerDrawFixed
            lb.ItemHeight = Math.Max(lb.ItemHeight, 18)
            AddHandler lb.DrawItem, Sub(s, e)
                                        e.DrawBackground()
                                        If e.Index < 0 Then Return
                                        Dim it As ImageComboBoxItem = CType(lb.Items(e.Index), ImageComboBoxItem)
                                        Dim img As Image = GetImage(images, it.ImageIndex)
                                        Dim x As Integer = e.Bounds.Left + 2
                                        If img IsNot Nothing Then e.Graphics.DrawImage(img, x, e.Bounds.Top + 1, 16, 16)
                                        TextRenderer.DrawText(e.Graphics, it.Description, e.Font, New Point(x + 20, e.Bounds.Top + 2), e.ForeColor)
                                    End Sub
            Return lb
        End Function

        ''' <summary>An image of an ImageCollection or ImageList (Nothing when there is none).</summary>
        Friend Shared Function GetImage(ByVal images As Object, ByVal index As Integer) As Image
            If index < 0 Then Return Nothing
            Dim list As ImageList = Nothing
            If TypeOf images Is ImageCollection Then list = DirectCast(images, ImageCollection).ImageList
            If TypeOf images Is ImageList Then list = DirectCast(images, ImageList)
            If list Is Nothing OrElse index >= list.Images.Count Then Return Nothing
            Return list.Images(index)
        End Function
    End Class

    ''' <summary>An editor whose value is a key of a row of a data source, shown by its DisplayMember.</summary>
    Public Class LookUpEdit
        Inherits PopupBaseEdit

        Private boundList As IBindingList

        Public Sub New()
            Me.New(New RepositoryItemLookUpEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemLookUpEditBase)
            MyBase.New(properties)
            AddHandler Box.KeyDown, AddressOf StepKeys
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return TryCast(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Private ReadOnly Property LookUp As RepositoryItemLookUpEditBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEditBase)
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Box.ReadOnly = True
            ' Shows the new text when the rows of the source change.
            Dim src As Object = LookUp.DataSource
            If TypeOf src Is DataTable Then src = DirectCast(src, DataTable).DefaultView
            Dim bl As IBindingList = TryCast(src, IBindingList)
            If bl IsNot boundList Then
                If boundList IsNot Nothing Then RemoveHandler boundList.ListChanged, AddressOf SourceChanged
                boundList = bl
                If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf SourceChanged
            End If
        End Sub

        Private Sub SourceChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            RefreshDisplay()
        End Sub

        Friend Overrides Sub RefreshDisplay()
            ShowText(LookUp.GetDisplayText(EditValue))
        End Sub

        Private Function RowIndex(ByVal list As IList) As Integer
            Dim row As Object = LookUp.FindRow(EditValue)
            If row Is Nothing Then Return -1
            Return list.IndexOf(row)
        End Function

        Private Sub PickRow(ByVal list As IList, ByVal i As Integer)
            EditValue = RepositoryItemLookUpEditBase.GetField(list(i), LookUp.ValueMember)
        End Sub

        Private Sub StepKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.Alt OrElse LookUp.ReadOnly Then Return
            If e.KeyCode <> Keys.Down AndAlso e.KeyCode <> Keys.Up Then Return
            Dim list As IList = LookUp.GetList()
            If list Is Nothing OrElse list.Count = 0 Then Return
            Dim i As Integer = RowIndex(list) + If(e.KeyCode = Keys.Down, 1, -1)
            PickRow(list, Math.Max(0, Math.Min(i, list.Count - 1)))
            e.Handled = True
        End Sub

        ''' <summary>A list of the rows with the visible columns (the display member when none are set).</summary>
        Friend Overrides Function CreatePopupContent() As Control
            Dim list As IList = LookUp.GetList()
            If list Is Nothing Then Return Nothing
            Dim cols As New List(Of LookUpColumnInfo)
            If Properties IsNot Nothing Then
                For Each c As LookUpColumnInfo In Properties.Columns
                    If c.Visible Then cols.Add(c)
                Next
            End If
            If cols.Count = 0 Then cols.Add(New LookUpColumnInfo(If(LookUp.DisplayMember = "", LookUp.ValueMember, LookUp.DisplayMember), "", 0))
            Dim lv As New ListView With {.Font = Font, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False, .HeaderStyle = If(cols.Count > 1, ColumnHeaderStyle.Nonclickable, ColumnHeaderStyle.None)}
            Dim total As Integer = 0
            For Each c As LookUpColumnInfo In cols
                Dim w As Integer = If(c.Width > 0, c.Width * 2, 100)
                lv.Columns.Add(c.Caption, w, If(c.Alignment = HorzAlignment.Far, HorizontalAlignment.Right, If(c.Alignment = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left)))
                total += w
            Next
            If cols.Count = 1 Then lv.Columns(0).Width = Math.Max(Width, 100) - 22 : total = lv.Columns(0).Width
            For Each row As Object In list
                Dim texts As New List(Of String)
                For Each c As LookUpColumnInfo In cols
                    Dim f As New FormatInfo With {.FormatType = c.FormatType, .FormatString = c.FormatString}
                    texts.Add(f.GetDisplayText(RepositoryItemLookUpEditBase.GetField(row, c.FieldName)))
                Next
                lv.Items.Add(New ListViewItem(texts.ToArray()))
            Next
            lv.Width = Math.Max(Width, total + 22)
            ' Rows as high as Mono draws them in the editor's font.
            lv.Height = Math.Min(Math.Max(list.Count, 1), Math.Max(LookUp.DropDownRows, 1)) * If(lv.Items.Count > 0, lv.GetItemRect(0).Height, 18) + If(cols.Count > 1, 28, 8)
            Dim sel As Integer = RowIndex(list)
            If sel >= 0 Then lv.Items(sel).Selected = True : lv.Items(sel).Focused = True : lv.EnsureVisible(sel)
            Dim done As Action = Sub()
                                     If lv.SelectedIndices.Count = 0 Then Return
                                     Dim i As Integer = lv.SelectedIndices(0)
                                     ClosePopup()
                                     PickRow(list, i)
                                 End Sub
            AddHandler lv.MouseClick, Sub(s, e) done()
            AddHandler lv.KeyDown, Sub(s, e)
                                       If e.KeyCode = Keys.Enter Then done() : e.Handled = True
                                       If e.KeyCode = Keys.Escape Then ClosePopup() : e.Handled = True
                                   End Sub
            Return lv
        End Function
    End Class

    ''' <summary>A date editor: a calendar drop-down with Today and Clear; EditValue is a Date or Nothing.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(New RepositoryItemDateEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemDateEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>EditValue as a Date (Date.MinValue when it is none).</summary>
        Public Property DateTime As Date
            Get
                If EditValue Is Nothing OrElse IsDBNull(EditValue) Then Return Date.MinValue
                Return CDate(EditValue)
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        Friend Overrides Sub RefreshDisplay()
            ShowText(MyBase.Properties.GetDisplayText(EditValue))
        End Sub

        Friend Overrides Function CommitText() As Boolean
            Dim s As String = Box.Text.Trim()
            If s = MyBase.Properties.GetDisplayText(EditValue) Then Return True
            If s = "" Then ChangeValue(Nothing, True) : Return True
            Dim d As Date
            If Not Date.TryParse(s, d) Then Return False
            ChangeValue(d, True)
            Return True
        End Function

        Friend Overrides Function CreatePopupContent() As Control
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1, .Location = New Point(0, 0)}
            If TypeOf EditValue Is Date Then cal.SetDate(CDate(EditValue))
            Dim loc As Localizer = Localizer.Active
            Dim today As New Button With {.Text = loc.GetLocalizedString(StringId.DateEditToday), .AutoSize = True}
            Dim clear As New Button With {.Text = loc.GetLocalizedString(StringId.DateEditClear), .AutoSize = True}
            ' The font Mono's drop-down gives its contents: the calendar takes its size from it here, before
            ' the panel is sized to the calendar and its buttons.
            Dim pnl As New Panel With {.BorderStyle = BorderStyle.FixedSingle, .Font = SystemFonts.MessageBoxFont}
            pnl.Controls.Add(cal)
            Dim y As Integer = cal.Height + 4
            today.Location = New Point(4, y)
            clear.Location = New Point(cal.Width - 84, y)
            clear.Width = 80 : today.Width = 80
            pnl.Controls.Add(today)
            pnl.Controls.Add(clear)
            pnl.Size = New Size(cal.Width + 2, y + today.Height + 6)
            AddHandler cal.DateSelected, Sub(s, e)
                                             ClosePopup()
                                             EditValue = e.Start.Date
                                         End Sub
            AddHandler today.Click, Sub(s, e)
                                        ClosePopup()
                                        EditValue = Date.Today
                                    End Sub
            AddHandler clear.Click, Sub(s, e)
                                        ClosePopup()
                                        EditValue = Nothing
                                    End Sub
            Return pnl
        End Function
    End Class

    ''' <summary>A colour editor: a swatch and the colour's name; the button opens a colour dialog.</summary>
    Public Class ColorEdit
        Inherits PopupBaseEdit

        Private ReadOnly swatch As New Panel With {.Dock = DockStyle.Left, .Width = 18}

        Public Sub New()
            Me.New(New RepositoryItemColorEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemColorEdit)
            MyBase.New(properties)
            Controls.Add(swatch)
            Box.BringToFront()
            HookInner(swatch)
            SetValueSilently(Color.Empty)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemColorEdit)
            End Get
        End Property

        Private ReadOnly Property Current As Color
            Get
                If TypeOf EditValue Is Color Then Return CType(EditValue, Color)
                Return Color.Empty
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Box.ReadOnly = True
        End Sub

        Friend Overrides Sub RefreshDisplay()
            swatch.BackColor = If(Current.IsEmpty, SystemColors.Window, Current)
            ShowText(MyBase.Properties.GetDisplayText(EditValue))
        End Sub

        Friend Overrides Sub PerformButtonClick(ByVal button As EditorButton)
            If button.Kind <> ButtonPredefines.Combo Then MyBase.PerformButtonClick(button) : Return
            PickColor()
        End Sub

        Private Sub PickColor()
            If Properties.ReadOnly Then Return
            Using dlg As New ColorDialog With {.Color = Current, .FullOpen = True}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then EditValue = dlg.Color
            End Using
        End Sub

        Friend Overrides Function CreatePopupContent() As Control
            PickColor()
            Return Nothing
        End Function
    End Class

    ''' <summary>A text editor whose drop-down shows the whole text in a larger box.</summary>
    Public Class MemoExEdit
        Inherits PopupBaseEdit

        Private memo As TextBox

        Public Sub New()
            Me.New(New RepositoryItemMemoExEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemMemoExEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoExEdit)
            End Get
        End Property

        Friend Overrides Function CreatePopupContent() As Control
            memo = New TextBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Both, .Size = New Size(Math.Max(Width, 200), 120)}
            memo.Text = Box.Text
            Return memo
        End Function

        Friend Overrides Sub OnPopupClosed()
            If memo IsNot Nothing Then
                EditValue = memo.Text
                memo = Nothing
            End If
        End Sub
    End Class

    ''' <summary>A panel shown as the drop-down of a popup container editor; hidden on its form.</summary>
    Public Class PopupContainerControl
        Inherits Panel

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
            Visible = False
        End Sub
    End Class

    ''' <summary>An editor whose drop-down is a PopupContainerControl.</summary>
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(New RepositoryItemPopupContainerEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemPopupContainerEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Friend Overrides Function CreatePopupContent() As Control
            Dim c As PopupContainerControl = Properties.PopupControl
            If c Is Nothing Then Return Nothing
            If c.Parent IsNot Nothing Then c.Parent.Controls.Remove(c)
            ' At the drop-down's corner (Mono's host keeps the place the control had on its form).
            c.Location = Point.Empty
            c.Visible = True
            Return c
        End Function
    End Class

End Namespace
