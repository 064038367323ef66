' Two shared helpers for the PDF report pages. ImageFind loads a cover JPEG from a language folder
' chosen by the GeneratePresentation form's radio buttons, and falls back to a blank white image.
' IC strips spaces from a number and inserts commas: the last three digits form one group and the
' digits before them form groups of two.
Partial Module NewPDFReport
    Partial Class ReportPages
        Private Shared Function ImageFind(ByVal a As String)
            Dim lang As String = "English"
            ' English is the default when neither button is checked. If RadioButton2 is checked,
            ' Hindi wins because it is tested last.
            If My.Forms.GeneratePresentation.RadioButton1.Checked = True Then
                lang = "English"
            End If
            If My.Forms.GeneratePresentation.RadioButton2.Checked = True Then
                lang = "Hindi"
            End If
            ' The white 800x800 fallback is built and converted before any file check. The bitmap
            ' is released once ToXImage has run on it.
            Dim bmp As New Bitmap(800, 800)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.Dispose()
            Dim objXImage As PdfSharp.Drawing.XImage = ToXImage(bmp)
            bmp.Dispose()
            ' The lookup path is StartupPath\Images\Cover\<lang>\<a>.jpg. A missing folder or a
            ' missing file both return the blank image.
            If IO.Directory.Exists(Application.StartupPath & "\Images\Cover\" & lang & "\") Then
                If IO.File.Exists(Application.StartupPath & "\Images\Cover\" & lang & "\" & a & ".jpg") Then
                    Dim object2 As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromFile(Application.StartupPath & "\Images\Cover\" & lang & "\" & a & ".jpg")
                    Return object2
                Else
                    Return objXImage
                End If
            Else
                Return objXImage
            End If
        End Function

        Private Shared Function IC(ByVal a As String)
            Dim code As String = ""
            ' Empty input skips everything and returns "". All-space input becomes "" after
            ' stripping, fails IsNumeric, and also returns "".
            If a.Length > 0 Then
                a = Replace(a, " ", "")
                If IsNumeric(a) Then
                    If a.Length = 0 Then
                        code = a
                    End If
                    If a.Length = 1 Then
                        code = a
                    End If
                    If a.Length = 2 Then
                        code = a
                    End If
                    If a.Length = 3 Then
                        code = a
                    End If
                    ' Each branch handles one length of numeric text. For example, "1234567" (7)
                    ' gives "12,34,567" and "1234567890" (10) gives "1,23,45,67,890". Numeric text
                    ' longer than 12 characters matches no branch and returns "".
                    If a.Length = 4 Then
                        code = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
                    End If
                    If a.Length = 5 Then
                        code = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
                    End If
                    If a.Length = 6 Then
                        code = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
                    End If
                    If a.Length = 7 Then
                        code = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
                    End If
                    If a.Length = 8 Then
                        code = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
                    End If
                    If a.Length = 9 Then
                        code = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
                    End If
                    If a.Length = 10 Then
                        code = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
                    End If
                    If a.Length = 11 Then
                        code = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
                    End If
                    If a.Length = 12 Then
                        code = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
                    End If
                Else
                    ' Non-numeric text comes back unchanged except that its spaces are removed.
                    code = a
                End If
            End If
            Return code
        End Function
    End Class
End Module
