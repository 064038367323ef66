' Loads a named JPEG cover image from the Images\Cover\Perfect folder under the startup path as an
' XImage, falling back to a blank white 800x800 image when the folder or file is missing.
Imports System.Data.SQLite
Imports System.IO
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

#Region "Functions/Procedures"
    Private Function ImageFind(ByVal a As String)
        ' The blank fallback is built on every call, even when the file exists.
        Dim Tempbmp As New Bitmap(800, 800)
        Dim TempGraph As Graphics = Graphics.FromImage(Tempbmp)
        TempGraph.Clear(Color.White)
        TempGraph.Dispose()
        Dim TemporaryPic As XImage = PdfImage.ToXImage(Tempbmp)
        Tempbmp.Dispose()
        If Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\") = True Then
            ' Appends ".jpg" to the name, so "Gold" looks for ...\Perfect\Gold.jpg.
            If File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg") = True Then
                Dim Picture As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg")
                Return Picture
            Else
                Return TemporaryPic
            End If
        Else
            Return TemporaryPic
        End If
    End Function
#End Region

End Class
