' Builds the agent copy pages of a PDF. NewPages5 reads one agency record from AgencyMaster, then
' appends A4 pages to the PdfSharp document it is given. Each page gets shaded header bands with
' the agency details, a logo, the proposer figures and two-line column headings, followed by a
' block of plan rows from DataGridView3. Rows are split 55 per page by moving a Cp..Lrec index
' window through the grid, and every page redraws the whole header. The agency code and the
' proposer values come from the form's sss array; the method only adds pages and never saves the
' document.
Imports System.Data.OleDb
Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    Private Sub NewPages5(ByVal document As PdfSharp.Pdf.PdfDocument)

        ' The connection is never opened here; the data adapter's Fill opens a closed connection
        ' itself and closes it again afterwards.
        Dim cons As OleDbConnection = New OleDbConnection(u.strConnAgent)
        Dim creadataset1, creadataset As DataSet
        Dim creadatatable As DataTable
        Dim creaoledbdatadapter As OleDbDataAdapter

        creadataset = New DataSet
        creadatatable = New DataTable
        ' The address parts are joined with commas into one Address column, so the result has
        ' exactly five columns, which the drawing code later reads by position 0 to 4.
        creaoledbdatadapter = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cons)
        ' OleDb binds parameters by position to the "?" placeholder, so the name "@AgencyCode" is
        ' ignored and only the order of Add calls matters.
        creaoledbdatadapter.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        ' The rows go into a table named AgencyMaster, which the next line retrieves by that name.
        creaoledbdatadapter.Fill(creadataset, "AgencyMaster")
        creadatatable = creadataset.Tables("AgencyMaster")

        Dim page As PdfSharp.Pdf.PdfPage
        Dim gfx As PdfSharp.Drawing.XGraphics
        Dim font As PdfSharp.Drawing.XFont
        Dim font1 As PdfSharp.Drawing.XFont
        Dim font22 As PdfSharp.Drawing.XFont
        Dim font21 As PdfSharp.Drawing.XFont
        Dim font2 As PdfSharp.Drawing.XFont
        Dim div, [rem], RecPerPage, totRec, Totpage, page1, Cp, Frec, Lrec, yy1 As Integer
        Dim totAmt As Double

        ' The page size counts rows drawn per page, including the row that takes the "Total"
        ' label.
        RecPerPage = 55
        ' Page count is the ceiling of rows / 55. For example, 120 rows gives quotient 2 with
        ' remainder 10, so Totpage becomes 3. With no grid rows Totpage is 0, the loop never runs
        ' and no page is added.
        Totpage = Math.DivRem(DataGridView3.Rows.Count, RecPerPage, [rem])
        If [rem] > 0 Then
            Totpage = Totpage + 1
        Else
            Totpage = Totpage
        End If

        ' The first page covers grid indexes 0 to 54. Cp and Lrec are inclusive bounds that move
        ' forward by RecPerPage after each page.
        Cp = 0
        Lrec = RecPerPage - 1
        totRec = DataGridView3.Rows.Count

        For page1 = 1 To Totpage
            ' On the last page the upper bound is clamped to the final grid row. With 120 rows,
            ' page 3 runs from Cp = 110 to Lrec = 119 rather than 164.
            If page1 = Totpage Then
                Lrec = DataGridView3.Rows.Count - 1
            End If

            ' Each new page is appended after any pages the document already holds, so the caller
            ' decides where these pages fall.
            page = document.AddPage()
            page.Size = PdfSharp.PageSize.A4

            gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
            font = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Regular)
            font1 = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Bold)
            font22 = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyleEx.Bold)
            font21 = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Bold)
            font2 = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Regular)

            ' yy1 is reset to 220 on every page. The header bands, rules and column headings are
            ' placed at fixed offsets above it, and the data rows start at it.
            yy1 = 220

            gfx.DrawString("Agent Copy", font22, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yy1 - 55, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' The wide pens act as filled horizontal bands. A line of width w is centred on its y
            ' coordinate, so it covers w/2 points above and below it.
            Dim p55p8 As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            p55p8.Width = 35
            Dim p1 As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(0, 0, 0))
            p1.Width = 1
            Dim pp As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(218, 230, 233))
            pp.Width = 55
            Dim p55p9 As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            p55p9.Width = 60

            ' With yy1 = 220 the bands are centred at y 70 (60 wide, behind the agency block and
            ' logo), 135 (55 wide, behind the proposer fields) and 200 (35 wide, behind the column
            ' headings). All span x 15 to 580.
            gfx.DrawLine(p55p9, New PdfSharp.Drawing.XPoint(580, yy1 - 150), New PdfSharp.Drawing.XPoint(15, yy1 - 150))
            gfx.DrawLine(pp, New PdfSharp.Drawing.XPoint(580, yy1 - 85), New PdfSharp.Drawing.XPoint(15, yy1 - 85))
            gfx.DrawLine(p55p8, New PdfSharp.Drawing.XPoint(580, yy1 - 20), New PdfSharp.Drawing.XPoint(15, yy1 - 20))
            ' Thin black rules at y 182, 218, 107 and 162 outline the heading band and the
            ' proposer block.
            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 38), New PdfSharp.Drawing.XPoint(15, yy1 - 38))

            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 2), New PdfSharp.Drawing.XPoint(15, yy1 - 2))
            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 113), New PdfSharp.Drawing.XPoint(15, yy1 - 113))
            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 58), New PdfSharp.Drawing.XPoint(15, yy1 - 58))


            ' Rows(0) is read on every page; with no matching AgencyMaster row the agency lines
            ' are left blank. Item(0) to Item(4) follow the SELECT column order: name, religion,
            ' address, mobile, email.
            If creadatatable.Rows.Count > 0 Then
            gfx.DrawString(creadatatable.Rows(0).Item(0).ToString, font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 44, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(creadatatable.Rows(0).Item(1).ToString, font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 54, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(creadatatable.Rows(0).Item(2).ToString, font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 64, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(creadatatable.Rows(0).Item(3).ToString, font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 74, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(creadatatable.Rows(0).Item(4).ToString, font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 84, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            End If

            gfx.DrawString("Proposer’s Name", font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The proposer values are drawn directly from sss indexes 11, 3, 15 and 16. The labels
            ' sit at x 90 and 370, and their values at x 200 and 510.
            gfx.DrawString(sss(11), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Proposer’s Age", font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(3), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Yearly Premium", font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", font21, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' The logo is scaled into a 50 by 50 box at (20, 44), left of the agency text that
            ' starts at x 90.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            'left side
            gfx.DrawString("Sr.No.", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(38, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(38, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Each column heading has two lines, at yy1 - 25 and yy1 - 15. The columns start at x
            ' 70 and step 50 points to 520, and the data cells below use the same x positions.
            gfx.DrawString("Plan", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("/Term/PPT", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Sum", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Assured", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("F.A.", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Rate", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Bonus", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Rate", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Yearly", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Hf-Yearly", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Quarterly", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("ECS", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Monthly", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Single", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yy1 - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Premium", font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yy1 - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Both ends are inclusive, so each full page draws Lrec - Cp + 1 = 55 rows.
            For i = Cp To Lrec
                ' The row at the page's upper bound is labelled "Total" instead of a serial
                ' number. This applies to the last drawn row of every page, not only the final
                ' page.
                If i = Lrec Then
                    gfx.DrawString("Total", font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Else
                    ' Serial numbers are 1-based grid positions, so they continue across pages.
                    ' For example, the first row of page 2 shows 56.
                    gfx.DrawString(i + 1, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                ' Cells 0, 1 and 2 are joined with "/" to fill the Plan/Term/PPT column. The
                ' following cells are drawn in the order 6, 14, 15, 8, 9, 10, 11, 12, so the
                ' grid's column order does not match the printed order.
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(0).Value & "/" & DataGridView3.Rows().Item(i).Cells(1).Value & "/" & DataGridView3.Rows().Item(i).Cells(2).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(6).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(14).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(15).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(8).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(9).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(10).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(11).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows().Item(i).Cells(12).Value, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                ' The Single Premium column always prints a literal "0" and reads no grid cell.
                gfx.DrawString("0", font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yy1, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                ' Rows are spaced 12 points apart, so a full page's rows run from y 220 down to y
                ' 868.
                yy1 = yy1 + 12
            Next


            ' After the loop, yy1 is one pitch past the last drawn row. These two rules, at its
            ' top (yy1 - 12) and just under its text (yy1 - 2), frame that last row.
            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 12), New PdfSharp.Drawing.XPoint(15, yy1 - 12))

            gfx.DrawLine(p1, New PdfSharp.Drawing.XPoint(580, yy1 - 2), New PdfSharp.Drawing.XPoint(15, yy1 - 2))

            ' Moving both bounds by RecPerPage sets the window for the next page, for example from
            ' 0..54 to 55..109.
            Cp = Cp + RecPerPage
            Lrec = Lrec + RecPerPage
            totRec = totRec - RecPerPage
        Next

    End Sub

End Class
