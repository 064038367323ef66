' Builds one A4 PDF summary page from three sources: the agency record for the chosen code, form
' values, and totals over grid rows. The page count comes from DataGridView6 at 45 rows a page,
' but the loop is capped at one pass, so at most one page is added, and only when that grid has
' rows. Drawing runs top to bottom: two tinted bands holding the agent block, logo and proposer
' details, then risk cover from DataGridView5, premium totals from DataGridView2, and fixed
' disclaimer lines. Every position is an absolute point on the page, so moving one block means
' checking its neighbours for overlap.
Imports System.Data.OleDb
Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the one A4 summary page: agent header, proposer details, summary and disclaimers.
    ''' NewPages4 draws the rows of DataGridView6, 45 to a page. With no rows, no page is added.
    ''' </summary>
    Private Sub NewPages4B(ByVal document As PdfSharp.Pdf.PdfDocument)
        Dim conn As New OleDbConnection(u.strConnAgent)
        Dim agentno() As String
        ' The returned array is read at indices 0 to 6 below, so it must hold at least seven
        ' entries.
        agentno = Common.GetAgency(GDComboAgencyCode.Text)
        ' Mid takes the first six characters. When entry 5 begins with "0 Mob.", the leading "0 "
        ' is removed, so "0 Mob. 98" becomes "Mob. 98" before it is drawn.
        If Mid(agentno(5), 1, 6) = "0 Mob." Then
            agentno(5) = agentno(5).Remove(0, 2)
        End If
        Dim mm As Integer
        Dim ROWPERPAGE As Integer = 45
        ' DivRem rounds the count of row pages up: 100 rows give 2 remainder 10, so 3. With zero
        ' rows no page is added at all.
        Dim pages As Integer = Math.DivRem(DataGridView6.Rows.Count, ROWPERPAGE, mm)
        If mm > 0 Then
            pages = pages + 1
        Else
            pages = pages
        End If
        ' begin to ending is the zero-based row window of the current page, 0 to 44 on the first.
        ' reminder counts the rows not yet covered. With 30 rows, pages is 1, so the first pass
        ' also sets ending to 29.
        Dim begin As Integer = 0
        Dim ending As Integer = ROWPERPAGE - 1
        Dim reminder As Integer = DataGridView6.Rows.Count
        ' Math.Min caps the loop at a single pass whatever the row count. With no rows it is
        ' Min(0, 1) = 0, so the body never runs.
        For pg As Integer = 1 To Math.Min(pages, 1)
            ' The last row page's range is cut to the final row index.
            If pg = pages Then
                ending = DataGridView6.Rows.Count - 1
            End If
            ' The page is added to the caller's document first, and all drawing goes through gfx,
            ' which is bound to this page.
            Dim page As PdfSharp.Pdf.PdfPage = document.AddPage()
            page.Size = PdfSharp.PageSize.A4
            Dim gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)

            Dim font6 As New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim font6B As New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Bold)

            Dim font12B As New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim font9B As New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim font9R As New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim font8R As New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim font8B As New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyleEx.Bold)

            ' top places the two header bands. The 60-wide line at top - 150 = 70 fills y 40 to
            ' 100, and the 55-wide line at top - 85 = 135 fills y 107.5 to 162.5.
            Dim top As Integer = 220

            Dim redPen As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            redPen.Width = 35
            Dim redPen2 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(0, 0, 0))
            redPen2.Width = 1

            Dim redPen3 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(218, 230, 233))
            redPen3.Width = 55

            Dim redPen5 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            redPen5.Width = 60

            gfx.DrawLine(redPen5, New PdfSharp.Drawing.XPoint(580, top - 150), New PdfSharp.Drawing.XPoint(15, top - 150))

            gfx.DrawLine(redPen3, New PdfSharp.Drawing.XPoint(580, top - 85), New PdfSharp.Drawing.XPoint(15, top - 85))

            ' The agent lines step down 10 points from y 44 to 84, inside the first band. They
            ' start at x 90, which clears the 50-point logo drawn from x 20 to 70.
            gfx.DrawString(agentno(0), font9B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 44, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(agentno(1), font9B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 54, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' Entries 2, 3 and 4 share one line, joined by single spaces.
            gfx.DrawString(agentno(2) & " " & agentno(3) & " " & agentno(4), font9R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 64, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(agentno(5), font9R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 74, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(agentno(6), font9R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 84, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            ' Labels at x 90 and 370 pair with values at x 200 and 510, on two rows at y 115 and
            ' 135 inside the second band.
            gfx.DrawString("Proposer’s Name", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(11), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Proposer’s Age", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(3), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Yearly Premium", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)
            ' ssTop anchors the summary block. The title sits at 200, and the five rows below it
            ' step 20 points apart, from 230 to 310.
            Dim ssTop As Integer = 150

            gfx.DrawString("Summary Of Presentation", font12B, PdfSharp.Drawing.XBrushes.DarkSlateBlue, New PdfSharp.Drawing.XRect(200, ssTop + 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Maximum Risk Cover Normal", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 80, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Reads the second-to-last row of DataGridView5, so the grid needs at least two rows
            ' or the index turns negative. The cell's value is handed straight to DrawString as
            ' text.
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(2).Value, font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 80, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Maximum Risk Cover Accidental", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 100, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value, font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 100, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            ' The totals are summed over all of DataGridView2.
            Dim DGV2DeposittotalValue, DGV2TaxsavedtotalValue, DGV2NetdeposittotalValue, DGV2ReceivedtotalValue, DGV2NetReceivablestotalValue As Integer
            DGV2DeposittotalValue = 0
            DGV2TaxsavedtotalValue = 0
            DGV2NetdeposittotalValue = 0
            DGV2ReceivedtotalValue = 0
            DGV2NetReceivablestotalValue = 0
            ' Columns 4, 5, 6, 9 and 10 are summed, while 7 and 8 are skipped. Each cell value is
            ' converted to Integer as it is added. VB checks overflow by default, so a total past
            ' Integer.MaxValue throws instead of wrapping.
            For i = 0 To DataGridView2.RowCount - 1 Step 1
                DGV2DeposittotalValue += DataGridView2.Item(4, i).Value
                DGV2TaxsavedtotalValue += DataGridView2.Item(5, i).Value
                DGV2NetdeposittotalValue += DataGridView2.Item(6, i).Value
                DGV2ReceivedtotalValue += DataGridView2.Item(9, i).Value
                DGV2NetReceivablestotalValue += DataGridView2.Item(10, i).Value
            Next
            gfx.DrawString("Total Premium Paid", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 120, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Each total is turned into text with CStr and passed through IC before it is drawn in
            ' the value column at x 400.
            gfx.DrawString(IC(CStr(DGV2DeposittotalValue)), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 120, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Total Tax Saved", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 140, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(DGV2TaxsavedtotalValue)), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 140, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Net Premium Paid", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(DGV2NetdeposittotalValue)), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Received Amount", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 180, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(DGV2ReceivedtotalValue)), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 180, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("Net Receivable Amount", font8B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, ssTop + 200, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString(IC(CStr(DGV2NetReceivablestotalValue)), font8R, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(400, ssTop + 200, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' top moves to 500 for the disclaimers, which run from 510 to 560 at 10-point steps.
            ' Continuation lines are indented to x 42, past the bullets at x 35, so each wrapped
            ' sentence lines up under its own text.
            top = 500

            gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, top + 10, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("independent life for yourself and your spouse on retirement.", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, top + 20, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, top + 30, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, top + 40, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("ended 31-Mar-2015 . Actual results may deviate depending on the future bonuses declared by LIC.", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, top + 50, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font6B, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(35, top + 60, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Moves the window on to rows 45 to 89 and lowers reminder by 45, which is the state a
            ' following row page would start from.
            begin += ROWPERPAGE
            ending += ROWPERPAGE
            reminder -= ROWPERPAGE
        Next
    End Sub
End Class
