Imports System.IO
Imports PdfSharp.Fonts

''' <summary>
''' PDFsharp's core build brings no fonts. The reports and presentations name two families in
''' New XFont(...): "Verdana" and "Arial". This resolver gives them font files of the machine:
''' the Windows fonts where they exist, else the free fonts of the Debian packages
''' fonts-dejavu-core / fonts-dejavu-extra (DejaVu Sans, the Verdana design) and fonts-liberation
''' (Liberation Sans, Arial's metrics). Any other family is drawn with Arial's faces. A missing
''' bold or italic face is simulated from the plainer one. Register() sets it once at start.
''' </summary>
Public Class PdfFontResolver
    Implements IFontResolver

    ''' <summary>Face files of a family: regular, bold, italic, bold italic; Windows names first.</summary>
    Private Shared ReadOnly Faces As New Dictionary(Of String, String()())(StringComparer.OrdinalIgnoreCase) From {
        {"Verdana", {New String() {"verdana.ttf", "verdanab.ttf", "verdanai.ttf", "verdanaz.ttf"},
                     New String() {"DejaVuSans.ttf", "DejaVuSans-Bold.ttf", "DejaVuSans-Oblique.ttf", "DejaVuSans-BoldOblique.ttf"}}},
        {"Arial", {New String() {"arial.ttf", "arialbd.ttf", "ariali.ttf", "arialbi.ttf"},
                   New String() {"LiberationSans-Regular.ttf", "LiberationSans-Bold.ttf", "LiberationSans-Italic.ttf", "LiberationSans-BoldItalic.ttf"}}}}

    ''' <summary>Folders searched for the face files, in this order.</summary>
    Public Shared FontFolders As String() = {Environment.GetFolderPath(Environment.SpecialFolder.Fonts),
        "/usr/share/fonts/truetype/dejavu", "/usr/share/fonts/truetype/liberation"}

    Public Shared Sub Register()
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New PdfFontResolver()
    End Sub

    ''' <summary>
    ''' The face name handed back is the full path of the font file. Returns Nothing when no file of
    ''' the family is found.
    ''' </summary>
    Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        If Not Faces.ContainsKey(familyName) Then familyName = "Arial"
        For Each files As String() In Faces(familyName)
            ' The wanted face first, then without italic, without bold, and the regular face.
            For Each st As Integer In {If(bold, 1, 0) + If(italic, 2, 0), If(bold, 1, 0), If(italic, 2, 0), 0}
                Dim path As String = FindFile(files(st))
                If path <> "" Then Return New FontResolverInfo(path, bold And (st And 1) = 0, italic And (st And 2) = 0)
            Next
        Next
        Return Nothing
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return File.ReadAllBytes(faceName)
    End Function

    Private Shared Function FindFile(ByVal fileName As String) As String
        For Each folder As String In FontFolders
            If folder <> "" AndAlso File.Exists(Path.Combine(folder, fileName)) Then Return Path.Combine(folder, fileName)
        Next
        Return ""
    End Function
End Class
