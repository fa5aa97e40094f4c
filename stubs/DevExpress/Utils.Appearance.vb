' Stand-in for DevExpress.Utils (appearance objects, alignment, format info and the small enums the
' designers and the code use). Written from the program's callers; holds the settings and lets the
' controls of the stand-in apply them to the Windows Forms controls they are built on.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    ''' <summary>Which appearance settings are in force (setting a value switches its flag on).</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class AppearanceOptions
        Private ReadOnly owner As AppearanceObject
        Private _useBackColor, _useForeColor, _useFont, _useTextOptions As Boolean

        Friend Sub New(ByVal owner As AppearanceObject)
            Me.owner = owner
        End Sub

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(ByVal value As Boolean)
                _useBackColor = value : owner.OnChanged()
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _useForeColor
            End Get
            Set(ByVal value As Boolean)
                _useForeColor = value : owner.OnChanged()
            End Set
        End Property

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(ByVal value As Boolean)
                _useFont = value : owner.OnChanged()
            End Set
        End Property

        Public Property UseTextOptions As Boolean
            Get
                Return _useTextOptions
            End Get
            Set(ByVal value As Boolean)
                _useTextOptions = value : owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Text layout of an appearance.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class TextOptions
        Private ReadOnly owner As AppearanceObject
        Private _hAlignment As HorzAlignment = HorzAlignment.Default

        Friend Sub New(ByVal owner As AppearanceObject)
            Me.owner = owner
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return _hAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                _hAlignment = value
                owner.Options.UseTextOptions = True
            End Set
        End Property
    End Class

    ''' <summary>Colours, font and text options of a visual element.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class AppearanceObject
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _font As Font
        Private _gradientMode As LinearGradientMode = LinearGradientMode.Horizontal
        Private ReadOnly _options As AppearanceOptions
        Private ReadOnly _textOptions As TextOptions

        ''' <summary>Raised when any setting changes, so the control showing it can apply it.</summary>
        Friend Event Changed As EventHandler

        Public Sub New()
            _options = New AppearanceOptions(Me)
            _textOptions = New TextOptions(Me)
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
                _options.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(ByVal value As Color)
                _foreColor = value
                _options.UseForeColor = Not value.IsEmpty
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                _options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property GradientMode As LinearGradientMode
            Get
                Return _gradientMode
            End Get
            Set(ByVal value As LinearGradientMode)
                _gradientMode = value : OnChanged()
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _textOptions
            End Get
        End Property

        ''' <summary>The Windows Forms alignment of HAlignment (Default: the given one).</summary>
        Friend Function GetContentAlignment(ByVal dflt As HorizontalAlignment) As HorizontalAlignment
            If Not _options.UseTextOptions Then Return dflt
            Select Case _textOptions.HAlignment
                Case HorzAlignment.Near : Return HorizontalAlignment.Left
                Case HorzAlignment.Center : Return HorizontalAlignment.Center
                Case HorzAlignment.Far : Return HorizontalAlignment.Right
            End Select
            Return dflt
        End Function

        ''' <summary>Sets the colours and font in use on a control.</summary>
        Friend Sub ApplyTo(ByVal c As Control)
            If _options.UseBackColor AndAlso Not _backColor.IsEmpty Then c.BackColor = _backColor
            If _options.UseForeColor AndAlso Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
            If _options.UseFont AndAlso _font IsNot Nothing Then c.Font = _font
        End Sub
    End Class

    ''' <summary>How a value is shown: a format type and a .NET format string.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class FormatInfo
        Public Property FormatType As FormatType = FormatType.None
        Public Property FormatString As String = ""

        ''' <summary>The value as text in this format (a plain ToString with no format set).</summary>
        Friend Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString = "" OrElse FormatType = FormatType.None Then Return value.ToString()
            Try
                If FormatString.Contains("{") Then Return String.Format(FormatString, value)
                If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
            Catch ex As FormatException
            End Try
            Return value.ToString()
        End Function
    End Class

End Namespace
