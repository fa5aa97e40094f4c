' Stand-in for DevExpress.XtraEditors forms, buttons, labels and containers (XtraForm,
' XtraMessageBox, SimpleButton, LabelControl, GroupControl, PanelControl, SplitContainerControl),
' built on the Windows Forms Form, Button, Label, GroupBox, Panel and SplitContainer. Written from the
' program's callers.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    ''' <summary>A form with its own look-and-feel settings.</summary>
    Public Class XtraForm
        Inherits Form

        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property
    End Class

    ''' <summary>A message box whose OK and Cancel buttons take their texts from Localizer.Active.</summary>
    Public NotInheritable Class XtraMessageBox

        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return Show(text, "", MessageBoxButtons.OK, MessageBoxIcon.None)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.None)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return Show(text, caption, buttons, MessageBoxIcon.None)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Dim results As DialogResult()
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case Else : results = {DialogResult.OK}
            End Select
            Using f As New Form()
                f.Text = caption
                f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.MinimizeBox = False
                f.MaximizeBox = False
                f.ShowInTaskbar = False
                f.StartPosition = FormStartPosition.CenterParent
                f.AutoSize = True
                f.AutoSizeMode = AutoSizeMode.GrowAndShrink
                f.Padding = New Padding(12)
                Dim layout As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .RowCount = 2}
                Dim img As Icon = IconOf(icon)
                If img IsNot Nothing Then layout.Controls.Add(New PictureBox With {.Image = img.ToBitmap(), .Size = New Size(36, 36)}, 0, 0)
                layout.Controls.Add(New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(480, 0), .Margin = New Padding(6, 8, 6, 12)}, 1, 0)
                Dim row As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill}
                For i As Integer = results.Length - 1 To 0 Step -1
                    Dim b As New Button With {.Text = ButtonText(results(i)), .DialogResult = results(i), .MinimumSize = New Size(75, 23), .AutoSize = True}
                    row.Controls.Add(b)
                    If i = 0 Then f.AcceptButton = b
                    If results(i) = DialogResult.Cancel OrElse results.Length = 1 Then f.CancelButton = b
                Next
                layout.Controls.Add(row, 0, 1)
                layout.SetColumnSpan(row, 2)
                f.Controls.Add(layout)
                Dim owner As Form = Form.ActiveForm
                Return If(owner IsNot Nothing AndAlso owner.Visible, f.ShowDialog(owner), f.ShowDialog())
            End Using
        End Function

        Private Shared Function ButtonText(ByVal r As DialogResult) As String
            Select Case r
                Case DialogResult.OK : Return Localizer.Active.GetLocalizedString(StringId.OK)
                Case DialogResult.Cancel : Return Localizer.Active.GetLocalizedString(StringId.Cancel)
            End Select
            Return r.ToString()
        End Function

        Private Shared Function IconOf(ByVal icon As MessageBoxIcon) As Icon
            Select Case icon
                Case MessageBoxIcon.Question : Return SystemIcons.Question
                Case MessageBoxIcon.Warning : Return SystemIcons.Warning
                Case MessageBoxIcon.Error : Return SystemIcons.Error
                Case MessageBoxIcon.Information : Return SystemIcons.Information
            End Select
            Return Nothing
        End Function
    End Class

    ''' <summary>A button with a tool tip and an image from an ImageCollection.</summary>
    Public Class SimpleButton
        Inherits Button

        Private Shared ReadOnly tips As New ToolTip()
        Private _toolTip As String = ""
        Private _imageList As Object
        Private _imageIndex As Integer = -1

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                tips.SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>An ImageCollection or ImageList.</summary>
        Public Shadows Property ImageList As Object
            Get
                Return _imageList
            End Get
            Set(ByVal value As Object)
                _imageList = value : ShowImage()
            End Set
        End Property

        Public Shadows Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value : ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            Dim img As Image = ImageComboBoxEdit.GetImage(_imageList, _imageIndex)
            If img IsNot Nothing Then
                Image = img
                ImageAlign = If(Text = "", ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
            End If
        End Sub

        ''' <summary>Mono's button draws no text when it is lower than 22 pixels; such a button draws it here.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Height < 22 AndAlso Image Is Nothing Then TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A label that sizes itself to its text; Appearance sets colours, font and alignment.</summary>
    Public Class LabelControl
        Inherits Label

        Private Shared ReadOnly tips As New ToolTip()
        Private _toolTip As String = ""
        Private ReadOnly _appearance As New AppearanceObject()

        Public Sub New()
            AutoSize = True
            BackColor = Color.Transparent
            AddHandler _appearance.Changed, Sub(s, e) ApplyAppearance()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                tips.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub ApplyAppearance()
            _appearance.ApplyTo(Me)
            Select Case _appearance.GetContentAlignment(HorizontalAlignment.Left)
                Case HorizontalAlignment.Center : TextAlign = ContentAlignment.TopCenter
                Case HorizontalAlignment.Right : TextAlign = ContentAlignment.TopRight
                Case Else : TextAlign = ContentAlignment.TopLeft
            End Select
        End Sub
    End Class

    ''' <summary>A panel with a caption.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with a border.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels with a splitter; SplitterPosition is the size of the first panel.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer

        Private pending As Integer

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(ByVal value As Integer)
                pending = value
                ApplyPosition()
            End Set
        End Property

        ''' <summary>Sets the distance once the control is large enough to take it.</summary>
        Private Sub ApplyPosition()
            Dim room As Integer = If(Orientation = Orientation.Vertical, Width, Height) - Panel2MinSize - SplitterWidth
            If pending > 0 AndAlso pending >= Panel1MinSize AndAlso pending <= room Then
                SplitterDistance = pending
                pending = 0
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub
    End Class

End Namespace
