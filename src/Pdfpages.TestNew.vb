' Lays out the rows of a DataGridView as a paginated table in a landscape Letter PDF with PdfSharp
' and hands the unsaved document back to the caller. TestNew first works out how many pages the
' row count needs, then draws every page the same way: two horizontal rules framing a header row,
' the data rows below them, and a page number near the bottom edge. Every page but the last takes
' a full block of rows. The last page takes whatever rows remain and also gets a closing rule and
' a footer row. PdfCellText turns each grid cell into printable text, while the pens pen and pen1
' and the fonts Arial8, Arial9 and Arial15 come from module scope; the two pens have their widths
' set on every page.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.drawing
Imports System.Windows.Forms
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module Pdfpages

    ''' <summary>
    ''' Prints the first countrows grid rows in grid order, starting at row 0, and at most the first
    ''' 15 of countColumn columns. For printed column c, st1(c) is the grid cell index, space(c) the
    ''' x position in points, and headertext(c) and Footertext(c) its labels, so each array needs at
    ''' least Min(countColumn, 15) elements. Tops is the y of the first data row on every page, and
    ''' the header band is drawn above it. None of the ByRef arguments is assigned here, so callers
    ''' see them unchanged.
    ''' </summary>
    Public Function TestNew(ByVal DG As DataGridView, ByVal countrows As Integer, ByVal countColumn As Integer, ByRef st1() As Integer, ByRef space() As Integer, ByRef Tops As Integer, ByRef totalrowsperpage As Integer, ByRef headertext() As String, ByVal tital As String, ByVal tital2 As String, ByRef Footertext() As String) As PdfDocument
        Dim i As Integer
        Dim j As Integer = 0
        Dim pdfdoc As New PdfSharp.Pdf.PdfDocument
        Dim remainder1 As Integer
        ' The quotient is the number of full pages and remainder1 is the leftover row count. For
        ' example, 45 rows at 20 per page gives 2 with a remainder of 5, which becomes 3 pages
        ' below. A totalrowsperpage of zero makes DivRem throw DivideByZeroException. A countrows
        ' of zero gives 0 pages, so the loop never runs and the document comes back with no pages.
        Dim tpages As Integer = Math.DivRem(countrows, totalrowsperpage, remainder1)

        ' A partial block of leftover rows still needs its own page. When the rows divide exactly,
        ' for example 40 rows at 20 per page, the count stays at 2.
        If remainder1 > 0 Then
            tpages = tpages + 1
        Else
            tpages = tpages + 0
        End If

        ' j is the zero-based grid row index where the current page starts; each page advances it
        ' by totalrowsperpage.
        j = 0

        ' Pages are numbered from 1, and i drives both the printed page number and the
        ' first-page-only title.
        For i = 1 To tpages
            ' Every page before the last is drawn as a full block of totalrowsperpage rows, and
            ' only the final page (the Else branch) stops at countrows. With 3 pages, pages 1 and
            ' 2 land here and page 3 goes to the Else branch.
            If i <= tpages - 1 Then

                ' Letter in landscape is 792 points wide by 612 tall, with the XGraphics origin at
                ' the top left. The fixed x range 20 to 775 and the page number at y 585 both lie
                ' inside that area.
                Dim newPage As PdfPage = pdfdoc.AddPage()
                newPage.Size = PdfSharp.PageSize.Letter
                newPage.Orientation = PdfSharp.PageOrientation.Landscape
                newPage.Rotate = 0
                ' The graphics object is bound to this page, so everything drawn through xg lands
                ' on the page just added.
                Dim xg As XGraphics = XGraphics.FromPdfPage(newPage)
                ' toppp restarts at Tops on each page, so every page's header and first row sit at
                ' the same height; it then moves down as rows are drawn.
                Dim toppp As Integer = Tops
                ' pen is shared at module level, so this width also applies to any other code that
                ' draws with it afterwards.
                pen.Width = 2
                ' The header band is drawn relative to Tops: one rule 30 points above the first
                ' row, another 10 points above it, and the header text at 25 points above it,
                ' between the two rules. With Tops = 100, the rules fall at y 70 and 90 and the
                ' labels at y 75.
                xg.DrawLine(pen, New XPoint(775, toppp - 30), New XPoint(20, toppp - 30))

                xg.DrawLine(pen, New XPoint(775, toppp - 10), New XPoint(20, toppp - 10))

                ' The main title goes only on page 1, 60 points above the first row, so Tops must
                ' be at least 60 for it to stay on the page. With Tops = 100 it sits at y 40.
                If i = 1 Then
                    xg.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, toppp - 60, 0, 0), XStringFormats.TopLeft)
                End If

                If i = 1 Then
                    xg.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, toppp - 47, 0, 0), XStringFormats.TopLeft)
                End If

                ' This label heads the serial-number column at x 25, the same x the row numbers
                ' use below.
                xg.DrawString("S.N.", Arial8, XBrushes.DarkBlue, New XRect(25, toppp - 25, 0, 0), XStringFormats.TopLeft)

                ' Each header check tests countColumn >= n and draws headertext(n - 1) at space(n
                ' - 1). Only the first Min(countColumn, 15) columns get a header; a countColumn
                ' above 15 prints the first 15 and ignores the rest.
                If countColumn >= 1 Then
                    xg.DrawString(headertext(0), Arial8, XBrushes.DarkBlue, New XRect(space(0), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 2 Then
                    xg.DrawString(headertext(1), Arial8, XBrushes.DarkBlue, New XRect(space(1), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 3 Then
                    xg.DrawString(headertext(2), Arial8, XBrushes.DarkBlue, New XRect(space(2), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 4 Then
                    xg.DrawString(headertext(3), Arial8, XBrushes.DarkBlue, New XRect(space(3), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 5 Then
                    xg.DrawString(headertext(4), Arial8, XBrushes.DarkBlue, New XRect(space(4), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 6 Then
                    xg.DrawString(headertext(5), Arial8, XBrushes.DarkBlue, New XRect(space(5), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 7 Then
                    xg.DrawString(headertext(6), Arial8, XBrushes.DarkBlue, New XRect(space(6), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 8 Then
                    xg.DrawString(headertext(7), Arial8, XBrushes.DarkBlue, New XRect(space(7), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 9 Then
                    xg.DrawString(headertext(8), Arial8, XBrushes.DarkBlue, New XRect(space(8), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 10 Then
                    xg.DrawString(headertext(9), Arial8, XBrushes.DarkBlue, New XRect(space(9), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 11 Then
                    xg.DrawString(headertext(10), Arial8, XBrushes.DarkBlue, New XRect(space(10), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    xg.DrawString(headertext(11), Arial8, XBrushes.DarkBlue, New XRect(space(11), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    xg.DrawString(headertext(12), Arial8, XBrushes.DarkBlue, New XRect(space(12), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    xg.DrawString(headertext(13), Arial8, XBrushes.DarkBlue, New XRect(space(13), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    xg.DrawString(headertext(14), Arial8, XBrushes.DarkBlue, New XRect(space(14), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                ' k runs over the zero-based grid rows for this page. With 20 rows per page, page
                ' 2 has j = 20 and draws rows 20 to 39.
                For k = j To j + (totalrowsperpage - 1)

                    ' k + 1 is an Integer given where text is expected, so it relies on implicit
                    ' conversion to string. It prints a 1-based serial that runs on across pages,
                    ' for example 21 to 40 on page 2.
                    xg.DrawString(k + 1, Arial8, XBrushes.Black, New XRect(25, toppp, 0, 0), XStringFormats.TopLeft)
                    If countColumn >= 1 Then
                        ' st1 maps printed column to grid cell, so the printed order can differ
                        ' from the grid's own column order. PdfCellText copes with database nulls,
                        ' and Mid(..., 1, 45) keeps at most the first 45 characters, leaving
                        ' shorter text as it is.
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(0)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(0), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(1)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(1), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(2)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(2), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(3)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(3), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(4)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(4), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(5)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(5), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(6)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(6), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(7)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(7), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(8)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(8), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(9)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(9), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(10)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(10), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(11)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(11), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(12)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(12), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(13)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(13), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(14)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(14), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' Rows sit 20 points apart. With Tops = 100 and 20 rows, the last row is drawn
                    ' at y 480 and toppp ends at 500.
                    toppp = toppp + 20
                Next k
                If i = tpages Then
                    xg.DrawLine(pen, New XPoint(775, toppp - 5), New XPoint(20, toppp - 5))
                    If countColumn >= 1 Then
                        xg.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        xg.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        xg.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        xg.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        xg.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        xg.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        xg.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        xg.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        xg.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        xg.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        xg.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        xg.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        xg.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        xg.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        xg.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                ' The page number is drawn as "-: 2 :-" for page 2, at a fixed position that does
                ' not depend on Tops or the number of rows.
                xg.DrawString("-: " & i & " :-", Arial9, XBrushes.Black, New XRect(390, 585, 0, 0), XStringFormats.TopLeft)
                ' Moves the start index to the first row of the next page before the loop
                ' continues.
                j = j + totalrowsperpage
            Else

                ' The final page repeats the same page setup and header layout as the full pages
                ' above.
                Dim newPage As PdfPage = pdfdoc.AddPage()
                newPage.Size = PdfSharp.PageSize.Letter
                newPage.Orientation = PdfSharp.PageOrientation.Landscape
                newPage.Rotate = 0
                Dim xg As XGraphics = XGraphics.FromPdfPage(newPage)
                ' Like the full pages, the final page starts its rows at Tops.
                Dim toppp As Integer = Tops
                pen.Width = 2
                pen1.Width = 1
                xg.DrawLine(pen, New XPoint(775, toppp - 30), New XPoint(20, toppp - 30))

                xg.DrawLine(pen, New XPoint(775, toppp - 10), New XPoint(20, toppp - 10))

                ' The Else branch draws the title only when the whole table fits on a single page,
                ' that is when tpages is 1.
                If i = 1 Then
                    xg.DrawString(tital, Arial15, XBrushes.DarkBlue, New XRect(320, toppp - 60, 0, 0), XStringFormats.TopLeft)
                End If

                If i = 1 Then
                    xg.DrawString(tital2, Arial9, XBrushes.DarkBlue, New XRect(30, toppp - 47, 0, 0), XStringFormats.TopLeft)
                End If
                ' The header row here matches the full pages exactly, so columns line up from page
                ' to page.
                xg.DrawString("S.N.", Arial8, XBrushes.DarkBlue, New XRect(25, toppp - 25, 0, 0), XStringFormats.TopLeft)

                If countColumn >= 1 Then
                    xg.DrawString(headertext(0), Arial8, XBrushes.DarkBlue, New XRect(space(0), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 2 Then
                    xg.DrawString(headertext(1), Arial8, XBrushes.DarkBlue, New XRect(space(1), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 3 Then
                    xg.DrawString(headertext(2), Arial8, XBrushes.DarkBlue, New XRect(space(2), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 4 Then
                    xg.DrawString(headertext(3), Arial8, XBrushes.DarkBlue, New XRect(space(3), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 5 Then
                    xg.DrawString(headertext(4), Arial8, XBrushes.DarkBlue, New XRect(space(4), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 6 Then
                    xg.DrawString(headertext(5), Arial8, XBrushes.DarkBlue, New XRect(space(5), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 7 Then
                    xg.DrawString(headertext(6), Arial8, XBrushes.DarkBlue, New XRect(space(6), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 8 Then
                    xg.DrawString(headertext(7), Arial8, XBrushes.DarkBlue, New XRect(space(7), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 9 Then
                    xg.DrawString(headertext(8), Arial8, XBrushes.DarkBlue, New XRect(space(8), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 10 Then
                    xg.DrawString(headertext(9), Arial8, XBrushes.DarkBlue, New XRect(space(9), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If

                If countColumn >= 11 Then
                    xg.DrawString(headertext(10), Arial8, XBrushes.DarkBlue, New XRect(space(10), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 12 Then
                    xg.DrawString(headertext(11), Arial8, XBrushes.DarkBlue, New XRect(space(11), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 13 Then
                    xg.DrawString(headertext(12), Arial8, XBrushes.DarkBlue, New XRect(space(12), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 14 Then
                    xg.DrawString(headertext(13), Arial8, XBrushes.DarkBlue, New XRect(space(13), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If
                If countColumn >= 15 Then
                    xg.DrawString(headertext(14), Arial8, XBrushes.DarkBlue, New XRect(space(14), toppp - 25, 0, 0), XStringFormats.TopLeft)
                End If


                ' The final page runs from j up to the last counted row. With 45 rows at 20 per
                ' page, j is 40 and rows 40 to 44 print. With 40 rows, rows 20 to 39 print as a
                ' full page. countrows must not exceed DG.Rows.Count, or DG.Rows(k) fails.
                For k = j To countrows - 1

                    ' The serial continues from the earlier pages; row index 40 prints as 41.
                    xg.DrawString(k + 1, Arial8, XBrushes.Black, New XRect(25, toppp, 0, 0), XStringFormats.TopLeft)
                    If countColumn >= 1 Then
                        ' Cells go through the same null handling and 45-character limit as on the
                        ' full pages.
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(0)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(0), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(1)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(1), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(2)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(2), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(3)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(3), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(4)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(4), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(5)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(5), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(6)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(6), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(7)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(7), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(8)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(8), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(9)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(9), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(10)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(10), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(11)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(11), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(12)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(12), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(13)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(13), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        xg.DrawString(Mid(PdfCellText(DG.Rows(k).Cells(st1(14)).Value), 1, 45), Arial8, XBrushes.Black, New XRect(space(14), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' After the loop, toppp sits one row pitch below the last row drawn, and that
                    ' is where the footer goes.
                    toppp = toppp + 20
                Next k
                ' In this branch i is tpages, so the condition always holds: the closing rule and
                ' the footer appear only on the final page.
                If i = tpages Then
                    ' The closing rule falls 5 points above toppp. If the last row is at y 180,
                    ' toppp is 200, the rule is at y 195 and the footer text starts at y 200.
                    xg.DrawLine(pen, New XPoint(775, toppp - 5), New XPoint(20, toppp - 5))
                    If countColumn >= 1 Then
                        ' Footer labels use Arial9 and the same space offsets as the data, so each
                        ' one sits under its column. Footertext needs Min(countColumn, 15)
                        ' entries.
                        xg.DrawString(Footertext(0), Arial9, XBrushes.Black, New XRect(space(0), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 2 Then
                        xg.DrawString(Footertext(1), Arial9, XBrushes.Black, New XRect(space(1), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 3 Then
                        xg.DrawString(Footertext(2), Arial9, XBrushes.Black, New XRect(space(2), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 4 Then
                        xg.DrawString(Footertext(3), Arial9, XBrushes.Black, New XRect(space(3), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 5 Then
                        xg.DrawString(Footertext(4), Arial9, XBrushes.Black, New XRect(space(4), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 6 Then
                        xg.DrawString(Footertext(5), Arial9, XBrushes.Black, New XRect(space(5), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 7 Then
                        xg.DrawString(Footertext(6), Arial9, XBrushes.Black, New XRect(space(6), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 8 Then
                        xg.DrawString(Footertext(7), Arial9, XBrushes.Black, New XRect(space(7), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 9 Then
                        xg.DrawString(Footertext(8), Arial9, XBrushes.Black, New XRect(space(8), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 10 Then
                        xg.DrawString(Footertext(9), Arial9, XBrushes.Black, New XRect(space(9), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 11 Then
                        xg.DrawString(Footertext(10), Arial9, XBrushes.Black, New XRect(space(10), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 12 Then
                        xg.DrawString(Footertext(11), Arial9, XBrushes.Black, New XRect(space(11), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 13 Then
                        xg.DrawString(Footertext(12), Arial9, XBrushes.Black, New XRect(space(12), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 14 Then
                        xg.DrawString(Footertext(13), Arial9, XBrushes.Black, New XRect(space(13), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                    If countColumn >= 15 Then
                        xg.DrawString(Footertext(14), Arial9, XBrushes.Black, New XRect(space(14), toppp, 0, 0), XStringFormats.TopLeft)
                    End If
                End If
                ' Same page-number format and fixed position as on the full pages.
                xg.DrawString("-: " & i & " :-", Arial9, XBrushes.Black, New XRect(390, 585, 0, 0), XStringFormats.TopLeft)
                j = j + totalrowsperpage
            End If
        Next i
        ' Common.Adresss is module-level state elsewhere; it is set to "No" only after every page
        ' has been drawn, so code reading it after this call sees "No".
        Common.Adresss = "No"
        ' The document is returned without being saved or shown, so writing it out falls to the
        ' caller.
        Return pdfdoc

    End Function

    ' A database null cell is printed as empty text; other values convert as before.
    Private Function PdfCellText(ByVal v As Object) As String
        ' CStr on DBNull.Value throws InvalidCastException, so a database null must be caught
        ' before the conversion.
        If IsDBNull(v) Then Return ""
        ' Any other value goes through the Visual Basic string conversion, so numbers and dates
        ' are formatted by the current culture.
        Return CStr(v)
    End Function

End Module
