' Builds one shared set of Arial fonts for PDF drawing with PdfSharp, regular and bold at sizes 7
' through 15 and 20, so drawing code can pick a font by name instead of creating one for each
' call.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Partial Module NewPDFReport

    Partial Class ReportPages

        ''' <summary>
        ''' Each field is created once, when the class is first used, and is shared by every caller.
        ''' The names give the size, then R for regular or B for bold, so Arial7R is 7-point
        ''' regular. The fields are public and not ReadOnly, so reassigning one changes it for every
        ''' caller.
        ''' </summary>
        Public Shared Arial7R As New XFont("Arial", 7, XFontStyleEx.Regular)
        Public Shared Arial7B As New XFont("Arial", 7, XFontStyleEx.Bold)
        Public Shared Arial8R As New XFont("Arial", 8, XFontStyleEx.Regular)
        Public Shared Arial8B As New XFont("Arial", 8, XFontStyleEx.Bold)
        Public Shared Arial9R As New XFont("Arial", 9, XFontStyleEx.Regular)
        Public Shared Arial9B As New XFont("Arial", 9, XFontStyleEx.Bold)
        Public Shared Arial10R As New XFont("Arial", 10, XFontStyleEx.Regular)
        Public Shared Arial10B As New XFont("Arial", 10, XFontStyleEx.Bold)
        Public Shared Arial11R As New XFont("Arial", 11, XFontStyleEx.Regular)
        Public Shared Arial11B As New XFont("Arial", 11, XFontStyleEx.Bold)
        Public Shared Arial12R As New XFont("Arial", 12, XFontStyleEx.Regular)
        Public Shared Arial12B As New XFont("Arial", 12, XFontStyleEx.Bold)
        Public Shared Arial13R As New XFont("Arial", 13, XFontStyleEx.Regular)
        Public Shared Arial13B As New XFont("Arial", 13, XFontStyleEx.Bold)
        Public Shared Arial14R As New XFont("Arial", 14, XFontStyleEx.Regular)
        Public Shared Arial14B As New XFont("Arial", 14, XFontStyleEx.Bold)
        Public Shared Arial15R As New XFont("Arial", 15, XFontStyleEx.Regular)
        Public Shared Arial15B As New XFont("Arial", 15, XFontStyleEx.Bold)
        ''' <summary>
        ''' Sizes go up by one from 7 to 15 and then jump to 20. Any other size needs a new regular
        ''' and bold pair here.
        ''' </summary>
        Public Shared Arial20R As New XFont("Arial", 20, XFontStyleEx.Regular)
        Public Shared Arial20B As New XFont("Arial", 20, XFontStyleEx.Bold)

    End Class

End Module
