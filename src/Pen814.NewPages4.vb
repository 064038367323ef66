' Builds the retirement-benefit pages of a PDF from the rows of DataGridView6, 45 grid rows to
' each A4 page. NewPages4 reads one agency record whose code is in sss(17). For each page it draws
' the same header bands, the agency details and logo, the proposer values from sss(11), sss(3),
' sss(15) and sss(16), and two rows of column headings, then the grid rows. A desired-income
' figure starts from txtYlyPrmBudget, grows row by row by the rate in txtinflationrate, and is
' written into the shared sss(14). The closing rules and notes appear on the final page only.
Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends ceiling(rows / 45) pages to document. With an empty grid the page loop never runs
    ''' and no page is added, though the agency query still executes. Each heading, its cells and
    ''' its header rules share x values, so moving a column means changing all of them together.
    ''' </summary>
    Private Sub NewPages4(ByVal document As PdfSharp.Pdf.PdfDocument)
        Dim a, c, d, e, w As Integer
        Dim cnnagentcode As OleDb.OleDbConnection = New OleDb.OleDbConnection(u.strConnAgent)
        Dim ds As DataSet = New DataSet
        Dim dt As New DataTable
        ' The ? placeholder is positional for OleDb, so the parameter added next binds by its
        ' order, not by its name. The query builds Address by joining four columns with commas.
        ' Fill opens and closes the connection itself when it finds it closed.
        Dim AgencyData As New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cnnagentcode)
        ' If(sss(17), "") sends an empty string instead of a null value when sss(17) is Nothing.
        AgencyData.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), ""))
        AgencyData.Fill(ds, "AgencyMaster")
        dt = ds.Tables("AgencyMaster")
        Dim rems, nos As Integer
        nos = 45 ' Rows per page
        ' The page count is the ceiling of rows over 45. For 100 rows DivRem gives 2 with
        ' remainder 10, so a becomes 3, and the pages hold rows 0-44, 45-89 and 90-99. For exactly
        ' 90 rows the remainder is 0 and a stays 2.
        a = Math.DivRem(DataGridView6.Rows.Count, nos, rems)
        If rems > 0 Then
            a = a + 1 ' page numbers
        Else
            a = a
        End If
        c = 0
        ' c and d are the inclusive first and last grid indices of the current page, starting at 0
        ' and 44.
        d = nos - 1  ' rows of the first page
        e = DataGridView6.Rows.Count
        For f = 1 To a
            ' Trims the final page's last index to the real last row so the inner loop never reads
            ' past the grid. With 90 rows this sets d to 89, the value it already had.
            If f = a Then
                d = DataGridView6.Rows.Count - 1
            End If
            Dim i As Integer
            Dim page1 As PdfSharp.Pdf.PdfPage
            ' Each page gets its own graphics, fonts and pens. Only w, c and d carry from one page
            ' to the next.
            page1 = document.AddPage
            page1.Size = PdfSharp.PageSize.A4
            Dim gfx1 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page1)
            ' The 6.5-point fonts serve the rows, headings and notes. font11 and font9 serve the
            ' agency and proposer lines, and font12 the title.
            Dim font1 As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim font4 As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Bold)

            Dim font12, font11, font9 As PdfSharp.Drawing.XFont
            font12 = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyleEx.Bold)
            font11 = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Bold)
            font9 = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Regular)

            Dim j As Integer
            ' j is the y of the first data row, and the title, bands, rules and headings are
            ' placed relative to it. The agency text and proposer lines use fixed y values, so
            ' changing 220 would pull these apart.
            j = 220
            ' The title sits at y 165, between the proposer band ending at 162.5 and the heading
            ' band starting at 182.5.
            gfx1.DrawString("Benefits during the Retirement Period", font12, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, j - 55, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' Pens 1, 3 and 4 are wide strokes used as filled colour bands. Width 60 centred at y
            ' 70 covers 40 to 100 around the logo and agency text. Width 55 at y 135 covers 107.5
            ' to 162.5 around the proposer lines. Width 35 at y 200 covers 182.5 to 217.5 behind
            ' the headings. myPen2 draws the 1-point rules.
            Dim myPen1, myPen2, myPen4, myPen3 As PdfSharp.Drawing.XPen
            myPen1 = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            myPen1.Width = 35
            myPen2 = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(0, 0, 0))
            myPen2.Width = 1
            myPen4 = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(218, 230, 233))
            myPen4.Width = 55
            myPen3 = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            myPen3.Width = 60


            ' 'header
            gfx1.DrawLine(myPen3, New PdfSharp.Drawing.XPoint(580, j - 150), New PdfSharp.Drawing.XPoint(15, j - 150))
            gfx1.DrawLine(myPen4, New PdfSharp.Drawing.XPoint(580, j - 85), New PdfSharp.Drawing.XPoint(15, j - 85))
            gfx1.DrawLine(myPen1, New PdfSharp.Drawing.XPoint(580, j - 20), New PdfSharp.Drawing.XPoint(15, j - 20))
            ' Rules at 182 and 218 frame the heading band. The short rules at y 205 (x 100 to 190)
            ' and y 194 (x 378 to 522) underline the group headings "Risk Cover" and "Returns From
            ' LIC" across the columns each group spans.
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 38), New PdfSharp.Drawing.XPoint(15, j - 38))
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 2), New PdfSharp.Drawing.XPoint(15, j - 2))
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(190, j - 15), New PdfSharp.Drawing.XPoint(100, j - 15))
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(522, j - 26), New PdfSharp.Drawing.XPoint(378, j - 26))
            ' Rules at 107 and 162 bound the proposer band.
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 113), New PdfSharp.Drawing.XPoint(15, j - 113))
            gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 58), New PdfSharp.Drawing.XPoint(15, j - 58))

            ' Draws the five columns of the first matching agency row at x 90, from y 44 to 84 in
            ' 10-point steps. With no match the top band stays empty beside the logo.
            If dt.Rows.Count > 0 Then
            gfx1.DrawString(dt.Rows(0).Item(0).ToString, font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 44, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(dt.Rows(0).Item(1).ToString, font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 54, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(dt.Rows(0).Item(2).ToString, font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 64, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(dt.Rows(0).Item(3).ToString, font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 74, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(dt.Rows(0).Item(4).ToString, font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 84, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            End If


            gfx1.DrawString("Proposer’s Name", font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The sss values are drawn as they are, without formatting, at x 200 and 510 beside
            ' their labels at 90 and 370.
            gfx1.DrawString(sss(11), font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            gfx1.DrawString("Proposer’s Age", font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(sss(3), font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx1.DrawString("Yearly Premium", font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(sss(15), font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx1.DrawString("Sec.80 CCE Tax Rebate", font11, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(sss(16), font9, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The image returned by ImageFind("Logo1") is drawn into a 50 by 50 box at the left of
            ' the top band.
            gfx1.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' Headings are in two rows at j-25 and j-15, with "Returns From LIC" above them at
            ' j-35. Their x values match the cell x values in the row loop, except "Tax"/"Saved"
            ' at 241 against cells at 240 and "Used for" at 428 against cells at 435.
            gfx1.DrawString("Returns From LIC", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(410, j - 35, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Risk Cover", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(125, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Yearly", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Tax", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(241, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Net", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(283, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Desired", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(327, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Amount", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(378, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Used for", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(428, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Net", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(482, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Loan", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(531, j - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx1.DrawString("Year", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Age", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(67, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Normal", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(101, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Accident", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(158, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Premium", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Saved", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(241, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Premium", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(283, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Income", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(327, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Received", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(378, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Prem. Pymt.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(428, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Receivable", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(482, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Available", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(531, j - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' w is set from the budget on the first page only, so desired income growth runs on
            ' from the previous page.
            If f = 1 Then w = Val(txtYlyPrmBudget.Text)
            ' Draws rows c to d, 12 points apart. A full page puts its last row at y 220 + 44 × 12
            ' = 748, and the notes end near j + 60 = 820, inside the 842-point A4 height. Raising
            ' nos would push rows or notes off the page.
            For i = c To d
                ' Cells 0 to 6 fill Year through Net Premium in order. Each Value is an Object
                ' passed as text, so these calls depend on implicit conversion to String.
                gfx1.DrawString(DataGridView6.Rows(i).Cells(0).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(1).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(67, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(2).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(101, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(3).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(158, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(4).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(5).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(240, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx1.DrawString(DataGridView6.Rows(i).Cells(6).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(283, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  ' Premium

                ' Only the last row of the table gets a blank desired income.
                If i = DataGridView6.Rows.Count - 1 Then
                    ' sss(14) is written for every row, so after the method it is left holding the
                    ' empty string from the final row.
                    sss(14) = ""
                Else
                    ' Growth is applied before the row is drawn, so the first row already shows
                    ' one step of inflation. A budget of 120000 at 6% prints 127200, then 134832,
                    ' then 142921.92, which is stored into the Integer w as 142922. Each step is
                    ' rounded this way, and a result past Integer range raises an
                    ' OverflowException.
                    w = w + w * Val(txtinflationrate.Text) / 100
                    sss(14) = w
                End If


                gfx1.DrawString(sss(14), font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(327, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                ' Cell 6 is drawn twice, under Net Premium and again under Used for Prem. Pymt.
                ' Cell 7 is not printed, and cells 9, 10 and 8 fill Amount Received, Net
                ' Receivable and Loan.
                gfx1.DrawString(DataGridView6.Rows(i).Cells(9).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(378, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft) ' amount received
                gfx1.DrawString(DataGridView6.Rows(i).Cells(6).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(435, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft) ' used for prem pymt
                gfx1.DrawString(DataGridView6.Rows(i).Cells(10).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(482, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft) ' net receivable
                gfx1.DrawString(DataGridView6.Rows(i).Cells(8).Value, font1, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(531, j, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'loan
                j = j + 12
            Next
            If a > 1 Then
                ' With more than one page the closing rules and notes are drawn only on the last page.
                ' A single page gets them on page 1, handled below.
                If f = a Then
                    ' After the loop, j sits one row past the last drawn row. So j - 12 is the top
                    ' of that last row and j - 2 lies just under it, and the two rules box it in.
                    ' The five note lines then follow in 10-point steps from j + 10.
                    gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 12), New PdfSharp.Drawing.XPoint(15, j - 12))
                    gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 2), New PdfSharp.Drawing.XPoint(15, j - 2))
                    Dim head As String = "• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially"
                    gfx1.DrawString(head, font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 10, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("independent life for yourself and your spouse on retirement.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j + 20, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 40, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j + 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                    gfx1.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 60, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
            Else
                ' When a is 1 this is the only page, and it draws the same block as the last-page
                ' branch above. Any edit to the notes or closing rules must be made in both
                ' copies.
                If f = 1 Then
                    gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 12), New PdfSharp.Drawing.XPoint(15, j - 12))
                    gfx1.DrawLine(myPen2, New PdfSharp.Drawing.XPoint(580, j - 2), New PdfSharp.Drawing.XPoint(15, j - 2))
                    Dim head As String = "• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially"
                    gfx1.DrawString(head, font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 10, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("independent life for yourself and your spouse on retirement.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j + 20, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 40, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx1.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, j + 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                    gfx1.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font4, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, j + 60, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
            End If
            ' Moves the row window forward by 45 for the next page. On the final page d is then
            ' cut back to the last row at the top of the loop.
            c = c + nos
            d = d + nos
            e = e - nos
        Next
    End Sub


End Class
