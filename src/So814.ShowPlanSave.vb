' Builds a multi-page A4 PDF illustration from the form's controls and two grids, then asks where
' to save it. ShowPlanSave adds pages in a fixed order: a full-page picture from PicPDF, a client
' header with the start of the year-by-year table from DataGridView2, up to two continuation pages
' for that table, and a last page with the DataGridView3 mode-premium table and a summary. The
' column totals are summed from DataGridView2 before any row is drawn. The table's Total row and
' the closing summary both use those totals, so a change to them shows in both places. Nothing is
' written to disk unless the save dialog returns OK.
Imports System.Data.SQLite
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class So814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs DataGridView3 to have at least three rows, since the header reads its row 2.
    ''' DataGridView2 needs at least as many rows as the number read at the end from DataGridView3's
    ''' first row. The whole document is drawn before the dialog opens, so cancelling discards the
    ''' finished work.
    ''' </summary>
    Public Sub ShowPlanSave()
        Dim strPas, strPla, strDu, strModeS, strTerm As String
        Dim pd As PdfDocument
        Dim graph, graph2, graph3 As XGraphics
        Dim indexrr, i, nn As Integer
        Dim pp As Integer
        Dim Fontheading, FontPara, FontBig, FontP, FontPN, FontH, FontAG, FontHE As XFont
        Dim FontM, FontS, Fontfooter, FontHighlight As XFont
        Dim pp2, pp3, pp4, pp6, pp10, pp11 As Integer
        Dim arrY(20) As Integer
        Dim page1, page2, page3 As PdfPage
        '' *********Characters fonts
        FontS = New XFont("Arial", 7, XFontStyleEx.Regular)
        FontH = New XFont("Arial", 8, XFontStyleEx.Regular)
        FontHE = New XFont("Arial", 8, XFontStyleEx.Bold)
        FontBig = New XFont("Arial", 9, XFontStyleEx.Bold)
        FontPara = New XFont("Arial", 10, XFontStyleEx.Bold)
        ' FontP, the regular 10-point face, is used for every table cell and value, FontPara, its
        ' bold twin, for labels and column titles, and FontH for the two-line footer.
        FontP = New XFont("Arial", 10, XFontStyleEx.Regular)
        FontPN = New XFont("Arial", 11, XFontStyleEx.Bold)
        Fontheading = New XFont("Arial", 12, XFontStyleEx.Bold)
        FontM = New XFont("Arial", 13, XFontStyleEx.Bold)
        Fontfooter = New XFont("Arial", 14, XFontStyleEx.Bold)
        FontHighlight = New XFont("Arial", 15, XFontStyleEx.Bold)
        FontAG = New XFont("Arial", 10, XFontStyleEx.Regular)
        ''Draw line
        Dim penLine As New XPen(XColor.FromArgb(0, 0, 0))
        ' Both pens start black; penLine is widened to 2 for the rule lines, and penLine1 to 14 so
        ' that one line forms the solid band behind the white titles on the last page.
        Dim penLine1 As New XPen(XColor.FromArgb(0, 0, 0))
        strDu = "" : strPla = "" : strPas = "" : strModeS = "" : strTerm = ""
        ' Pages appear in the order AddPage is called. The page1, page2 and page3 variables are
        ' reused later for other pages, but each page already added stays in pd.
        pd = New PdfDocument()
        page1 = pd.AddPage
        page1.Size = PageSize.A4
        graph = XGraphics.FromPdfPage(page1)
        ' The cover page is only PicPDF's image, scaled into a 578 by 795 point box at (8, 20),
        ' which nearly fills the 595 by 842 point A4 page.
        graph.DrawImage(ToXImage(PicPDF.Image), 8, 20, 578, 795)

        ' Second page: header image, client details and the first part of the yearly table.
        page3 = pd.AddPage
        page3.Size = PageSize.A4
        graph3 = XGraphics.FromPdfPage(page3)
        graph3.DrawImage(ImageFind("HI"), 8, 20, 578, 100)

        penLine.Width = 2
        ' These two rules at y 147 and 183 enclose the column titles, which are drawn on lines
        ' from y 150 to 170; data rows begin at 188.
        graph3.DrawLine(penLine, New XPoint(580, 147), New XPoint(15, 147))
        graph3.DrawLine(penLine, New XPoint(580, 183), New XPoint(15, 183))

        graph3.DrawString("Jeevan Kiran", Fontheading, XBrushes.Black, New XRect(180, 25, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Name", FontPara, XBrushes.Black, New XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(txttitle.Text + " " + txtName.Text, FontP, XBrushes.Black, New XRect(90, 50, 0, 0), XStringFormats.TopLeft)

        graph3.DrawString("Sum Assured", FontPara, XBrushes.Black, New XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        ' Sum assured and premium come from the third row (index 2) of DataGridView3, columns 6
        ' and 8; Val gives 0 for a blank cell.
        graph3.DrawString(IC(Val(DataGridView3.Rows(2).Cells(6).Value)), FontP, XBrushes.Black, New XRect(90, 70, 0, 0), XStringFormats.TopLeft)


        graph3.DrawString("Age", FontPara, XBrushes.Black, New XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(txtAge.Text, FontP, XBrushes.Black, New XRect(400, 50, 0, 0), XStringFormats.TopLeft)

        graph3.DrawString("Premium", FontPara, XBrushes.Black, New XRect(350, 70, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(IC(Val(DataGridView3.Rows(2).Cells(8).Value)), FontP, XBrushes.Black, New XRect(400, 70, 0, 0), XStringFormats.TopLeft)


        graph3.DrawString("Mode", FontPara, XBrushes.Black, New XRect(350, 90, 0, 0), XStringFormats.TopLeft)
        ' Mode is always printed as Yearly, and the premium above is read from column 8, the
        ' column the all-mode table later shows under Yearly.
        graph3.DrawString("Yearly", FontP, XBrushes.Black, New XRect(400, 90, 0, 0), XStringFormats.TopLeft)


        ''Print Yearly 
        Dim arrX() As Integer = {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}
        ' arrX holds the left edge of each of the ten columns: two 30-point columns for year and
        ' age, then 64-point steps from 75 to 523. Titles stack up to three lines at y 150, 160
        ' and 170.
        graph3.DrawString("Year", FontPara, XBrushes.Black, New XRect(arrX(0), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Age", FontPara, XBrushes.Black, New XRect(arrX(1), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Risk", FontPara, XBrushes.Black, New XRect(arrX(2), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Covered", FontPara, XBrushes.Black, New XRect(arrX(2), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Normal", FontPara, XBrushes.Black, New XRect(arrX(2), 170, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Risk", FontPara, XBrushes.Black, New XRect(arrX(3), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Covered", FontPara, XBrushes.Black, New XRect(arrX(3), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Accidental", FontPara, XBrushes.Black, New XRect(arrX(3), 170, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Premium", FontPara, XBrushes.Black, New XRect(arrX(4), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Tax", FontPara, XBrushes.Black, New XRect(arrX(5), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Saved", FontPara, XBrushes.Black, New XRect(arrX(5), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Net ", FontPara, XBrushes.Black, New XRect(arrX(6), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Premium", FontPara, XBrushes.Black, New XRect(arrX(6), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Loan", FontPara, XBrushes.Black, New XRect(arrX(7), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Value", FontPara, XBrushes.Black, New XRect(arrX(7), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Maturity", FontPara, XBrushes.Black, New XRect(arrX(8), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Value", FontPara, XBrushes.Black, New XRect(arrX(8), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Net Amount", FontPara, XBrushes.Black, New XRect(arrX(9), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Recived", FontPara, XBrushes.Black, New XRect(arrX(9), 160, 0, 0), XStringFormats.TopLeft)

        Dim j, j2, j3 As Integer
        j = 0
        ' j is the row count, so the table loops below draw rows 0 to j - 1, the last one too.
        j = DataGridView2.Rows.Count


        pp2 = 0 : pp3 = 0 : pp4 = 0 : pp10 = 0 : pp11 = 0


        ' Totals include every row, as the table loops below draw them. Val turns blank or
        ' non-numeric cells into 0. Each sum is stored back in an Integer, so fractions are rounded
        ' on every step, and a total above Integer.MaxValue throws OverflowException.
        For i = 0 To DataGridView2.Rows.Count - 1
            ' pp2, pp3, pp4, pp10 and pp11 total grid columns 4, 5, 6, 9 and 10, which sit under
            ' Premium, Tax Saved, Net Premium, Maturity Value and Net Amount; the loan value in
            ' column 8 gets no total.
            pp2 = pp2 + Val(DataGridView2(4, i).Value) : pp3 = pp3 + Val(DataGridView2(5, i).Value)
            pp4 = pp4 + Val(DataGridView2(6, i).Value) : pp10 = pp10 + Val(DataGridView2(9, i).Value)
            pp11 = pp11 + Val(DataGridView2(10, i).Value)
        Next
        indexrr = 0
        ' indexrr is the number of table pages. Up to 30 rows fit on the first table page and 38
        ' on each later one, so 30, 68 and 106 rows are the limits for one, two and three pages.
        ' With 107 or more rows no branch matches and indexrr stays 0. j2, j3 and nn then keep
        ' their default 0, so no rows, totals or continuation pages are drawn.
        If j < 31 Then
            indexrr = 1
        ElseIf j < 69 Then
            indexrr = 2
        ElseIf j < 107 Then
            indexrr = 3
        End If
        ' One page holds rows 0 to j - 1. For example, 25 grid rows give j = 25 and 25 printed
        ' rows. An empty grid gives j = 0, and the loop does not run.
        If indexrr = 1 Then : j2 = j : j3 = 0 : nn = 0 : End If
        ' Two pages: 30 rows here, then j - 30 rows from index 30. For 50 grid rows, j = 50, so 30
        ' + 20 rows are printed, indices 0 to 49.
        If indexrr = 2 Then : j2 = 30 : j3 = j - 30 : nn = 0 : End If
        ' Three pages: 30 rows, then 38 rows from index 30 to 67, then j - 68 rows from index 68.
        ' For 100 grid rows that is 30 + 38 + 32.
        If indexrr = 3 Then : j2 = 30 : j3 = 38 : nn = j - 68 : End If

        ' pp is the y of the current row. Starting at 188 with 20-point steps, the 30th row sits
        ' at 768 and a Total row at 788, above the footer at 813.
        pp6 = 0 : pp = 188
        For i = 0 To j2 - 1
            ' pp6 is the grid row index; its offset is 0 here, and 30 and 68 on the continuation
            ' pages.
            pp6 = i + 0

            ' Year and age are drawn as the raw cell values, while the other cells pass through
            ' IC. Table columns 7, 8 and 9 show grid columns 8, 9 and 10, so grid column 7 is
            ' never printed.
            graph3.DrawString(DataGridView2(0, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(DataGridView2(1, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(1), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(2, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(2), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(3, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(3), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(4, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(5, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(6, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(8, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(7), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(9, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(DataGridView2(10, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)

            pp = pp + 20
        Next
        ' The Total row goes only on the last table page, the one whose number equals indexrr. Its
        ' two rules at pp - 2 and pp + 14 box the row drawn at pp.
        If indexrr = 1 Then
            graph3.DrawLine(penLine, New XPoint(580, pp - 2), New XPoint(15, pp - 2))
            graph3.DrawLine(penLine, New XPoint(580, pp + 14), New XPoint(15, pp + 14))
            graph3.DrawString("   Total", FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(pp2), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(pp3), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(pp4), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(pp10), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(pp11), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)
        End If

        ' Every table page ends with this two-line footer at y 813 and 820.
        graph3.DrawString("                          When someone depends on you, you can depend on life insurance", FontH, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontH, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        If indexrr >= 2 Then
            ' Continuation pages have no header, so pp restarts at 25; 38 rows end at 765, leaving
            ' a Total row at 785.
            page1 = pd.AddPage
            page1.Size = PageSize.A4
            pp = 25
            graph = XGraphics.FromPdfPage(page1)
            ''30 to still 
            For i = 0 To j3 - 1
                ' Rows from index 30 onward. j3 is j - 30 with two pages and 38 with three, so
                ' this page covers rows 30 to 67 at most.
                pp6 = i + 30
                graph.DrawString(DataGridView2(0, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(DataGridView2(1, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(1), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(2, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(2), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(3, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(3), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(4, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(5, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(6, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(8, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(7), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(9, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(DataGridView2(10, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)

                pp = pp + 20
            Next
            If indexrr = 2 Then
                graph.DrawLine(penLine, New XPoint(580, pp - 2), New XPoint(15, pp - 2))
                graph.DrawLine(penLine, New XPoint(580, pp + 14), New XPoint(15, pp + 14))
                ' For plan code 816 or 817 in Mainpr, tax saved becomes 0 and net premium becomes
                ' the premium total. This overwrites pp3 and pp4 themselves, so the closing
                ' summary shows the same figures. On the one-page path this step is never reached,
                ' and the summed values are kept.
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then : pp3 = 0 : pp4 = pp2 : End If
                graph.DrawString("   Total", FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(pp2), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(pp3), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(pp4), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(pp10), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
                graph.DrawString(IC(pp11), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)
            End If

            graph.DrawString("                          When someone depends on you, you can depend on life insurance", FontH, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontH, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        End If

        If indexrr >= 3 Then
            page2 = pd.AddPage
            page2.Size = PageSize.A4
            pp = 25
            graph2 = XGraphics.FromPdfPage(page2)

            For i = 0 To nn - 1

                ' Rows from index 68 to j - 1.
                pp6 = i + 68
                graph2.DrawString(DataGridView2(0, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(DataGridView2(1, pp6).Value, FontP, XBrushes.Black, New XRect(arrX(1), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(2, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(2), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(3, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(3), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(4, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(5, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(6, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(8, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(7), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(9, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(DataGridView2(10, pp6).Value), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)

                pp = pp + 20
            Next
            If indexrr = 3 Then
                graph2.DrawLine(penLine, New XPoint(580, pp - 2), New XPoint(15, pp - 2))
                graph2.DrawLine(penLine, New XPoint(580, pp + 14), New XPoint(15, pp + 14))
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then : pp3 = 0 : pp4 = pp2 : End If
                graph2.DrawString("   Total", FontP, XBrushes.Black, New XRect(arrX(0), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(pp2), FontP, XBrushes.Black, New XRect(arrX(4), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(pp3), FontP, XBrushes.Black, New XRect(arrX(5), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(pp4), FontP, XBrushes.Black, New XRect(arrX(6), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(pp10), FontP, XBrushes.Black, New XRect(arrX(8), pp, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(pp11), FontP, XBrushes.Black, New XRect(arrX(9), pp, 0, 0), XStringFormats.TopLeft)
            End If

            graph2.DrawString("                          When someone depends on you, you can depend on life insurance", FontH, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontH, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)
        End If

        ' The last page is always added, whatever indexrr is. page2 and graph2 now refer to this
        ' page, while the third table page, if any, is already in pd.
        page2 = pd.AddPage
        page2.Size = PageSize.A4
        pp = 180
        graph2 = XGraphics.FromPdfPage(page2)
        penLine1.Width = 14
        graph2.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
        graph2.DrawString("ALL MODE PREMIUM", Fontfooter, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)
        ' With its 14-point pen, this line at y 167 paints a band from 160 to 174 behind the white
        ' titles drawn at y 162.
        graph2.DrawLine(penLine1, New XPoint(580, 167), New XPoint(15, 167))
        graph2.DrawString("Plan/Term/PPT", FontPara, XBrushes.White, New XRect(45, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Sum Assured", FontPara, XBrushes.White, New XRect(125, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Acc. SA", FontPara, XBrushes.White, New XRect(199, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Yearly", FontPara, XBrushes.White, New XRect(263, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Half-Yearly", FontPara, XBrushes.White, New XRect(327, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Quarterly", FontPara, XBrushes.White, New XRect(391, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Monthly", FontPara, XBrushes.White, New XRect(455, 162, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("ECS", FontPara, XBrushes.White, New XRect(519, 162, 0, 0), XStringFormats.TopLeft)

        For i = 0 To DataGridView3.Rows.Count - 1
            ' Each DataGridView3 row gives one line, starting at y 180. Its first three cells are
            ' joined with slashes under Plan/Term/PPT, and the asterisk points to the footnote
            ' drawn after the loop. Cells 6 to 12 fill the Sum Assured through ECS columns.
            strDu = DataGridView3(0, i).Value & "/" & DataGridView3(1, i).Value & "/" & DataGridView3(2, i).Value & "*"
            ' When all three cells are empty, the joined text holds only the separators and the
            ' asterisk, so the label is blanked instead.
            If strDu = "//*" Then : strDu = "" : End If
            graph2.DrawString(strDu, FontP, XBrushes.Black, New XRect(55, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(6, i).Value), FontP, XBrushes.Black, New XRect(125, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(7, i).Value), FontP, XBrushes.Black, New XRect(199, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(8, i).Value), FontP, XBrushes.Black, New XRect(263, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(9, i).Value), FontP, XBrushes.Black, New XRect(327, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(10, i).Value), FontP, XBrushes.Black, New XRect(391, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(11, i).Value), FontP, XBrushes.Black, New XRect(455, pp, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString(Pdfpages.CN(DataGridView3(12, i).Value), FontP, XBrushes.Black, New XRect(519, pp, 0, 0), XStringFormats.TopLeft)
            pp = pp + 20
        Next
        ' pp now sits 20 points below the last row, so this footnote lands right under the table.
        graph2.DrawString("* With 10 Yealy Installment in Advance Settlement Option.", FontS, XBrushes.Black, New XRect(30, pp, 0, 0), XStringFormats.TopLeft)

        ' i becomes a DataGridView2 row index: the number in column 1 of DataGridView3's first
        ' row, minus 1. If that cell holds 20, row 19 supplies both maximum risk covers. A blank
        ' or zero cell gives -1, which is out of the grid's range, and so is any number above
        ' DataGridView2's row count.
        i = Val(DataGridView3(1, 0).Value) - 1
        ' With the last row drawn at pp - 20, these rules at pp - 22 and pp - 5 box that row.
        graph2.DrawLine(penLine, New XPoint(580, pp - 22), New XPoint(15, pp - 22))
        graph2.DrawLine(penLine, New XPoint(580, pp - 5), New XPoint(15, pp - 5))
        ' The summary starts 50 points below the footnote and steps 20 points per line. It uses
        ' the totals as they stand after any plan-code override.
        graph2.DrawString("Summary Of Presentation", Fontfooter, XBrushes.DarkSlateBlue, New XRect(180, pp + 50, 0, 0), XStringFormats.TopLeft)


        graph2.DrawString("Maximum Risk Cover Normal", FontP, XBrushes.Black, New XRect(120, pp + 70, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(DataGridView2(2, i).Value)), FontP, XBrushes.Black, New XRect(400, pp + 70, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Maximum Risk Cover Accidental", FontP, XBrushes.Black, New XRect(120, pp + 90, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(DataGridView2(3, i).Value)), FontP, XBrushes.Black, New XRect(400, pp + 90, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Total Premium Paid", FontP, XBrushes.Black, New XRect(120, pp + 110, 0, 0), XStringFormats.TopLeft)
        ' Val of an Integer total gives back the same number before IC formats it.
        graph2.DrawString(IC(Val(pp2)), FontP, XBrushes.Black, New XRect(400, pp + 110, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Total Tax Saved", FontP, XBrushes.Black, New XRect(120, pp + 130, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(pp3)), FontP, XBrushes.Black, New XRect(400, pp + 130, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Net Premium Paid", FontP, XBrushes.Black, New XRect(120, pp + 150, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(pp4)), FontP, XBrushes.Black, New XRect(400, pp + 150, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Maturity Amount", FontP, XBrushes.Black, New XRect(120, pp + 170, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(pp10)), FontP, XBrushes.Black, New XRect(400, pp + 170, 0, 0), XStringFormats.TopLeft)

        graph2.DrawString("Net Maturity Amount", FontP, XBrushes.Black, New XRect(120, pp + 190, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString(IC(Val(pp11)), FontP, XBrushes.Black, New XRect(400, pp + 190, 0, 0), XStringFormats.TopLeft)

        ' This page's footer sits at 800 and 807, 13 points higher than on the table pages.
        graph2.DrawString("                          When someone depends on you, you can depend on life insurance", FontH, XBrushes.Black, New XRect(120, 800, 0, 0), XStringFormats.TopLeft)
        graph2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontH, XBrushes.Black, New XRect(120, 807, 0, 0), XStringFormats.TopLeft)

        ' The dialog opens on the desktop with Common.saveFileName as the suggested name, and
        ' OverwritePrompt asks before an existing file is replaced.
        Dim sfe As New SaveFileDialog() With { _
         .Title = "Save PDF File As", _
         .DefaultExt = "pdf", _
         .FileName = Common.saveFileName, _
         .Filter = "Pdf Files|*.pdf", _
         .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop), _
         .OverwritePrompt = True _
        }
        ' Only an OK result writes the file and shows the message; on Cancel the built document is
        ' simply not saved.
        If sfe.ShowDialog = DialogResult.OK Then
            pd.Save(sfe.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        sfe.Dispose()
    End Sub
End Class
