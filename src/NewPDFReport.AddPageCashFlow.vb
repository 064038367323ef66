' Appends the rows of a DataGridView to a PdfSharp document as a paged cash-flow table, with
' thirty rows on each A4 page. The letters in ListStg pick which columns appear. Each letter has a
' fixed slot (Y0 A1 C2 R3 I4 P5 T6 N7 S8 L9 M10 Z11), and that slot indexes both ColPT, the x
' position, and DVColumn, the grid column to read. Every page repeats the same header, built from
' the agency details for Acode and the client name and age, then the column headings, its own
' slice of rows and a disclaimer footer. Pages before the last end with a continuation note.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module NewPDFReport

    Partial Class ReportPages
        ''' <summary>
        ''' The pages are added to the document passed in. Nothing is returned. With zero grid rows,
        ''' no page is added.
        ''' </summary>
        Public Shared Sub AddPageCashFlow(ByVal Cname As String, ByVal CAge As String, ByVal Acode As String, ByVal ListStg As String,
                                          ByVal DVColumn() As Integer, ByVal DGV As DataGridView, ByRef document As PdfSharp.Pdf.PdfDocument)


            ' Holds x offsets in points, indexed by the letter slot, not by the letter's position
            ' in ListStg.
            Dim ColPT() As Integer

            ' The header reads entries 0 to 6 of this array, so GetAgency must return at least
            ' seven strings.
            Dim agy() As String = Common.GetAgency(Acode)

            ' A value such as "0 Mob. ..." loses its first two characters and is printed as "Mob.
            ' ...".
            If Mid(agy(5), 1, 6) = "0 Mob." Then
                agy(5) = agy(5).Remove(0, 2)
            End If

            ' PTHK is reused on every page. Its width is set to 1.5 for the header rules and
            ' lowered to 1.0 for the footer, so it is reset at the top of each page.
            Dim PTHK As PdfSharp.Drawing.XPen = New XPen(XColor.FromArgb(0, 0, 0))
            Dim PTLine As PdfSharp.Drawing.XPen = New XPen(XColor.FromArgb(0, 0, 0))

            ' ColPT is assigned only when ListStg equals one of these five strings exactly, and
            ' the drawing code below indexes it. Any other ListStg therefore leaves the layout
            ' undefined.
            If ListStg = "YACRIPTNSLM" Then
                ColPT = New Integer(10) {15, 45, 75, 122, 185, 248, 300, 350, 405, 470, 515}
            End If

            If ListStg = "YACRIPTNSLMZ" Then
                ColPT = New Integer(11) {15, 43, 70, 107, 165, 223, 270, 315, 365, 412, 465, 520}
            End If

            If ListStg = "YARIPTNSLM" Then
                ' A 0 sits in the slot of a letter the layout lacks (here C). It is never read,
                ' because each use of a slot is gated on that letter being present.
                ColPT = New Integer(10) {15, 45, 0, 75, 139, 203, 267, 331, 395, 459, 523}
            End If

            If ListStg = "YARIPTNSLMZ" Then
                ColPT = New Integer(11) {15, 42, 0, 70, 120, 175, 239, 295, 340, 410, 467, 520}
            End If

            If ListStg = "YARIPTNLM" Then
                ' Slots 8 (S) and 11 (Z) are 0 because this layout has neither letter.
                ColPT = New Integer(11) {15, 60, 0, 90, 150, 225, 290, 360, 0, 452, 520, 0}
            End If

            ' Lines(N) holds the row count of page N as text. Its 101 entries allow NoPgs up to
            ' 100, which means fewer than 3030 grid rows.
            Dim Lines(100) As String
            ' NoPgs counts the full 30-row pages and p2 counts the rows left over. NoPgs2 is not
            ' used below.
            Dim NoPgs As Integer = Math.Floor(DGV.RowCount / 30)
            Dim NoPgs2 As Integer = Math.Ceiling(DGV.RowCount / 30)
            Dim p2 As Integer = DGV.RowCount Mod 30
            Dim N, N2, i As Integer
            Dim tsrt, MTP As Integer
            Dim j As Integer

            N2 = 0

            ' N2 is the zero-based index of the last page. With 65 rows: NoPgs=2 and p2=5, so
            ' N2=2, giving three pages of 30, 30 and 5 rows. With 60 rows: p2=0, so N2=1 and two
            ' full pages are printed. With 0 rows, N2=-1 and the page loop never runs.
            If p2 = 0 Then
                N2 = NoPgs - 1
            Else
                N2 = NoPgs
            End If

            ' Every page starts at 30 rows. Then slot NoPgs gets the remainder, which is only
            ' printed when it is nonzero.
            For N = 0 To NoPgs
                Lines(N) = "30"
            Next

            Lines(NoPgs) = p2.ToString

            Dim page As PdfPage

            For N = 0 To N2
                tsrt = N * 30

                ' Lines(N) is a string that converts to a number here, so MTP is the exclusive end
                ' row. For page 2 of 65 rows, tsrt=60 and MTP=65, so rows 60 to 64 are drawn.
                MTP = N * 30 + Lines(N)


                page = document.AddPage()
                page.Size = PageSize.A4
                ' i is the y position of the current data row. It starts just below the heading
                ' rule at 183.
                i = 188
                Dim gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                gfx.DrawImage(ToXImage(My.Forms.images.picNewHeader.Image), 8, 18, 580, 117)
                ' Width 1.5 restores the thick header pen, because the previous page left it at
                ' 1.0 for its footer.
                PTHK.Width = 1.5
                PTLine.Width = 1.0
                ' The agency lines go down the left edge at y 24 to 113, over the header image.
                ' The client block goes on the right.
                gfx.DrawString(agy(0), Arial11B, XBrushes.Black, New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(1), Arial11R, XBrushes.DarkBlue, New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(2), Arial8R, XBrushes.Black, New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(3), Arial8R, XBrushes.Black, New XRect(14, 77, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(4), Arial8R, XBrushes.Black, New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(5), Arial8R, XBrushes.Black, New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(agy(6), Arial8R, XBrushes.Black, New XRect(14, 113, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString("This Presentation Specially ", Arial10R, XBrushes.Black, New XRect(397, 24, 0, 0), XStringFormats.TopLeft)

                gfx.DrawString("Prepared For", Arial10R, XBrushes.Black, New XRect(425, 41, 0, 0), XStringFormats.TopLeft)

                gfx.DrawString(Cname, Arial10B, XBrushes.Black, New XRect(397, 60, 0, 0), XStringFormats.TopLeft)

                gfx.DrawString("Age " & CAge, Arial10R, XBrushes.Black, New XRect(402, 75, 0, 0), XStringFormats.TopLeft)

                ' Each heading has up to three lines at y 150, 160 and 170. It is drawn only if
                ' its letter appears anywhere in ListStg, at that letter's slot in ColPT.
                If ListStg.IndexOf("Y") >= 0 Then
                    gfx.DrawString("Year", Arial8B, XBrushes.Black, New XRect(ColPT(0), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(0), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(0), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("A") >= 0 Then
                    gfx.DrawString("Age", Arial8B, XBrushes.Black, New XRect(ColPT(1), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(1), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(1), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("C") >= 0 Then
                    gfx.DrawString("Child", Arial8B, XBrushes.Black, New XRect(ColPT(2), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Age", Arial8B, XBrushes.Black, New XRect(ColPT(2), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(2), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("R") >= 0 Then

                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(3), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(3), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Normal", Arial8B, XBrushes.Black, New XRect(ColPT(3), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("I") >= 0 Then

                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(4), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(4), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Accidental", Arial8B, XBrushes.Black, New XRect(ColPT(4), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("P") >= 0 Then

                    gfx.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(ColPT(5), 150, 0, 0), XStringFormats.TopLeft)

                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(5), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(5), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("T") >= 0 Then

                    gfx.DrawString("Tax", Arial8B, XBrushes.Black, New XRect(ColPT(6), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Saved", Arial8B, XBrushes.Black, New XRect(ColPT(6), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(6), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("N") >= 0 Then

                    gfx.DrawString("Net ", Arial8B, XBrushes.Black, New XRect(ColPT(7), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(ColPT(7), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(7), 170, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("S") >= 0 Then

                    gfx.DrawString("Surrender", Arial8B, XBrushes.Black, New XRect(ColPT(8), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Value", Arial8B, XBrushes.Black, New XRect(ColPT(8), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(8), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("L") >= 0 Then

                    gfx.DrawString("Loan", Arial8B, XBrushes.Black, New XRect(ColPT(9), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Value", Arial8B, XBrushes.Black, New XRect(ColPT(9), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(9), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("M") >= 0 Then

                    gfx.DrawString("Maturity", Arial8B, XBrushes.Black, New XRect(ColPT(10), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Value", Arial8B, XBrushes.Black, New XRect(ColPT(10), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(10), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("Z") >= 0 Then

                    gfx.DrawString("Net Amount", Arial8B, XBrushes.Black, New XRect(ColPT(11), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Recived", Arial8B, XBrushes.Black, New XRect(ColPT(11), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(ColPT(11), 170, 0, 0), XStringFormats.TopLeft)
                End If

                gfx.DrawString("Risk Cover", Arial8B, XBrushes.Black, New XRect(ColPT(3) + 30, 150, 0, 0), XStringFormats.TopLeft)

                gfx.DrawLine(PTLine, New PdfSharp.Drawing.XPoint(ColPT(3) + 107, 165), New PdfSharp.Drawing.XPoint(ColPT(3) - 4, 165))

                ' Two thick rules frame the heading band, at y 147 and y 183.
                gfx.DrawLine(PTHK, New PdfSharp.Drawing.XPoint(580, 147), New PdfSharp.Drawing.XPoint(15, 147))
                gfx.DrawLine(PTHK, New PdfSharp.Drawing.XPoint(580, 183), New PdfSharp.Drawing.XPoint(15, 183))


                ' g walks the absolute grid rows for this page, and j is used as the row index
                ' into DGV.
                For g = tsrt To (MTP - 1)
                    j = g

                    ' Y, A and C values are drawn as they are read from the grid, unlike the later
                    ' columns.
                    If ListStg.IndexOf("Y") >= 0 Then gfx.DrawString(DGV(DVColumn(0), j).Value, Arial8R,
                                            XBrushes.Black, New XRect(ColPT(0), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("A") >= 0 Then gfx.DrawString(DGV(DVColumn(1), j).Value, Arial8R,
                                            XBrushes.Black, New XRect(ColPT(1), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("C") >= 0 Then gfx.DrawString(DGV(DVColumn(2), j).Value, Arial8R,
                                           XBrushes.Black, New XRect(ColPT(2), i, 0, 0), XStringFormats.TopLeft)
                    ' From the R column on, cell values pass through IC before drawing.
                    If ListStg.IndexOf("R") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(3), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(3), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("I") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(4), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(4), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("P") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(5), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(5), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("T") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(6), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(6), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("N") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(7), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(7), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("S") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(8), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(8), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("L") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(9), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(9), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("M") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(10), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(10), i, 0, 0), XStringFormats.TopLeft)
                    If ListStg.IndexOf("Z") >= 0 Then gfx.DrawString(IC(DGV(DVColumn(11), j).Value), Arial8R,
                                            XBrushes.Black, New XRect(ColPT(11), i, 0, 0), XStringFormats.TopLeft)


                    ' The row pitch is 20 points. A full page of 30 rows moves i from 188 to 788,
                    ' which leaves the closing rule above the footer at 808.
                    i = i + 20
                Next

                ' On the last page the final row, drawn at i-20, is boxed by rules at i-22 and
                ' i-6. Earlier pages get a closing rule and the continuation note instead.
                If N = N2 Then
                    gfx.DrawLine(PTLine, New PdfSharp.Drawing.XPoint(580, i - 22), New PdfSharp.Drawing.XPoint(15, i - 22))
                    gfx.DrawLine(PTLine, New PdfSharp.Drawing.XPoint(580, i - 6), New PdfSharp.Drawing.XPoint(15, i - 6))
                Else
                    gfx.DrawLine(PTLine, New PdfSharp.Drawing.XPoint(580, i - 6), New PdfSharp.Drawing.XPoint(15, i - 6))
                    gfx.DrawString(" To Be Continued...", Arial7R, XBrushes.Black, New XRect(460, i - 2, 0, 0), XStringFormats.TopLeft)
                End If

                PTHK.Width = 1.0
                gfx.DrawLine(PTHK, New PdfSharp.Drawing.XPoint(580, 808), New PdfSharp.Drawing.XPoint(15, 808))
                ' The disclaimer is split over two lines at y 813 and 820. The second line is
                ' padded with spaces so that it lines up under the text after the label.
                gfx.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R,
                               XBrushes.Black, New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R,
                               XBrushes.Black, New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
                ' Each page's graphics object is released before the loop adds the next page.
                gfx.Dispose()

            Next


        End Sub
    End Class
End Module
