Imports System.IO
Imports PdfSharp.Drawing

''' <summary>
''' PDFsharp's core build reads images from a file or a stream only, so a picture from a form
''' goes to the PDF through a stream.
''' </summary>
Module PdfImage
    Public Function ToXImage(ByVal img As System.Drawing.Image) As XImage
        Dim ms As New MemoryStream()
        img.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
        ms.Position = 0
        Return XImage.FromStream(ms)
    End Function
End Module
