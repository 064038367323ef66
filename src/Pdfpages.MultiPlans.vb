' Builds an A4 PDF illustration of a cash-flow summary and lets the user save it. Rows come from
' the CashFlowSheetSummary table over an OleDb connection and are bound to DataGrid.DV1. They are
' then drawn as a ten-column table after an image cover page: up to 30 rows on the first table
' page and up to 38 on each of at most two more pages, with one totals row after the last data
' row. Column positions, the cover image and an optional all-mode premium page depend on controls
' in GeneratePresentation and Mainpr. The module-level pens and fonts are shared state. Nothing is
' written to disk unless the save dialog returns OK.
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common

Partial Module Pdfpages

    ''' <summary>
    ''' Draws every page into one in-memory PdfDocument in a fixed order (cover, table pages,
    ''' optional premium page) and only then asks for a file name, so a cancelled dialog leaves no
    ''' output file.
    ''' </summary>
    Public Sub MultiPlans()
        AgentDetails()

        Dim doc As PdfSharp.Pdf.PdfDocument = New PdfSharp.Pdf.PdfDocument

        ' The first page holds only the cover image. It is stretched to 578 x 795 points at (8,
        ' 20), which fills most of an A4 page (595 x 842 points) and leaves about 8 to 9 points of
        ' margin at each side.
        Dim page1 As PdfSharp.Pdf.PdfPage = doc.AddPage
        ' The size is set before FromPdfPage, so the graphics object is created for A4 dimensions;
        ' each later page repeats this order.
        page1.Size = PdfSharp.PageSize.A4
        Dim gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page1)
        gfx.DrawImage(ToXImage(GeneratePresentation.PicPDF.Image), 8, 20, 578, 795)

        Dim page2 As PdfSharp.Pdf.PdfPage = doc.AddPage
        page2.Size = PdfSharp.PageSize.A4
        Dim gfx2 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page2)
        ' pen is shared module state. Setting its width here also affects every later DrawLine in
        ' this method that uses it, including the total-row rules and the rules on the premium
        ' page.
        pen.Width = 2
        ' These two rules at y 147 and 183 bracket the header block, whose labels sit at y 150,
        ' 160 and 170. Data rows begin just below, at y 188.
        gfx2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 147), New PdfSharp.Drawing.XPoint(15, 147))
        gfx2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, 183), New PdfSharp.Drawing.XPoint(15, 183))

        ' invalue1 holds the left x of each of the ten columns, in the same order as the selected
        ' fields. Headers, data rows and totals on every page all reuse it, so columns stay
        ' aligned across pages.
        Dim invalue1() As Integer
        ' With CheckBox1 ticked, the columns from the fourth onward are spaced exactly 64 points
        ' apart (139, 203, … 523). Otherwise a mixed layout is used in which the eighth column
        ' sits at x 1000, past the right edge of an A4 page, so that column is not visible.
        If GeneratePresentation.CheckBox1.Checked = True Then
            invalue1 = New Integer() {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}
        Else
            invalue1 = New Integer() {15, 45, 80, 150, 240, 310, 370, 1000, 440, 523}
        End If

        ' Each XRect has zero size and TopLeft alignment, so it acts only as an anchor: the text
        ' starts at the column x and the given y and is neither wrapped nor clipped. Multi-word
        ' headers are stacked at y 150, 160 and 170 under one x.
        gfx2.DrawString("Year", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Age", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(1), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Normal", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Accidental", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), 170, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Tax", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Saved", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Net ", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Surrender", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Loan", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        gfx2.DrawString("Maturity", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), 150, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


        ' TYears alone decides how many data rows are printed and how they are split over pages.
        ' The second SELECT supplies the row contents, so both queries must read the same table.
        ' Count(xAge) counts only rows whose xAge is not null.
        Dim TYears As Integer = 0
        Dim strtotal As String = "select Count(xAge) from CashFlowSheetSummary"
        Dim cntTotal As New OleDb.OleDbConnection(m.strConnXLDB)
        If cntTotal.State = ConnectionState.Open Then cntTotal.Close()
        cntTotal.Open()
        Dim cmdImp As New OleDb.OleDbCommand(strtotal, cntTotal)
        Dim rdrImp As OleDb.OleDbDataReader
        Try
            ' A Count query returns exactly one row, so only the first row is read. On an empty
            ' table the count is 0, and the first table page then gets only the header and a total
            ' row of zeros.
            rdrImp = cmdImp.ExecuteReader : rdrImp.Read()
            TYears = rdrImp(0)
        Finally
            ' The Finally block releases the connection and command even if Read or the conversion
            ' of the count to Integer throws.
            cntTotal.Close() : cntTotal.Dispose() : cntTotal = Nothing
            cmdImp.Dispose() : cmdImp = Nothing
        End Try

        ' The field order here fixes the cell indexes used everywhere below: 0 year, 1 age, 2 and
        ' 3 the two risk covers, 4 annualised premium, 5 tax saved, 6 premium PT, 7 surrender
        ' amount, 8 loan amount, 9 maturity amount.
        Dim strSelect As String = "select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from CashFlowSheetSummary"
        Dim conImport As New OleDb.OleDbConnection(m.strConnXLDB)
        If conImport.State = ConnectionState.Open Then conImport.Close()
        conImport.Open()
        Dim cmdSelect As New OleDb.OleDbCommand(strSelect, conImport)
        Dim selectAdapterImport As New OleDb.OleDbDataAdapter(cmdSelect)
        Dim dtImport As New DataTable
        ' Fill loads every row into memory, so the later reads from dtImport and DV1 need no open
        ' connection. Because the connection was opened before Fill, Fill leaves it open, and it
        ' is closed explicitly just below.
        selectAdapterImport.Fill(dtImport)

        ' After this binding, DV1 is the source for the totals and for the rows on the second and
        ' third table pages, while the first table page reads dtImport directly. The code treats
        ' grid row i and table row i as the same record.
        DataGrid.DV1.DataSource = dtImport
        conImport.Close() : conImport.Dispose() : conImport = Nothing
        cmdSelect.Dispose() : cmdSelect = Nothing

        ' The totals cover every row, not just one page. They are printed once, under the last
        ' data row. They are Double sums, and a blank (DBNull) cell counts as 0. Each total is
        ' rounded once at the end, as IC groups only whole numbers.
        Dim sum0 As Double, sum1 As Double, sum2 As Double, sum3 As Double
        sum0 = 0 : sum1 = 0 : sum2 = 0 : sum3 = 0
        ' Only cells 4, 5, 6 and 9 are summed; the cover, surrender and loan columns get no total.
        ' For example, premiums of 12000.4 in two rows sum to 24000.8.
        For i = 0 To DataGrid.DV1.Rows.Count - 1
            sum0 += Val(Convert.ToString(DataGrid.DV1.Rows(i).Cells(4).Value))
            sum1 += Val(Convert.ToString(DataGrid.DV1.Rows(i).Cells(5).Value))
            sum2 += Val(Convert.ToString(DataGrid.DV1.Rows(i).Cells(6).Value))
            sum3 += Val(Convert.ToString(DataGrid.DV1.Rows(i).Cells(9).Value))
        Next
        ' Math.Round with no mode rounds halves to even, so a total of 2500.5 prints as 2500 and
        ' one of 2501.5 prints as 2502; the sum of 24000.8 above becomes 24001.
        sum0 = Math.Round(sum0) : sum1 = Math.Round(sum1) : sum2 = Math.Round(sum2) : sum3 = Math.Round(sum3)

        ' The first table page fits 30 rows (y 188 to 768); each later page fits 38 (y 25 to 765),
        ' with room for a total row after the last. For example, TYears 45 gives Pages 2, one 30
        ' and two 15. At 107 or more none of the branches match, Pages stays 0, one stays 0, and
        ' no data rows or totals are drawn.
        Dim Pages As Integer = 0
        If TYears < 31 Then
            Pages = 1
        ElseIf TYears < 69 Then
            Pages = 2
        ElseIf TYears < 107 Then
            Pages = 3
        End If

        ' one, two and three are the row counts for each table page. Rows are taken in sequence,
        ' so the second table page starts at row index 30 and the third at 68.
        Dim one As Integer, two As Integer, three As Integer
        If Pages = 1 Then
            one = TYears
            two = 0
            three = 0
        End If

        If Pages = 2 Then
            one = 30
            two = TYears - 30
            three = 0
        End If

        If Pages = 3 Then
            one = 30
            two = 38
            three = TYears - 68
        End If

        Dim Count1 As Integer = 0
        ' Count3 is the y of the current row on the first table page. It starts 5 points under the
        ' lower header rule at 183 and moves down 20 points per row.
        Dim Count3 As Integer = 188

        For j = 0 To one - 1

            ' Count1 is the zero-based row index into dtImport; on this page it always equals j.
            Count1 = j + 0
            ' The third data row (j = 2) is drawn like the others, except that its surrender-value
            ' column shows a literal "0" instead of the stored amount.
            If j = 2 Then
                ' Year and age are printed as stored. The money columns go through Val before IC,
                ' so a blank or non-numeric cell becomes 0 before it is formatted.
                gfx2.DrawString(dtImport.Rows(Count1).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(dtImport.Rows(Count1).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(1), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(5).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(6).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString("0", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            Else
                gfx2.DrawString(dtImport.Rows(Count1).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(dtImport.Rows(Count1).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(1), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(5).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(6).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(7).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtImport.Rows(Count1).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            End If

            ' When the loop ends, Count3 points one row below the last data row, which is where
            ' the total row is placed.
            Count3 += 20
        Next

        ' The total row goes only on the last table page; this branch handles the case where
        ' everything fits on one page. It is framed by rules 2 points above and 14 points below
        ' its text. For example, with 10 rows Count3 ends at 388, so the rules are at 386 and 402.
        If Pages = 1 Then
            gfx2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Count3 - 2), New PdfSharp.Drawing.XPoint(15, Count3 - 2))
            gfx2.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Count3 + 14), New PdfSharp.Drawing.XPoint(15, Count3 + 14))
            gfx2.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(IC(sum0), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(IC(sum1), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(IC(sum2), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(IC(sum3), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Count3, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If
        ' This two-line footer at y 813 and 820 appears on every page except the cover. The
        ' leading spaces push the first line to the right of the second, though both are anchored
        ' at x 120.
        gfx2.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        gfx2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        '2nd Page 
        If Pages >= 2 Then
            ' A continuation page is added only when Pages is 2 or 3. It has no header or top
            ' rules, and its rows start at y 25.
            Dim page3 As PdfSharp.Pdf.PdfPage = doc.AddPage
            page3.Size = PdfSharp.PageSize.A4
            Dim Countp2 As Integer = 25
            Dim gfx3 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page3)
            For j = 0 To two - 1
                ' Rows here come from DV1 at index j + 30, continuing straight after the first
                ' table page. DV1 must therefore hold at least TYears rows, or the index goes out
                ' of range.
                Count1 = j + 30
                ' The same ten columns and formatting as the first table page are used, but with
                ' no special case for the third row. Values are taken from grid cells instead of
                ' dtImport.
                gfx3.DrawString(DataGrid.DV1.Rows(Count1).Cells(0).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(DataGrid.DV1.Rows(Count1).Cells(1).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(1), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(2).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(3).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(4).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(5).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(6).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(7).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(8).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(9).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Countp2 += 20
            Next

            ' When the rows end on this page, the total row follows them. For example, TYears 45
            ' leaves 15 rows here, so Countp2 ends at 25 + 15 × 20 = 325; the rules are drawn at
            ' 323 and 339 and the totals at 325.
            If Pages = 2 Then
                gfx3.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 - 2), New PdfSharp.Drawing.XPoint(15, Countp2 - 2))
                gfx3.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 + 14), New PdfSharp.Drawing.XPoint(15, Countp2 + 14))
                gfx3.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(sum0), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(sum1), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(sum2), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx3.DrawString(IC(sum3), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            End If

            ' This is the same footer as on the first table page. It is drawn whether or not this
            ' page carries the totals.
            gfx3.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx3.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If

        'Coping 3rd Page
        If Pages >= 3 Then
            ' A third table page is added only when Pages is 3 and takes the rows from index 68
            ' onward. With TYears 106 it holds 38 rows ending at y 765, and the total row is at
            ' 785.
            Dim page4 As PdfSharp.Pdf.PdfPage = doc.AddPage
            page4.Size = PdfSharp.PageSize.A4
            ' This Countp2 is declared inside the If block, so it is separate from the previous
            ' page's variable and the y position restarts at 25.
            Dim Countp2 As Integer = 25
            Dim gfx4 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page4)
            For j = 0 To three - 1
                ' Index j + 68 continues after the 30 + 38 rows already placed on the first two
                ' table pages.
                Count1 = j + 68
                gfx4.DrawString(DataGrid.DV1.Rows(Count1).Cells(0).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(DataGrid.DV1.Rows(Count1).Cells(1).Value, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(1), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(2).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(2), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(3).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(3), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(4).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(5).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(6).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(7).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(7), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(8).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(8), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(Val(DataGrid.DV1.Rows(Count1).Cells(9).Value)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Countp2 += 20
            Next

            ' Inside this block Pages can only be 3, so the total row always follows the last row
            ' on this page.
            If Pages = 3 Then
                gfx4.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 - 2), New PdfSharp.Drawing.XPoint(15, Countp2 - 2))
                gfx4.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 + 14), New PdfSharp.Drawing.XPoint(15, Countp2 + 14))
                gfx4.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(0), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(sum0), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(4), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(sum1), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(5), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(sum2), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(6), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx4.DrawString(IC(sum3), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(invalue1(9), Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            End If

            gfx4.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx4.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        End If

        ' When Acopy is ticked, one more page lists premiums for each payment mode from Mainpr's
        ' grids. This page does not depend on the cash-flow rows or on Pages.
        If GeneratePresentation.Acopy.Checked = True Then
            Dim page5 As PdfSharp.Pdf.PdfPage = doc.AddPage
            page5.Size = PdfSharp.PageSize.A4
            ' The rows on this page start at y 180, just below the header band drawn at y 167.
            Dim Countp2 As Integer = 180
            Dim gfx5 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page5)
            ' pen1 is shared module state. At width 14, the line at y 167 forms a band from about
            ' 160 to 174, behind the white header labels drawn at y 162.
            pen1.Width = 14
            ' The banner from ImageFind("AMP") is stretched to 578 x 130 points at the top (y 20
            ' to 150), so the title drawn at y 140 overlaps its lower part.
            gfx5.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
            gfx5.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New PdfSharp.Drawing.XRect(250, 140, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawLine(pen1, New PdfSharp.Drawing.XPoint(580, 167), New PdfSharp.Drawing.XPoint(15, 167))
            gfx5.DrawString("Plan/Term/PPT", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(45, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Sum Assured", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(125, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Yearly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(199, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Half-Yearly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(263, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Quarterly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(327, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("ECS", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(391, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Monthly", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(455, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Single", Arial10, XBrushes.White, New PdfSharp.Drawing.XRect(519, 162, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' One line is drawn per row of DataGridView1, 20 points apart. Cell 1 is shown as
            ' text; cells 2 to 8 fill the sum-assured column and the six mode columns, each passed
            ' through CN, Val, IC and Zero in that order.
            For j = 0 To Mainpr.DataGridView1.Rows.Count - 1
                gfx5.DrawString(CN(Mainpr.DataGridView1.Rows(j).Cells(1).Value), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(45, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(2).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(125, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(3).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(199, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(4).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(263, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(5).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(327, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(6).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(391, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(7).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(455, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView1.Rows(j).Cells(8).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(519, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Countp2 += 20
            Next
            ' After the loop, row 0 of DataGridView2 is drawn in the next slot, with its first
            ' column indented to x 60 instead of 45. DataGridView2 must have at least one row, or
            ' this access fails.
            gfx5.DrawString(CN(Mainpr.DataGridView2.Rows(0).Cells(1).Value), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(60, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(2).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(125, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(3).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(199, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(4).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(263, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(5).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(327, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(6).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(391, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(7).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(455, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString(Zero(IC(Val(CN(Mainpr.DataGridView2.Rows(0).Cells(8).Value)))), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(519, Countp2, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' The DataGridView2 line is framed by rules 2 points above and 14 points below, the
            ' same framing used for total rows on the table pages.
            gfx5.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 - 2), New PdfSharp.Drawing.XPoint(15, Countp2 - 2))
            gfx5.DrawLine(pen, New PdfSharp.Drawing.XPoint(580, Countp2 + 14), New PdfSharp.Drawing.XPoint(15, Countp2 + 14))
            gfx5.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx5.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

        End If

        ''Saving File
        Dim saveFileDialog As New SaveFileDialog()
        ' The dialog opens on the desktop with saveFileName as the suggested name. OverwritePrompt
        ' makes it ask before an existing file is replaced.
        saveFileDialog.Title = "Save PDF File As"
        saveFileDialog.DefaultExt = "pdf"
        saveFileDialog.FileName = saveFileName
        saveFileDialog.Filter = "Pdf Files|*.pdf"
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        saveFileDialog.OverwritePrompt = True
        ' The document is saved only when the dialog returns OK. On Cancel the built document is
        ' dropped and no message is shown.
        If saveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            doc.Save(saveFileDialog.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        saveFileDialog.Dispose()
    End Sub

End Module
