' Stand-in for MigraDoc's AddImage(fileName As String) on Section, Paragraph and Cell, which
' MigraDocCore replaced by AddImage(IImageSource), and for the image source MigraDocCore needs set
' once (ImageSource.ImageSourceImpl): PdfSharpCore's ImageSharp source, which reads the file at once.
' The image keeps the file name, so DdlWriter writes \image("file") and DdlReader reads it back.
Imports System.Runtime.CompilerServices
Imports MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes

Public Module MigraDocAddImage

    <Extension()>
    Public Function AddImage(ByVal sezione As Section, ByVal fileName As String) As Shapes.Image
        Return conNome(sezione.AddImage(ImageSource.FromFile(fileName)), fileName)
    End Function

    <Extension()>
    Public Function AddImage(ByVal paragrafo As Paragraph, ByVal fileName As String) As Shapes.Image
        Return conNome(paragrafo.AddImage(ImageSource.FromFile(fileName)), fileName)
    End Function

    <Extension()>
    Public Function AddImage(ByVal cella As Cell, ByVal fileName As String) As Shapes.Image
        Return conNome(cella.AddImage(ImageSource.FromFile(fileName)), fileName)
    End Function

    ''' <summary>
    ''' Sets the image's Name, the value DdlWriter writes (MigraDocCore has no setter for it).
    ''' </summary>
    Private Function conNome(ByVal img As Shapes.Image, ByVal fileName As String) As Shapes.Image
        img.SetValue("Name", fileName)
        Return img
    End Function
End Module

''' <summary>
''' The image source to set as ImageSource.ImageSourceImpl. DdlReader first adds each image from an
''' empty name and then sets the source from the name it reads, so an empty name gives no image.
''' </summary>
Public Class FileImageSource
    Inherits PdfSharpCore.Utils.ImageSharpImageSource(Of SixLabors.ImageSharp.PixelFormats.Rgba32)

    Protected Overrides Function FromFileImpl(ByVal path As String, Optional ByVal quality As Integer? = 75) As ImageSource.IImageSource
        If path = "" Then Return Nothing
        Return MyBase.FromFileImpl(path, quality)
    End Function
End Class
