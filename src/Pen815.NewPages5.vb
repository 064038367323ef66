' Builds the agent-copy pages of a PDF quote from the rows of DataGridView3, adding them to the
' document passed in. It first loads one agency record by the code held in sss(17). The grid rows
' are then split into pages of 55. Each page repeats the same header: colour bands, agency
' details, logo, proposer fields from sss, and two-line column headings. Below the header go that
' page's slice of rows, 12 points apart. Pages are filled in order, with c and d marking the first
' and last grid row index of the current page.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class Pen815
    Inherits Form

    Private Sub NewPages5(ByVal document As PdfDocument)


        Dim lines As Integer
        Dim c As Integer
        Dim d As Integer
        Dim e As Integer
        Dim cnt, cnt5 As Integer
        ' Read once, this drives the page count; the last page re-reads Rows.Count for its end
        ' index.
        cnt5 = DataGridView3.Rows.Count


        Dim conn As New OleDb.OleDbConnection(u.strConnAgent)
        Dim sqlstr As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' Access-style & concatenation joins the four address parts with commas into one Address
        ' column. Column order matters, because the drawing code reads fields by position, Item(0)
        ' to Item(4).
        sqlstr = "select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?"
        Dim da As New OleDb.OleDbDataAdapter(sqlstr, conn)
        ' OleDb binds "?" placeholders by position, not by name. If sss(17) is Nothing, an empty
        ' string is bound instead.
        da.SelectCommand.Parameters.AddWithValue("AgencyCode", If(sss(17), ""))
        ' With no matching agency row, the agency lines of each page stay blank.
        da.Fill(ds, "AgencyMaster")
        dt = ds.Tables("AgencyMaster")

        Dim count As Integer
        Dim [rem] As Integer
        ' Rows per page. It sets the page count below and the slice that c and d advance by after
        ' each page.
        count = 55
        ' Ceiling division. For example, 120 rows gives 120 \ 55 = 2 with remainder 10, so 3
        ' pages. With 0 rows no page is added at all, and 55 rows gives exactly 1 page.
        lines = cnt5 \ count
        [rem] = cnt5 Mod count
        If [rem] > 0 Then
            lines = lines + 1
        End If

        ' c and d are the inclusive first and last row indexes of the page being drawn, starting
        ' at 0 to 54.
        c = 0
        d = count - 1

        e = DataGridView3.Rows.Count

        For cnt = 1 To lines

            ' The final page stops at the grid's last row rather than a full 55. With 120 rows,
            ' page 3 covers indexes 110 to 119.
            If cnt = lines Then
                d = DataGridView3.Rows.Count - 1
            End If

            ' PREPARE PDF
            Dim page1 As PdfPage = document.AddPage()
            page1.Size = PageSize.A4
            ' A fresh XGraphics per page. Everything drawn after this lands on page1 only.
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page1)
            Dim font8, font7, font, font9 As XFont
            font7 = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            font8 = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            font = New XFont("Verdana", 10, XFontStyleEx.Bold)
            font9 = New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim font10 As XFont
            font10 = New XFont("Verdana", 9, XFontStyleEx.Regular)
            ' Baseline y for the table. The "Agent Copy" title, the bands and the column headings
            ' are placed relative to it, while the agency and proposer text use fixed coordinates.
            Dim rowno As Integer = 220

            gfx.DrawString("Agent Copy", font, XBrushes.Black,
                       New XRect(270, rowno - 55, 0, 0),
                       XStringFormats.TopLeft)


            ' Wide pens stroke horizontal lines that act as filled colour bands centred on their
            ' y. This width 35 band at y 200 spans 182.5 to 217.5, behind the column headings at
            ' 195 and 205.
            Dim myPen As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen.Width = 35
            Dim myPen1 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            myPen1.Width = 1
            Dim myPen2 As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            myPen2.Width = 55
            Dim myPen3 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen3.Width = 60
            ' Width 60 centred at y 70 covers 40 to 100, the strip holding the logo and agency
            ' text. Bands are drawn before any text so the text sits on top; reversing the order
            ' would hide it.
            gfx.DrawLine(myPen3, New XPoint(580, rowno - 150), New XPoint(15, rowno - 150))
            'proposals
            gfx.DrawLine(myPen2, New XPoint(580, rowno - 85), New XPoint(15, rowno - 85))


            gfx.DrawLine(myPen, New XPoint(580, rowno - 20), New XPoint(15, rowno - 20))
            ' Thin black rules at 182 and 218 border the heading band.
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 38), New XPoint(15, rowno - 38))
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 2), New XPoint(15, rowno - 2))

            ' Rules at 107 and 162 border the proposer band.
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 113), New XPoint(15, rowno - 113))
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 58), New XPoint(15, rowno - 58))

            ' Field order follows the select list: name, religion, joined address, mobile, email.
            If dt.Rows.Count > 0 Then
            gfx.DrawString(dt.Rows(0).Item(0).ToString, font9, XBrushes.Black,
                        New XRect(90, 44, 0, 0),
                        XStringFormats.TopLeft)

            gfx.DrawString(dt.Rows(0).Item(1).ToString, font9, XBrushes.Black,
                        New XRect(90, 54, 0, 0),
                       XStringFormats.TopLeft)

            gfx.DrawString(dt.Rows(0).Item(2).ToString, font10, XBrushes.Black,
                        New XRect(90, 64, 0, 0),
                       XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(3).ToString, font10, XBrushes.Black,
                        New XRect(90, 74, 0, 0),
                       XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(4).ToString, font10, XBrushes.Black,
                        New XRect(90, 84, 0, 0),
                       XStringFormats.TopLeft)
            End If


            gfx.DrawString("Proposer’s Name", font9, XBrushes.Black,
                      New XRect(90, 115, 0, 0),
                      XStringFormats.TopLeft)


            ' Proposer values are read by fixed index from sss, each paired with the bold label to
            ' its left.
            gfx.DrawString(sss(11), font10, XBrushes.Black,
                      New XRect(200, 115, 0, 0),
                      XStringFormats.TopLeft)

            gfx.DrawString("Proposer’s Age", font9, XBrushes.Black,
                      New XRect(370, 115, 0, 0),
                      XStringFormats.TopLeft)


            gfx.DrawString(sss(3), font10, XBrushes.Black,
                      New XRect(510, 115, 0, 0),
                      XStringFormats.TopLeft)

            gfx.DrawString("Yearly Premium", font9, XBrushes.Black,
                     New XRect(90, 135, 0, 0),
                     XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font10, XBrushes.Black,
                      New XRect(200, 135, 0, 0),
                      XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", font9, XBrushes.Black,
                     New XRect(370, 135, 0, 0),
                     XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font10, XBrushes.Black,
                      New XRect(510, 135, 0, 0),
                      XStringFormats.TopLeft)


            ' The image returned by ImageFind("Logo1") is scaled into a 50 by 50 box at the page's
            ' top left, level with the agency text.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)


            ' Each heading is two stacked lines, at rowno-25 and rowno-15. Their x positions match
            ' the data columns drawn in the loop below, 50 points apart from 120 onward.
            gfx.DrawString("Sr.No.", font8, XBrushes.Black,
                       New XRect(38, rowno - 15, 0, 0),
                       XStringFormats.TopLeft)

            gfx.DrawString("", font8, XBrushes.Black,
                       New XRect(38, rowno - 25, 0, 0),
                       XStringFormats.TopLeft)


            gfx.DrawString("Plan", font8, XBrushes.Black,
                       New XRect(70, rowno - 25, 0, 0),
                       XStringFormats.TopLeft)
            gfx.DrawString("/Term/PPT", font8, XBrushes.Black,
                      New XRect(70, rowno - 15, 0, 0),
                      XStringFormats.TopLeft)

            gfx.DrawString("Sum", font8, XBrushes.Black,
                          New XRect(120, rowno - 25, 0, 0),
                          XStringFormats.TopLeft)
            gfx.DrawString("Assured", font8, XBrushes.Black,
                      New XRect(120, rowno - 15, 0, 0),
                      XStringFormats.TopLeft)


            gfx.DrawString("F.A.", font8, XBrushes.Black,
                          New XRect(170, rowno - 25, 0, 0),
                          XStringFormats.TopLeft)
            gfx.DrawString("Rate", font8, XBrushes.Black,
                      New XRect(170, rowno - 15, 0, 0),
                      XStringFormats.TopLeft)


            gfx.DrawString("Bonus", font8, XBrushes.Black,
                          New XRect(220, rowno - 25, 0, 0),
                          XStringFormats.TopLeft)
            gfx.DrawString("Rate", font8, XBrushes.Black,
                      New XRect(220, rowno - 15, 0, 0),
                      XStringFormats.TopLeft)

            gfx.DrawString("Yearly", font8, XBrushes.Black,
                        New XRect(270, rowno - 25, 0, 0),
                        XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
                      New XRect(270, rowno - 15, 0, 0),
                      XStringFormats.TopLeft)

            gfx.DrawString("Hf-Yearly", font8, XBrushes.Black,
                       New XRect(320, rowno - 25, 0, 0),
                       XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
              New XRect(320, rowno - 15, 0, 0),
              XStringFormats.TopLeft)


            gfx.DrawString("Quarterly", font8, XBrushes.Black,
                      New XRect(370, rowno - 25, 0, 0),
                      XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
                New XRect(370, rowno - 15, 0, 0),
                XStringFormats.TopLeft)

            gfx.DrawString("ECS", font8, XBrushes.Black,
                    New XRect(420, rowno - 25, 0, 0),
                    XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
              New XRect(420, rowno - 15, 0, 0),
              XStringFormats.TopLeft)


            gfx.DrawString("Monthly", font8, XBrushes.Black,
                      New XRect(470, rowno - 25, 0, 0),
                      XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
                New XRect(470, rowno - 15, 0, 0),
                XStringFormats.TopLeft)
            gfx.DrawString("Single", font8, XBrushes.Black,
                     New XRect(520, rowno - 25, 0, 0),
                     XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black,
                New XRect(520, rowno - 15, 0, 0),
                XStringFormats.TopLeft)


            ' The loop variable is implicitly declared. It runs over grid indexes, not page-local
            ' positions, so serial numbers continue across pages; page 2 starts at 56.
            For i = c To d
                ' The grid's last row gets the label "Total" in place of a serial
                ' number.
                If i = DataGridView3.Rows.Count - 1 Then
                    gfx.DrawString("Total", font7, XBrushes.Black,
                        New XRect(42, rowno, 0, 0),
                        XStringFormats.TopLeft)
                Else
                    ' The integer is converted to text implicitly for DrawString.
                    gfx.DrawString(i + 1, font7, XBrushes.Black,
                        New XRect(42, rowno, 0, 0),
                        XStringFormats.TopLeft)
                End If
                ' Cells 0, 1 and 2 are joined with slashes under the Plan/Term/PPT heading.
                gfx.DrawString(DataGridView3.Rows(i).Cells(0).Value & "/" & DataGridView3.Rows(i).Cells(1).Value & "/" & DataGridView3.Rows(i).Cells(2).Value,
                       font7, XBrushes.Black,
                       New XRect(70, rowno, 0, 0),
                       XStringFormats.TopLeft)
                ' The grid cells are not printed in column order. Cell 6 goes under Sum Assured,
                ' 14 under F.A. Rate, 15 under Bonus Rate, and 8 to 12 under the five premium
                ' modes.
                gfx.DrawString(DataGridView3.Rows(i).Cells(6).Value, font7, XBrushes.Black,
                         New XRect(120, rowno, 0, 0),
                           XStringFormats.TopLeft)

                gfx.DrawString(DataGridView3.Rows(i).Cells(14).Value, font7, XBrushes.Black,
                     New XRect(170, rowno, 0, 0),
                     XStringFormats.TopLeft)

                gfx.DrawString(DataGridView3.Rows(i).Cells(15).Value, font7, XBrushes.Black,
                     New XRect(220, rowno, 0, 0),
                     XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows(i).Cells(8).Value, font7, XBrushes.Black,
                        New XRect(270, rowno, 0, 0),
                          XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows(i).Cells(9).Value, font7, XBrushes.Black,
                       New XRect(320, rowno, 0, 0),
                         XStringFormats.TopLeft)


                gfx.DrawString(DataGridView3.Rows(i).Cells(10).Value, font7, XBrushes.Black,
                          New XRect(370, rowno, 0, 0),
                            XStringFormats.TopLeft)
                gfx.DrawString(DataGridView3.Rows(i).Cells(11).Value, font7, XBrushes.Black,
                       New XRect(420, rowno, 0, 0),
                         XStringFormats.TopLeft)

                gfx.DrawString(DataGridView3.Rows(i).Cells(12).Value, font7, XBrushes.Black,
                       New XRect(470, rowno, 0, 0),
                         XStringFormats.TopLeft)

                ' The Single Premium column is printed as a literal "0" on every row, not read
                ' from the grid.
                gfx.DrawString("0", font7, XBrushes.Black,
                      New XRect(520, rowno, 0, 0),
                        XStringFormats.TopLeft)

                ' Row pitch is 12 points. A full 55-row page places its last row at 220 + 54 × 12
                ' = 868.
                rowno = rowno + 12

            Next
            ' After the loop, rowno sits 12 past the last row drawn, so these rules fall at that
            ' row's top and just under it. With 10 rows, the last row is at 328 and the rules are
            ' at 328 and 338.
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 12), New XPoint(15, rowno - 12))
            gfx.DrawLine(myPen1, New XPoint(580, rowno - 2), New XPoint(15, rowno - 2))

            ' Slide the row window forward one page: 0 to 54 becomes 55 to 109.
            c = c + count
            d = d + count
            e = e - count

        Next
    End Sub
End Class
