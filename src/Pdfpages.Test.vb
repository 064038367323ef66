' Builds a paginated, landscape Letter-size PDF table from a DataGridView and then lets the user
' save it. Test splits countrows into pages of totalrowsperpage rows. On each page it draws two
' horizontal rules, the column headings, a serial-number column and up to 15 grid columns, placing
' each column at the x offset in space() and reading its cells through the grid column index in
' st1(). The title and subtitle appear only on page 1, the footer texts only under the last row of
' the last page, and a page number at the bottom of every page. Rows are taken in grid order
' through the row counter, which each page advances by totalrowsperpage, and an empty document
' reports that no records were found instead of opening the save dialog.
Imports Perfect_Agent_Plus.Common
Partial Module Pdfpages
    ''' <summary>
    ''' countrows must not exceed DG.Rows.Count, because every grid index from 0 to countrows-1 is
    ''' read. headertext, Footertext, space and st1 each need at least min(countColumn, 15) entries,
    ''' and any column past the fifteenth is never drawn. Tops is the y of the first data row in
    ''' points from the top of the page, and every heading and rule position is measured upward from
    ''' it.
    ''' </summary>
    Public Sub Test(ByVal DG As DataGridView, ByVal countrows As Integer, ByVal countColumn As Integer, ByRef st1() As Integer, ByRef space() As Integer, ByRef Tops As Integer, ByRef totalrowsperpage As Integer, ByRef headertext() As String, ByVal tital As String, ByVal tital2 As String, ByRef Footertext() As String)
        ' row is the zero-based grid index of the first row on the current page, and it is the
        ' only value carried from one page to the next.
        Dim row As Integer
        row = 0
        ' One document collects every page and is saved only at the end, after its page count has
        ' been checked.
        Dim page51 As New PdfSharp.Pdf.PdfDocument
        Dim intNow As Integer
        Dim a As Integer
        ' DivRem returns the number of full pages and writes the leftover row count into intNow. A
        ' totalrowsperpage of zero makes this throw DivideByZeroException before any page is
        ' built.
        a = Math.DivRem(countrows, totalrowsperpage, intNow)
        ' A partial last page adds one more page. For example, 45 rows at 20 per page gives
        ' quotient 2 and remainder 5, so a becomes 3; with 40 rows the remainder is 0 and a stays
        ' 2.
        If intNow > 0 Then
            a = a + 1
        Else
            a = a
        End If
        ' Pages 1 to a-1 are always full and take the first branch. Page a always takes the Else
        ' branch, which also sizes the leftover rows and draws the footer. With zero rows, a is 0
        ' and no page is added, so a message is shown instead of the save dialog.
        For i = 1 To a Step 1
            ' With 45 rows at 20 per page, pages 1 and 2 come here and draw grid rows 0 to 19 and
            ' 20 to 39, leaving the last 5 rows for the other branch.
            If i <= a - 1 Then
                ' Each page is Letter in landscape, 792 by 612 points, so the rules from x 20 to
                ' 775 and the page number at y 585 stay inside the page.
                Dim page3 As PdfSharp.Pdf.PdfPage = page51.AddPage()
                page3.Size = PdfSharp.PageSize.Letter
                page3.Orientation = PdfSharp.PageOrientation.Landscape
                ' Rotate 0 keeps the landscape page unrotated, so the coordinates below map
                ' directly onto the page as it is shown.
                page3.Rotate = 0
                ' Draw
                Dim gfx3 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page3)
                Dim topheader As Integer
                ' topheader restarts at Tops on every page and moves down as rows are drawn, which
                ' gives each page the same layout.
                topheader = Tops
                ' pen is not declared in this method, and its width is set to 2 just before the
                ' two rules that frame the heading row.
                pen.Width = 2
                ' The rules at Tops-30 and Tops-10 enclose the column headings, which are drawn at
                ' Tops-25. For example, Tops 100 puts the rules at y 70 and 90 and the headings at
                ' 75.
                gfx3.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 30)), New PdfSharp.Drawing.XPoint(20, (topheader - 30)))
                gfx3.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 10)), New PdfSharp.Drawing.XPoint(20, (topheader - 10)))
                ' The title and subtitle are drawn only on the first page. With Tops 100 the title
                ' sits at y 40 and the subtitle at y 53, both above the upper rule.
                If i = 1 Then
                    gfx3.DrawString(tital, Arial15, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(320, (topheader - 60), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If i = 1 Then
                    gfx3.DrawString(tital2, Arial9, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(30, (topheader - 47), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                ' The serial-number heading is fixed at x 25, the same x as the row numbers below
                ' it, and it is drawn even when countColumn is 0.
                gfx3.DrawString("S.N.", Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(25, (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                ' Each heading is guarded by countColumn, so heading k is drawn at space(k) only
                ' when at least k+1 columns are requested. The same guard pattern repeats for
                ' cells and footers and stops at 15 columns.
                If countColumn >= 1 Then
                    gfx3.DrawString(headertext(0), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(0), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx3.DrawString(headertext(1), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(1), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx3.DrawString(headertext(2), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(2), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx3.DrawString(headertext(3), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(3), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx3.DrawString(headertext(4), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(4), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx3.DrawString(headertext(5), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(5), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx3.DrawString(headertext(6), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(6), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx3.DrawString(headertext(7), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(7), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx3.DrawString(headertext(8), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(8), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx3.DrawString(headertext(9), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(9), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx3.DrawString(headertext(10), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(10), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx3.DrawString(headertext(11), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(11), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx3.DrawString(headertext(12), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(12), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx3.DrawString(headertext(13), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(13), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx3.DrawString(headertext(14), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(14), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                ' Draw body of the page
                For r As Integer = row To row + (totalrowsperpage - 1) Step 1
                    ' The serial number is the grid index plus one, so numbering continues across
                    ' pages; at 20 rows per page, the first row of page 2 shows 21.
                    gfx3.DrawString(r + 1, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(25, topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    If countColumn >= 1 Then
                        ' st1(0) picks which grid column feeds the first PDF column, so the PDF
                        ' column order can differ from the grid order. The text from PdfCellText
                        ' is limited by Mid to its first 45 characters, which bounds how far a
                        ' long value spreads to the right.
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(0)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(1)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(2)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(3)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(4)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(5)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(6)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(7)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(8)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(9)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(10)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(11)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(12)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(13)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx3.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(14)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    ' Rows are 20 points apart. After 20 rows starting at Tops 100, topheader ends
                    ' at 500.
                    topheader = topheader + 20
                Next
                If i = a Then
                    gfx3.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 5)), New PdfSharp.Drawing.XPoint(20, (topheader - 5)))
                    If countColumn >= 1 Then
                        gfx3.DrawString(Footertext(0), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx3.DrawString(Footertext(1), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx3.DrawString(Footertext(2), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx3.DrawString(Footertext(3), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx3.DrawString(Footertext(4), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx3.DrawString(Footertext(5), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx3.DrawString(Footertext(6), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx3.DrawString(Footertext(7), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx3.DrawString(Footertext(8), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx3.DrawString(Footertext(9), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx3.DrawString(Footertext(10), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx3.DrawString(Footertext(11), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx3.DrawString(Footertext(12), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx3.DrawString(Footertext(13), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx3.DrawString(Footertext(14), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                End If

                ' The page number sits at a fixed position that does not depend on Tops or on how
                ' many rows were drawn. [i] is the loop counter written as a bracketed identifier.
                gfx3.DrawString("-: " & [i] & " :-", Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(390, 585, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                ' This moves row to the first grid index of the next page; at 20 rows per page,
                ' page 1 leaves row at 20.
                row += totalrowsperpage
            Else

                ' Create an empty landscape page
                Dim page As PdfSharp.Pdf.PdfPage = page51.AddPage()
                ' The last page is set up exactly like the full pages above, and only its row
                ' count and footer differ.
                page.Size = PdfSharp.PageSize.Letter
                page.Orientation = PdfSharp.PageOrientation.Landscape
                page.Rotate = 0
                ' Draw
                Dim gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                Dim topheader As Integer
                ' When the report fits on one page, this is also page 1, so the title checks below
                ' can be true here.
                topheader = Tops
                ' pen1 is given width 1 here, while pen still draws the heading rules and the
                ' footer line at width 2.
                pen.Width = 2
                pen1.Width = 1
                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 30)), New PdfSharp.Drawing.XPoint(20, (topheader - 30)))
                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 10)), New PdfSharp.Drawing.XPoint(20, (topheader - 10)))
                ' i is 1 here only when the whole report fits on one page; for example, 10 rows at
                ' 20 per page gives a = 1.
                If i = 1 Then
                    gfx.DrawString(tital, Arial15, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(320, (topheader - 60), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If i = 1 Then
                    gfx.DrawString(tital2, Arial9, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(30, (topheader - 47), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                gfx.DrawString("S.N.", Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(25, (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                If countColumn >= 1 Then
                    ' The headings on the last page repeat those on every other page, so each page
                    ' can be read on its own when printed.
                    gfx.DrawString(headertext(0), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(0), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(1), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(2), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(3), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(4), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(5), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(6), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(7), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(8), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(9), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(10), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(11), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(12), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(13), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(14), (topheader - 25), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                ' The last page draws only the leftover rows, or a full page when the row count
                ' divides evenly. For example, 45 rows at 20 per page starts at row 40 and draws
                ' rows 40 to 44, while 40 rows starts at row 20 and draws rows 20 to 39.
                For r As Integer = row To row + If(intNow > 0, intNow, totalrowsperpage) - 1 Step 1
                    ' The final serial number printed equals countrows, because r stops at
                    ' countrows-1.
                    gfx.DrawString(r + 1, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(25, topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    If countColumn >= 1 Then
                        ' This uses the same st1 and space mapping as the full pages, so every
                        ' page lays out its cells identically.
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(0)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(1)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(2)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(3)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(4)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(5)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(6)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(7)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(8)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(9)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(10)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(11)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(12)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(13)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Mid(PdfCellText(DG.Rows(r).Cells(st1(14)).Value), 1, 45), Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    ' After the last row, topheader points 20 below it; with 5 leftover rows from
                    ' Tops 100, it ends at 200.
                    topheader = topheader + 20
                Next
                ' This branch is reached only by page a, so the footer always follows directly
                ' after the last data row rather than sitting at a fixed place on the page.
                If i = a Then
                    ' The closing rule sits 5 points above the footer texts; with topheader at
                    ' 200, it is drawn at y 195 and the footer texts at y 200.
                    gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, (topheader - 5)), New PdfSharp.Drawing.XPoint(20, (topheader - 5)))
                    If countColumn >= 1 Then
                        ' The footer texts use the same x positions as the columns, so each footer
                        ' entry lines up under its column. They are drawn in Arial9 rather than
                        ' the body's Arial8.
                        gfx.DrawString(Footertext(0), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), topheader, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                End If

                ' This draws the same page number as the full pages do, so numbering runs from 1
                ' to a without gaps.
                gfx.DrawString("-: " & [i] & " :-", Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(390, 585, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                row += totalrowsperpage
            End If
        Next
        ' Adresss is not declared in this method. It is set to No once all pages are built and
        ' before the empty-document check, so both the empty path and the saving path set it.
        Adresss = "No"
        ' Save the document...
        If page51.PageCount = 0 Then
            ' The message box caption comes from Module8.u.strCompany, as it does for the success
            ' message below.
            MsgBox("Record Not Found.......", MsgBoxStyle.Information, Module8.u.strCompany)
            Exit Sub
        End If

        ' The dialog is created before the Try block so that the Finally block can always dispose
        ' it.
        Dim saveFileDialog3 As New SaveFileDialog
        Try
        saveFileDialog3.Title = "Save PDF File As"
        saveFileDialog3.DefaultExt = "pdf"
        ' saveFileName is not declared in this method; it only supplies the suggested file name,
        ' which the user can change.
        saveFileDialog3.FileName = saveFileName
        saveFileDialog3.Filter = "Pdf Files|*.pdf"
        ' The dialog starts in the current user's Desktop folder, found through
        ' Environment.GetFolderPath.
        saveFileDialog3.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' OverwritePrompt makes the dialog ask before an existing file is replaced, so Save below
        ' can overwrite without any further check.
        saveFileDialog3.OverwritePrompt = True
        ' On Cancel nothing is written and no message appears, and the built document goes unused.
        If saveFileDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Save writes the whole document at once. If it throws, for example because the target
            ' file is locked, the success message is skipped and the exception leaves the method
            ' after the dialog is disposed.
            page51.Save(saveFileDialog3.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, Module8.u.strCompany)
        End If

        Finally
        ' The dialog is released here, whether or not Save throws.
        saveFileDialog3.Dispose()
        End Try
    End Sub
End Module
