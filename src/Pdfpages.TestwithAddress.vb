' Renders rows of a DataGridView as a paged, landscape Letter-size PDF table with PdfSharp, then
' asks the user where to save it. The procedure first splits countrows into pages of
' totalrowsperpage rows. For each page it draws two heavy rules, the titles on page one only, up
' to fifteen column headings, that page's slice of grid rows, and on the final page a closing rule
' with a footer row. Column layout comes from parallel arrays: st1 picks the grid cell, space
' gives the x position, and headertext and Footertext give the labels. The pens, fonts, the
' Adresss separator flag and the suggested file name are not declared in this procedure, and
' Adresss is set back to "No" once all pages are drawn.
Imports Perfect_Agent_Plus.Common
Partial Module Pdfpages

    ''' <summary>
    ''' countrows is the number of grid rows printed, starting at row 0, and must not exceed
    ''' DG.Rows.Count. countColumn is the number of column slots drawn, and only slots 0 to 14 are
    ''' ever handled. st1, space, headertext and Footertext each need at least min(countColumn, 15)
    ''' entries. The ByRef arguments are only read here, so callers see no change in them. Tops is
    ''' the y of the first data row on every page, and every heading and rule is placed relative to
    ''' it.
    ''' </summary>
    Sub TestwithAddress(ByVal DG As DataGridView, ByVal countrows As Integer, ByVal countColumn As Integer, ByRef st1() As Integer, ByRef space() As Integer, ByRef Tops As Integer, ByRef totalrowsperpage As Integer, ByRef headertext() As String, ByVal tital As String, ByVal tital2 As String, ByRef Footertext() As String)
        ' counter holds the grid index of the first row on the current page. It advances by
        ' totalrowsperpage after each page, so page n starts at (n - 1) * totalrowsperpage.
        Dim counter As Integer = 0
        ' All pages are added to this one in-memory document. Nothing reaches disk until the save
        ' dialog at the end, and nothing is written if the user cancels.
        Dim myDocument As New PdfSharp.Pdf.PdfDocument
        Dim myPage As PdfSharp.Pdf.PdfPage
        ' pagecheck is kept after the page split because the last page uses it as its row count.
        ' loopentry is the absolute grid row index being drawn.
        Dim pagecount, totalpages, pagecheck, loopentry As Integer
        Dim gfx As PdfSharp.Drawing.XGraphics
        ' The page count is a ceiling division done in two steps. totalrowsperpage must be greater
        ' than zero, since integer \ and Mod by zero throw. Example: 47 rows at 20 per page gives
        ' 47 \ 20 = 2 full pages with a remainder of 7.
        totalpages = countrows \ totalrowsperpage
        pagecheck = countrows Mod totalrowsperpage

        ' A nonzero remainder needs one more, partly filled page, so 47 rows become 3 pages. An
        ' exact multiple such as 40 rows keeps 2 pages, and pagecheck stays 0, which the last page
        ' later reads as a full page. With countrows of 0, totalpages is 0 and no page is added at
        ' all.
        If pagecheck > 0 Then
            totalpages = totalpages + 1
        Else
            totalpages = totalpages
        End If
        counter = 0

        ' Each pass adds and fills one page. The first totalpages - 1 pages take the first branch
        ' and print a full totalrowsperpage rows. The final page takes the Else branch and prints
        ' only what remains. With 47 rows at 20, pages 1 and 2 print rows 0 to 19 and 20 to 39,
        ' and page 3 prints rows 40 to 46. A report that fits on one page goes straight to the
        ' Else branch.
        For pagecount = 1 To totalpages
            If pagecount <= totalpages - 1 Then
                '--------------------- Page One Start ---------------------

                myPage = myDocument.AddPage
                ' PdfSharp measures in points, and a landscape Letter page is 792 wide by 612
                ' tall. The fixed coordinates below rely on that: rules run from x 20 to x 775,
                ' and the page number sits at y 585.
                myPage.Size = PdfSharp.PageSize.Letter
                myPage.Orientation = PdfSharp.PageOrientation.Landscape
                myPage.Rotate = 0
                ' A new XGraphics is taken for each page. All drawing for the page goes through
                ' gfx until the next iteration replaces it.
                gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(myPage)
                Dim Top As Integer
                ' Top restarts at Tops on every page and moves down 20 points per row, so a page's
                ' rows span Tops to Tops + 20 * (rows - 1). The titles, headings and rules are all
                ' offset upward from this same starting value.
                Top = Tops

                ' pen is shared outside this procedure. Setting its width to 2 here gives the
                ' heavy rules the same weight whatever width it had before.
                pen.Width = 2

                ' The two rules at Top - 30 and Top - 10 frame the heading row, whose text is
                ' drawn at Top - 25. That leaves 10 points between the lower rule and the first
                ' data row at Top.
                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 30), New PdfSharp.Drawing.XPoint(20, Top - 30))
                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 10), New PdfSharp.Drawing.XPoint(20, Top - 10))

                ' The main title and subtitle appear only on page one; later pages show just the
                ' rules and headings. The title sits at Top - 60 and the subtitle at Top - 47, so
                ' Tops needs about 60 points of room above the first row or their y becomes
                ' negative.
                If pagecount = 1 Then
                    gfx.DrawString(tital, Arial15, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(320, Top - 60, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If pagecount = 1 Then
                    gfx.DrawString(tital2, Arial9, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(30, Top - 47, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                ' Heading slot i is drawn at x = space(i) only when countColumn is greater than i,
                ' so countColumn = 4 draws headertext(0) to headertext(3). Slots past the
                ' fifteenth are never drawn, whatever countColumn is.
                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(0), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(1), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(2), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(3), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(4), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(5), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(6), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(7), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(8), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(9), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(10), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(11), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(12), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(13), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(14), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If


                ' Loops over the absolute grid indices for this page; with counter 20 and 20 rows
                ' per page, that is rows 20 to 39. This branch always prints a full page, so the
                ' grid must hold at least counter + totalrowsperpage rows. The page split ensures
                ' this as long as countrows does not exceed DG.Rows.Count.
                For loopentry = counter To counter + (totalrowsperpage - 1)

                    Dim remaindernumber As Integer
                    ' Parity comes from the grid index, not the row's position on the page, so the
                    ' alternation carries across page breaks. With an odd totalrowsperpage, a page
                    ' can start on an odd row.
                    remaindernumber = loopentry Mod 2

                    ' Adresss is read from outside the procedure rather than passed in. When it
                    ' equals "Yes", a thin separator is drawn under every other row; any other
                    ' value draws none. It is reset to "No" after all pages are drawn, so each
                    ' call that wants separators must set it again first.
                    If Adresss = "Yes" Then

                        If remaindernumber = 0 Then
                            ' The separator uses pen1 and lies 33 points below the current row's
                            ' top, which is 13 points below the next row's top. For even row 0 at
                            ' Top 100, the line is at y 133.
                            gfx.DrawLine(pen1, New PdfSharp.Drawing.XPoint(775, Top + 33), New PdfSharp.Drawing.XPoint(20, Top + 33))
                        End If
                    Else
                    End If

                    If countColumn >= 1 Then
                        ' Each value is fetched through st1, so slot i prints grid column st1(i);
                        ' this lets the caller reorder grid columns or leave some out. The Object
                        ' value is converted to String for Mid, which keeps at most the first 45
                        ' characters, and a shorter value prints whole.
                        Dim filename As String = Mid(DG.Rows(loopentry).Cells(st1(0)).Value, 1, 45)
                        gfx.DrawString(filename, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        Dim dt As String = Mid(DG.Rows(loopentry).Cells(st1(1)).Value, 1, 45)
                        gfx.DrawString(dt, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        Dim des As String = Mid(DG.Rows(loopentry).Cells(st1(2)).Value, 1, 45)
                        gfx.DrawString(des, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        Dim inc As String = Mid(DG.Rows(loopentry).Cells(st1(3)).Value, 1, 45)
                        gfx.DrawString(inc, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        Dim oth As String = Mid(DG.Rows(loopentry).Cells(st1(4)).Value, 1, 45)
                        gfx.DrawString(oth, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        Dim Tot As String = Mid(DG.Rows(loopentry).Cells(st1(5)).Value, 1, 45)
                        gfx.DrawString(Tot, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        Dim Add As String = Mid(DG.Rows(loopentry).Cells(st1(6)).Value, 1, 45)
                        gfx.DrawString(Add, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        Dim ST As String = Mid(DG.Rows(loopentry).Cells(st1(7)).Value, 1, 45)
                        gfx.DrawString(ST, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        Dim PTK As String = Mid(DG.Rows(loopentry).Cells(st1(8)).Value, 1, 45)
                        gfx.DrawString(PTK, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        Dim NAME As String = Mid(DG.Rows(loopentry).Cells(st1(9)).Value, 1, 45)
                        gfx.DrawString(NAME, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        Dim USERNAME As String = Mid(DG.Rows(loopentry).Cells(st1(10)).Value, 1, 45)
                        gfx.DrawString(USERNAME, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        Dim PASSWORD As String = Mid(DG.Rows(loopentry).Cells(st1(11)).Value, 1, 45)
                        gfx.DrawString(PASSWORD, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        Dim ADDRESS As String = Mid(DG.Rows(loopentry).Cells(st1(12)).Value, 1, 45)
                        gfx.DrawString(ADDRESS, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        Dim STATE As String = Mid(DG.Rows(loopentry).Cells(st1(13)).Value, 1, 45)
                        gfx.DrawString(STATE, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        Dim COUNTRY As String = Mid(DG.Rows(loopentry).Cells(st1(14)).Value, 1, 45)
                        gfx.DrawString(COUNTRY, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    ' Top advances only after all cells, so every cell of a row shares one y. Row
                    ' spacing is fixed at 20 points, so Tops and totalrowsperpage together decide
                    ' how far down the page the rows reach. Example: with Tops 100 and 20 rows,
                    ' Top ends at 500.
                    Top = Top + 20


                Next
                If pagecount = totalpages Then
                    gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 5), New PdfSharp.Drawing.XPoint(20, Top - 5))

                    If countColumn >= 1 Then
                        gfx.DrawString(Footertext(0), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                End If

                ' The page number is drawn at a fixed spot near the bottom edge, independent of
                ' Top, in the form -: 2 :- for page 2. Both branches draw it, so every page is
                ' numbered.
                gfx.DrawString("-: " & pagecount & " :-", Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(390, 585, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


                ' Moves counter to the first grid index of the next page, so the next pass
                ' continues where this page stopped: 0, 20, 40 for 20 rows per page.
                counter = counter + totalrowsperpage
                '--------------------- Page One End ---------------------
            Else
                '--------------------- Page Last Start ---------------------

                myPage = myDocument.AddPage
                ' The final page is set up exactly like the earlier pages, so its size,
                ' orientation and fixed coordinates match the rest of the document.
                myPage.Size = PdfSharp.PageSize.Letter
                myPage.Orientation = PdfSharp.PageOrientation.Landscape
                myPage.Rotate = 0
                gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(myPage)
                Dim Top As Integer
                ' Top resets to Tops here as well, so the last page's rows start at the same
                ' height as on every other page, however few rows it holds.
                Top = Tops

                ' The heavy pen width is set again so the rules on this page match the weight used
                ' on the earlier pages.
                pen.Width = 2
                ' pen1's width is set to 1 only in this branch. On earlier pages of this call, the
                ' separators use whatever width pen1 already had.
                pen1.Width = 1

                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 30), New PdfSharp.Drawing.XPoint(20, Top - 30))
                gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 10), New PdfSharp.Drawing.XPoint(20, Top - 10))

                ' When the whole report fits on one page, this branch is page one, so the title
                ' and subtitle are drawn here too.
                If pagecount = 1 Then
                    gfx.DrawString(tital, Arial15, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(320, Top - 60, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If pagecount = 1 Then
                    gfx.DrawString(tital2, Arial9, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(30, Top - 47, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                ' Headings repeat on the last page with the same slots and positions, so the
                ' columns line up across the whole document.
                If countColumn >= 1 Then
                    gfx.DrawString(headertext(0), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(0), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 2 Then
                    gfx.DrawString(headertext(1), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(1), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 3 Then
                    gfx.DrawString(headertext(2), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(2), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 4 Then
                    gfx.DrawString(headertext(3), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(3), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 5 Then
                    gfx.DrawString(headertext(4), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(4), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 6 Then
                    gfx.DrawString(headertext(5), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(5), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 7 Then
                    gfx.DrawString(headertext(6), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(6), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 8 Then
                    gfx.DrawString(headertext(7), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(7), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 9 Then
                    gfx.DrawString(headertext(8), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(8), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 10 Then
                    gfx.DrawString(headertext(9), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(9), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 11 Then
                    gfx.DrawString(headertext(10), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(10), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    gfx.DrawString(headertext(11), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(11), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    gfx.DrawString(headertext(12), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(12), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    gfx.DrawString(headertext(13), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(13), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    gfx.DrawString(headertext(14), Arial8, PdfSharp.Drawing.XBrushes.DarkBlue, New PdfSharp.Drawing.XRect(space(14), Top - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                ' lastrows is this page's row count: the remainder, or a full page when countrows
                ' divides evenly. Example: 47 rows at 20 per page gives 7, covering rows 40 to 46.
                ' 40 rows gives 0, which is replaced by 20, covering rows 20 to 39.
                Dim lastrows As Integer = pagecheck
                If lastrows = 0 Then lastrows = totalrowsperpage

                ' counter equals (totalpages - 1) * totalrowsperpage here, so counter + lastrows -
                ' 1 equals countrows - 1. The last row printed is therefore exactly the last
                ' requested row, and no index beyond it is read.
                For loopentry = counter To counter + lastrows - 1

                    Dim remaindernumber As Integer
                    remaindernumber = loopentry Mod 2

                    ' Same separator rule as on the earlier pages. Because parity follows the grid
                    ' index, the pattern continues unbroken into this page.
                    If Adresss = "Yes" Then

                        If remaindernumber = 0 Then
                            gfx.DrawLine(pen1, New PdfSharp.Drawing.XPoint(775, Top + 33), New PdfSharp.Drawing.XPoint(20, Top + 33))
                        End If
                    Else

                    End If


                    If countColumn >= 1 Then
                        ' Cells are read and cut to 45 characters just as on the earlier pages. A
                        ' cell value that cannot convert to String throws during this conversion,
                        ' before the save dialog is ever shown.
                        Dim filename As String = Mid(DG.Rows(loopentry).Cells(st1(0)).Value, 1, 45)
                        gfx.DrawString(filename, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        Dim dt As String = Mid(DG.Rows(loopentry).Cells(st1(1)).Value, 1, 45)
                        gfx.DrawString(dt, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        Dim des As String = Mid(DG.Rows(loopentry).Cells(st1(2)).Value, 1, 45)
                        gfx.DrawString(des, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        Dim inc As String = Mid(DG.Rows(loopentry).Cells(st1(3)).Value, 1, 45)
                        gfx.DrawString(inc, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        Dim oth As String = Mid(DG.Rows(loopentry).Cells(st1(4)).Value, 1, 45)
                        gfx.DrawString(oth, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        Dim Tot As String = Mid(DG.Rows(loopentry).Cells(st1(5)).Value, 1, 45)
                        gfx.DrawString(Tot, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        Dim Add As String = Mid(DG.Rows(loopentry).Cells(st1(6)).Value, 1, 45)
                        gfx.DrawString(Add, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        Dim ST As String = Mid(DG.Rows(loopentry).Cells(st1(7)).Value, 1, 45)
                        gfx.DrawString(ST, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        Dim PTK As String = Mid(DG.Rows(loopentry).Cells(st1(8)).Value, 1, 45)
                        gfx.DrawString(PTK, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        Dim NAME As String = Mid(DG.Rows(loopentry).Cells(st1(9)).Value, 1, 45)
                        gfx.DrawString(NAME, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        Dim USERNAME As String = Mid(DG.Rows(loopentry).Cells(st1(10)).Value, 1, 45)
                        gfx.DrawString(USERNAME, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        Dim PASSWORD As String = Mid(DG.Rows(loopentry).Cells(st1(11)).Value, 1, 45)
                        gfx.DrawString(PASSWORD, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 13 Then
                        Dim ADDRESS As String = Mid(DG.Rows(loopentry).Cells(st1(12)).Value, 1, 45)
                        gfx.DrawString(ADDRESS, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        Dim STATE As String = Mid(DG.Rows(loopentry).Cells(st1(13)).Value, 1, 45)
                        gfx.DrawString(STATE, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        Dim COUNTRY As String = Mid(DG.Rows(loopentry).Cells(st1(14)).Value, 1, 45)
                        gfx.DrawString(COUNTRY, Arial8, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    ' After the loop, Top is one row step below the last printed row. With Tops
                    ' 100 and 7 rows, it ends at 240, which is where the footer is placed.
                    Top = Top + 20


                Next
                ' Always true in this branch, since it only runs for the final page. A heavy rule
                ' at Top - 5 closes the table, 15 points below the last row's top. The footer
                ' texts follow at Top, each at the same x as its column.
                If pagecount = totalpages Then
                    gfx.DrawLine(pen, New PdfSharp.Drawing.XPoint(775, Top - 5), New PdfSharp.Drawing.XPoint(20, Top - 5))

                    ' Footer slots follow the same countColumn rule as the headings. Footertext
                    ' needs min(countColumn, 15) entries, or indexing past its end throws.
                    If countColumn >= 1 Then
                        gfx.DrawString(Footertext(0), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(0), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        gfx.DrawString(Footertext(1), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(1), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        gfx.DrawString(Footertext(2), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(2), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 4 Then
                        gfx.DrawString(Footertext(3), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(3), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        gfx.DrawString(Footertext(4), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(4), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 6 Then
                        gfx.DrawString(Footertext(5), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(5), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        gfx.DrawString(Footertext(6), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(6), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        gfx.DrawString(Footertext(7), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(7), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        gfx.DrawString(Footertext(8), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(8), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 10 Then
                        gfx.DrawString(Footertext(9), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(9), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        gfx.DrawString(Footertext(10), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(10), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        gfx.DrawString(Footertext(11), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(11), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 13 Then
                        gfx.DrawString(Footertext(12), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(12), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        gfx.DrawString(Footertext(13), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(13), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    If countColumn >= 15 Then
                        gfx.DrawString(Footertext(14), Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(space(14), Top, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If
                End If
                ' The last page's number uses the same fixed position, so it appears at the same
                ' spot even when the page holds only a few rows.
                gfx.DrawString("-: " & pagecount & " :-", Arial9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(390, 585, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                counter = counter + totalrowsperpage
                '--------------------- Page last End ---------------------
            End If

        Next
        ' Adresss goes back to "No" after all pages are drawn and before the dialog opens, so the
        ' separator choice never carries into the next report, even when the save is cancelled.
        Adresss = "No"
        ' Saving is interactive. The dialog suggests saveFileName, filters to .pdf files and asks
        ' before overwriting an existing file.
        Dim save As New SaveFileDialog
        save.Title = "Save PDF File As"
        ' With DefaultExt set, a name typed without an extension gets .pdf added by the dialog.
        save.DefaultExt = "pdf"
        save.FileName = saveFileName
        save.Filter = "Pdf Files|*.pdf"
        ' GetFolderPath with SpecialFolder.Desktop resolves the current user's desktop folder,
        ' which the dialog opens on first.
        save.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        save.OverwritePrompt = True
        ' Only an OK result writes the file. On cancel, the pages built above are dropped without
        ' any message.
        If save.ShowDialog = DialogResult.OK Then
            ' Save writes every page to the chosen path in one call. The confirmation appears only
            ' after that call returns, with u.strCompany as its caption.
            myDocument.Save(save.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        ' The dialog is disposed whether or not the user saved.
        save.Dispose()
    End Sub

End Module
