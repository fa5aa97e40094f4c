' Stand-in for DevExpress.Utils.ImageCollection and ImageCollectionStreamer: a component holding
' images for buttons, tabs and image combo boxes (an ImageList inside). Written from the program's
' designers.
Imports System.ComponentModel

Namespace DevExpress.Utils

    ''' <summary>The stored images of an ImageCollection (the form resources' form of them).</summary>
    <Serializable>
    Public Class ImageCollectionStreamer
        Friend ReadOnly Images As New List(Of Image)
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Friend ReadOnly ImageList As New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageList.ImageCollection
            Get
                Return ImageList.Images
            End Get
        End Property

        ''' <summary>Loads the images kept in a streamer (Nothing leaves the collection as it is).</summary>
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim s As New ImageCollectionStreamer()
                For Each img As Image In ImageList.Images
                    s.Images.Add(img)
                Next
                Return s
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                If value Is Nothing Then Return
                ImageList.Images.Clear()
                For Each img As Image In value.Images
                    ImageList.Images.Add(img)
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then ImageList.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
