' Draws the "Benefits Before the Retirement Period" table from DataGridView5 into a
' caller-supplied PdfDocument, appending one A4 page for each block of up to 45 grid rows. Agency
' details come once from GetAgency and appear in every page header, next to proposer values read
' from sss. The page count is the row count divided by 45, rounded up. Each pass draws shaded
' bands, rules, header text, the logo and column titles, then rows pageframes through stoppage,
' and finally moves both bounds forward by 45.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    Private Sub NewPages3(ByVal document As PdfDocument)
        Dim cn As OleDbConnection = New OleDbConnection(Module8.u.strConnAgent)
        ' Indexes 0 through 6 of this array are read below, so GetAgency must return at least
        ' seven elements.
        Dim XAGcode() As String = GetAgency(GDComboAgencyCode.Text)

        ' When element 5 starts with "0 Mob.", its first two characters are cut so the printed
        ' line starts at "Mob.". Mid returns whatever exists, so a shorter string just fails the
        ' test.
        If Mid(XAGcode(5), 1, 6) = "0 Mob." Then
            XAGcode(5) = XAGcode(5).Remove(0, 2)
        End If

        Dim maxEntries As Integer = 45, pagecount As Integer
        ' DivRem returns the quotient and puts the remainder in pagecount, and any remainder adds
        ' a page. For example, 100 rows gives 2 remainder 10, so 3 pages, while 90 rows gives
        ' exactly 2 pages. With zero rows the count is 0, the loop never runs and no page is
        ' added.
        Dim pagecount1 = Math.DivRem(DataGridView5.Rows.Count, maxEntries, pagecount)
        If pagecount > 0 Then
            pagecount1 += 1
        Else
            pagecount1 = pagecount1
        End If
        ' pageframes and stoppage are the first and last grid row indexes for the current page,
        ' and DGrows drops by 45 per page.
        Dim pageframes As Integer = 0 ' first
        Dim stoppage As Integer = maxEntries - 1 ' second
        Dim DGrows As Integer = DataGridView5.Rows.Count ' third

        For ener As Integer = 1 To pagecount1
            ' On the final page the stop index is clamped to the last row. For 100 rows, page 3
            ' covers rows 90 to 99 instead of 90 to 134, which would index past the grid.
            If ener = pagecount1 Then
                stoppage = DataGridView5.Rows.Count - 1
            End If

            ' Each pass appends its page to the end of the document, so pages follow row order.
            Dim PDFpaga As PdfPage = document.AddPage()
            PDFpaga.Size = PageSize.A4
            Dim xgrafx As XGraphics = XGraphics.FromPdfPage(PDFpaga)

            Dim font2 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim font21 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim font10bR As New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim font9bR As New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim font9R As New XFont("Verdana", 9, XFontStyleEx.Regular)
            ' Reset to 220 on every page. The title, bands and column rules are placed relative to
            ' it, and it then becomes the y of the first data row.
            Dim yaxes As Integer = 220

            xgrafx.DrawString("Benefits Before the Retirement Period", font10bR, XBrushes.Black, New XRect(200, yaxes - 55, 0, 0), XStringFormats.TopLeft)

            Dim blueStuffs2 As New XPen(XColor.FromArgb(177, 226, 225))
            blueStuffs2.Width = 35
            Dim blackline2 As New XPen(XColor.FromArgb(0, 0, 0))
            blackline2.Width = 1
            Dim bluepen3 As New XPen(XColor.FromArgb(218, 230, 233))
            bluepen3.Width = 55
            Dim bluepen2 As New XPen(XColor.FromArgb(177, 226, 225))
            bluepen2.Width = 60
            ' Wide pens drawn as horizontal lines act as filled bars centred on their y. The
            ' 60-wide bar at y 70 spans 40 to 100 behind the agency block, the 55-wide bar at 135
            ' spans 107.5 to 162.5 behind the proposer fields, and the 35-wide bar at 200 spans
            ' 182.5 to 217.5 behind the column headings.
            xgrafx.DrawLine(bluepen2, New XPoint(580, yaxes - 150), New XPoint(15, yaxes - 150))
            xgrafx.DrawLine(bluepen3, New XPoint(580, yaxes - 85), New XPoint(15, yaxes - 85))
            xgrafx.DrawLine(blueStuffs2, New XPoint(580, yaxes - 20), New XPoint(15, yaxes - 20))
            xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 38), New XPoint(15, yaxes - 38))
            xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 2), New XPoint(15, yaxes - 2))
            xgrafx.DrawLine(blackline2, New XPoint(255, yaxes - 15), New XPoint(155, yaxes - 15))

            xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 113), New XPoint(15, yaxes - 113))
            xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 58), New XPoint(15, yaxes - 58))

            ' The agency lines sit at fixed y 44 to 84 at x 90, just right of the 50-point logo
            ' drawn at x 20.
            xgrafx.DrawString(XAGcode(0), font9bR, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(XAGcode(1), font9bR, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(XAGcode(2) & " " & XAGcode(3) & " " & XAGcode(4), font9R, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(XAGcode(5), font9R, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(XAGcode(6), font9R, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)


            xgrafx.DrawString("Proposer’s Name", font9bR, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            ' sss is read at indexes 11, 3, 15 and 16, so it needs at least 17 elements.
            xgrafx.DrawString(sss(11), font9R, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Proposer’s Age", font9bR, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(sss(3), font9R, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Yearly Premium", font9bR, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(sss(15), font9R, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Sec.80 CCE Tax Rebate", font9bR, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString(sss(16), font9R, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)

            xgrafx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' Headings take two lines at y 195 and 205, above the first data row at 220.
            xgrafx.DrawString("Risk Cover", font21, XBrushes.Black, New XRect(190, yaxes - 25, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Yearly", font21, XBrushes.Black, New XRect(310, yaxes - 25, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Tax", font21, XBrushes.Black, New XRect(390, yaxes - 25, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Net", font21, XBrushes.Black, New XRect(450, yaxes - 25, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Loan", font21, XBrushes.Black, New XRect(520, yaxes - 25, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Year", font21, XBrushes.Black, New XRect(42, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Age", font21, XBrushes.Black, New XRect(90, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Normal", font21, XBrushes.Black, New XRect(160, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Accident", font21, XBrushes.Black, New XRect(220, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Premium", font21, XBrushes.Black, New XRect(310, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Saved", font21, XBrushes.Black, New XRect(390, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Premium", font21, XBrushes.Black, New XRect(450, yaxes - 15, 0, 0), XStringFormats.TopLeft)
            xgrafx.DrawString("Available", font21, XBrushes.Black, New XRect(520, yaxes - 15, 0, 0), XStringFormats.TopLeft)


            ' Rows step down 12 points each, so a full page of 45 rows runs from y 220 to 748.
            For i As Integer = pageframes To stoppage
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(0).Value, font2, XBrushes.Black, New XRect(42, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(1).Value, font2, XBrushes.Black, New XRect(90, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(2).Value, font2, XBrushes.Black, New XRect(160, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(3).Value, font2, XBrushes.Black, New XRect(220, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(4).Value, font2, XBrushes.Black, New XRect(310, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(5).Value, font2, XBrushes.Black, New XRect(390, yaxes, 0, 0), XStringFormats.TopLeft)
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(6).Value, font2, XBrushes.Black, New XRect(450, yaxes, 0, 0), XStringFormats.TopLeft)
                ' Cell 7 is skipped, and the Loan Available column shows cell 8.
                xgrafx.DrawString(DataGridView5.Rows(i).Cells(8).Value, font2, XBrushes.Black, New XRect(520, yaxes, 0, 0), XStringFormats.TopLeft)
                yaxes = yaxes + 12

            Next

            ' The closing double rule under the last row is drawn only on the last page when there are
            ' several pages, or on page 1 when there is just one.
            If pagecount1 > 1 Then
                ' After the row loop, yaxes is 12 past the last row's top. The rules at yaxes-12
                ' and yaxes-2 therefore frame that last row.
                If ener = pagecount1 Then
                    xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 12), New XPoint(15, yaxes - 12))
                    xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 2), New XPoint(15, yaxes - 2))
                End If
            Else
                If ener = 1 Then
                    xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 12), New XPoint(15, yaxes - 12))
                    xgrafx.DrawLine(blackline2, New XPoint(580, yaxes - 2), New XPoint(15, yaxes - 2))
                End If
            End If

            ' Both bounds move by 45 together, so page 2 starts at rows 45 to 89 before any
            ' clamping on the last page.
            pageframes = pageframes + maxEntries
            stoppage = stoppage + maxEntries
            DGrows = DGrows - maxEntries
        Next
    End Sub
End Class
