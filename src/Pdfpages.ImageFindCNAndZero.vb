' Formats text values and finds cover images for PDF pages drawn with PdfSharp. CN and Zero
' replace an empty text or the text "0" with a single space and return anything else unchanged.
' Each image lookup first builds an 800 by 800 white image as a fallback. It then returns the JPEG
' named by imageName from the Images\Cover folder under the startup path if that file exists.
' ImageFind chooses an English or Hindi subfolder from the radio buttons on GeneratePresentation,
' while ImageFind2 and ImageFind3 use no subfolder.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Fonts
Imports System.Drawing

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Imports System.IO

Partial Module Pdfpages

    ''' <summary>
    ''' Null and empty both give " ", but whitespace-only text is returned as it is. With no As
    ''' clause, the result is typed Object.
    ''' </summary>
    Function CN(ByVal value As String)
        If String.IsNullOrEmpty(value) Then
            Return " "
        Else
            Return value
        End If


    End Function
    Function Zero(ByVal value As String)

        ' Only the exact text "0" is blanked, so "0.0" or " 0" come back unchanged.
        If value = "0" Then
            Return " "
        Else
            Return value
        End If


    End Function
    Private Function ImageFind(ByVal imageName As String)


        ' English is used when neither button is checked. RadioButton2 is tested last, so Hindi
        ' wins if both are checked.
        Dim num As String = "English"
        If GeneratePresentation.RadioButton1.Checked = True Then
            num = "English"
        End If
        If GeneratePresentation.RadioButton2.Checked = True Then
            num = "Hindi"

        End If
        ' The white fallback is built on every call, even when the JPEG is then found.
        Dim bitm As New Bitmap(800, 800)
        Dim g As Graphics = Graphics.FromImage(bitm)
        g.Clear(Color.White)
        g.Dispose()
        Dim photo As XImage = ToXImage(bitm)
        bitm.Dispose()
        ' A missing folder and a missing file both lead to the blank image.
        If Directory.Exists(Application.StartupPath & "\Images\Cover\" & num & "\") Then

            If File.Exists(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg") Then

                Dim photo3 As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg")
                Return photo3
            Else
                Return photo

            End If

        Else
            Return photo
        End If


    End Function
    Private Function ImageFind2(ByVal imageName As String)
        ' Stays empty, so no language subfolder comes between Cover and the file name.
        Dim num As String = ""


        Dim bitm As New Bitmap(800, 800)
        Dim g As Graphics = Graphics.FromImage(bitm)
        g.Clear(Color.White)
        g.Dispose()
        Dim photo As XImage = ToXImage(bitm)
        bitm.Dispose()
        If Directory.Exists(Application.StartupPath & "\Images\Cover\" & num & "\") Then

            If File.Exists(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg") Then

                Dim photo3 As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg")
                Return photo3
            Else
                Return photo

            End If

        Else
            Return photo
        End If


    End Function
    Private Function ImageFind3(ByVal imageName As String)
        ' Empty as in ImageFind2, giving the same folder and lookup.
        Dim num As String = ""


        Dim bitm As New Bitmap(800, 800)
        Dim g As Graphics = Graphics.FromImage(bitm)
        g.Clear(Color.White)
        g.Dispose()
        Dim photo As XImage = ToXImage(bitm)
        bitm.Dispose()
        If Directory.Exists(Application.StartupPath & "\Images\Cover\" & num & "\") Then

            If File.Exists(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg") Then

                Dim photo3 As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\" & num & "\" & imageName & ".jpg")
                Return photo3
            Else
                Return photo

            End If

        Else
            Return photo
        End If


    End Function
End Module
