' Appends summary pages to a PDF document, one page per block of 45 rows in DataGridView6. It
' first reads one agency record from an OleDb source, using the code in sss(17). Each page then
' gets two shaded header bands with the agency lines, the proposer fields taken from sss, a logo,
' and risk cover values from DataGridView5. Below those come totals summed over DataGridView2 and
' a fixed block of notes. Every page is drawn from the same inputs, so all pages show the same
' content.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

#Region "New Pages 4B"
    Private Sub NewPages4B(ByVal document As PdfDocument)
        Dim strCon1 As OleDbConnection = New OleDbConnection(Module8.u.strConnAgent)
        Dim dddds As DataSet = New DataSet
        Dim ddds As DataTable = New DataTable()
        ' The address is joined in the query from four columns with commas and returned as column
        ' 2, so the row's columns are, in order, name, religion, address, mobile and email.
        Dim ddd1 As OleDbDataAdapter = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where" & " " & "AgencyCode=?", strCon1)
        ' OleDb binds the ? placeholder by position, so the parameter name is not matched. When
        ' sss(17) is Nothing, an empty string is bound instead.
        ddd1.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), String.Empty))
        ddd1.Fill(dddds, "AgencyMaster")
        ' With no matching agency row, the agency lines of each page stay blank.
        ddds = dddds.Tables("AgencyMaster")

        Dim count32, data_row, row_ps, rows_left As Integer
        ' This is ceiling division. For example, 100 rows gives 100 Mod 45 = 10, so 2 + 1 = 3
        ' pages, while 90 rows gives exactly 2 pages. With no rows the count is 0 and the loop
        ' adds no pages.
        If DataGridView6.Rows.Count Mod 45 > 0 Then
            count32 = (DataGridView6.Rows.Count \ 45) + 1
        Else
            count32 = DataGridView6.Rows.Count \ 45
        End If

        Dim ii As Integer
        Dim Page20 As PdfSharp.Pdf.PdfPage
        Dim gfx As PdfSharp.Drawing.XGraphics
        Dim font1, font2, headfont, headfont1, font3, font4 As XFont
        Dim fonttab As XFont
        Dim yPoint As Integer
        Dim XPen1, XPen2, XPen3, XPen4 As XPen
        row_ps = 0
        ' This is the zero-based index of the last row covered by the first page.
        data_row = 45 - 1
        rows_left = DataGridView6.Rows.Count
        For ii = 1 To count32
            ' The last page's end is clamped to the final row. For 100 rows, the pages end at
            ' indexes 44, 89 and then 99 rather than 134.
            If ii = count32 Then
                data_row = DataGridView6.Rows.Count - 1
            End If
            Page20 = document.AddPage()
            Page20.Size = PageSize.A4
            ' Everything drawn through gfx goes onto the page just added, so a new graphics object
            ' is needed for each page.
            gfx = XGraphics.FromPdfPage(Page20)

            font1 = New XFont("Verdana", 6.5, XFontStyleEx.Regular) 'data font
            fonttab = New XFont("Verdana", 6.5, XFontStyleEx.Bold) 'data font
            'Set font
            headfont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            font2 = New XFont("Verdana", 9, XFontStyleEx.Bold)
            headfont1 = New XFont("Verdana", 9, XFontStyleEx.Regular)

            font3 = New XFont("Verdana", 8, XFontStyleEx.Regular)
            font4 = New XFont("Verdana", 8, XFontStyleEx.Bold)

            yPoint = 220
            XPen1 = New XPen(XColor.FromArgb(177, 226, 225))
            XPen1.Width = 35

            XPen2 = New XPen(XColor.FromArgb(0, 0, 0))
            XPen2.Width = 1
            XPen3 = New XPen(XColor.FromArgb(218, 230, 233))
            XPen3.Width = 55

            XPen4 = New XPen(XColor.FromArgb(177, 226, 225))
            XPen4.Width = 60
            ' A line this wide is drawn as a filled band centred on its y. XPen4 at y 70 spans 40
            ' to 100 and sits behind the agency text at 44 to 84. XPen3 at y 135 spans 107.5 to
            ' 162.5 and sits behind the proposer rows at 115 and 135. The bands must be drawn
            ' before the text, or they would cover it.
            Dim pt01 As New XPoint(580, yPoint - 150)
            gfx.DrawLine(XPen4, pt01, New XPoint(15, yPoint - 150))
            Dim pt02 As New XPoint(580, yPoint - 85)
            gfx.DrawLine(XPen3, pt02, New XPoint(15, yPoint - 85))

            If ddds.Rows.Count > 0 Then
            ' The column indexes follow the select order, and only the first matching agency row
            ' is used.
            gfx.DrawString(ddds.Rows(0)(0).ToString, font2, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(ddds.Rows(0)(1).ToString, font2, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(ddds.Rows(0)(2).ToString, headfont1, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(ddds.Rows(0)(3).ToString, headfont1, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(ddds.Rows(0)(4).ToString, headfont1, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)
            End If

            gfx.DrawString("Proposer’s Name", font4, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(11), font3, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Proposer’s Age", font4, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(3), font3, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Yearly Premium", font4, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font3, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Sec.80 CCE Tax Rebate", font4, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font3, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)


            ' The 50 by 50 logo sits at x 20, left of the agency text that starts at x 90, and
            ' inside the upper band.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            Dim YP As Integer = 150
            gfx.DrawString("Summary Of Presentation", headfont, XBrushes.DarkSlateBlue, New XRect(200, YP + 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Maximum Risk Cover Normal", font4, XBrushes.Black, New XRect(120, YP + 80, 0, 0), XStringFormats.TopLeft)
            ' Both risk cover values come from the second-to-last row of DataGridView5, so that
            ' grid needs at least two rows.
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(2).Value, font3, XBrushes.Black, New XRect(400, YP + 80, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Maximum Risk Cover Accidental", font4, XBrushes.Black, New XRect(120, YP + 100, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value, font3, XBrushes.Black, New XRect(400, YP + 100, 0, 0), XStringFormats.TopLeft)

            ' The totals are recomputed on every page. Each cell value is converted implicitly
            ' into an Integer sum, so fractional parts are not kept.
            Dim paidTot, paidtax, paidnet, paidgross, paidrec As Integer
            paidTot = 0 : paidtax = 0 : paidnet = 0 : paidgross = 0 : paidrec = 0
            ' The columns are read as follows: 4 is the total premium, 5 the tax, 6 the net
            ' amount, 9 the received amount and 10 the net receivable amount.
            For rowcount As Integer = 0 To DataGridView2.RowCount - 1
                paidTot += DataGridView2.Item(4, rowcount).Value
                paidtax += DataGridView2.Item(5, rowcount).Value
                paidnet += DataGridView2.Item(6, rowcount).Value
                paidgross += DataGridView2.Item(9, rowcount).Value
                paidrec += DataGridView2.Item(10, rowcount).Value
            Next

            gfx.DrawString("Total Premium Paid", font4, XBrushes.Black, New XRect(120, YP + 120, 0, 0), XStringFormats.TopLeft)
            ' Each total is turned into a string and passed through IC before it is drawn.
            gfx.DrawString(IC(CStr(paidTot)), font3, XBrushes.Black, New XRect(400, YP + 120, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Total Tax Saved", font4, XBrushes.Black, New XRect(120, YP + 140, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(paidtax)), font3, XBrushes.Black, New XRect(400, YP + 140, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Net Premium Paid", font4, XBrushes.Black, New XRect(120, YP + 160, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(paidnet)), font3, XBrushes.Black, New XRect(400, YP + 160, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Received Amount", font4, XBrushes.Black, New XRect(120, YP + 180, 0, 0), XStringFormats.TopLeft)
            ' Received Amount shows the column 9 sum held in paidgross, and Net Receivable Amount
            ' below it shows the column 10 sum.
            gfx.DrawString(IC(CStr(paidgross)), font3, XBrushes.Black, New XRect(400, YP + 180, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Net Receivable Amount", font4, XBrushes.Black, New XRect(120, YP + 200, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(paidrec)), font3, XBrushes.Black, New XRect(400, YP + 200, 0, 0), XStringFormats.TopLeft)

            ' The notes start 10 points below this value, at 510, and move down in 10-point steps.
            ' Lines are wrapped by hand: each bullet starts at x 35 and its continuation line is
            ' indented to x 42.
            yPoint = 500

            gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", fonttab, XBrushes.Black, New XRect(35, yPoint + 10, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("independent life for yourself and your spouse on retirement.", fonttab, XBrushes.Black, New XRect(42, yPoint + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", fonttab, XBrushes.Black, New XRect(35, yPoint + 30, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", fonttab, XBrushes.Black, New XRect(35, yPoint + 40, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", fonttab, XBrushes.Black, New XRect(42, yPoint + 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", fonttab, XBrushes.Black, New XRect(35, yPoint + 60, 0, 0), XStringFormats.TopLeft)


            ' These counters move the row window on by one page of 45 rows. For example, the
            ' second page's window starts at row 45 and ends at 89.
            row_ps = row_ps + 45
            data_row = data_row + 45
            rows_left = rows_left - 45
        Next

    End Sub

#End Region

End Class
