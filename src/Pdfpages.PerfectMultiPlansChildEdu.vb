' Builds a multi-page A4 PDF and then offers to save it. A cover image fills the first page. The
' second page holds a ten-column table read from GScashflowtablesummary, which continues onto a
' third and a fourth page once the row count passes 30 and then 68. The totals row appears only on
' the page that holds the last data row. An extra premium page, filled from the PlanSummary grid,
' is added when the Acopy box on MixPresentation is checked. Pens, fonts, the connection string
' and the suggested file name come from state outside this procedure, and nothing reaches disk
' until the user confirms the save dialog.
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common

Partial Module Pdfpages


    ''' <summary>
    ''' Each page is appended to doc in the order these blocks run, so the output order is fixed:
    ''' cover, then one to three table pages, then the optional premium page.
    ''' </summary>
    Public Sub PerfectMultiPlansChildEdu()
        ' Runs before the document gets any page or drawing.
        AgentDetails()

        Dim Conn As OleDb.OleDbConnection
        Dim ds As DataSet
        Dim doc As New PdfSharp.Pdf.PdfDocument
        Dim dt As DataTable
        Dim graph As PdfSharp.Drawing.XGraphics
        Dim graphics As PdfSharp.Drawing.XGraphics
        Dim i As Integer
        ' Number of table pages needed, from 1 to 3. It stays 0 at 107 rows or more, and every
        ' later page and totals decision is keyed off it.
        Dim Instructor As Integer
        Dim iRow As Integer
        Dim pdfpag As PdfSharp.Pdf.PdfPage
        Dim pdfpage As PdfSharp.Pdf.PdfPage
        Dim PosX As Integer
        Dim RecCount As Integer
        Dim savedlg As SaveFileDialog
        Dim TotalPremium As Integer
        Dim TotalRebate As Integer
        Dim TotalTaxSaved As Integer
        ' Reused: first as the index of the totals loop, then as the number of rows printed on the
        ' fourth page.
        Dim xC As Integer
        Dim xcoord() As Integer
        Dim xPostn As Integer
        ' Number of rows printed on the second page, at most 30.
        Dim xSaveAnnualmFigure As Integer
        Dim xTotalLoanValue As Integer
        Dim xTotalMaturityValue As Integer
        ' Number of rows printed on the third page, at most 38.
        Dim Y As Integer
        Dim yInitialHeight As Integer
        Dim yPDFHeight As Integer
        Dim ypdfHeightPlus As Integer

        '==========================================================================================================================
        pdfpage = doc.AddPage

        ' An A4 page is 595 by 842 points, so the cover image below leaves 8 points on the left, 9
        ' on the right, 20 at the top and 27 at the bottom.
        pdfpage.Size = PdfSharp.PageSize.A4

        graph = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage)
        ' The form's picture is converted with ToXImage and stretched to 578 by 795 points,
        ' whatever its own aspect ratio.
        graph.DrawImage(ToXImage(MixPresentation.PicPDF.Image), 8, 20, 578, 795) '(Page 1)
        '==========================================================================================================================
        pdfpag = doc.AddPage
        pdfpag.Size = PdfSharp.PageSize.A4

        graphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpag)
        ' This sets the width on the shared pen, not a local copy, so every later DrawLine that
        ' uses pen draws 2 points wide, and the width stays 2 after this procedure returns.
        pen.Width = 2
        ' These two rules at 147 and 183 frame the header band. Header text sits at 150, 160 and
        ' 170, and the first data row starts at 188, just under the lower rule.
        graphics.DrawLine(pen, 580, 147, 15, 147)
        graphics.DrawLine(pen, 580, 183, 15, 183)

        ' Left edges of the ten columns, in points. The two age columns are 30 wide and the rest
        ' 64 wide. Index n here matches Item(n) of each data row, so adding or reordering a column
        ' means changing the SELECT, this array and the headers together.
        xcoord = {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}

        graphics.DrawString("PI", Arial10, XBrushes.Black, New XRect(xcoord(0), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Age", Arial10, XBrushes.Black, New XRect(xcoord(0), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Child", Arial10, XBrushes.Black, New XRect(xcoord(1), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Age", Arial10, XBrushes.Black, New XRect(xcoord(1), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Risk", Arial10, XBrushes.Black, New XRect(xcoord(2), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Covered", Arial10, XBrushes.Black, New XRect(xcoord(2), 160, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Normal", Arial10, XBrushes.Black, New XRect(xcoord(2), 170, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Risk", Arial10, XBrushes.Black, New XRect(xcoord(3), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Covered", Arial10, XBrushes.Black, New XRect(xcoord(3), 160, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Accidental", Arial10, XBrushes.Black, New XRect(xcoord(3), 170, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Premium", Arial10, XBrushes.Black, New XRect(xcoord(4), 150, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Tax", Arial10, XBrushes.Black, New XRect(xcoord(5), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Saved", Arial10, XBrushes.Black, New XRect(xcoord(5), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Net ", Arial10, XBrushes.Black, New XRect(xcoord(6), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Premium", Arial10, XBrushes.Black, New XRect(xcoord(6), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Loan", Arial10, XBrushes.Black, New XRect(xcoord(7), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Value", Arial10, XBrushes.Black, New XRect(xcoord(7), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Maturity", Arial10, XBrushes.Black, New XRect(xcoord(8), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Value", Arial10, XBrushes.Black, New XRect(xcoord(8), 160, 0, 0), XStringFormats.TopLeft)

        graphics.DrawString("Net", Arial10, XBrushes.Black, New XRect(xcoord(9), 150, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Maturity", Arial10, XBrushes.Black, New XRect(xcoord(9), 160, 0, 0), XStringFormats.TopLeft)
        ' No explicit Open is needed: Fill opens a closed connection and closes it again when it
        ' finishes.
        Conn = New OleDb.OleDbConnection(u.strConnAgent)
        ds = New DataSet
        dt = New DataTable

        ' The column order of this SELECT fixes every Item index used below, from 0 for GS1Age to
        ' 9 for GS1DateofQuot. Ordering by gs1age sets the row order printed across all pages.
        Dim da As New OleDb.OleDbDataAdapter("select  GS1Age, GS1PlanYears, GS1NRC, GS1ARC, GS1YLYPrm, " & _
                                            "GS1TaxSaved, GS1NetOutgo, GS1cashOptionAmount, GS1MatAmt, " & _
                                            "GS1DateofQuot from GScashflowtablesummary order by gs1age", Conn)
        da.Fill(ds, "ChildEdu")
        dt = ds.Tables("ChildEdu")
        ' Column 9 text that starts with a minus sign is replaced by "0" in the DataTable before
        ' the totals are taken, so such values neither print nor lower the total. A DBNull becomes
        ' an empty string here, is left alone, and later counts as 0 through Val.
        For xPostn = 0 To dt.Rows.Count - 1
            If Mid(dt.Rows(xPostn).Item(9).ToString, 1, 1) = "-" Then
                dt.Rows(xPostn).Item(9) = "0"
            End If
        Next xPostn
        RecCount = dt.Rows.Count
        For xC = 0 To dt.Rows.Count - 1
            ' Val reads the leading number of the text and gives 0 for blank or non-numeric text.
            ' Adding its Double to an Integer rounds the running sum at every step, and a sum
            ' beyond the Integer range raises an overflow error. Each total sums the same Item
            ' index as the column it is printed under later, and column 7 is never totalled.
            TotalPremium += Val(dt.Rows(xC).Item(4).ToString)
            TotalRebate += Val(dt.Rows(xC).Item(5).ToString)
            TotalTaxSaved += Val(dt.Rows(xC).Item(6).ToString)
            xTotalLoanValue += Val(dt.Rows(xC).Item(8).ToString)
            xTotalMaturityValue += Val(dt.Rows(xC).Item(9).ToString)
        Next xC
        ' Row budget: 30 rows on page 2 and 38 on each of pages 3 and 4, giving limits of 30, 68
        ' and 106 rows. At 107 rows or more Instructor stays 0, so no data rows, no totals and no
        ' further table pages are drawn.
        Instructor = 0
        If RecCount < 31 Then
            Instructor = 1
        ElseIf RecCount < 69 Then
            Instructor = 2
        ElseIf RecCount < 107 Then
            Instructor = 3
        End If
        ' All rows fit on page 2. Y and xC are reset because xC still holds the row count left by
        ' the totals loop.
        If Instructor = 1 Then
            xSaveAnnualmFigure = RecCount
            Y = 0
            xC = 0
        End If
        ' Example with 45 rows: 30 rows go on page 2 (indices 0 to 29), and Y = 15 rows go on page
        ' 3 (indices 30 to 44).
        If Instructor = 2 Then
            xSaveAnnualmFigure = 30
            Y = RecCount - 30
            xC = 0
        End If
        ' Example with 80 rows: 30 rows on page 2, 38 on page 3 (indices 30 to 67), and xC = 12 on
        ' page 4 (indices 68 to 79).
        If Instructor = 3 Then
            xSaveAnnualmFigure = 30
            Y = 38
            xC = RecCount - 68
        End If
        i = 0
        ' Rows step down 20 points from 188, so after 30 rows the next free line is 788. That
        ' leaves room for a total row and its lower rule at 802, above the footer at 813.
        yInitialHeight = 188
        For PosX = 0 To xSaveAnnualmFigure - 1
            i = PosX + 0
            ' Both age columns print their raw cell text. The other eight columns pass through Val
            ' and then IC before drawing.
            graphics.DrawString(dt.Rows(i).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(0), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(dt.Rows(i).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(1), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(2), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(3), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(4), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(5).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(5), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(6).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(6), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(7), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(8), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(Val(dt.Rows(i).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(9), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            yInitialHeight = yInitialHeight + 20
        Next PosX
        ' The total row is drawn only when the table ends on this page, between a rule 2 points
        ' above its top and another 14 below. With zero rows it still prints at 188 with every
        ' total at 0.
        If Instructor = 1 Then
            graphics.DrawLine(pen, 580, yInitialHeight - 2, 15, yInitialHeight - 2)
            graphics.DrawLine(pen, 580, yInitialHeight + 14, 15, yInitialHeight + 14)
            graphics.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(xcoord(0), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(TotalPremium), Arial10N, XBrushes.Black, New XRect(xcoord(4), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(TotalRebate), Arial10N, XBrushes.Black, New XRect(xcoord(5), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(TotalTaxSaved), Arial10N, XBrushes.Black, New XRect(xcoord(6), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(xTotalLoanValue), Arial10N, XBrushes.Black, New XRect(xcoord(8), yInitialHeight, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString(IC(xTotalMaturityValue), Arial10N, XBrushes.Black, New XRect(xcoord(9), yInitialHeight, 0, 0), XStringFormats.TopLeft)
        End If

        ' These two footer lines at 813 and 820 close every page except the cover. The leading
        ' spaces push the first line to the right.
        graphics.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        graphics.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        ' Page 3 exists only for Instructor 2 or 3. graphics is repointed to the new page, so
        ' nothing more is drawn on page 2 after this.
        If Instructor >= 2 Then
            pdfpag = doc.AddPage
            pdfpag.Size = PdfSharp.PageSize.A4 'Width=595points, Height=842points
            ypdfHeightPlus = 25
            graphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpag)
            ' Continuation pages have no header, so rows restart at y = 25 and pick up from data
            ' index 30. A full page of 38 rows ends at 785, leaving room for a total row above the
            ' footer.
            For PosX = 0 To Y - 1 'this loop for one page and is diff from next statement
                i = PosX + 30
                '=================================================================================================================
                graphics.DrawString(dt.Rows(i).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(0), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(dt.Rows(i).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(1), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(2), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(3), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(4), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(5).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(5), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(6).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(6), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(7), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(8), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(Val(dt.Rows(i).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(9), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                ypdfHeightPlus = ypdfHeightPlus + 20
                '=================================================================================================================
            Next PosX
            ' The table ends on this page only for Instructor 2. For Instructor 3 the total moves
            ' to page 4.
            If Instructor = 2 Then
                graphics.DrawLine(pen, 580, ypdfHeightPlus - 2, 15, ypdfHeightPlus - 2)
                graphics.DrawLine(pen, 580, ypdfHeightPlus + 14, 15, ypdfHeightPlus + 14)
                graphics.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(xcoord(0), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(TotalPremium), Arial10N, XBrushes.Black, New XRect(xcoord(4), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(TotalRebate), Arial10N, XBrushes.Black, New XRect(xcoord(5), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(TotalTaxSaved), Arial10N, XBrushes.Black, New XRect(xcoord(6), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(xTotalLoanValue), Arial10N, XBrushes.Black, New XRect(xcoord(8), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graphics.DrawString(IC(xTotalMaturityValue), Arial10N, XBrushes.Black, New XRect(xcoord(9), ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
            End If

            graphics.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graphics.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If
        ' Page 4 reuses graph, which until now pointed at the cover page. Its rows pick up from
        ' data index 68.
        If Instructor >= 3 Then
            pdfpage = doc.AddPage
            pdfpage.Size = PdfSharp.PageSize.A4
            yPDFHeight = 25
            graph = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage)
            ' xC now holds the remaining row count (RecCount - 68), not the totals loop index.
            For PosX = 0 To xC - 1 'this loop for one page and is diff from next statement
                i = PosX + 68
                '=================================================================================================================
                graph.DrawString(dt.Rows(i).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(0), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(dt.Rows(i).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(xcoord(1), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(2), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(3), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(4), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(5).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(5), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(6).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(6), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(7), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(8), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(Val(dt.Rows(i).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(xcoord(9), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                yPDFHeight = yPDFHeight + 20
            Next PosX
            ' Only Instructor 3 reaches this block, so this test always passes here.
            If Instructor = 3 Then
                graph.DrawLine(pen, 580, yPDFHeight - 2, 15, yPDFHeight - 2)
                graph.DrawLine(pen, 580, yPDFHeight + 14, 15, yPDFHeight + 14)
                graph.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(xcoord(0), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(TotalPremium), Arial10N, XBrushes.Black, New XRect(xcoord(4), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(TotalRebate), Arial10N, XBrushes.Black, New XRect(xcoord(5), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(TotalTaxSaved), Arial10N, XBrushes.Black, New XRect(xcoord(6), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(xTotalLoanValue), Arial10N, XBrushes.Black, New XRect(xcoord(8), yPDFHeight, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(xTotalMaturityValue), Arial10N, XBrushes.Black, New XRect(xcoord(9), yPDFHeight, 0, 0), XStringFormats.TopLeft)
            End If

            graph.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        End If
        '=================================================================================================================
        If MixPresentation.Acopy.Checked = True Then
            '==============================================
            pdfpage = doc.AddPage
            ' The optional premium page is added after all table pages. ypdfHeightPlus is reused
            ' and restarted at 180 for this page's rows.
            pdfpage.Size = PdfSharp.PageSize.A4
            ypdfHeightPlus = 180
            graph = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfpage)
            '______________________________________________
            pen1.Width = 14
            ' The image from ImageFind("AMP") fills the top 130 points, and the title at 140 sits
            ' just below it.
            graph.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)

            graph.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)

            ' pen1 was just set to 14 points wide, so this line draws a band from about 160 to
            ' 174. The white header text at 162 is drawn on top of that band.
            graph.DrawLine(pen1, 580, 167, 15, 167)

            graph.DrawString("Plan/Term/PPT", Arial10, XBrushes.White, New XRect(45, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Sum Assured", Arial10, XBrushes.White, New XRect(125, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Yearly", Arial10, XBrushes.White, New XRect(199, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Half-Yearly", Arial10, XBrushes.White, New XRect(263, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Quarterly", Arial10, XBrushes.White, New XRect(327, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("ECS", Arial10, XBrushes.White, New XRect(391, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Monthly", Arial10, XBrushes.White, New XRect(455, 162, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Single", Arial10, XBrushes.White, New XRect(519, 162, 0, 0), XStringFormats.TopLeft)

            ' One line per PlanSummary grid row, 20 points apart from 180. Cell 0 is not printed.
            ' Cells 1 to 8 fill the eight columns: cell 1 goes through CN only, and the others go
            ' through CN, Val, IC and Zero, in that order.
            For iRow = 0 To MixPresentation.PlanSummary.Rows.Count - 1
                graph.DrawString(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(1).Value), _
                                    Arial10N, XBrushes.Black, New XRect(45, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(2).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(125, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(3).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(199, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(4).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(263, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(5).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(327, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(6).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(391, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(7).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(455, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(Zero(IC(Val(CN(MixPresentation.PlanSummary.Rows(iRow).Cells(8).Value)))), _
                                    Arial10N, XBrushes.Black, New XRect(519, ypdfHeightPlus, 0, 0), XStringFormats.TopLeft)

                ' There is no page-break check, so every grid row is drawn on this one page.
                ypdfHeightPlus += 20

            Next iRow
            ' After n rows ypdfHeightPlus equals 180 + 20n, so these rules sit 2 above and 19
            ' below the top of the last row, framing it like a total row. Example with 3 rows:
            ' rows at 180, 200 and 220, rules at 218 and 239.
            graph.DrawLine(pen, 580, ypdfHeightPlus - 22, 15, ypdfHeightPlus - 22)
            graph.DrawLine(pen, 580, ypdfHeightPlus - 1, 15, ypdfHeightPlus - 1)
            graph.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If
        '=================================================================================================================

        savedlg = New SaveFileDialog
        ' The document exists only in memory up to this point. This dialog is the single place
        ' where it can be written out.
        savedlg.Title = "Save PDF File As"
        savedlg.DefaultExt = "pdf"
        ' saveFileName is set outside this procedure and supplies the suggested name. The Desktop
        ' is the starting folder.
        savedlg.FileName = saveFileName
        savedlg.Filter = "Pdf Files|*.pdf"
        savedlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        savedlg.OverwritePrompt = True
        ' The PDF is written only when the user clicks OK. Cancelling discards every page built
        ' above, and the dialog is disposed either way.
        If savedlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            doc.Save(savedlg.FileName)
            ' u.strCompany supplies the caption of the confirmation box.
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        savedlg.Dispose()
        '=================================================================================================================

    End Sub

End Module
