' Stand-in for the DevExpress.XtraEditors text editors (BaseEdit, TextEdit, MemoEdit, ButtonEdit,
' HyperLinkEdit, SpinEdit, TimeEdit), built on Windows Forms text boxes and buttons. Written from the
' program's callers: EditValue/Text/Properties, EditValueChanged (once per change), ButtonClick,
' InvalidValue after a failed validation, and the WinForms events.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>The base of the editors: a value (EditValue), its settings (Properties) and the
    ''' Windows Forms control(s) that show it.</summary>
    <DefaultEvent("EditValueChanged"), DefaultBindingProperty("EditValue")>
    Public Class BaseEdit
        Inherits UserControl

        Private ReadOnly _properties As RepositoryItem
        Private _editValue As Object
        Private _toolTip As String = ""
        Private Shared ReadOnly tips As New ToolTip()
        Private Shared ReadOnly errors As New ErrorProvider() With {.BlinkStyle = ErrorBlinkStyle.NeverBlink}

        Public Event EditValueChanged As EventHandler
        Public Event InvalidValue As InvalidValueExceptionEventHandler

        Friend Sub New(ByVal properties As RepositoryItem)
            _properties = properties
            AddHandler properties.PropertiesChanged, Sub(s, e) ApplyProperties()
            AddHandler DataBindings.CollectionChanged, AddressOf BindingsChanged
            MyBase.Size = New Size(100, 20)
        End Sub

        Private Sub BindingsChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
            Dim b As Binding = TryCast(e.Element, Binding)
            If e.Action = CollectionChangeAction.Add AndAlso b IsNot Nothing Then AddHandler b.Parse, AddressOf ParseEmpty
        End Sub

        ''' <summary>An empty text bound to a column of another type is no value (DBNull), as with
        ''' formatting bindings on .NET; Mono's Binding refuses it, and the editor (and its dialog)
        ''' could then not be left.</summary>
        Private Shared Sub ParseEmpty(ByVal sender As Object, ByVal e As ConvertEventArgs)
            If TypeOf e.Value Is String AndAlso CStr(e.Value) = "" AndAlso e.DesiredType IsNot GetType(String) Then e.Value = DBNull.Value
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return _properties
            End Get
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                ChangeValue(value, True)
            End Set
        End Property

        ''' <summary>Sets the value; raises EditValueChanged once when it differs from the old one.</summary>
        Friend Sub ChangeValue(ByVal value As Object, ByVal refresh As Boolean)
            Dim same As Boolean = SameValue(_editValue, value)
            _editValue = value
            If refresh Then RefreshDisplay()
            If Not same Then OnEditValueChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Sets and shows a value without raising events (hosts showing their own value).</summary>
        Friend Sub SetValueSilently(ByVal value As Object)
            _editValue = value
            RefreshDisplay()
        End Sub

        Friend Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            Return a.Equals(b) AndAlso a.GetType() Is b.GetType()
        End Function

        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
            _properties.RaiseEditValueChanged(Me, e)
        End Sub

        ''' <summary>Shows the current value in the inner control(s).</summary>
        Friend Overridable Sub RefreshDisplay()
        End Sub

        ''' <summary>Applies Properties (read-only, appearance, items …) to the inner control(s).</summary>
        Friend Overridable Sub ApplyProperties()
            _properties.Appearance.ApplyTo(Me)
            RefreshDisplay()
        End Sub

        ''' <summary>Takes typed text into EditValue; False when the text is no valid value.</summary>
        Friend Overridable Function CommitText() As Boolean
            Return True
        End Function

        ''' <summary>The text the value is shown as.</summary>
        Public Overrides Property Text As String
            Get
                Return _properties.GetDisplayText(_editValue)
            End Get
            Set(ByVal value As String)
                EditValue = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                tips.SetToolTip(Me, value)
                For Each c As Control In Controls
                    tips.SetToolTip(c, value)
                Next
            End Set
        End Property

        ''' <summary>Passes clicks, mouse and key events of an inner control on as the editor's own.</summary>
        Friend Sub HookInner(ByVal c As Control)
            AddHandler c.Click, Sub(s, e) OnClick(e)
            AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler c.MouseUp, Sub(s, e) OnMouseUp(New MouseEventArgs(e.Button, e.Clicks, e.X + c.Left, e.Y + c.Top, e.Delta))
            AddHandler c.KeyDown, Sub(s, e) OnKeyDown(e)
            If _toolTip <> "" Then tips.SetToolTip(c, _toolTip)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyProperties()
        End Sub

        ''' <summary>Focus given to the editor goes on to its inner control. A focus message that
        ''' comes when that control can no longer be selected (the dialog is being closed) makes
        ''' Mono's ContainerControl throw from the message loop; such a message is dropped.</summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_SETFOCUS As Integer = &H7
            Try
                MyBase.WndProc(m)
            Catch ex As ArgumentException When m.Msg = WM_SETFOCUS
            End Try
        End Sub

        ''' <summary>Checks the typed value, then the Validating handlers; a failure raises
        ''' InvalidValue and acts on its ExceptionMode.</summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            If CommitText() Then
                MyBase.OnValidating(e)
                If Not e.Cancel Then _properties.RaiseValidating(Me, e)
            Else
                e.Cancel = True
            End If
            If Not e.Cancel Then
                errors.SetError(Me, "")
                Return
            End If
            Dim a As New InvalidValueExceptionEventArgs("Invalid Value", _editValue)
            RaiseEvent InvalidValue(Me, a)
            Select Case a.ExceptionMode
                Case ExceptionMode.DisplayError
                    errors.SetError(Me, a.ErrorText)
                Case ExceptionMode.ThrowException
                    Throw New WarningException(a.ErrorText)
                Case ExceptionMode.Ignore
                    e.Cancel = False
                    RefreshDisplay()
            End Select
        End Sub
    End Class

    ''' <summary>A one-line text editor; typing changes EditValue.</summary>
    Public Class TextEdit
        Inherits BaseEdit

        Friend ReadOnly Box As New TextBox()
        Private updating As Boolean

        Public Sub New()
            Me.New(New RepositoryItemTextEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItem)
            MyBase.New(properties)
            Box.Dock = DockStyle.Fill
            Controls.Add(Box)
            HookInner(Box)
            AddHandler Box.TextChanged, AddressOf BoxTextChanged
            AddHandler Box.KeyDown, AddressOf BoxKeyDown
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        ''' <summary>True when each typed character is the new value; otherwise the text is
        ''' taken on Enter and when the editor is left (CommitText).</summary>
        Friend Overridable ReadOnly Property TypingSetsValue As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                EditValue = value
            End Set
        End Property

        Private Sub BoxTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            OnTextChanged(e)
            If Not updating AndAlso TypingSetsValue Then ChangeValue(Box.Text, False)
        End Sub

        Private Sub BoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso Not TypingSetsValue AndAlso Not Box.Multiline Then CommitText()
        End Sub

        ''' <summary>Puts text into the box without taking it as typed.</summary>
        Friend Sub ShowText(ByVal s As String)
            If Box.Text = s Then Return
            updating = True
            Try
                Box.Text = s
            Finally
                updating = False
            End Try
        End Sub

        Friend Overrides Sub RefreshDisplay()
            Dim v As Object = EditValue
            If TypeOf v Is String Then ShowText(CStr(v)) Else ShowText(MyBase.Properties.GetDisplayText(v))
        End Sub

        Friend Overrides Sub ApplyProperties()
            Dim p As RepositoryItemTextEdit = Properties
            Box.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            Box.ReadOnly = p.ReadOnly OrElse p.TextEditStyle <> TextEditStyles.Standard
            Box.HideSelection = p.HideSelection
            Box.TextAlign = p.Appearance.GetContentAlignment(HorizontalAlignment.Left)
            p.Appearance.ApplyTo(Box)
            MyBase.ApplyProperties()
        End Sub
    End Class

    ''' <summary>A multi-line text editor.</summary>
    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Me.New(New RepositoryItemMemoEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemMemoEdit)
            MyBase.New(properties)
            Box.Multiline = True
            Box.ScrollBars = ScrollBars.Vertical
            Box.AcceptsReturn = True
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            Box.AcceptsTab = Properties.AcceptsTab
            MyBase.ApplyProperties()
        End Sub
    End Class

    ''' <summary>A text editor with buttons at its right; a click raises ButtonClick with the button.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Friend ReadOnly ButtonPanel As New Panel()

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemButtonEdit)
            MyBase.New(properties)
            ButtonPanel.Dock = DockStyle.Right
            ButtonPanel.Width = 0
            Controls.Add(ButtonPanel)
            Box.BringToFront()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            RebuildButtons()
            MyBase.ApplyProperties()
        End Sub

        ''' <summary>One Windows Forms button per visible editor button.</summary>
        Friend Overridable Sub RebuildButtons()
            ButtonPanel.Controls.Clear()
            Dim w As Integer = 0
            For Each eb As EditorButton In Properties.Buttons
                If Not eb.Visible Then Continue For
                Dim b As New Button()
                b.Text = eb.GlyphText
                b.Enabled = eb.Enabled
                b.Width = If(b.Text.Length > 3, TextRenderer.MeasureText(b.Text, Font).Width + 8, 20)
                b.Dock = DockStyle.Right
                b.FlatStyle = FlatStyle.System
                b.TabStop = False
                b.Tag = eb
                AddHandler b.Click, Sub(s, e) PerformButtonClick(CType(CType(s, Button).Tag, EditorButton))
                ButtonPanel.Controls.Add(b)
                w += b.Width
            Next
            ButtonPanel.Width = w
        End Sub

        ''' <summary>What a press of an editor button does (popup editors open their list).</summary>
        Friend Overridable Sub PerformButtonClick(ByVal button As EditorButton)
            OnButtonClick(New ButtonPressedEventArgs(button))
        End Sub

        Protected Overridable Sub OnButtonClick(ByVal e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButtonClick(Me, e)
        End Sub
    End Class

    ''' <summary>A text editor showing a link; clicking the text raises Click of its settings.</summary>
    Public Class HyperLinkEdit
        Inherits ButtonEdit

        Public Sub New()
            Me.New(New RepositoryItemHyperLinkEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemHyperLinkEdit)
            MyBase.New(properties)
            Box.ForeColor = Color.Blue
            Box.Font = New Font(Box.Font, FontStyle.Underline)
            Box.Cursor = Cursors.Hand
            AddHandler Box.Click, Sub(s, e) properties.RaiseClick(Me, e)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemHyperLinkEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemHyperLinkEdit)
            End Get
        End Property
    End Class

    ''' <summary>A number editor with up/down buttons; the typed number is taken on Enter or when
    ''' the editor is left.</summary>
    Public Class SpinEdit
        Inherits ButtonEdit

        Public Sub New()
            Me.New(New RepositoryItemSpinEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemSpinEdit)
            MyBase.New(properties)
            SetValueSilently(0D)
            AddHandler Box.KeyDown, AddressOf SpinKeys
            AddHandler Box.MouseWheel, Sub(s, e) If Not Properties.ReadOnly Then Spin(Math.Sign(e.Delta))
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return 0D
                Return Convert.ToDecimal(v)
            End Get
            Set(ByVal value As Decimal)
                EditValue = value
            End Set
        End Property

        ''' <summary>The number kept within MinValue..MaxValue (when they differ), whole unless IsFloatValue.</summary>
        Private Function Limit(ByVal d As Decimal) As Decimal
            Dim p As RepositoryItemSpinEdit = Properties
            If Not p.IsFloatValue Then d = Math.Round(d)
            If p.MaxValue <> p.MinValue OrElse p.MaxValue <> 0D Then
                If p.MinValue < p.MaxValue Then
                    If d < p.MinValue Then d = p.MinValue
                    If d > p.MaxValue Then d = p.MaxValue
                End If
            End If
            Return d
        End Function

        Private Sub Spin(ByVal direction As Integer)
            CommitText()
            EditValue = Limit(Value + direction)
        End Sub

        Private Sub SpinKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Properties.ReadOnly Then Return
            If e.KeyCode = Keys.Up Then Spin(1) : e.Handled = True
            If e.KeyCode = Keys.Down Then Spin(-1) : e.Handled = True
        End Sub

        Friend Overrides Function CommitText() As Boolean
            Dim s As String = Box.Text.Trim()
            If s = Text_Of(EditValue) Then Return True
            Dim d As Decimal
            If s = "" Then d = 0D Else If Not Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return False
            ChangeValue(Limit(d), True)
            Return True
        End Function

        Private Function Text_Of(ByVal v As Object) As String
            Return MyBase.Properties.GetDisplayText(v)
        End Function

        Friend Overrides Sub RefreshDisplay()
            ShowText(Text_Of(EditValue))
        End Sub

        ''' <summary>Each editor button is shown as an up and a down button.</summary>
        Friend Overrides Sub RebuildButtons()
            ButtonPanel.Controls.Clear()
            Dim n As Integer = 0
            For Each eb As EditorButton In Properties.Buttons
                If eb.Visible Then n += 1
            Next
            If n = 0 Then ButtonPanel.Width = 0 : Return
            For Each d As Integer In {-1, 1}
                Dim b As New Button With {.Text = If(d > 0, ChrW(&H25B4), ChrW(&H25BE)), .Width = 16, .Dock = DockStyle.Right, .TabStop = False, .FlatStyle = FlatStyle.System}
                Dim dir As Integer = d
                AddHandler b.Click, Sub(s, e) If Not Properties.ReadOnly Then Spin(dir)
                ButtonPanel.Controls.Add(b)
            Next
            ButtonPanel.Width = 32
        End Sub
    End Class

    ''' <summary>A time editor: EditValue is a Date; the typed time is taken on Enter or when left.</summary>
    Public Class TimeEdit
        Inherits ButtonEdit

        Public Sub New()
            Me.New(New RepositoryItemTimeEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemTimeEdit)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTimeEdit)
            End Get
        End Property

        Friend Overrides ReadOnly Property TypingSetsValue As Boolean
            Get
                Return False
            End Get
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
            If TypeOf EditValue Is Date Then d = CDate(EditValue).Date + d.TimeOfDay
            ChangeValue(d, True)
            Return True
        End Function
    End Class

End Namespace
