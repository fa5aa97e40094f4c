' Stand-in for the DevExpress.XtraEditors choice and progress editors (CheckEdit, RadioGroup,
' ProgressBarControl, TrackBarControl), built on the Windows Forms check box, radio buttons,
' progress bar and track bar. Written from the program's callers.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>A check box; EditValue is True/False (Nothing or DBNull: unchecked and grey).</summary>
    Public Class CheckEdit
        Inherits BaseEdit

        Private ReadOnly box As New CheckBox With {.Dock = DockStyle.Fill, .AutoCheck = False}
        Private lastState As CheckState = CheckState.Unchecked

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemCheckEdit())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemCheckEdit)
            MyBase.New(properties)
            Controls.Add(box)
            HookInner(box)
            AddHandler box.Click, Sub(s, e) If Not properties.ReadOnly Then Checked = Not Checked
            SetValueSilently(False)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return False
                Return CBool(v)
            End Get
            Set(ByVal value As Boolean)
                EditValue = value
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return CheckState.Indeterminate
                Return If(CBool(v), CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(ByVal value As CheckState)
                If value = CheckState.Indeterminate Then EditValue = Nothing Else EditValue = (value = CheckState.Checked)
            End Set
        End Property

        ''' <summary>The caption (Properties.Caption).</summary>
        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(ByVal value As String)
                Properties.Caption = value
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(ByVal e As EventArgs)
            Dim was As CheckState = lastState
            lastState = CheckState
            MyBase.OnEditValueChanged(e)
            If lastState <> was Then
                If (was = CheckState.Checked) <> Checked Then RaiseEvent CheckedChanged(Me, EventArgs.Empty)
                RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Friend Overrides Sub RefreshDisplay()
            box.CheckState = CheckState
        End Sub

        Friend Overrides Sub ApplyProperties()
            box.Text = Properties.Caption
            Properties.Appearance.ApplyTo(box)
            MyBase.ApplyProperties()
        End Sub
    End Class

    ''' <summary>A group of radio buttons, one per item; EditValue is the value of the checked one.</summary>
    Public Class RadioGroup
        Inherits BaseEdit

        Private ReadOnly panel As New Panel With {.Dock = DockStyle.Fill}
        Private lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemRadioGroup())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemRadioGroup)
            MyBase.New(properties)
            Controls.Add(panel)
            HookInner(panel)
            AddHandler panel.Resize, Sub(s, e) LayoutButtons()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Dim items = Properties.Items
                For i As Integer = 0 To items.Count - 1
                    If Object.Equals(items(i).Value, EditValue) Then Return i
                Next
                For i As Integer = 0 To items.Count - 1
                    If items(i).Value IsNot Nothing AndAlso EditValue IsNot Nothing AndAlso items(i).Value.ToString() = EditValue.ToString() Then Return i
                Next
                Return -1
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then EditValue = Nothing Else EditValue = Properties.Items(value).Value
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

        Friend Overrides Sub ApplyProperties()
            panel.Controls.Clear()
            For i As Integer = 0 To Properties.Items.Count - 1
                Dim rb As New RadioButton With {.Text = Properties.Items(i).Description, .AutoCheck = False, .Tag = i, .RightToLeft = RightToLeft}
                AddHandler rb.Click, Sub(s, e)
                                         If Not Properties.ReadOnly Then SelectedIndex = CInt(CType(s, RadioButton).Tag)
                                         OnClick(e)
                                     End Sub
                panel.Controls.Add(rb)
            Next
            panel.BorderStyle = If(Properties.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
            Properties.Appearance.ApplyTo(panel)
            LayoutButtons()
            MyBase.ApplyProperties()
        End Sub

        ''' <summary>Places the buttons in Properties.Columns columns; 0 works them out from the size: one
        ''' column when the editor is higher than wide, else as many as the widest caption leaves room for.</summary>
        Private Sub LayoutButtons()
            Dim n As Integer = panel.Controls.Count
            If n = 0 Then Return
            Dim cols As Integer = Properties.Columns
            If cols <= 0 Then cols = If(panel.ClientSize.Height > panel.ClientSize.Width, 1, Math.Max(1, Math.Min(n, (panel.ClientSize.Width - 4) \ panel.Controls.Cast(Of Control)().Max(Function(c) c.PreferredSize.Width))))
            Dim rows As Integer = CInt(Math.Ceiling(n / cols))
            Dim w As Integer = Math.Max(1, (panel.ClientSize.Width - 4) \ cols)
            Dim h As Integer = Math.Max(1, (panel.ClientSize.Height - 2) \ rows)
            For i As Integer = 0 To n - 1
                Dim c As Control = panel.Controls(i)
                c.SetBounds(2 + (i Mod cols) * w, 1 + (i \ cols) * h, w, Math.Min(h, 24))
            Next
        End Sub

        Friend Overrides Sub RefreshDisplay()
            Dim sel As Integer = SelectedIndex
            For Each rb As RadioButton In panel.Controls
                rb.Checked = CInt(rb.Tag) = sel
            Next
        End Sub

        Protected Overrides Sub OnRightToLeftChanged(ByVal e As EventArgs)
            MyBase.OnRightToLeftChanged(e)
            For Each rb As Control In panel.Controls
                rb.RightToLeft = RightToLeft
            Next
        End Sub
    End Class

    ''' <summary>A progress bar; EditValue is the position between Properties.Minimum and Maximum.</summary>
    Public Class ProgressBarControl
        Inherits BaseEdit

        Private ReadOnly bar As New ProgressBar With {.Dock = DockStyle.Fill}

        Public Sub New()
            Me.New(New RepositoryItemProgressBar())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemProgressBar)
            MyBase.New(properties)
            Controls.Add(bar)
            HookInner(bar)
            AddHandler bar.Paint, AddressOf PaintTitle
            SetValueSilently(0)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemProgressBar)
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum)
            bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum)
            MyBase.ApplyProperties()
        End Sub

        Friend Overrides Sub RefreshDisplay()
            Dim v As Integer
            Try
                v = CInt(If(EditValue Is Nothing OrElse IsDBNull(EditValue), 0, EditValue))
            Catch ex As InvalidCastException
                v = 0
            End Try
            bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, v))
            bar.Invalidate()
        End Sub

        Private Sub PaintTitle(ByVal sender As Object, ByVal e As PaintEventArgs)
            If Not Properties.ShowTitle OrElse bar.Maximum = bar.Minimum Then Return
            Dim pct As Integer = CInt(100 * (bar.Value - bar.Minimum) / (bar.Maximum - bar.Minimum))
            TextRenderer.DrawText(e.Graphics, pct & "%", Font, bar.ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A track bar; EditValue is its position.</summary>
    Public Class TrackBarControl
        Inherits BaseEdit

        Private ReadOnly bar As New TrackBar With {.Dock = DockStyle.Fill}
        Private updating As Boolean

        Public Sub New()
            Me.New(New RepositoryItemTrackBar())
        End Sub

        Friend Sub New(ByVal properties As RepositoryItemTrackBar)
            MyBase.New(properties)
            Controls.Add(bar)
            HookInner(bar)
            AddHandler bar.ValueChanged, Sub(s, e) If Not updating Then EditValue = bar.Value
            SetValueSilently(0)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum)
            bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum)
            MyBase.ApplyProperties()
        End Sub

        Friend Overrides Sub RefreshDisplay()
            updating = True
            Try
                Dim v As Integer = If(EditValue Is Nothing OrElse IsDBNull(EditValue), bar.Minimum, CInt(EditValue))
                bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, v))
            Finally
                updating = False
            End Try
        End Sub
    End Class

End Namespace
