' Builds a multi-page PDF table from a list of string-array rows with PDFsharp, one Letter
' landscape page for each block of rows. The function first works out the page count from
' countrows and totalrowsperpage. On every page it then draws a double-ruled column header, that
' page's slice of rows and a page number; the title lines appear only on page one and the footer
' row only after the final row. Column placement comes from parallel arrays: space gives each
' column's x position, st1 picks which field of a row fills that column, and headertext and
' Footertext give the labels. Shared module state is read and written: the pens and fonts, and the
' Common.Adresss flag, which turns on alternating separator lines and is reset to "No" before
' returning.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module Pdfpages
    ''' <summary>
    ''' Returns a new PdfDocument built from the arguments. It expects PDFArray to hold at least
    ''' countrows rows, each as long as row 0, and totalrowsperpage to be nonzero. It also expects
    ''' st1, space, headertext and Footertext to hold at least countColumn entries; at most 15 are
    ''' used. Several arguments are ByRef, but the function only reads them. SpaceBetweenToRows is
    ''' the vertical step between rows in points, and the value 34 also turns on a second text line
    ''' for each row.
    ''' </summary>
    Public Function TestwithAddressNew2016(ByVal SpaceBetweenToRows As Integer, ByVal PDFArray As _
List(Of String()), ByVal countrows As Integer, ByVal countColumn As Integer, ByRef st1() As _
Integer, ByRef space() As Integer, ByRef Tops As Integer, ByRef totalrowsperpage As _
Integer, ByRef headertext() As String, ByVal tital As String, ByVal tital2 As String, ByRef _
Footertext() As String) As PdfDocument
        Dim endingrows As Integer = 0
        ' Index of the last field in row 0; that field is printed as an extra line beneath each
        ' row when SpaceBetweenToRows is 34, so every row is assumed to be as long as the first.
        ' Reading PDFArray(0) here means an empty list raises an exception even when countrows is
        ' 0.
        Dim rows As Integer = PDFArray(0).Length - 1
        ' The document starts empty and gains one page per loop pass below.
        Dim document As PdfDocument = New PdfDocument
        Dim remainder As Integer
        Dim xx As Integer
        ' Ceiling division: DivRem returns the whole pages and leaves the leftover row count in
        ' remainder, which the last page later uses as its row count. Example: 45 rows at 20 per
        ' page gives 2 remainder 5, so maxPage becomes 3. A totalrowsperpage of 0 throws
        ' DivideByZeroException, and a countrows of 0 yields no pages at all.
        Dim maxPage As Integer = Math.DivRem(countrows, totalrowsperpage, remainder)
        ' An extra partial page is added only when rows are left over; with 40 rows at 20 per page
        ' the remainder is 0 and maxPage stays 2.
        If remainder > 0 Then
            maxPage = maxPage + 1
        Else
            maxPage = maxPage
        End If
        ' xx is the index in PDFArray of the first row of the current page; it advances by
        ' totalrowsperpage after each page.
        xx = 0
        ' One pass per page; i is 1-based and is also the number printed at the foot of the page.
        For i = 1 To maxPage
            ' Every page but the last takes this branch and prints exactly totalrowsperpage rows;
            ' the last page goes to the Else branch so it can print only the leftover rows and the
            ' footer.
            If i <= maxPage - 1 Then
                Dim gfx As XGraphics
                Dim page As PdfPage
                ' AddPage appends the page to the document and returns it, and its size and
                ' orientation are set before any drawing starts.
                page = document.AddPage
                ' Letter in landscape is 792 points wide and 612 high; the fixed x values 20 to
                ' 775 for the rules and the y of 590 for the page number depend on this size.
                page.Size = PdfSharp.PageSize.Letter
                page.Orientation = PdfSharp.PageOrientation.Landscape
                page.Rotate = 0
                ' XGraphics uses a top-left origin with y growing downward, so adding to rowTop
                ' moves further down the page.
                gfx = XGraphics.FromPdfPage(page)
                Dim i5 As Integer
                ' rowTop is the y of the current row and restarts at Tops on every page; the
                ' header is drawn above it at fixed negative offsets.
                Dim rowTop As Integer = Tops
                '::: For header
                pen.Width = 2
                ' Two thick rules 20 points apart bracket the header band: with Tops = 100 they
                ' sit at y 70 and 90, and the labels drawn at y 75 fall between them. Setting
                ' pen.Width changes the shared pen for any later drawing too.
                gfx.DrawLine(pen, New XPoint(775, rowTop - 30), New XPoint(20, rowTop - 30))
                gfx.DrawLine(pen, New XPoint(775, rowTop - 10), New XPoint(20, rowTop - 10))
                ' Title and subtitle appear only on the first page, at y Tops-60 and Tops-47 above
                ' the header band; later pages start straight at the header.
                If i = 1 Then
                    gfx.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, rowTop - 60, 0, 0), _
            XStringFormats.TopLeft)
                End If
                If i = 1 Then
                    gfx.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, rowTop - 47, 0, 0), _
            XStringFormats.TopLeft)
                End If
                ' Each header label is drawn only if countColumn reaches its slot, so countColumn
                ' decides how many of the 15 slots are used; label k goes at x = space(k), the
                ' same x its data column uses below.
                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial7, XBrushes.DarkBlue, New XRect(space(0), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial7, XBrushes.DarkBlue, New XRect(space(1), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial7, XBrushes.DarkBlue, New XRect(space(2), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial7, XBrushes.DarkBlue, New XRect(space(3), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial7, XBrushes.DarkBlue, New XRect(space(4), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial7, XBrushes.DarkBlue, New XRect(space(5), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial7, XBrushes.DarkBlue, New XRect(space(6), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial7, XBrushes.DarkBlue, New XRect(space(7), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial7, XBrushes.DarkBlue, New XRect(space(8), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial7, XBrushes.DarkBlue, New XRect(space(9), rowTop - _
              25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial7, XBrushes.DarkBlue, New XRect(space(10), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial7, XBrushes.DarkBlue, New XRect(space(11), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial7, XBrushes.DarkBlue, New XRect(space(12), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial7, XBrushes.DarkBlue, New XRect(space(13), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial7, XBrushes.DarkBlue, New XRect(space(14), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                'For header ends
                Dim topxx As Integer = xx + (totalrowsperpage - 1)
                ' The page's rows run from xx to xx + totalrowsperpage - 1 inclusive; with 20 per
                ' page, page 2 covers indexes 20 to 39.
                For i5 = xx To topxx ' 34 is global, 17 is for starting line :: less then 0.5 inch
                    ' Parity of the row's index in the whole list, not its position on the page,
                    ' so when totalrowsperpage is odd the pattern of lines shifts from one page to
                    ' the next.
                    Dim remainder2 As Integer = i5 Mod 2
                    ' With the flag set to "Yes", a thin rule is drawn 33 points below each
                    ' even-indexed row, so a line falls after every second row; with a 34-point
                    ' step it lands one point above the next row's top. The flag is cleared at the
                    ' end of the function, so each call needs it set again.
                    If Common.Adresss = "Yes" Then
                        If remainder2 = 0 Then
                            gfx.DrawLine(pen1, New XPoint(775, rowTop + 33), New XPoint(20, rowTop + 33))
                        End If
                    Else
                    End If
                    If countColumn >= 1 Then
                        ' st1(k) picks which field of the row fills column k, so columns can be
                        ' reordered or fields skipped; Mid keeps at most the first 45 characters,
                        ' limiting how far a long value runs. Example: st1(0) = 3 prints field 3
                        ' of the row at x = space(0).
                        gfx.DrawString(Mid(PDFArray(i5)(st1(0)), 1, 45), Arial7, XBrushes.Black, New XRect(space(0), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(1)), 1, 45), Arial7, XBrushes.Black, New XRect(space(1), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(2)), 1, 45), Arial7, XBrushes.Black, New XRect(space(2), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(3)), 1, 45), Arial7, XBrushes.Black, New XRect(space(3), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(4)), 1, 45), Arial7, XBrushes.Black, New XRect(space(4), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(5)), 1, 45), Arial7, XBrushes.Black, New XRect(space(5), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(6)), 1, 45), Arial7, XBrushes.Black, New XRect(space(6), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(7)), 1, 45), Arial7, XBrushes.Black, New XRect(space(7), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(8)), 1, 45), Arial7, XBrushes.Black, New XRect(space(8), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(9)), 1, 45), Arial7, XBrushes.Black, New XRect(space(9), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(10)), 1, 45), Arial7, XBrushes.Black, New XRect(space(10), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(11)), 1, 45), Arial7, XBrushes.Black, New XRect(space(11), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(12)), 1, 45), Arial7, XBrushes.Black, New XRect(space(12), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(13)), 1, 45), Arial7, XBrushes.Black, New XRect(space(13), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(14)), 1, 45), Arial7, XBrushes.Black, New XRect(space(14), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' A row step of exactly 34 gives a two-line layout: the row's last field
                    ' (index rows) is printed 17 points lower at the third column's x, space(2).
                    ' Any other step prints single-line rows and never shows that field.
                    If SpaceBetweenToRows = 34 Then
                        gfx.DrawString(PDFArray(i5)(rows), Arial7, XBrushes.Black, New XRect(space(2), rowTop + 17, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' Moves down by the row step; after the loop rowTop holds the y where the next
                    ' row would have started.
                    rowTop = rowTop + SpaceBetweenToRows
                Next
                If i = maxPage Then
                    gfx.DrawLine(pen, New XPoint(775, rowTop - 5), New XPoint(20, rowTop - 5))
                    If countColumn >= 1 Then
                        gfx.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), rowTop, 0, 0 _
                   ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), rowTop, 0, 0 _
                      ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                ' Page number drawn as "-: n :-" at the fixed point (390, 590), near the
                ' horizontal middle and bottom edge of the landscape page.
                gfx.DrawString("-: " & i & " :-", Arial9, XBrushes.Black, New XRect(390, 590, 0, 0), XStringFormats.TopLeft)
                ' Advances to the first row of the next page.
                xx = xx + totalrowsperpage
            Else
                ' Last-page branch: the header and rows are drawn the same way, but the row count
                ' comes from the remainder and the footer follows the rows. When maxPage is 1 this
                ' branch also draws the title lines, since i is 1.
                Dim gfx As XGraphics
                Dim page As PdfPage
                page = document.AddPage
                page.Size = PdfSharp.PageSize.Letter
                page.Orientation = PdfSharp.PageOrientation.Landscape
                page.Rotate = 0
                gfx = XGraphics.FromPdfPage(page)
                Dim i5 As Integer
                Dim rowTop As Integer = Tops
                pen.Width = 2
                ' The separator pen's width is set to 1 here, before the row loop draws with it.
                pen1.Width = 1
                gfx.DrawLine(pen, New XPoint(775, rowTop - 30), New XPoint(20, rowTop - 30))
                gfx.DrawLine(pen, New XPoint(775, rowTop - 10), New XPoint(20, rowTop - 10))
                If i = 1 Then
                    gfx.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, rowTop - 60, 0, 0), _
                XStringFormats.TopLeft)
                End If
                If i = 1 Then
                    gfx.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, rowTop - 47, 0, 0), _
                XStringFormats.TopLeft)
                End If

                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial7, XBrushes.DarkBlue, New XRect(space(0), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial7, XBrushes.DarkBlue, New XRect(space(1), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial7, XBrushes.DarkBlue, New XRect(space(2), rowTop - _
                    25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial7, XBrushes.DarkBlue, New XRect(space(3), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial7, XBrushes.DarkBlue, New XRect(space(4), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial7, XBrushes.DarkBlue, New XRect(space(5), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial7, XBrushes.DarkBlue, New XRect(space(6), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial7, XBrushes.DarkBlue, New XRect(space(7), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial7, XBrushes.DarkBlue, New XRect(space(8), rowTop - _
                   25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial7, XBrushes.DarkBlue, New XRect(space(9), rowTop - _
              25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial7, XBrushes.DarkBlue, New XRect(space(10), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial7, XBrushes.DarkBlue, New XRect(space(11), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial7, XBrushes.DarkBlue, New XRect(space(12), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial7, XBrushes.DarkBlue, New XRect(space(13), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial7, XBrushes.DarkBlue, New XRect(space(14), rowTop - _
                25, 0, 0), XStringFormats.TopLeft)
                End If
                'For header ends
                Dim lastRows As Integer = remainder
                ' A remainder of 0 means the rows divide evenly, so the last page is a full page;
                ' without this it would print no rows. Example: 40 rows at 20 per page gives
                ' lastRows 20 and indexes 20 to 39.
                If lastRows = 0 Then
                    lastRows = totalrowsperpage
                End If
                ' With 45 rows at 20 per page, xx is 40 on page 3 and lastRows is 5, so rows 40 to
                ' 44 are printed and the loop never reads past the last row.
                Dim topxx As Integer = xx + lastRows - 1
                For i5 = xx To topxx ' 34 is global, 17 is for starting line :: less then 0.5 inch
                    Dim remainder2 As Integer = i5 Mod 2
                    If Common.Adresss = "Yes" Then
                        If remainder2 = 0 Then
                            gfx.DrawLine(pen1, New XPoint(775, rowTop + 33), New XPoint(20, rowTop + 33))
                        End If
                    Else
                    End If

                    ' Same st1 and space mapping as the earlier pages, so the columns line up
                    ' across every page of the document.
                    If countColumn >= 1 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(0)), 1, 45), Arial7, XBrushes.Black, New XRect(space(0), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(1)), 1, 45), Arial7, XBrushes.Black, New XRect(space(1), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(2)), 1, 45), Arial7, XBrushes.Black, New XRect(space(2), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(3)), 1, 45), Arial7, XBrushes.Black, New XRect(space(3), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(4)), 1, 45), Arial7, XBrushes.Black, New XRect(space(4), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(5)), 1, 45), Arial7, XBrushes.Black, New XRect(space(5), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(6)), 1, 45), Arial7, XBrushes.Black, New XRect(space(6), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(7)), 1, 45), Arial7, XBrushes.Black, New XRect(space(7), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(8)), 1, 45), Arial7, XBrushes.Black, New XRect(space(8), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(9)), 1, 45), Arial7, XBrushes.Black, New XRect(space(9), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(10)), 1, 45), Arial7, XBrushes.Black, New XRect(space(10), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(11)), 1, 45), Arial7, XBrushes.Black, New XRect(space(11), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(12)), 1, 45), Arial7, XBrushes.Black, New XRect(space(12), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(13)), 1, 45), Arial7, XBrushes.Black, New XRect(space(13), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Mid(PDFArray(i5)(st1(14)), 1, 45), Arial7, XBrushes.Black, New XRect(space(14), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If SpaceBetweenToRows = 34 Then
                        gfx.DrawString(PDFArray(i5)(rows), Arial7, XBrushes.Black, New XRect(space(2), rowTop + 17, 0, 0), XStringFormats.TopLeft)
                    End If
                    rowTop = rowTop + SpaceBetweenToRows
                Next
                ' In this branch i always equals maxPage, so the footer is always drawn on the
                ' final page.
                If i = maxPage Then
                    ' The footer rule sits 5 points above rowTop, which after the loop is just
                    ' past the last row: with Tops 100, step 34 and 5 rows, rowTop is 270 and the
                    ' rule is at 265.
                    gfx.DrawLine(pen, New XPoint(775, rowTop - 5), New XPoint(20, rowTop - 5))
                    ' Footer labels use the 9-point font at the same space(k) x positions as the
                    ' data columns, so each footer label lines up under its column.
                    If countColumn >= 1 Then
                        gfx.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), rowTop, 0, 0), _
                XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), rowTop, 0, 0 _
                    ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), rowTop, 0, 0 _
                   ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), rowTop, 0, 0 _
                      ), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), rowTop, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                gfx.DrawString("-: " & i & " :-", Arial9, XBrushes.Black, New XRect(390, 590, 0, 0), XStringFormats.TopLeft)
                xx = xx + totalrowsperpage
            End If
        Next
        ' Resets the shared flag so a later call draws no separator lines unless the caller sets
        ' it to "Yes" again first.
        Common.Adresss = "No"
        ' The document holds maxPage pages, or none when countrows is 0.
        Return document
    End Function
End Module
