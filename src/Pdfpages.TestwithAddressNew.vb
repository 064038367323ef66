' Renders rows of a DataGridView into a new PDFsharp document as a landscape Letter table, with a
' fixed number of rows per page and the final page holding whatever rows remain. The page count
' comes from dividing the row count by the page size, and the same row counter carries from page
' to page so each page continues where the last stopped. Each page gets two horizontal rules and
' column headings; only the first page gets the title and subtitle, and only the final page gets a
' closing rule and footer line. The module-level pens, fonts and the shared Common.Adresss flag
' are read here, and the flag is reset before the document is returned unsaved to the caller.
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp
Partial Module Pdfpages
#Region "All New Varibales for Sapre"
    ''' <summary>
    ''' Up to the first 15 printed columns are drawn; any count above 15 is ignored. st1 maps each
    ''' printed column to a grid column index, space gives its x position in points, and headertext
    ''' and Footertext give its heading and footer, so each array needs at least Min(countColumn,
    ''' 15) entries. DG needs at least countrows rows. The ByRef arrays, Tops and totalrowsperpage
    ''' are only read, so the caller's values come back unchanged.
    ''' </summary>
    Function TestwithAddressNew(ByVal DG As DataGridView, ByVal countrows As Integer, ByVal countColumn As Integer, ByRef st1() As Integer, ByRef space() As Integer, ByRef Tops As Integer, ByRef totalrowsperpage As Integer, ByRef headertext() As String, ByVal tital As String, ByVal tital2 As String, ByRef Footertext() As String) As PdfDocument
        Dim documnetcount As Integer = 0
        Dim PdfDocTest As New PdfDocument()
        Dim nopages, reminder As Integer
        Dim page As PdfPage
        Dim gfx As XGraphics
        ' DivRem returns the full pages and puts the leftover rows in reminder, which the
        ' last-page branch also uses. Example: 45 rows at 20 per page gives 2 remainder 5, so 3
        ' pages. With 0 rows the page count is 0, the loop never runs and an empty document is
        ' returned; a totalrowsperpage of 0 makes the integer DivRem throw DivideByZeroException.
        nopages = Math.DivRem(countrows, totalrowsperpage, reminder)
        If reminder > 0 Then
            nopages = nopages + 1
        Else
            nopages = nopages
        End If
        ' Index in DG of the first row of the current page; it rises by totalrowsperpage after
        ' each page.
        Dim rowsint As Integer = 0
        Dim k As Integer
        For k = 1 To nopages
            ' Every page except the last is drawn here with exactly totalrowsperpage rows; the
            ' last page is drawn in the Else branch. Both branches share the same layout code, so
            ' a layout change has to be made in both.
            If k <= nopages - 1 Then
                page = PdfDocTest.AddPage
                ' Landscape Letter is 792 by 612 points. XGraphics puts the origin at the top left
                ' with y growing downward, which matters for every coordinate below.
                page.Size = PageSize.Letter
                page.Orientation = PageOrientation.Landscape
                page.Rotate = 0
                gfx = XGraphics.FromPdfPage(page)
                Dim ytops As Integer
                ' Tops is copied, so each page starts its header and rows at the same height while
                ' the caller's value stays as it was.
                ytops = Tops
                ' pen is a shared object from outside this function, so setting its width here
                ' also affects any later drawing that uses it.
                pen.Width = 2
                ' These two rules run from x 775 to x 20 and sit 30 and 10 points above the first
                ' row, framing the band where the headings are drawn at ytops - 25.
                gfx.DrawLine(pen, New XPoint(775, ytops - 30), New XPoint(20, ytops - 30))
                gfx.DrawLine(pen, New XPoint(775, ytops - 10), New XPoint(20, ytops - 10))
                ' The titles sit 60 and 47 points above the first row, so Tops has to be at least
                ' about 60 for them to stay on the page.
                If k = 1 Then
                    gfx.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, ytops - 60, 0, 0), XStringFormats.TopLeft)
                End If
                If k = 1 Then
                    gfx.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, ytops - 47, 0, 0), XStringFormats.TopLeft)
                End If

                ' Each heading is placed at the same space() x as its data and footer cells, which
                ' keeps the columns aligned. The chain of countColumn checks draws columns 1
                ' through countColumn and stops at 15.
                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial8, XBrushes.DarkBlue, New XRect(space(0), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial8, XBrushes.DarkBlue, New XRect(space(1), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial8, XBrushes.DarkBlue, New XRect(space(2), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial8, XBrushes.DarkBlue, New XRect(space(3), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial8, XBrushes.DarkBlue, New XRect(space(4), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial8, XBrushes.DarkBlue, New XRect(space(5), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial8, XBrushes.DarkBlue, New XRect(space(6), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial8, XBrushes.DarkBlue, New XRect(space(7), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial8, XBrushes.DarkBlue, New XRect(space(8), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial8, XBrushes.DarkBlue, New XRect(space(9), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial8, XBrushes.DarkBlue, New XRect(space(10), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial8, XBrushes.DarkBlue, New XRect(space(11), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial8, XBrushes.DarkBlue, New XRect(space(12), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial8, XBrushes.DarkBlue, New XRect(space(13), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial8, XBrushes.DarkBlue, New XRect(space(14), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                Dim startrows As Integer
                Dim endrows As Integer
                Dim p As Integer
                ' Full page range. Example with 20 rows per page: page 2 starts at rowsint 20 and
                ' ends at 39.
                startrows = rowsint
                endrows = rowsint + (totalrowsperpage - 1)
                For j = startrows To endrows
                    ' Parity is taken from the absolute row index j, not from the position on the
                    ' page, so when totalrowsperpage is odd the rule pattern continues across page
                    ' breaks without starting over.
                    p = j Mod 2
                    ' Rows are 20 points apart. A line at ytops + 33 therefore falls between the
                    ' next row (ytops + 20) and the one after it (ytops + 40), so drawing it only
                    ' for even j closes off each pair of rows. This happens only while the shared
                    ' Common.Adresss flag equals "Yes".
                    If Common.Adresss = "Yes" Then
                        If p = 0 Then
                            gfx.DrawLine(pen1, New XPoint(775, ytops + 33), New XPoint(20, ytops + 33))
                        End If
                    Else
                    End If
                    If countColumn >= 1 Then
                        ' st1(0) selects the grid column shown in printed column 0. Mid keeps the
                        ' first 45 characters of the cell value, so longer text is clipped, though
                        ' it can still run into the next column if space() values are close
                        ' together.
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(0)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(0), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(1)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(1), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(2)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(2), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(3)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(3), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(4)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(4), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(5)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(5), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(6)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(6), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(7)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(7), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(8)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(8), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(9)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(9), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(10)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(10), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(11)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(11), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(12)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(12), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(13)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(13), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(14)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(14), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' Each row takes 20 points. Tops + 20 * totalrowsperpage has to stay above the
                    ' page number at y 585; for example, Tops 100 with 20 rows puts the last row
                    ' at 480.
                    ytops = ytops + 20
                Next
                If k = nopages Then
                    gfx.DrawLine(pen, New XPoint(775, ytops - 5), New XPoint(20, ytops - 5))
                    If countColumn >= 1 Then
                        gfx.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                ' The page number is drawn as "-: k :-" at a fixed spot near the bottom centre of
                ' the landscape page, whatever the row count.
                gfx.DrawString("-: " & k & " :-", Arial9, XBrushes.Black, New XRect(390, 585, 0, 0), XStringFormats.TopLeft)
                ' Moves the start index past the rows just drawn so the next page continues from
                ' there.
                rowsint = rowsint + totalrowsperpage
            Else
                ' Reached only when k equals nopages, so this is always the final page. When there
                ' is a single page it is also the first page, which is why the titles are still
                ' guarded by k = 1.
                page = PdfDocTest.AddPage
                page.Size = PageSize.Letter
                page.Orientation = PageOrientation.Landscape
                page.Rotate = 0
                gfx = XGraphics.FromPdfPage(page)
                Dim ytops As Integer
                ytops = Tops
                pen.Width = 2
                ' pen1 is shared from outside the function, and its width is set in this branch
                ' only. Because this branch runs last, pages drawn before it use whatever width
                ' pen1 already had.
                pen1.Width = 1
                gfx.DrawLine(pen, New XPoint(775, ytops - 30), New XPoint(20, ytops - 30))
                gfx.DrawLine(pen, New XPoint(775, ytops - 10), New XPoint(20, ytops - 10))
                ' In this branch the title is drawn only when the whole document fits on one page.
                If k = 1 Then
                    gfx.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, ytops - 60, 0, 0), XStringFormats.TopLeft)
                End If
                If k = 1 Then
                    gfx.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, ytops - 47, 0, 0), XStringFormats.TopLeft)
                End If

                ' Same headings as on full pages, at the same x positions and height.
                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial8, XBrushes.DarkBlue, New XRect(space(0), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial8, XBrushes.DarkBlue, New XRect(space(1), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial8, XBrushes.DarkBlue, New XRect(space(2), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial8, XBrushes.DarkBlue, New XRect(space(3), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial8, XBrushes.DarkBlue, New XRect(space(4), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial8, XBrushes.DarkBlue, New XRect(space(5), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial8, XBrushes.DarkBlue, New XRect(space(6), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial8, XBrushes.DarkBlue, New XRect(space(7), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial8, XBrushes.DarkBlue, New XRect(space(8), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial8, XBrushes.DarkBlue, New XRect(space(9), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial8, XBrushes.DarkBlue, New XRect(space(10), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial8, XBrushes.DarkBlue, New XRect(space(11), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial8, XBrushes.DarkBlue, New XRect(space(12), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial8, XBrushes.DarkBlue, New XRect(space(13), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial8, XBrushes.DarkBlue, New XRect(space(14), ytops - 25, 0, 0), XStringFormats.TopLeft)
                End If
                Dim startrows As Integer
                Dim endrows As Integer
                Dim p As Integer
                ' When there is a remainder, the last page shows only the leftover rows. Example:
                ' 45 rows at 20 per page puts this page at rowsint 40 with reminder 5, so rows 40
                ' to 44 are drawn, ending exactly on the last index. With no remainder, the page
                ' is full.
                startrows = rowsint
                If reminder > 0 Then
                    endrows = rowsint + (reminder - 1)
                Else
                    endrows = rowsint + (totalrowsperpage - 1)
                End If
                For j = startrows To endrows
                    p = j Mod 2
                    ' Same paired-row rule as on full pages, still keyed to the absolute row index
                    ' and the shared flag.
                    If Common.Adresss = "Yes" Then
                        If p = 0 Then
                            gfx.DrawLine(pen1, New XPoint(775, ytops + 33), New XPoint(20, ytops + 33))
                        End If
                    Else
                    End If
                    If countColumn >= 1 Then
                        ' Same 45-character clipping and st1 column mapping as on full pages.
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(0)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(0), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(1)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(1), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(2)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(2), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(3)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(3), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(4)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(4), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(5)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(5), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(6)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(6), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(7)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(7), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(8)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(8), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(9)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(9), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(10)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(10), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(11)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(11), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(12)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(12), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(13)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(13), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Mid(DG.Rows(j).Cells(st1(14)).Value, 1, 45), Arial8, XBrushes.Black, New XRect(space(14), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' After the loop ends, ytops points 20 points below the last row's top, and
                    ' the footer uses that position.
                    ytops = ytops + 20
                Next
                ' Always true in this branch, so the footer and closing rule appear exactly once,
                ' on the final page.
                If k = nopages Then
                    ' ytops - 5 places the closing rule 15 points below the top of the last data
                    ' row, between that row and the footer text drawn at ytops.
                    gfx.DrawLine(pen, New XPoint(775, ytops - 5), New XPoint(20, ytops - 5))
                    If countColumn >= 1 Then
                        ' Footer cells use Arial9, while data rows use Arial8, and sit at the same
                        ' space() x positions as the headings and data.
                        gfx.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), ytops, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                ' Same page number format and position as on full pages.
                gfx.DrawString("-: " & k & " :-", Arial9, XBrushes.Black, New XRect(390, 585, 0, 0), XStringFormats.TopLeft)
                rowsint = rowsint + totalrowsperpage
            End If
        Next
        ' Resets the shared flag once the whole document is built. The next call draws no
        ' paired-row rules unless the caller sets Common.Adresss to "Yes" again first.
        Common.Adresss = "No"
        ' The document is returned in memory; saving or showing it is left to the caller.
        Return PdfDocTest
    End Function
#End Region
End Module
