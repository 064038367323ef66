' Builds a multi-page PDF presentation of an insurance plan from the current state of the
' GeneratePresentationNew form. NewSelfMixPlans first calls AgentDetails, then adds a full-page
' picture. Next comes a table page headed with client and plan details; its rows are copied from
' DataGridView1 into the DataGrid.DV2 grid, totalled, and split across up to three A4 pages. When
' Acopy is checked, a final page lists premiums for each payment mode from DataGridView2. Drawing
' uses module-level pens and fonts (pen, pen1, Arial8, Arial10, Arial10N, Arial12, Arial14) shared
' with other code, and the finished PdfDocument is returned to the caller without being saved
' here.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Module Pdfpages
    ''' <summary>
    ''' Pages appear in the order AddPage is called: picture page, first table page (page4),
    ''' continuation pages page2 and page3 only when the row count needs them, then the
    ''' all-mode-premium page (page5). The variable names do not follow that order.
    ''' </summary>
    Public Function NewSelfMixPlans() As PdfDocument
        ' Called before any page is created; nothing from it is captured here.
        AgentDetails()
        Dim document As New PdfDocument
        Dim page As PdfPage = document.AddPage
        ' PdfSharp's A4 is 595 by 842 points, and every coordinate below is in points measured
        ' from the top-left corner.
        page.Size = PageSize.A4
        Dim gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        ' The picture spans 578 by 795 points from (8, 20), so it ends at x 586 and y 815 and
        ' leaves a margin of roughly 8 to 9 points on each side of the 595-point width.
        gfx.DrawImage(ToXImage(GeneratePresentationNew.PicPDF.Image), 8, 20, 578, 795)
        Dim page4 As PdfPage = document.AddPage
        page4.Size = PageSize.A4
        Dim gfx4 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page4)
        ' The banner covers y 20 to 120 and is drawn first, so the plan name and client details
        ' drawn afterwards at y 25 to 90 are painted on top of it.
        gfx4.DrawImage(ImageFind("HI"), 8, 20, 578, 100)
        ' pen is not local to this method, so setting its width here also changes it for any later
        ' drawing that uses the same pen object.
        pen.Width = 2
        ' These two rules at y 147 and 183 frame the column-heading block, whose stacked heading
        ' lines sit at y 150, 160 and 170. Data rows start at 188, just below the lower rule.
        gfx4.DrawLine(pen, New XPoint(580, 147), New XPoint(15, 147))
        gfx4.DrawLine(pen, New XPoint(580, 183), New XPoint(15, 183))
        gfx4.DrawString(GeneratePresentationNew.NewPlanName.Text, Arial12, XBrushes.Black, New XRect(185, 25, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Name", Arial10, XBrushes.Black, New XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString(GeneratePresentationNew.Namelbl.Text, Arial10N, XBrushes.Black, New XRect(90, 50, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Sum Assured", Arial10, XBrushes.Black, New XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        ' Val parses the leading numeric part of the label text as a Double and yields 0 when the
        ' text does not begin with a number; that result is then passed to IC.
        gfx4.DrawString(IC(Val(GeneratePresentationNew.Tsalb.Text)), Arial10N, XBrushes.Black, New XRect(90, 70, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Age", Arial10, XBrushes.Black, New XRect(15, 90, 0, 0), XStringFormats.TopLeft)
        ' Age comes from cell 1 of the first illustration row, so DataGridView1 must hold at least
        ' one row, or Rows(0) throws.
        gfx4.DrawString(GeneratePresentationNew.DataGridView1.Rows(0).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(90, 90, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Premium", Arial10, XBrushes.Black, New XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString(IC(Val(GeneratePresentationNew.TYlb.Text)), Arial10N, XBrushes.Black, New XRect(400, 50, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Mode", Arial10, XBrushes.Black, New XRect(350, 70, 0, 0), XStringFormats.TopLeft)
        ' The mode is always printed as Yearly, matching the premium taken from TYlb.
        gfx4.DrawString("Yearly", Arial10N, XBrushes.Black, New XRect(400, 70, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("", Arial10, XBrushes.Black, New XRect(350, 90, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("", Arial10N, XBrushes.Black, New XRect(400, 90, 0, 0), XStringFormats.TopLeft)
        ' CL holds the left x position of each of the ten table columns, indexed the same way as
        ' cells 0 to 9 of the copied rows.
        Dim CL(9) As Integer
        If GeneratePresentationNew.CheckBox1.Checked = True Then
            ' With CheckBox1 checked, columns 2 to 9 are spaced evenly 64 points apart: 75, 139,
            ' 203 and so on up to 523.
            CL = {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}
        Else
            ' Otherwise column 7 is placed at x 1000, beyond the 595-point page width, so the
            ' Surrender Value heading and its values fall outside the visible page. Loan Value at
            ' 440 then sits between Net Premium at 370 and Maturity at 523.
            CL = {15, 45, 80, 150, 240, 310, 370, 1000, 440, 523}
        End If
        ' Each heading is drawn at its column's CL position, and multi-word headings are stacked
        ' 10 points apart at y 150, 160 and 170.
        gfx4.DrawString("Year", Arial10, XBrushes.Black, New XRect(CL(0), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Age", Arial10, XBrushes.Black, New XRect(CL(1), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Risk", Arial10, XBrushes.Black, New XRect(CL(2), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Covered", Arial10, XBrushes.Black, New XRect(CL(2), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Normal", Arial10, XBrushes.Black, New XRect(CL(2), 170, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Risk", Arial10, XBrushes.Black, New XRect(CL(3), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Covered", Arial10, XBrushes.Black, New XRect(CL(3), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Accidental", Arial10, XBrushes.Black, New XRect(CL(3), 170, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Premium", Arial10, XBrushes.Black, New XRect(CL(4), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Tax", Arial10, XBrushes.Black, New XRect(CL(5), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Saved", Arial10, XBrushes.Black, New XRect(CL(5), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Net ", Arial10, XBrushes.Black, New XRect(CL(6), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Premium", Arial10, XBrushes.Black, New XRect(CL(6), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Surrender", Arial10, XBrushes.Black, New XRect(CL(7), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Value", Arial10, XBrushes.Black, New XRect(CL(7), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Loan", Arial10, XBrushes.Black, New XRect(CL(8), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Value", Arial10, XBrushes.Black, New XRect(CL(8), 160, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Maturity", Arial10, XBrushes.Black, New XRect(CL(9), 150, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Value", Arial10, XBrushes.Black, New XRect(CL(9), 160, 0, 0), XStringFormats.TopLeft)
        ' Len is the row count of DataGridView1 and drives the page split below. After the copy it
        ' equals the row count of DV2.
        Dim Len As Integer = 0
        Len = GeneratePresentationNew.DataGridView1.Rows.Count
        ' DV2 is cleared and refilled on every call, so it mirrors cells 0 to 9 of each
        ' DataGridView1 row. All table rows and totals below are read from it, not from
        ' DataGridView1.
        DataGrid.DV2.Rows.Clear()
        For i As Integer = 0 To GeneratePresentationNew.DataGridView1.Rows.Count - 1
            DataGrid.DV2.Rows.Add(GeneratePresentationNew.DataGridView1.Rows(i).Cells(0).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(1).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(2).Value,
                                  GeneratePresentationNew.DataGridView1.Rows(i).Cells(3).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(4).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(5).Value,
                                  GeneratePresentationNew.DataGridView1.Rows(i).Cells(6).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(7).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(8).Value, GeneratePresentationNew.DataGridView1.Rows(i).Cells(9).Value)
        Next
        ' These are the column totals for Premium (cell 4), Tax Saved (cell 5), Net Premium (cell
        ' 6) and Maturity Value (cell 9). Risk, Surrender and Loan columns are not totalled.
        Dim TL1 As Integer = 0
        Dim TM1 As Integer = 0
        Dim TpH1 As Integer = 0
        Dim TM2 As Integer = 0
        For i = 0 To DataGrid.DV2.Rows.Count - 1
            ' Each Object cell value is added to an Integer and converted back to Integer, so
            ' fractional amounts are rounded on every addition, and a cell holding non-numeric
            ' text raises a conversion error.
            TL1 += DataGrid.DV2.Rows(i).Cells(4).Value
            TM1 += DataGrid.DV2.Rows(i).Cells(5).Value
            TpH1 += DataGrid.DV2.Rows(i).Cells(6).Value
            TM2 += DataGrid.DV2.Rows(i).Cells(9).Value
        Next
        Dim k As Integer
        Dim count As Integer = 0
        ' The first table page holds up to 30 rows (y 188 to 768) and each continuation page up to
        ' 38 (y 25 to 765). So 30, 68 and 106 rows are the limits for one, two and three table
        ' pages.
        If Len < 31 Then
            count = 1
        ElseIf Len < 69 Then
            count = 2
        ElseIf Len < 107 Then
            count = 3
        End If
        ' With 107 rows or more, count stays 0 and none of the branches below runs. c1 to c3 then
        ' keep their default of 0, so only the first table page is produced, showing headings but
        ' no rows or totals.
        Dim c1, c2, c3 As Integer
        If count = 1 Then
            c1 = Len
            c2 = 0
            c3 = 0
        End If

        ' For example, 45 rows gives count 2, c1 = 30 and c2 = 15. Rows 0 to 29 go on the first
        ' table page and rows 30 to 44 on the next one.
        If count = 2 Then
            c1 = 30
            c3 = 0
            c2 = Len - 30
        End If

        If count = 3 Then
            c1 = 30
            c2 = 38
            ' For example, 80 rows gives c3 = 12, so rows 68 to 79 land on the third table page.
            c3 = Len - 68
        End If


        Dim h As Integer = 0
        ' l is the y position of the current row. It starts at 188, just under the heading rule at
        ' 183, and moves down 20 points per row.
        Dim l As Integer = 188
        For i = 0 To c1 - 1
            ' Rows on the first table page start at index 0, so h is simply the loop index.
            h = i + 0
            ' The third row (index 2) prints a literal 0 in the Surrender Value column instead of
            ' its cell 7 value. Every other column is drawn exactly as in the general branch.
            If i = 2 Then
                gfx4.DrawString(DataGrid.DV2.Rows(h).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(CL(0), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(DataGrid.DV2.Rows(h).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(CL(1), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(CL(2), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(CL(3), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(CL(4), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(CL(5), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(CL(6), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString("0", Arial10N, XBrushes.Black, New XRect(CL(7), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(CL(8), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(CL(9), l, 0, 0), XStringFormats.TopLeft)
            Else
                gfx4.DrawString(DataGrid.DV2.Rows(h).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(CL(0), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(DataGrid.DV2.Rows(h).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(CL(1), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(CL(2), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(CL(3), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(CL(4), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(CL(5), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(CL(6), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(CL(7), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(CL(8), l, 0, 0), XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV2.Rows(h).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(CL(9), l, 0, 0), XStringFormats.TopLeft)
            End If
            ' After a full page of 30 rows, l reaches 188 + 30 × 20 = 788. That is where the
            ' totals row would go.
            l += 20
        Next
        ' Totals are drawn only on the page holding the last row, which here means every row fit
        ' on the first table page. With 30 rows they land at y 788, framed by rules at 786 and
        ' 802, above the footer at 813.
        If count = 1 Then
            gfx4.DrawLine(pen, New XPoint(580, l - 2), New XPoint(15, l - 2))
            gfx4.DrawLine(pen, New XPoint(580, l + 14), New XPoint(15, l + 14))
            gfx4.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(CL(0), l, 0, 0), XStringFormats.TopLeft)
            gfx4.DrawString(IC(TL1), Arial10N, XBrushes.Black, New XRect(CL(4), l, 0, 0), XStringFormats.TopLeft)
            gfx4.DrawString(IC(TM1), Arial10N, XBrushes.Black, New XRect(CL(5), l, 0, 0), XStringFormats.TopLeft)
            gfx4.DrawString(IC(TpH1), Arial10N, XBrushes.Black, New XRect(CL(6), l, 0, 0), XStringFormats.TopLeft)
            gfx4.DrawString(IC(TM2), Arial10N, XBrushes.Black, New XRect(CL(9), l, 0, 0), XStringFormats.TopLeft)

        End If
        ' The same two-line footer is drawn at y 813 and 820 on every table page and on the
        ' premium page. The leading spaces shift the first line to the right of the second.
        gfx4.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        gfx4.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        If (count >= 2) Then
            ' Continuation pages carry no banner or column headings. Rows start near the top at y
            ' 25 and reuse the same CL column positions.
            Dim page2 As PdfPage = document.AddPage
            page2.Size = PageSize.A4
            Dim Lp2 As Integer = 25
            Dim gfx2 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page2)
            For i = 0 To c2 - 1
                ' k skips the 30 rows already drawn on the first table page, so this page shows
                ' DV2 rows 30 to 30 + c2 − 1.
                k = i + 30
                gfx2.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(CL(0), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(CL(1), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(CL(2), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(CL(3), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(CL(4), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(CL(5), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(CL(6), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(CL(7), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(CL(8), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(CL(9), Lp2, 0, 0), XStringFormats.TopLeft)
                ' After a full page of 38 rows, Lp2 reaches 25 + 38 × 20 = 785, leaving room for
                ' the totals row and its rules at 783 and 799.
                Lp2 += 20
            Next
            ' Totals appear here only when this is the last table page. With three pages they move
            ' to the third page instead.
            If count = 2 Then
                gfx2.DrawLine(pen, New XPoint(580, Lp2 - 2), New XPoint(15, Lp2 - 2))
                gfx2.DrawLine(pen, New XPoint(580, Lp2 + 14), New XPoint(15, Lp2 + 14))
                gfx2.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(CL(0), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(TL1), Arial10N, XBrushes.Black, New XRect(CL(4), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(TM1), Arial10N, XBrushes.Black, New XRect(CL(5), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(TpH1), Arial10N, XBrushes.Black, New XRect(CL(6), Lp2, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(TM2), Arial10N, XBrushes.Black, New XRect(CL(9), Lp2, 0, 0), XStringFormats.TopLeft)
            End If
            gfx2.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfx2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        End If
        If (count >= 3) Then
            Dim page3 As PdfPage = document.AddPage
            page3.Size = PageSize.A4
            Dim Lp As Integer = 25
            Dim gfx3 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page3)
            For i = 0 To c3 - 1
                ' The offset 68 is the 30 rows of the first table page plus the 38 rows of the
                ' second.
                k = i + 68
                gfx3.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(CL(0), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(CL(1), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(CL(2), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(CL(3), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(CL(4), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(CL(5), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(CL(6), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(CL(7), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(CL(8), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(CL(9), Lp, 0, 0), XStringFormats.TopLeft)
                Lp += 20
            Next
            ' count is always 3 inside this block, so the totals row always follows the last row
            ' of the third page.
            If count = 3 Then
                gfx3.DrawLine(pen, New XPoint(580, Lp - 2), New XPoint(15, Lp - 2))
                gfx3.DrawLine(pen, New XPoint(580, Lp + 14), New XPoint(15, Lp + 14))
                gfx3.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(CL(0), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(TL1), Arial10N, XBrushes.Black, New XRect(CL(4), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(TM1), Arial10N, XBrushes.Black, New XRect(CL(5), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(TpH1), Arial10N, XBrushes.Black, New XRect(CL(6), Lp, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(TM2), Arial10N, XBrushes.Black, New XRect(CL(9), Lp, 0, 0), XStringFormats.TopLeft)
            End If
            gfx3.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        End If
        ' The premium page does not depend on the row split above. Its rows are never split across
        ' pages and continue down from y 180 for as many rows as DataGridView2 holds.
        If GeneratePresentationNew.Acopy.Checked = True Then

            Dim page5 As PdfPage = document.AddPage
            page5.Size = PageSize.A4
            Dim lp5 As Integer = 180
            Dim gfx5 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page5)
            ' pen1 at width 14, centred on y 167, paints a band from y 160 to 174. It serves as
            ' the heading strip behind the white labels drawn at y 162.
            pen1.Width = 14
            gfx5.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
            gfx5.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawLine(pen1, New XPoint(580, 167), New XPoint(15, 167))
            gfx5.DrawString("D.O.C.", Arial10, XBrushes.White, New XRect(35, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Plan/Term/PPT", Arial10, XBrushes.White, New XRect(95, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Sum Assured", Arial10, XBrushes.White, New XRect(175, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Yeary", Arial10, XBrushes.White, New XRect(263, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Half-Yearly", Arial10, XBrushes.White, New XRect(327, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Quarterly", Arial10, XBrushes.White, New XRect(391, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("ECS", Arial10, XBrushes.White, New XRect(455, 162, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Single", Arial10, XBrushes.White, New XRect(519, 162, 0, 0), XStringFormats.TopLeft)
            ' Each column's x position matches its heading above: 35, 95, 175, 263, 327, 391, 455
            ' and 519.
            For I As Integer = 0 To GeneratePresentationNew.DataGridView2.Rows.Count - 1
                ' Cells are read out of grid order. Cell 13 fills D.O.C., cells 1 to 6 fill
                ' Plan/Term/PPT through ECS, and cell 8 fills Single; cell 7 and the remaining
                ' cells are not printed.
                gfx5.DrawString(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(13).Value), Arial10N, XBrushes.Black, New XRect(35, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(1).Value), Arial10N, XBrushes.Black, New XRect(95, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(2).Value)))), Arial10N, XBrushes.Black, New XRect(175, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(3).Value)))), Arial10N, XBrushes.Black, New XRect(263, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(4).Value)))), Arial10N, XBrushes.Black, New XRect(327, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(5).Value)))), Arial10N, XBrushes.Black, New XRect(391, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(6).Value)))), Arial10N, XBrushes.Black, New XRect(455, lp5, 0, 0), XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(I).Cells(8).Value)))), Arial10N, XBrushes.Black, New XRect(519, lp5, 0, 0), XStringFormats.TopLeft)
                lp5 += 20
            Next
            ' The totals row is not computed from DataGridView2. It prints the form's total labels
            ' (Tsalb, TYlb, THlb, TQlb, TMlb, TSlb), so it shows whatever those labels currently
            ' hold.
            gfx5.DrawString("Total : ", Arial10N, XBrushes.Black, New XRect(45, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("", Arial10N, XBrushes.Black, New XRect(95, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.Tsalb.Text)))), Arial10N, XBrushes.Black, New XRect(175, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.TYlb.Text)))), Arial10N, XBrushes.Black, New XRect(263, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.THlb.Text)))), Arial10N, XBrushes.Black, New XRect(327, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.TQlb.Text)))), Arial10N, XBrushes.Black, New XRect(391, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.TMlb.Text)))), Arial10N, XBrushes.Black, New XRect(455, lp5, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(GeneratePresentationNew.TSlb.Text)))), Arial10N, XBrushes.Black, New XRect(519, lp5, 0, 0), XStringFormats.TopLeft)

            ' These rules sit 2 points above and 14 points below the totals row's y position,
            ' framing it the same way as the table pages' totals.
            gfx5.DrawLine(pen, New XPoint(580, lp5 - 2), New XPoint(15, lp5 - 2))
            gfx5.DrawLine(pen, New XPoint(580, lp5 + 14), New XPoint(15, lp5 + 14))
            gfx5.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfx5.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If


        ' The document is returned open and unsaved, so writing or displaying it is left to the
        ' caller.
        Return document
    End Function
End Module
