' Stand-in for Microsoft Office Document Imaging (MODI, COM mdivwctl.dll): the OCR that NOPU and NOPU_O run on
' the policy screenshots. Only the members the program calls: Document.Create/OCR/Images/Close, Image.Layout,
' Layout.Text, MiLANGUAGES. The image is handed to Debian's tesseract-ocr command ("tesseract <file> stdout").
Namespace Global.MODI

    Public Enum MiLANGUAGES
        miLANG_ENGLISH = 9
    End Enum

    Public Class Layout
        Friend Value As String = ""
        Public ReadOnly Property Text() As String
            Get
                Return Value
            End Get
        End Property
    End Class

    Public Class Image
        Public Layout As New Layout
    End Class

    Public Class Document
        Private _file As String = ""
        Private ReadOnly _images As New List(Of Image)

        Public Sub Create(ByVal FileName As String)
            _file = FileName
            _images.Clear()
            _images.Add(New Image)
        End Sub

        ''' <summary>Reads the text of the image; a missing file or a failing tesseract raises, as MODI did.</summary>
        Public Sub OCR(Optional ByVal LangId As MiLANGUAGES = MiLANGUAGES.miLANG_ENGLISH, Optional ByVal OCROrientImage As Boolean = True, Optional ByVal OCRStraightenImage As Boolean = True)
            If Not System.IO.File.Exists(_file) Then Throw New System.IO.FileNotFoundException("OCR: image not found", _file)
            Dim psi As New System.Diagnostics.ProcessStartInfo("tesseract", """" & _file.Replace("\"c, System.IO.Path.DirectorySeparatorChar) & """ stdout -l eng")
            psi.UseShellExecute = False
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True
            psi.CreateNoWindow = True
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
                Dim txt As String = p.StandardOutput.ReadToEnd()
                p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException("OCR failed (tesseract exit " & p.ExitCode & ")")
                ' MODI separates lines with CR LF; the callers split on it.
                _images(0).Layout.Value = txt.Replace(vbCrLf, vbLf).TrimEnd(ControlChars.Lf).Replace(vbLf, vbCrLf)
            End Using
        End Sub

        Public ReadOnly Property Images(ByVal index As Integer) As Image
            Get
                Return _images(index)
            End Get
        End Property

        Public Sub Close(Optional ByVal SaveChanges As Boolean = False)
            _images.Clear()
            _file = ""
        End Sub
    End Class

End Namespace
