' Builds a single summary page into a PdfSharp document that the caller supplies. It reads one
' agency's name, religion, address, mobile number and email from an OleDb database by code. It
' then draws, onto one A4 page, coloured header bands, that agency block, proposer details from
' the form's sss array, a logo, maximum risk cover from DataGridView5, totals summed over
' DataGridView2, and fixed notes. Every value comes from form state, so the sss array and the
' three grids must be filled before the call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Net.Mail

Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the one A4 summary page: header, summary and notes. NewPages4 draws the rows of
    ''' DataGridView6, 45 to a page. With no rows, no page is added.
    ''' </summary>
    Private Sub NewPages4B(ByVal document As PdfDocument)
        Dim page As PdfPage
        Dim gfx As XGraphics
        Dim x As Integer
        ' Fill opens this connection itself and closes it again afterwards, so no explicit Open or
        ' Close is needed here.
        Dim connection As New OleDbConnection(Module8.u.strConnAgent)
        Dim ds As New DataSet
        Dim dt As New DataTable

        ' The & operator joins the four address parts, with commas between them, into the single
        ' Address column. That makes the columns, by position, 0 name, 1 religion, 2 address, 3
        ' mobile and 4 email, matching the Item indexes used below.
        Dim da As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", connection)
        ' OleDb binds parameters by position to the ?, so the @AgencyCode name is not used for
        ' matching. A Nothing code is replaced with String.Empty so the parameter always has a
        ' value.
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), String.Empty))
        da.Fill(ds, "AgencyMaster")
        dt = ds.Tables("AgencyMaster")

        ' j is the block size of 45 rows, k is the DataGridView6 row count, and num becomes the
        ' number of 45-row blocks. For example, k = 100 gives 100 \ 45 = 2 with remainder 10, so
        ' num = 3.
        Dim k, i, j, n, show, num1, num As Integer
        Dim assFont, assFont1, regularFont, tremFont, tremFont1, regularFontHead, sub_regularFont As XFont
        j = 45
        k = DataGridView6.Rows.Count
        num = k \ j
        num1 = k Mod j
        ' Rounds up to the number of 45-row blocks; the loop below adds the one summary page.
        If num1 > 0 Then : num = num + 1 : Else : num = num : End If
        x = 0
        ' num1 is reused to hold the index of the last row in the current block: 44 for a full
        ' first block.
        num1 = j - 1
        show = DataGridView6.Rows.Count
        ' Math.Min caps the loop at one pass whenever there is at least one row. When k = 0, num
        ' stays 0, the range 1 To 0 is empty, and nothing is drawn.
        For i = 1 To Math.Min(num, 1)
            ' When the only block is also the last one, the end index is the real last row
            ' instead. For example, k = 30 gives num = 1 and num1 = 29.
            If i = num Then : num1 = DataGridView6.Rows.Count - 1 : Else : num1 = num1 : End If
            page = document.AddPage()
            page.Size = PageSize.A4
            ' Drawing uses points measured from the top-left corner. An A4 page is about 595
            ' points wide, which is why the bands run from x = 15 to x = 580.
            gfx = XGraphics.FromPdfPage(page)
            assFont1 = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            tremFont = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            regularFontHead = New XFont("Verdana", 10, XFontStyleEx.Bold)
            assFont = New XFont("Verdana", 9, XFontStyleEx.Bold)
            sub_regularFont = New XFont("Verdana", 9, XFontStyleEx.Regular)
            regularFont = New XFont("Verdana", 8, XFontStyleEx.Regular)
            tremFont1 = New XFont("Verdana", 8, XFontStyleEx.Bold)

            Dim MainY As Integer = 220
            Dim myPen1 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen1.Width = 35
            Dim myPen2 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            myPen2.Width = 1
            Dim myPenCut As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            myPenCut.Width = 55
            Dim myPen4 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            myPen4.Width = 60
            ' The very thick pens act as filled bands. Width 60 at y = 70 covers y 40 to 100,
            ' behind the agency lines at 44 to 84. Width 55 at y = 135 covers y 107.5 to 162.5,
            ' behind the two proposer rows at 115 and 134. The bands are drawn first so the text
            ' lands on top of them.
            gfx.DrawLine(myPen4, New XPoint(580, MainY - 150), New XPoint(15, MainY - 150))
            gfx.DrawLine(myPenCut, New XPoint(580, MainY - 85), New XPoint(15, MainY - 85))

            ' An unknown agency code leaves the agency lines blank.
            If dt.Rows.Count > 0 Then
            ' Each rectangle has zero size and is anchored TopLeft, so it only fixes the text's
            ' starting point and nothing wraps. The five lines step down by 10 points.
            gfx.DrawString(dt.Rows(0).Item(0).ToString(), assFont, XBrushes.Black, New XRect(90, 44 + 0, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(1).ToString(), assFont, XBrushes.Black, New XRect(90, 44 + 10, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(2).ToString(), sub_regularFont, XBrushes.Black, New XRect(90, 44 + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(3).ToString(), sub_regularFont, XBrushes.Black, New XRect(90, 44 + 30, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt.Rows(0).Item(4).ToString(), sub_regularFont, XBrushes.Black, New XRect(90, 44 + 40, 0, 0), XStringFormats.TopLeft)
            End If

            ' Labels sit at x = 90 and x = 370, and their values at x = 200 and x = 510. The
            ' values come from sss indexes 11, 3, 15 and 16.
            gfx.DrawString("Proposer’s Name", tremFont1, XBrushes.Black, New XRect(90, 44 + 70 + 1, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(11), regularFont, XBrushes.Black, New XRect(90 + 110, 44 + 70 + 1, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Proposer’s Age", tremFont1, XBrushes.Black, New XRect(90 + 280, 44 + 70 + 1, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(3), regularFont, XBrushes.Black, New XRect(90 + 420, 44 + 70 + 1, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly Premium", tremFont1, XBrushes.Black, New XRect(90, 44 + 70 + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(15), regularFont, XBrushes.Black, New XRect(90 + 110, 44 + 70 + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", tremFont1, XBrushes.Black, New XRect(90 + 280, 44 + 70 + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(16), regularFont, XBrushes.Black, New XRect(90 + 420, 44 + 70 + 20, 0, 0), XStringFormats.TopLeft)

            ' The 50-point square logo at x = 20 ends at x = 70, left of the text column that
            ' starts at x = 90.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            Dim Y As Integer = 150
            gfx.DrawString("Summary Of Presentation", regularFontHead, XBrushes.DarkSlateBlue, New XRect(90 + 110, Y + 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Maximum Risk Cover Normal", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 80, 0, 0), XStringFormats.TopLeft)
            ' Both risk-cover values are read from the row before the last one in DataGridView5.
            ' DataGridView5 therefore needs at least two rows, otherwise the index is -1 and Rows
            ' throws.
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(2).Value, regularFont, XBrushes.Black, New XRect(90 + 310, Y + 80, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Maximum Risk Cover Accidental", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 100, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value, regularFont, XBrushes.Black, New XRect(90 + 310, Y + 100, 0, 0), XStringFormats.TopLeft)

            Dim Y1, Y2, Y3, Y4, Y5 As Integer
            Y1 = 0 : Y2 = 0 : Y3 = 0 : Y4 = 0 : Y5 = 0
            ' Sums columns 4, 5, 6, 9 and 10 over every DataGridView2 row into Integers,
            ' converting each cell value as it is added. For example, column 4 values of 1000 and
            ' 2500 give Y1 = 3500, which is passed to IC as "3500". A total beyond the Integer
            ' range throws an OverflowException.
            For n = 0 To DataGridView2.RowCount - 1
                Y1 = Y1 + DataGridView2.Item(4, n).Value
                Y2 = Y2 + DataGridView2.Item(5, n).Value
                Y3 = Y3 + DataGridView2.Item(6, n).Value
                Y4 = Y4 + DataGridView2.Item(9, n).Value
                Y5 = Y5 + DataGridView2.Item(10, n).Value
            Next
            ' The summary rows are 20 points apart, from y = 230 to y = 350. Labels sit at x = 120
            ' and values at x = 400.
            gfx.DrawString("Total Premium Paid", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 120, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(Y1)), regularFont, XBrushes.Black, New XRect(90 + 310, Y + 120, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Tax Saved", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 140, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(Y2)), regularFont, XBrushes.Black, New XRect(90 + 310, Y + 140, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Net Premium Paid", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 160, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(Y3)), regularFont, XBrushes.Black, New XRect(90 + 310, Y + 160, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Received Amount", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 180, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(Y4)), regularFont, XBrushes.Black, New XRect(90 + 310, Y + 180, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Net Receivable Amount", tremFont1, XBrushes.Black, New XRect(90 + 30, Y + 200, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(Y5)), regularFont, XBrushes.Black, New XRect(90 + 310, Y + 200, 0, 0), XStringFormats.TopLeft)

            ' The notes start at y = 510 and step down by 10 points. Since nothing wraps, each
            ' long sentence is split by hand, and its continuation line is indented to x = 42 to
            ' align past the bullet.
            MainY = 500
            gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", tremFont, XBrushes.Black, New XRect(35, MainY + 10, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("independent life for yourself and your spouse on retirement.", tremFont, XBrushes.Black, New XRect(42, MainY + 20, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", tremFont, XBrushes.Black, New XRect(35, MainY + 30, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", tremFont, XBrushes.Black, New XRect(35, MainY + 40, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", tremFont, XBrushes.Black, New XRect(42, MainY + 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", tremFont, XBrushes.Black, New XRect(35, MainY + 60, 0, 0), XStringFormats.TopLeft)

            ' These advance the row window and remaining count by one 45-row block. No further
            ' pass reads them here, because the loop runs at most once.
            x = x + j
            num1 = num1 + j
            show = show - j
        Next
    End Sub

End Class
