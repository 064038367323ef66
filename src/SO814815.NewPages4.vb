' Builds a multi-page A4 PDF table of retirement-period benefits from the rows of DataGridView6,
' adding pages to the PdfDocument passed in. Each page repeats the same header: agency details
' from Common.GetAgency, proposer values read from the shared array sss, a logo, colored bands and
' two-line column headings. Rows are split into runs of 45, one run per page, and a window of
' start and end indexes moves forward after each page. The income column is not read from the
' grid: it is computed by compounding the yearly premium budget by the inflation rate, and that
' running value carries over between pages. The closing rules and notes are drawn only under the
' final row.
Imports System.Data.OleDb
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Runtime.InteropServices
Imports System.Data.SQLite
Imports System.Net.Mail
Imports PdfSharp
Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only appends pages and draws on them; saving or closing the document is left to the caller.
    ''' It reads GetAgency indexes 0 to 6, sss indexes 3, 11, 14, 15 and 16, and grid cells 0 to 6
    ''' and 8 to 10, so those must all exist.
    ''' </summary>
    Private Sub NewPages4(ByVal document As PdfDocument)
        Dim iRow3 As Integer
        Dim iTotalPages As Integer
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim iCount As Integer

        Dim iPage As Integer

        Dim strConnect As New OleDbConnection(u.strConnAgent)

        Dim Arr() As String

        ' The agency is looked up by the combo text. Indexes 0 and 1 are printed bold, 2 to 4 are
        ' joined with spaces on one line, and 5 and 6 each get their own line.
        Arr = Common.GetAgency(GDComboAgencyCode.Text)

        ' Drops the first two characters when the phone entry begins with "0 Mob.", so "0 Mob.
        ' 123" prints as "Mob. 123". A shorter string just fails the compare.
        If Mid(Arr(5), 1, 6) = "0 Mob." Then
            Arr(5) = Arr(5).Remove(0, 2)
        End If

        ' Holds 45 rows per page. Rows start at y 220 and step 12, so the 45th row sits at 748 and
        ' the notes end near 820, which is inside the 842-point A4 height.
        iCount = 45

        ' Page count is the quotient rounded up. For example, 100 rows gives 2 with remainder 10,
        ' so 3 pages; 90 rows gives remainder 0, so 2 pages. With 0 rows it gives 0 pages, and
        ' nothing is added to the document.
        iTotalPages = Math.DivRem(DataGridView6.Rows.Count, iCount, iRow3)

        If iRow3 > 0 Then
            iTotalPages = iTotalPages + 1
        Else
            iTotalPages = iTotalPages
        End If

        iStart = 0
        ' The first page covers rows 0 to 44. Both bounds move by 45 after each page, giving 45 to
        ' 89, then 90 onward.
        iEnd = iCount - 1
        iRow3 = DataGridView6.Rows.Count
        Dim StaticVlaue As Integer
        ' This is set from the budget once, so the inflation compounding carries on across
        ' pages.
        StaticVlaue = Val(txtYlyPrmBudget.Text)
        ' Each pass adds one page and draws one slice of rows onto it.
        For iPage = 1 To iTotalPages
            If iPage = iTotalPages Then
                ' Only the last page is cut short. With 100 rows the third page shows rows 90 to
                ' 99 instead of 90 to 134.
                iEnd = DataGridView6.Rows.Count - 1
            End If


            Dim page As PdfPage = document.AddPage

            page.Size = PageSize.A4
            ' Get an XGraphics object for drawing
            Dim gfx3 As XGraphics = XGraphics.FromPdfPage(page)

            ' Baseline for the first data row. The band and heading positions below are written as
            ' offsets from it.
            Dim yPoint1 As Integer = 220
            ' Create a font

            Dim fnt4 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim bfnt4 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim font As New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim fontL0 As New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim fontL As New XFont("Verdana", 9, XFontStyleEx.Regular)

            ' Draw the text
            yPoint1 = 220
            gfx3.DrawString("Benefits during the Retirement Period", font, XBrushes.Black, New XRect(200, yPoint1 - 55, 0, 0), XStringFormats.TopLeft)
            ' These wide pens are drawn as horizontal lines to fill colored bands. A line of width
            ' w is centered on its y value and spreads w/2 above and below it.
            Dim myPen7 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen7.Width = 35
            Dim myPen8 As New XPen(XColor.FromArgb(0, 0, 0))
            myPen8.Width = 1
            Dim myPen9 As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            myPen9.Width = 55
            Dim myPen0 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen0.Width = 60


            ' Bands centered at y 70, 135 and 200. The 60-wide band spans 40 to 100 behind the
            ' agency block and logo, the 55-wide band spans 107.5 to 162.5 behind the proposer
            ' fields, and the 35-wide band spans 182.5 to 217.5 behind the column headings.
            gfx3.DrawLine(myPen0, New XPoint(580, yPoint1 - 150), New XPoint(15, yPoint1 - 150))
            gfx3.DrawLine(myPen9, New XPoint(580, yPoint1 - 85), New XPoint(15, yPoint1 - 85))
            gfx3.DrawLine(myPen7, New XPoint(580, yPoint1 - 20), New XPoint(15, yPoint1 - 20))

            ' Thin rules at y 182 and 218 bound the column heading band.
            gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 38), New XPoint(15, yPoint1 - 38))
            gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 2), New XPoint(15, yPoint1 - 2))

            ' Short rules at y 205 under "Risk Cover" and at y 194 under "Returns From …" group
            ' the subcolumns beneath them.
            gfx3.DrawLine(myPen8, New XPoint(190, yPoint1 - 15), New XPoint(100, yPoint1 - 15))
            gfx3.DrawLine(myPen8, New XPoint(522, yPoint1 - 26), New XPoint(378, yPoint1 - 26))

            ' Rules at y 107 and 162 frame the proposer band.
            gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 113), New XPoint(15, yPoint1 - 113))
            gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 58), New XPoint(15, yPoint1 - 58))


            ' A zero-size XRect with TopLeft makes the text start at that point with no clipping
            ' or wrapping. Agency lines are spaced 10 points apart from y 44.
            gfx3.DrawString(Arr(0), fontL0, XBrushes.Black,
            New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(Arr(1), fontL0, XBrushes.Black,
            New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(Arr(2) & " " & Arr(3) & " " & Arr(4), fontL, XBrushes.Black,
            New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(Arr(5), fontL, XBrushes.Black,
            New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(Arr(6), fontL, XBrushes.Black,
            New XRect(90, 84, 0, 0), XStringFormats.TopLeft)

            gfx3.DrawString("Proposer’s Name", fontL0, XBrushes.Black,
            New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            ' Proposer name, age, yearly premium and tax rebate come from fixed indexes of sss.
            ' Each label sits at x 90 or 370, and its value at x 200 or 510.
            gfx3.DrawString(sss(11), fontL, XBrushes.Black,
            New XRect(200, 115, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Proposer’s Age", fontL0, XBrushes.Black,
            New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(sss(3), fontL, XBrushes.Black,
            New XRect(510, 115, 0, 0), XStringFormats.TopLeft)

            gfx3.DrawString("Yearly Premium", fontL0, XBrushes.Black,
            New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(sss(15), fontL, XBrushes.Black,
            New XRect(200, 135, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Sec.80 CCE Tax Rebate", fontL0, XBrushes.Black,
            New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString(sss(16), fontL, XBrushes.Black,
            New XRect(510, 135, 0, 0), XStringFormats.TopLeft)

            ' DrawImage
            gfx3.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)


            ' Group headings sit one line above the two-line column headings at y 195 and 205.
            ' Each x matches the column of the same x in the row loop.
            gfx3.DrawString("Returns From LIC", bfnt4, XBrushes.Black,
            New XRect(410, yPoint1 - 35, 0, 0), XStringFormats.TopLeft)

            gfx3.DrawString("Risk Cover", bfnt4, XBrushes.Black,
            New XRect(125, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)

            gfx3.DrawString("Yearly", bfnt4, XBrushes.Black,
            New XRect(200, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Tax", bfnt4, XBrushes.Black,
            New XRect(241, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Net", bfnt4, XBrushes.Black,
            New XRect(283, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Desired", bfnt4, XBrushes.Black,
                New XRect(327, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Amount", bfnt4, XBrushes.Black,
                New XRect(378, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Used for", bfnt4, XBrushes.Black,
                New XRect(428, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Net", bfnt4, XBrushes.Black,
                New XRect(482, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Loan", bfnt4, XBrushes.Black,
                New XRect(531, yPoint1 - 25, 0, 0), XStringFormats.TopLeft)

            gfx3.DrawString("Year", bfnt4, XBrushes.Black,
            New XRect(42, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Age", bfnt4, XBrushes.Black,
            New XRect(67, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Normal", bfnt4, XBrushes.Black,
            New XRect(101, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Accident", bfnt4, XBrushes.Black,
            New XRect(158, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Premium", bfnt4, XBrushes.Black,
                New XRect(200, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Saved", bfnt4, XBrushes.Black,
                New XRect(241, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Premium", bfnt4, XBrushes.Black,
                New XRect(283, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Income", bfnt4, XBrushes.Black,
                New XRect(327, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Received", bfnt4, XBrushes.Black,
                New XRect(378, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Prem. Pymt.", bfnt4, XBrushes.Black,
                New XRect(428, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Receivable", bfnt4, XBrushes.Black,
                New XRect(482, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString("Available", bfnt4, XBrushes.Black,
                New XRect(531, yPoint1 - 15, 0, 0), XStringFormats.TopLeft)

            ' Draws the rows of the current window. This reuses iRow3, so the value set before the
            ' page loop is overwritten here.
            For iRow3 = iStart To iEnd
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(0).Value, fnt4, XBrushes.Black,
                New XRect(42, yPoint1, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(1).Value, fnt4, XBrushes.Black,
                New XRect(67, yPoint1, 0, 0), XStringFormats.TopLeft)
                    gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(2).Value, fnt4, XBrushes.Black,
                    New XRect(101, yPoint1, 0, 0), XStringFormats.TopLeft)
                    gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(3).Value, fnt4, XBrushes.Black,
                    New XRect(158, yPoint1, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(4).Value, fnt4, XBrushes.Black,
                New XRect(200, yPoint1, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(5).Value, fnt4, XBrushes.Black,
                New XRect(240, yPoint1, 0, 0), XStringFormats.TopLeft)
                    gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(6).Value, fnt4, XBrushes.Black,
                    New XRect(283, yPoint1, 0, 0), XStringFormats.TopLeft)

                    ' The last row of the table gets a blank income cell. sss(14) is shared
                    ' form state and keeps the last value written here after this method returns.
                    If iRow3 = DataGridView6.Rows.Count - 1 Then
                        sss(14) = ""
                    Else
                        ' Compounds once per row, and the first row already shows one year of
                        ' growth. For example, a budget of 10000 at rate 5 gives 10500, then
                        ' 11025, then 11576. Storing into an Integer rounds each step to a whole
                        ' number before the next step.
                        StaticVlaue = StaticVlaue + (StaticVlaue * Val(txtinflationrate.Text)) / 100
                        sss(14) = StaticVlaue
                    End If

                ' The computed income is printed in the Desired Income column at x 327.
                gfx3.DrawString(sss(14), fnt4, XBrushes.Black,
                New XRect(327, yPoint1, 0, 0), XStringFormats.TopLeft)

                ' Cells 9, 6, 10 and 8 fill the Returns columns. Cell 6 is printed a second time
                ' under the "Used for Prem. Pymt." heading.
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(9).Value, fnt4, XBrushes.Black,
                    New XRect(378, yPoint1, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(6).Value, fnt4, XBrushes.Black,
                    New XRect(435, yPoint1, 0, 0), XStringFormats.TopLeft)
                    gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(10).Value, fnt4, XBrushes.Black,
                    New XRect(482, yPoint1, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGridView6.Rows(iRow3).Cells(8).Value, fnt4, XBrushes.Black,
                    New XRect(531, yPoint1, 0, 0), XStringFormats.TopLeft)

                ' Moves down 12 points per row. After the loop, yPoint1 is one step below the last
                ' row, and the footer is placed relative to that.
                yPoint1 = yPoint1 + 12
            Next

            ' With more than one page, the closing rules and notes are drawn only on the last page.
            ' With a single page they go on page 1.
            If iTotalPages > 1 Then
                If iPage = iTotalPages Then
                    ' Draws rules at y 12 and 2 above yPoint1, just above and just below the final
                    ' row. The notes then begin 10 points under that position.
                    gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 12), New XPoint(15, yPoint1 - 12))
                    gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 2), New XPoint(15, yPoint1 - 2))

                    gfx3.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 10, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("independent life for yourself and your spouse on retirement.", bfnt4, XBrushes.Black,
                    New XRect(42, yPoint1 + 20, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• Loan calculation is done on the basis of present surrender value rates.", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 30, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 40, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", bfnt4, XBrushes.Black,
                    New XRect(42, yPoint1 + 50, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 60, 0, 0), XStringFormats.TopLeft)

                End If
            Else
                If iPage = 1 Then
                    gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 12), New XPoint(15, yPoint1 - 12))
                    gfx3.DrawLine(myPen8, New XPoint(580, yPoint1 - 2), New XPoint(15, yPoint1 - 2))
                    gfx3.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 10, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("independent life for yourself and your spouse on retirement.", bfnt4, XBrushes.Black,
                    New XRect(42, yPoint1 + 20, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• Loan calculation is done on the basis of present surrender value rates.", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 30, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 40, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", bfnt4, XBrushes.Black,
                    New XRect(42, yPoint1 + 50, 0, 0), XStringFormats.TopLeft)

                    gfx3.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", bfnt4, XBrushes.Black,
                    New XRect(35, yPoint1 + 60, 0, 0), XStringFormats.TopLeft)

                End If
            End If
            ' Slides the row window forward by one page. The last-page check above clamps the end
            ' index.
            iStart = iStart + iCount
            iEnd = iEnd + iCount
            iRow3 = iRow3 - iCount

        Next

    End Sub

End Class
