' Renders the retirement-benefits table held in DataGridView6 into the given PDF document, 45 grid
' rows per A4 page. Agency details are read once from AgencyMaster, using the code in sss(17).
' Every page then repeats the same header: shaded bands, the agency block, the logo, proposer
' fields taken from sss and two rows of column captions. The rows drawn on each page come from the
' index window CountI..CountJ, which moves down 45 rows after each page. The desired-income value
' inc is kept across pages.
Imports System.Data.OleDb
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp
Imports System.IO.Path
Partial Public Class Pen815
    Inherits System.Windows.Forms.Form


                                Private Sub NewPages4(ByVal document As PdfDocument)

                                    ' The adapter below opens and closes this connection itself
                                    ' during Fill, because Fill does that when it is given a
                                    ' closed connection, so no explicit Open is needed here.
                                    Dim conn As New OleDbConnection(Module8.u.strConnAgent)
                                    Dim ds As New DataSet
                                    Dim dtAgency As New DataTable
                                    Dim adp As OleDbDataAdapter
                                    ' The query builds the address column by joining four fields
                                    ' with commas using the & operator, so the table holds one
                                    ' address string that can be drawn as is. The single ? is a
                                    ' positional OleDb parameter, filled by the next line.
                                    adp = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn)
                                    ' OleDb binds parameters by position, so the name "?" is only
                                    ' a label. If(sss(17), "") passes an empty code when sss(17)
                                    ' is Nothing, so the query runs for an empty code instead of
                                    ' receiving Nothing.
                                    adp.SelectCommand.Parameters.AddWithValue("?", If(sss(17), ""))
                                    ' The query runs once, before any page is drawn, and every
                                    ' page reuses the resulting table.
                                    adp.Fill(ds, "AgencyMaster")
                                    dtAgency = ds.Tables("AgencyMaster")

                                    Dim RCount As Integer
                                    ' rc is the number of grid rows per page. It sets the page
                                    ' count, the width of the row window and the step between
                                    ' windows, so changing it alone changes all three. At 12
                                    ' points per row, 45 rows run from y 220 to 760, which leaves
                                    ' room for the closing block on an A4 page.
                                    Dim rc As Integer = 45
                                    ' DivRem returns the number of full pages and puts the
                                    ' leftover row count into RCount. For 100 rows it returns 2
                                    ' full pages and sets RCount to 10.
                                    Dim aa45 As Integer = Math.DivRem(DataGridView6.Rows.Count, rc, RCount)
                                    Dim CountI As Integer = 0
                                    ' CountI..CountJ is the inclusive range of grid row indexes
                                    ' drawn on the current page, starting at 0..44.
                                    Dim CountJ As Integer = rc - 1
                                    Dim CountK As Integer = DataGridView6.Rows.Count
                                    Dim d As Integer


                                    ' A partial last page adds one more page, so 100 rows become 3
                                    ' pages covering rows 0-44, 45-89 and 90-99. With exactly 90
                                    ' rows, RCount is 0 and there are 2 pages. With no rows, aa45
                                    ' stays 0, the loop never runs and no page is added to the
                                    ' document.
                                    If RCount > 0 Then aa45 = aa45 + 1 Else aa45 = aa45
                                    ' Val reads only the leading numeric part of the text and
                                    ' yields 0 for empty or non-numeric text. A budget typed with
                                    ' separators, such as "10,000", therefore reads as 10.
                                    Dim inc As Integer = Val(txtYlyPrmBudget.Text)
                                    For d = 1 To aa45
                                        ' On the last page the window end is clamped to the final
                                        ' row index, so a partial page stops at the data. On every
                                        ' other page CountJ already ends 44 rows after CountI.
                                        If d = aa45 Then
                                            CountJ = DataGridView6.Rows.Count - 1
                                        Else
                                        End If
                                        ' Each pass adds a fresh A4 page and a graphics context
                                        ' bound to it, and everything drawn below goes onto that
                                        ' page only.
                                        Dim page As PdfPage = document.AddPage
                                        page.Size = PageSize.A4
                                        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
                                        ' Fonts are rebuilt for each page. The 6.5-point pair
                                        ' serves the table body and the column captions, and the
                                        ' 9- and 10-point fonts serve the title and the header
                                        ' fields.
                                        Dim font171 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
                                        Dim font141 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
                                        Dim font1 As New XFont("Verdana", 10, XFontStyleEx.Bold)
                                        Dim font2 As New XFont("Verdana", 9, XFontStyleEx.Bold)
                                        Dim font25 As New XFont("Verdana", 9, XFontStyleEx.Regular)
                                        ' tx is the y position of the first table row. The title,
                                        ' the bands and the header rules sit at fixed offsets
                                        ' above it, and tx then advances 12 points per row.
                                        Dim tx As Integer = 220
                                        gfx.DrawString("Benefits during the Retirement Period", font1, XBrushes.Black, New XRect(200, tx - 55, 0, 0), XStringFormats.TopLeft)

                                        ' The wide pens act as filled bands, because a line's
                                        ' stroke is centred on its y. Width 60 at y 70 shades 40
                                        ' to 100 (the agency block), width 55 at y 135 shades
                                        ' 107.5 to 162.5 (the proposer fields), and width 35 at y
                                        ' 200 shades 182.5 to 217.5 (the column captions).
                                        Dim pen35 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
                                        pen35.Width = 35
                                        Dim pen1 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
                                        pen1.Width = 1
                                        Dim penp As XPen = New XPen(XColor.FromArgb(218, 230, 233))
                                        penp.Width = 55
                                        Dim penp1 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
                                        penp1.Width = 60
                                        ' The bands are painted before any text, because later
                                        ' drawing covers earlier drawing. Moving these lines after
                                        ' the DrawString calls would hide the header text under
                                        ' the shading.
                                        gfx.DrawLine(penp1, New XPoint(590 - 10, tx - 150), New XPoint(10 + 5, tx - 150))
                                        gfx.DrawLine(penp, New XPoint(590 - 10, tx - 85), New XPoint(10 + 5, tx - 85))
                                        gfx.DrawLine(pen35, New XPoint(590 - 10, tx - 20), New XPoint(10 + 5, tx - 20))
                                        ' Thin rules at y 182 and 218 frame the caption band. The
                                        ' one at tx - 2 also sits just above the first data row at
                                        ' y 220.
                                        gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 38), New XPoint(10 + 5, tx - 38))
                                        gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 2), New XPoint(10 + 5, tx - 2))

                                        ' A short rule at y 205 under "Risk Cover" spans the
                                        ' Normal and Accident columns, from x 100 to 190.
                                        gfx.DrawLine(pen1, New XPoint(190, tx - 15), New XPoint(100, tx - 15))

                                        ' A short rule at y 194 under the returns group caption
                                        ' spans the Amount Received, Used for and Net Receivable
                                        ' columns, from x 378 to 522.
                                        gfx.DrawLine(pen1, New XPoint(516 + 6, tx - 26), New XPoint(378, tx - 26))

                                        ' Rules at y 107 and 162 border the band that holds the
                                        ' proposer fields.
                                        gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 113), New XPoint(15, tx - 113))
                                        gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 58), New XPoint(15, tx - 58))


                                        ' Every page reads the first row; an unknown agency code
                                        ' leaves the agency lines blank. Columns 0 to 4 follow the
                                        ' SELECT order: name, religion, joined address, mobile and
                                        ' email.
                                        If dtAgency.Rows.Count > 0 Then
                                        gfx.DrawString(dtAgency.Rows(0).Item(0).ToString, font2, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(dtAgency.Rows(0).Item(1).ToString, font2, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(dtAgency.Rows(0).Item(2).ToString, font25, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(dtAgency.Rows(0).Item(3).ToString, font25, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(dtAgency.Rows(0).Item(4).ToString, font25, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)
                                        End If

                                        ' The proposer fields come from fixed sss slots: 11 for
                                        ' the name, 3 for the age, 15 for the yearly premium and
                                        ' 16 for the tax rebate. Labels sit at x 90 and 370, and
                                        ' values sit at x 200 and 510.
                                        gfx.DrawString("Proposer’s Name", font2, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(sss(11), font25, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Proposer’s Age", font2, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(sss(3), font25, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Yearly Premium", font2, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(sss(15), font25, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Sec.80 CCE Tax Rebate", font2, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString(sss(16), font25, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)
                                        ' The logo is drawn at 20,44 as a 50 by 50 box on every
                                        ' page, to the left of the agency lines at x 90.
                                        gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

                                        ' Captions take two lines, the first at tx - 25 and the
                                        ' second at tx - 15, with the group caption above them at
                                        ' tx - 35. Their x positions match the data columns drawn
                                        ' below.
                                        gfx.DrawString("Returns From LIC", font141, XBrushes.Black, New XRect(410, tx - 35, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Risk Cover", font141, XBrushes.Black, New XRect(125, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Yearly", font141, XBrushes.Black, New XRect(200, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Tax", font141, XBrushes.Black, New XRect(241, tx - 25, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Net", font141, XBrushes.Black, New XRect(283, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Desired", font141, XBrushes.Black, New XRect(327, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Amount", font141, XBrushes.Black, New XRect(378, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Used for", font141, XBrushes.Black, New XRect(428, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Net", font141, XBrushes.Black, New XRect(482, tx - 25, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Loan", font141, XBrushes.Black, New XRect(531, tx - 25, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Year", font141, XBrushes.Black, New XRect(42, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Age", font141, XBrushes.Black, New XRect(67, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Normal", font141, XBrushes.Black, New XRect(101, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Accident", font141, XBrushes.Black, New XRect(158, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Premium", font141, XBrushes.Black, New XRect(200, tx - 15, 0, 0), XStringFormats.TopLeft)

                                        gfx.DrawString("Saved", font141, XBrushes.Black, New XRect(241, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Premium", font141, XBrushes.Black, New XRect(283, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Income", font141, XBrushes.Black, New XRect(327, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Received", font141, XBrushes.Black, New XRect(378, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Prem. Pymt.", font141, XBrushes.Black, New XRect(428, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Receivable", font141, XBrushes.Black, New XRect(482, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        gfx.DrawString("Available", font141, XBrushes.Black, New XRect(531, tx - 15, 0, 0), XStringFormats.TopLeft)
                                        ' The desired income carries on from page to page,
                                        ' because inc is declared before the page loop. Val
                                        ' returns a Double, and assigning it to this
                                        ' Integer drops the fraction on the first value and rounds
                                        ' on each later step.
                                        For i = CountI To CountJ
                                            ' Cells 0 to 6 go to the first seven columns in order,
                                            ' and each cell's Value is passed straight to
                                            ' DrawString.
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(0).Value, font171, XBrushes.Black, New XRect(42, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(1).Value, font171, XBrushes.Black, New XRect(67, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(2).Value, font171, XBrushes.Black, New XRect(101, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(3).Value, font171, XBrushes.Black, New XRect(158, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(4).Value, font171, XBrushes.Black, New XRect(200, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(5).Value, font171, XBrushes.Black, New XRect(240, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(6).Value, font171, XBrushes.Black, New XRect(283, tx, 0, 0), XStringFormats.TopLeft)
                                            ' The last row of the grid leaves the desired-income
                                            ' column blank. Every other row first grows inc by the
                                            ' inflation rate, so the first row already shows one
                                            ' year's growth. For example, a budget of 10000 at 6%
                                            ' shows 10600 and then 11236. This also leaves sss(14)
                                            ' empty after the last page.
                                            If i = DataGridView6.Rows.Count - 1 Then
                                                sss(14) = ""
                                            Else
                                                ' The inflation rate text is read again with Val for
                                                ' every row, so a rate of 0 or non-numeric text
                                                ' leaves inc unchanged.
                                                inc = inc + inc * Val(txtinflationrate.Text) / 100
                                                ' The grown value is stored in slot 14 of sss, and
                                                ' the next DrawString reads it back from there, so
                                                ' the text drawn is this stored value.
                                                sss(14) = inc
                                            End If
                                            gfx.DrawString(sss(14), font171, XBrushes.Black, New XRect(327, tx, 0, 0), XStringFormats.TopLeft)
                                            ' The returns group reads cell 9 for Amount Received,
                                            ' and cell 6 again for Used for Prem. Pymt., drawn at
                                            ' x 435 with the same value as Net Premium. It reads
                                            ' cell 10 for Net Receivable and cell 8 for Loan
                                            ' Available; cell 7 is not drawn.
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(9).Value, font171, XBrushes.Black, New XRect(378, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(6).Value, font171, XBrushes.Black, New XRect(435, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(10).Value, font171, XBrushes.Black, New XRect(482, tx, 0, 0), XStringFormats.TopLeft)
                                            gfx.DrawString(DataGridView6.Rows(i).Cells(8).Value, font171, XBrushes.Black, New XRect(531, tx, 0, 0), XStringFormats.TopLeft)

                                            ' Each row moves 12 points down, so after the loop tx
                                            ' lies 12 points below the last drawn row. The closing
                                            ' rules depend on that offset.
                                            tx = tx + 12
                                        Next
                                        ' With several pages, the closing rules and disclaimers
                                        ' are drawn only on the last page. With a single page, they are
                                        ' drawn on page 1.
                                        If aa45 > 1 Then
                                            If d = aa45 Then
                                                ' tx - 12 is the y of the last drawn row and tx - 2
                                                ' lies just below it, so the grid's final row is
                                                ' boxed between two rules. The bullet lines follow
                                                ' in 10-point steps from tx + 10. With a full page
                                                ' of 45 rows, tx is 760 and the last line starts at
                                                ' 820, inside the roughly 842-point A4 height.
                                                gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 12), New XPoint(10 + 5, tx - 12))
                                                gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 2), New XPoint(10 + 5, tx - 2))
                                                gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font141, XBrushes.Black, New XRect(35, tx + 10, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("independent life for yourself and your spouse on retirement.", font141, XBrushes.Black, New XRect(42, tx + 20, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font141, XBrushes.Black, New XRect(35, tx + 30, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font141, XBrushes.Black, New XRect(35, tx + 40, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", font141, XBrushes.Black, New XRect(42, tx + 50, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font141, XBrushes.Black, New XRect(35, tx + 60, 0, 0), XStringFormats.TopLeft)

                                            End If
                                        Else
                                            If d = 1 Then
                                                ' This is the same closing block as in the
                                                ' multi-page branch; the left end is written as 15
                                                ' here, which equals 10 + 5 there.
                                                gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 12), New XPoint(15, tx - 12))
                                                gfx.DrawLine(pen1, New XPoint(590 - 10, tx - 2), New XPoint(15, tx - 2))
                                                gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font141, XBrushes.Black, New XRect(35, tx + 10, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("independent life for yourself and your spouse on retirement.", font141, XBrushes.Black, New XRect(42, tx + 20, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font141, XBrushes.Black, New XRect(35, tx + 30, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font141, XBrushes.Black, New XRect(35, tx + 40, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", font141, XBrushes.Black, New XRect(42, tx + 50, 0, 0), XStringFormats.TopLeft)
                                                gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font141, XBrushes.Black, New XRect(35, tx + 60, 0, 0), XStringFormats.TopLeft)

                                            End If
                                        End If
                                        ' The window moves down by one page of rows, for example
                                        ' from 0..44 to 45..89. On the last page, CountJ is then
                                        ' clamped at the top of the loop.
                                        CountI = CountI + rc
                                        CountJ = CountJ + rc
                                        CountK = CountK - rc
                                    Next

                                End Sub

    End Class
