' Stand-in for the DevExpress WinForms suite (DevExpress.Utils): only what QC's code uses, over WinForms.
Namespace DevExpress.Utils

    ' The serialized images of a designer's ImageCollection; the stand-in keeps the decoded images.
    Public Class ImageCollectionStreamer
        Friend ReadOnly Images As New List(Of Image)
    End Class

    ' The images of an ImageCollection. A name given to an index the stream did not fill gets a
    ' blank placeholder, so image indexes used by the program stay valid.
    Public Class Images
        Private ReadOnly Owner As ImageCollection
        Friend Sub New(owner As ImageCollection)
            Me.Owner = owner
        End Sub
        Public Sub SetKeyName(index As Integer, name As String)
            Owner.Pad(index)
            Owner.ImageList.Images.SetKeyName(index, name)
        End Sub
    End Class

    Public Class ImageCollection
        Inherits Global.System.ComponentModel.Component
        Implements Global.System.ComponentModel.ISupportInitialize
        Friend ReadOnly ImageList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
        Public Sub New()
            Images = New Images(Me)
        End Sub
        Public Sub New(container As Global.System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub
        Public ReadOnly Property Images As Images
        Private _stream As ImageCollectionStreamer
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return _stream
            End Get
            Set(value As ImageCollectionStreamer)
                _stream = value
                ImageList.Images.Clear()
                If value IsNot Nothing Then ImageList.Images.AddRange(value.Images.ToArray)
            End Set
        End Property
        Friend Sub Pad(index As Integer)
            While ImageList.Images.Count <= index
                ImageList.Images.Add(New Bitmap(ImageList.ImageSize.Width, ImageList.ImageSize.Height))
            End While
        End Sub
        ' The image at index (a blank one past the end), for controls that draw from Images/ImageList objects.
        Friend Shared Function ImageOf(images As Object, index As Integer) As Image
            If index < 0 Then Return Nothing
            Dim c = TryCast(images, ImageCollection)
            If c IsNot Nothing Then c.Pad(index) : Return c.ImageList.Images(index)
            Dim l = TryCast(images, ImageList)
            If l IsNot Nothing AndAlso index < l.Images.Count Then Return l.Images(index)
            Return Nothing
        End Function
        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Svg

    ' A vector image from the designer's resources; the stand-in draws none.
    Public Class SvgImage
    End Class

End Namespace
