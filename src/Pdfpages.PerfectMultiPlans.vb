' Builds a multi-page A4 PDF from the MixPresentation form and offers to save it: a full-page
' cover image, then the CashFlowMix grid as a year-by-year table, then an optional all-mode
' premium page taken from the PlanSummary grid. The last CashFlowMix row is read as the totals
' row, and every row before it is a data row. The number of data rows decides how many table pages
' are drawn: up to 30 rows go on the first and up to 38 on each later one. The totals line appears
' only on the last table page. Column positions in W are chosen once and shared by every table
' page. Drawing changes the module-level pens pen and pen1 and uses module-level fonts and
' saveFileName, so these must exist before the call.
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common

Partial Module Pdfpages

    ''' <summary>
    ''' Takes no arguments and reads everything from MixPresentation controls. The only output is
    ''' the file written when the user confirms the save dialog; if the dialog is cancelled, the
    ''' whole document is dropped.
    ''' </summary>
    Public Sub PerfectMultiPlans()
        ''''''''''''''''''' Page -1 Start '''''''''''''''''''''''''
        AgentDetails()
        Dim pdfdoc = New PdfSharp.Pdf.PdfDocument
        Dim pdfpage = pdfdoc.AddPage
        pdfpage.Size = PdfSharp.PageSize.A4
        Dim cgra = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage)
        ' The picture is scaled to 578 by 795 points whatever its own size, so its aspect ratio is
        ' not kept; this nearly fills the A4 page of about 595 by 842 points.
        cgra.DrawImage(ToXImage(MixPresentation.PicPDF.Image), 8, 20, 578, 795)
        ''''''''''''''''''''''''''''''' Page -1 End '''''''''''''''''''''''''''''''''''''''''
        Dim NofP1, NofP2, NofP3 As Integer
        Dim withAgriculture, Health, Accident, WOP As Integer
        ' These read the totals row, so the grid needs at least one row, or the index becomes -1.
        ' Assigning a cell Value to an Integer rounds fractional values and throws on text that is
        ' not numeric.
        withAgriculture = MixPresentation.CashFlowMix.Rows(MixPresentation.CashFlowMix.Rows.Count - 1).Cells(4).Value
        Health = MixPresentation.CashFlowMix.Rows(MixPresentation.CashFlowMix.Rows.Count - 1).Cells(5).Value
        Accident = MixPresentation.CashFlowMix.Rows(MixPresentation.CashFlowMix.Rows.Count - 1).Cells(6).Value
        WOP = MixPresentation.CashFlowMix.Rows(MixPresentation.CashFlowMix.Rows.Count - 1).Cells(9).Value
        Dim page As Integer
        ' VB names are case-insensitive, so page and Page are one variable; likewise Health and
        ' health, and jj and Jj, used further down.
        Page = 0
        ' Rows.Count - 1 is the number of data rows, n. Example: a grid of 50 rows gives n = 49,
        ' which is at least 31 and below 69, so Page = 2. With n of 107 or more, no branch matches
        ' and Page stays 0.
        If MixPresentation.CashFlowMix.Rows.Count - 1 < 31 Then
            Page = 1
        ElseIf MixPresentation.CashFlowMix.Rows.Count - 1 < 69 Then
            Page = 2
        ElseIf MixPresentation.CashFlowMix.Rows.Count - 1 < 107 Then
            Page = 3
        End If
        ' When Page is 0, none of these blocks run, NofP1 to NofP3 keep their default of 0, no
        ' data rows or totals are drawn, and only the headed first table page is produced.
        If Page = 1 Then
            NofP1 = MixPresentation.CashFlowMix.Rows.Count - 1
            NofP2 = 0
            NofP3 = 0
        End If
        ' With n = 49, NofP1 = 30 and NofP2 = 19: grid rows 0 to 29 go on the first table page and
        ' rows 30 to 48 on the next. Row 49 is the totals row and is never drawn as data.
        If Page = 2 Then
            NofP1 = 30
            NofP2 = MixPresentation.CashFlowMix.Rows.Count - 1 - 30
            NofP3 = 0
        End If

        ' The three counts always add up to n; the third page starts at grid row 68, which is 30 +
        ' 38, and holds up to 38 rows because n stays below 107.
        If Page = 3 Then
            NofP1 = 30
            NofP2 = 38
            NofP3 = MixPresentation.CashFlowMix.Rows.Count - 1 - (30 + 38)
        End If
        ' Jj2 is the y position of the next data row on the first table page, starting just below
        ' the header rule at 183; Y2 is the grid row index being drawn.
        Dim Jj2, Y2 As Integer
        Y2 = 0
        Jj2 = 188
        Dim W() As Integer

        ''''''''''''''''''' Page - 2 Start '''''''''''''''''''
        pdfpage = pdfdoc.AddPage
        pdfpage.Size = PdfSharp.PageSize.A4
        cgra = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage)
        ' pen is module-level, so this width stays in effect for the totals rules on every later
        ' page and after this method returns.
        pen.Width = 2
        cgra.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 147), New PdfSharp.Drawing.XPoint(15, 147))
        cgra.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 183), New PdfSharp.Drawing.XPoint(15, 183))

        ' Checked gives ten columns 64 points apart from x = 75. Unchecked sets W(7) to 1000,
        ' beyond the page width, so the Surrender Value heading and its values are drawn off the
        ' page and do not show.
        If MixPresentation.CheckBox1.Checked = True Then
            W = New Integer() {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}
        Else
            W = New Integer() {15, 45, 80, 150, 240, 310, 370, 1000, 440, 523}
        End If



        ' Headings are stacked at y 150, 160 and 170 between the rules at 147 and 183. Each
        ' rectangle has zero size, so TopLeft places the text's top-left corner at the given
        ' point.
        cgra.DrawString("Year", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Age", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(1), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Normal", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Accidental", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Tax", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Saved", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Net ", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Surrender", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(7), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(7), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Loan", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(8), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(8), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Maturity", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        ' Data rows on this page are grid rows 0 to NofP1 - 1. The loop does not run when NofP1 is
        ' 0.
        For jj As Integer = 0 To NofP1 - 1
            Y2 = jj + 0

            ' Cells 0 and 1 are drawn as they are. Cells 2 to 9 are parsed with Val and then
            ' passed through IC.
            cgra.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(0).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(1).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(1), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' Val reads only the leading number, so text such as "12,345" gives 12 and non-numeric
            ' text gives 0.
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(2).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(3).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(4).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(5).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(6).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(7).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(7), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(8).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(8), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(9).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            ' Rows are 20 points apart: with 30 rows, the last is drawn at 768 and Jj2 ends at
            ' 788, leaving room for the totals line above the footer at 813.
            Jj2 = Jj2 + 20
        Next
        ' The totals go here only when every data row fits on this page. Page 0 skips them as
        ' well.
        If Page = 1 Then

            ' The two rules at Jj2 - 2 and Jj2 + 14 enclose the totals line. Totals are drawn only
            ' under columns 4, 5, 6 and 9, using the values read from the last grid row.
            cgra.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Jj2 - 2), New PdfSharp.Drawing.XPoint(15, Jj2 - 2))
            cgra.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Jj2 + 14), New PdfSharp.Drawing.XPoint(15, Jj2 + 14))
            cgra.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC(withAgriculture), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC(health), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC(Accident), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra.DrawString(IC(WOP), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Jj2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If

        ' The same two footer lines at y 813 and 820 are repeated on every table page and on the
        ' all-mode page.
        cgra.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        cgra.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        ''''''''''''''''''''' PAGE 2 END ''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''' PAGE 3 Start ''''''''''''''''''''''''''''''''''''''''
        If Page >= 2 Then
            Dim pdfpage1 = pdfdoc.AddPage
            Dim Plan As Integer
            pdfpage1.Size = PdfSharp.PageSize.A4
            ' With the maximum of 38 rows, the last is drawn at 25 + 37 × 20 = 765 and Plan ends
            ' at 785.
            Plan = 25
            Dim cgra1 = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage1)

            For Jj As Integer = 0 To NofP2 - 1
                ' The offset of 30 equals NofP1, so this page continues from the row after the
                ' last one on the first table page.
                Y2 = jj + 30
                cgra1.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(0).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(1).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(1), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(2).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(3).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(4).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(5).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(6).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(7).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(7), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(8).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(8), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(9).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Plan = Plan + 20
            Next
            ' The totals go on this page only when it is the last table page; when Page is 3, they
            ' wait for the next page.
            If Page = 2 Then
                cgra1.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan - 2), New PdfSharp.Drawing.XPoint(15, Plan - 2))
                cgra1.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan + 14), New PdfSharp.Drawing.XPoint(15, Plan + 14))
                cgra1.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC(withAgriculture), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC(health), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC(Accident), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra1.DrawString(IC(WOP), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Plan, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            End If
            cgra1.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra1.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


        End If
        ''''''''''''''''''''''' PAGE 3 END ''''''''''''''''''''''''''''''
        ''''''''''''''''''''''' PAGE 4 START ''''''''''''''''''''''''''
        If Page >= 3 Then

            Dim pdfpage2 = pdfdoc.AddPage
            Dim Plan2 As Integer
            pdfpage2.Size = PdfSharp.PageSize.A4
            ' Same layout as the previous continuation page: rows start at y 25, 20 points apart.
            Plan2 = 25
            Dim cgra2 = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage2)

            For Jj As Integer = 0 To NofP3 - 1
                ' The offset of 68 is the 30 + 38 rows already drawn on the two earlier table
                ' pages.
                Y2 = jj + 68


                cgra2.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(0).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(MixPresentation.CashFlowMix.Rows(Y2).Cells(1).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(1), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(2).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(2), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(3).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(3), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(4).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(5).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(6).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(7).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(7), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(8).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(8), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC((Val(MixPresentation.CashFlowMix.Rows(Y2).Cells(9).Value))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Plan2 = Plan2 + 20
            Next
            ' Page 3 is the highest value the count can take, so when this page is drawn it always
            ' carries the totals.
            If Page = 3 Then
                cgra2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan2 - 2), New PdfSharp.Drawing.XPoint(15, Plan2 - 2))
                cgra2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan2 + 14), New PdfSharp.Drawing.XPoint(15, Plan2 + 14))
                cgra2.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(0), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC(withAgriculture), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(4), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC(health), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(5), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC(Accident), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(6), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra2.DrawString(IC(WOP), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(W(9), Plan2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            End If
            cgra2.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        End If
        ''''''''''''''''''''''' PAGE 4 END ''''''''''''''''''''''''''
        ''''''''''''''''''''''' PAGE 5 START ''''''''''''''''''''''

        If MixPresentation.Acopy.Checked = True Then
            Dim pdfpage4 = pdfdoc.AddPage
            Dim Plan4 As Integer
            pdfpage4.Size = PdfSharp.PageSize.A4
            ' The first row is drawn at y 180, below the heading band centred on 167.
            Plan4 = 180
            Dim cgra4 = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage4)
            ' pen1 is module-level; its width of 14 makes the line at 167 a band about 14 points
            ' tall, and the white headings at 162 are drawn on top of it.
            pen1.Width = 14
            ' The image covers y 20 to 150, so the title at y 140 is drawn over its lower edge.
            cgra4.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)

            cgra4.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New PdfSharp.Drawing.XRect(250, 140, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawLine(pen1, New PdfSharp.Drawing.XPoint(580, 167), New PdfSharp.Drawing.XPoint(15, 167))
            cgra4.DrawString("Plan/Term/PPT", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(45, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Sum Assured", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(125, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Yearly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(199, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Half-Yearly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(263, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Quarterly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(327, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("ECS", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(391, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Monthly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(455, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Single", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(519, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Every PlanSummary row is drawn, including the last, unlike CashFlowMix, whose last
            ' row is held back as totals. An empty grid skips the loop.
            For i4 As Integer = 0 To MixPresentation.PlanSummary.Rows.Count - 1
                ' Cell 1 goes through CN only. Cells 2 to 8 go through CN, then Val, then IC, then
                ' Zero, in that order.
                cgra4.DrawString((CN(MixPresentation.PlanSummary.Rows(i4).Cells(1).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(45, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(2).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(125, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(3).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(199, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(4).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(263, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(5).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(327, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(6).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(391, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(7).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(455, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                cgra4.DrawString(Zero(IC((Val(CN(MixPresentation.PlanSummary.Rows(i4).Cells(8).Value))))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(519, Plan4, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                Plan4 = Plan4 + 20
            Next

            ' Plan4 has moved 20 past the last row, so these rules at Plan4 - 22 and Plan4 - 1
            ' enclose that row. Example: 3 rows are drawn at 180, 200 and 220, Plan4 is 240, and
            ' the rules fall at 218 and 239. With no rows, they fall at 158 and 179, across the
            ' heading band.
            cgra4.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan4 - 22), New PdfSharp.Drawing.XPoint(15, Plan4 - 22))
            cgra4.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Plan4 - 1), New PdfSharp.Drawing.XPoint(15, Plan4 - 1))
            cgra4.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            cgra4.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If
        ''''''''''''''''''''''' PAGE 5 END ''''''''''''''''''''
        Dim SaveFile As New SaveFileDialog
        SaveFile.Title = "Save PDF File As"
        SaveFile.DefaultExt = "pdf"
        ' saveFileName is module-level and only fills in the suggested name; the user may change
        ' it.
        SaveFile.FileName = saveFileName
        SaveFile.Filter = "Pdf Files|*.pdf"
        SaveFile.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        SaveFile.OverwritePrompt = True
        ' OverwritePrompt has the dialog ask before an existing file is chosen, so Save can write
        ' over it without asking again. Cancel leaves the disk untouched.
        If SaveFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            pdfdoc.Save(SaveFile.FileName)
            ' u.strCompany supplies the message box title.
            MsgBox("File Has Been Successfully Saved...", vbInformation, u.strCompany)
        End If
        ' The dialog is disposed whether or not the user saved.
        SaveFile.Dispose()


    End Sub

End Module
