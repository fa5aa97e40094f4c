' Stand-in for DevExpress.LookAndFeel (DefaultLookAndFeel, UserLookAndFeel), DevExpress.Skins
' (SkinManager) and DevExpress.UserSkins (BonusSkins): skin names are registered, chosen and read
' back; the controls keep the Windows Forms look. Written from the program's callers.
Imports System.ComponentModel

Namespace DevExpress.Skins

    ''' <summary>The registered skin names.</summary>
    Public Class SkinManager
        ''' <summary>The skin in use when none has been chosen.</summary>
        Friend Const DefaultSkinName As String = "Money Twins"

        Private Shared ReadOnly names As New List(Of String) From {DefaultSkinName}

        Friend Shared Sub Register(ByVal name As String)
            SyncLock names
                If Not IsRegistered(name) Then names.Add(name)
            End SyncLock
        End Sub

        Friend Shared Function IsRegistered(ByVal name As String) As Boolean
            Return name IsNot Nothing AndAlso names.Exists(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The registered spelling of a name.</summary>
        Friend Shared Function Canonical(ByVal name As String) As String
            Return names.Find(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

End Namespace

Namespace DevExpress.UserSkins

    ''' <summary>Registers the additional skins, so their names can be chosen.</summary>
    Public NotInheritable Class BonusSkins
        Private Sub New()
        End Sub

        Public Shared Sub Register()
            For Each n As String In {"Black", "Blue", "Caramel", "Coffee", "iMaginary", "Lilian", "Liquid Sky", "Glass Oceans",
                                     "London Liquid Sky", "Stardust", "The Asphalt World", "McSkin", "Xmas 2008 Blue",
                                     "Valentine", "Dark Side", "Darkroom", "Sharp"}
                DevExpress.Skins.SkinManager.Register(n)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>Skin settings of a form or of the whole application (Default).</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class UserLookAndFeel
        Private Shared ReadOnly _default As New UserLookAndFeel()
        Private _skinName As String = ""

        ''' <summary>The application-wide settings that DefaultLookAndFeel components show.</summary>
        Friend Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return _default
            End Get
        End Property

        ''' <summary>The chosen skin; a name that is not registered is kept but not used.</summary>
        Public Property SkinName As String
            Get
                Return _skinName
            End Get
            Set(ByVal value As String)
                _skinName = If(value, "")
            End Set
        End Property

        ''' <summary>The skin in use: the chosen one when registered, else the application's.</summary>
        Public ReadOnly Property ActiveSkinName As String
            Get
                If DevExpress.Skins.SkinManager.IsRegistered(_skinName) Then Return DevExpress.Skins.SkinManager.Canonical(_skinName)
                If Me IsNot _default Then Return _default.ActiveSkinName
                Return DevExpress.Skins.SkinManager.DefaultSkinName
            End Get
        End Property
    End Class

    ''' <summary>A component holding the application-wide look and feel.</summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace
