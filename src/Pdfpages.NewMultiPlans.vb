' Builds a multi-page PDF illustration from the open GeneratePresentationNew form and lets the
' user save it. NewMultiPlans first adds a cover page showing the form's picture. It then adds a
' page with a header block and a year-by-year table copied from DataGridView1 into DataGrid.DV2,
' spilling onto up to two continuation pages, and optionally an all-mode premium page built from
' DataGridView2. The Cols array of x positions is shared by every table page, and the module-level
' pen and fonts are reused across pages. The document is written to disk only if the user confirms
' the save dialog; cancelling discards it.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports System.IO

Partial Module Pdfpages

    ''' <summary>
    ''' All input comes from the GeneratePresentationNew form and the DataGrid form, so both must
    ''' already hold their data. DataGridView1 must have at least one row, because the Age field
    ''' reads Rows(0) directly.
    ''' </summary>
    Sub NewMultiPlans()

        AgentDetails()

        Dim Lcode As Integer
        Dim ii As Integer
        Dim i As Integer
        Dim c As Integer
        Dim d As Integer
        Dim e As Integer
        Dim f As Integer

        ' Pages are appended in drawing order: cover, first table page, up to two continuation
        ' pages, then the optional all-mode page. Each page gets its own XGraphics.
        Dim DocPDF As New PdfDocument

        Dim PageT As PdfPage
        Dim GrT As XGraphics

        PageT = DocPDF.AddPage()
        PageT.Size = PageSize.A4

        GrT = XGraphics.FromPdfPage(PageT)

        ' The picture is stretched to 578 by 795 points from (8, 20), which fills most of the
        ' roughly 595 by 842 point A4 page.
        GrT.DrawImage(ToXImage(GeneratePresentationNew.PicPDF.Image), 8, 20, 578, 795)

        Dim xPage As PdfPage
        Dim xgr As XGraphics

        xPage = DocPDF.AddPage()
        xPage.Size = PageSize.A4
        ' xgr draws the second page, which carries the header block, the column headings and up to
        ' the first 30 table rows.
        xgr = XGraphics.FromPdfPage(xPage)

        'Qoute
        xgr.DrawImage(ImageFind("HI"), 8, 20, 578, 100)

        'Line
        pen.Width = 2.0
        ' pen is module-level, so the width 2.0 set above stays in effect for every later use of
        ' pen, including the total-row rules on each table page. The rules at y 147 and 183
        ' enclose the column headings drawn between y 150 and 170.
        xgr.DrawLine(pen, (New XPoint(580, 147)), (New XPoint(15, 147)))

        xgr.DrawLine(pen, (New XPoint(580, 183)), (New XPoint(15, 183)))

        'Name
        xgr.DrawString(GeneratePresentationNew.NewPlanName.Text, Arial12, XBrushes.Black, New XRect(185, 25, 0, 0), XStringFormats.TopLeft)

        'Name
        xgr.DrawString("Name", Arial10, XBrushes.Black, New XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        'Name Details
        xgr.DrawString(GeneratePresentationNew.Namelbl.Text, Arial10N, XBrushes.Black, New XRect(90, 50, 0, 0), XStringFormats.TopLeft)

        'Sum Assured
        xgr.DrawString("Sum Assured", Arial10, XBrushes.Black, New XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        ' Val reads only the leading number in the label text and gives 0 when the text has no
        ' leading digits, so a blank total reaches IC as 0 rather than raising an error.
        xgr.DrawString(IC(Val(GeneratePresentationNew.Tsalb.Text)), Arial10N, XBrushes.Black, New XRect(90, 70, 0, 0), XStringFormats.TopLeft)

        'AGE
        xgr.DrawString("Age", Arial10, XBrushes.Black, New XRect(15, 90, 0, 0), XStringFormats.TopLeft)
        ' Age is taken from the first row of DataGridView1. An empty grid raises an index error
        ' here, before any file is offered for saving.
        xgr.DrawString((GeneratePresentationNew.DataGridView1.Rows(0).Cells(1).Value), Arial10N, XBrushes.Black, New XRect(90, 90, 0, 0), XStringFormats.TopLeft)

        'Premium Factor
        xgr.DrawString("Premium", Arial10, XBrushes.Black, New XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString(IC(Val(GeneratePresentationNew.TYlb.Text)), Arial10N, XBrushes.Black, New XRect(400, 50, 0, 0), XStringFormats.TopLeft)

        'Mode
        xgr.DrawString("Mode", Arial10, XBrushes.Black, New XRect(350, 70, 0, 0), XStringFormats.TopLeft)
        ' Mode is printed as the fixed word Yearly, and the premium beside it comes from TYlb,
        ' whatever other modes the form holds.
        xgr.DrawString("Yearly", Arial10N, XBrushes.Black, New XRect(400, 70, 0, 0), XStringFormats.TopLeft)

        ' The two empty strings draw nothing, so the third line of the right-hand block at y=90
        ' stays blank.
        xgr.DrawString("", Arial10, XBrushes.Black, New XRect(350, 90, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("", Arial10N, XBrushes.Black, New XRect(400, 90, 0, 0), XStringFormats.TopLeft)

        Dim YA, A1, A2, A3, A4, A5, A6, A7, A8, A9, A10 As Integer
        ' Cols holds the x position of each of the ten table columns, indexed the same way as the
        ' ten cells copied into DV2. Index 0 is Year, 1 is Age, 2 and 3 are the two Risk Covered
        ' columns, 4 is Premium, 5 is Tax Saved, 6 is Net Premium, 7 is Surrender Value, 8 is Loan
        ' Value and 9 is Maturity Value.
        Dim Cols(9) As Integer
        ' When CheckBox1 is checked, the columns from index 3 onward are spaced 64 points apart
        ' (139, 203, 267 ... 523), so all ten columns fall inside the page width.
        If GeneratePresentationNew.CheckBox1.Checked = True Then
            Cols(0) = 15
            Cols(1) = 45
            Cols(2) = 75
            Cols(3) = 139
            Cols(4) = 203
            Cols(5) = 267
            Cols(6) = 331
            Cols(7) = 395
            Cols(8) = 459
            Cols(9) = 523
        Else
            ' When CheckBox1 is unchecked, Cols(7) is set to 1000, past the right edge of the
            ' roughly 595-point A4 page. The Surrender Value heading and its values are still
            ' drawn there, but they fall outside the visible area. Loan Value moves left to 440.
            Cols(0) = 15
            Cols(1) = 45
            Cols(2) = 80
            Cols(3) = 150
            Cols(4) = 240
            Cols(5) = 310
            Cols(6) = 370
            Cols(7) = 1000
            Cols(8) = 440
            Cols(9) = 523
        End If

        ' Headings are stacked on up to three lines at y 150, 160 and 170 so that long labels fit
        ' narrow columns.
        xgr.DrawString("Year", Arial10, XBrushes.Black, New XRect(Cols(0), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Age", Arial10, XBrushes.Black, New XRect(Cols(1), 150, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Risk", Arial10, XBrushes.Black, New XRect(Cols(2), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Covered", Arial10, XBrushes.Black, New XRect(Cols(2), 160, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Normal", Arial10, XBrushes.Black, New XRect(Cols(2), 170, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Risk", Arial10, XBrushes.Black, New XRect(Cols(3), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Covered", Arial10, XBrushes.Black, New XRect(Cols(3), 160, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Accidental", Arial10, XBrushes.Black, New XRect(Cols(3), 170, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Premium", Arial10, XBrushes.Black, New XRect(Cols(4), 150, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Tax", Arial10, XBrushes.Black, New XRect(Cols(5), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Saved", Arial10, XBrushes.Black, New XRect(Cols(5), 160, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Net ", Arial10, XBrushes.Black, New XRect(Cols(6), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Premium", Arial10, XBrushes.Black, New XRect(Cols(6), 160, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Surrender", Arial10, XBrushes.Black, New XRect(Cols(7), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Value", Arial10, XBrushes.Black, New XRect(Cols(7), 160, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Loan", Arial10, XBrushes.Black, New XRect(Cols(8), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Value", Arial10, XBrushes.Black, New XRect(Cols(8), 160, 0, 0), XStringFormats.TopLeft)

        xgr.DrawString("Maturity", Arial10, XBrushes.Black, New XRect(Cols(9), 150, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Value", Arial10, XBrushes.Black, New XRect(Cols(9), 160, 0, 0), XStringFormats.TopLeft)

        Dim total As Integer = 0
        ' total decides the page split below. It is read before the copy, and it equals the DV2
        ' row count once the copy finishes.
        total = GeneratePresentationNew.DataGridView1.Rows.Count
        ' DV2 is cleared first so that a repeated call does not append to rows left from an
        ' earlier run. Every table value and every sum below is read from DV2, not from
        ' DataGridView1.
        DataGrid.DV2.Rows.Clear()
        For i2 As Integer = 0 To GeneratePresentationNew.DataGridView1.Rows.Count - 1
            ' Cells 0 to 9 are copied by position. DV2 therefore needs at least ten columns in the
            ' same order as DataGridView1.
            DataGrid.DV2.Rows.Add(New Object() {(GeneratePresentationNew.DataGridView1.Rows(i2).Cells(0).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(1).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(2).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(3).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(4).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(5).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(6).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(7).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(8).Value),
                                                (GeneratePresentationNew.DataGridView1.Rows(i2).Cells(9).Value)})

        Next

        ' c, d, e and f accumulate the totals for Premium (cell 4), Tax Saved (cell 5), Net
        ' Premium (cell 6) and Maturity Value (cell 9). They are reset before summing.
        c = 0
        d = 0
        e = 0
        f = 0
        For i3 As Integer = 0 To DataGrid.DV2.Rows.Count - 1
            ' Each cell value is converted implicitly to Integer before it is added, so fractions
            ' are rounded per row. For example, 1200.5 rounds to 1200 under VB's
            ' round-half-to-even rule. A sum beyond the Integer range raises an OverflowException.
            c = c + DataGrid.DV2.Rows(i3).Cells(4).Value
            d = d + DataGrid.DV2.Rows(i3).Cells(5).Value
            e = e + DataGrid.DV2.Rows(i3).Cells(6).Value
            f = f + DataGrid.DV2.Rows(i3).Cells(9).Value
        Next

        Dim k As Integer
        Dim PageCount As Integer = 0
        ' The first table page holds up to 30 rows and each continuation page up to 38. For
        ' example, a total of 30 gives one page, 31 gives 30 + 1, 68 gives 30 + 38, 69 gives 30 +
        ' 38 + 1, and 106 gives 30 + 38 + 38.
        If total < 31 Then
            PageCount = 1
        ElseIf total < 31 + 38 Then
            PageCount = 2
        ElseIf total < 31 + 38 + 38 Then
            PageCount = 3
        End If

        ' With 107 or more rows no branch above matches. PageCount then stays 0 and A1, A2 and A3
        ' stay 0, so no table rows and no total row are drawn.
        If PageCount = 1 Then
            A1 = total
            A2 = 0
            A3 = 0
        End If

        If PageCount = 2 Then
            A1 = 30
            A2 = total - 30
            A3 = 0
        End If

        If PageCount = 3 Then
            ' Page three starts at DV2 index 68, after the 30 rows of the first table page and the
            ' 38 rows of page two.
            A1 = 30
            A2 = 38
            A3 = total - 30 - 38
        End If

        k = 0
        ' The first data row sits at y=188 and each row adds 20 points. Thirty rows end at y=768,
        ' which puts a total row at 788, just above the footer at 813.
        Dim ii1 As Integer = 188

        'Print Table

        For i1 As Integer = 0 To A1 - 1
            k = i1 + 0
            ' For the row at index 2 only, the Surrender Value column shows a literal "0" instead
            ' of cell 7. Every other cell of that row is drawn the same way as in the other rows.
            If i1 = 2 Then
                ' Year and Age (cells 0 and 1) are passed to DrawString as they stand. Only the
                ' numeric columns go through Val and IC.
                xgr.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(Cols(0), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(Cols(1), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(Cols(2), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(Cols(3), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(Cols(4), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(Cols(5), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(Cols(6), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString("0", Arial10N, XBrushes.Black, New XRect(Cols(7), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(Cols(8), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(Cols(9), ii1, 0, 0), XStringFormats.TopLeft)
            Else
                xgr.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(Cols(0), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(Cols(1), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(Cols(2), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(Cols(3), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(Cols(4), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(Cols(5), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(Cols(6), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(Cols(7), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(Cols(8), ii1, 0, 0), XStringFormats.TopLeft)
                xgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(Cols(9), ii1, 0, 0), XStringFormats.TopLeft)
            End If
            ' After the loop, ii1 points one row below the last data row, which is where the total
            ' row goes.
            ii1 = ii1 + 20
        Next

        ' The total row is drawn here only when the whole table fits on this page; otherwise it
        ' goes on the last continuation page. The rules at ii1-2 and ii1+14 frame the 10-point
        ' text of the total row.
        If PageCount = 1 Then
            xgr.DrawLine(pen, (New XPoint(580, ii1 - 2)), (New XPoint(15, ii1 - 2)))
            xgr.DrawLine(pen, (New XPoint(580, ii1 + 14)), (New XPoint(15, ii1 + 14)))
            xgr.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(Cols(0), ii1, 0, 0), XStringFormats.TopLeft)
            ' Totals appear only under Premium, Tax Saved, Net Premium and Maturity Value. c, d, e
            ' and f cover every row in DV2, not just the rows on this page.
            xgr.DrawString(IC(c), Arial10N, XBrushes.Black, New XRect(Cols(4), ii1, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(IC(d), Arial10N, XBrushes.Black, New XRect(Cols(5), ii1, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(IC(e), Arial10N, XBrushes.Black, New XRect(Cols(6), ii1, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(IC(f), Arial10N, XBrushes.Black, New XRect(Cols(9), ii1, 0, 0), XStringFormats.TopLeft)
        End If

        ' The same two footer lines at y 813 and 820 are repeated on every page except the cover.
        ' The leading spaces push the first line to the right.
        xgr.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        xgr.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        Dim zPage As PdfPage
        Dim ZII As Integer
        Dim zgr As XGraphics
        'Print table2
        If PageCount >= 2 Then
            ' Continuation pages have no heading block or column titles, so their rows start at
            ' y=25. Thirty-eight rows reach y=765, and a total row would land at 785.
            zPage = DocPDF.AddPage()
            zPage.Size = PageSize.A4
            ZII = 25
            zgr = XGraphics.FromPdfPage(zPage)
            For j1 As Integer = 0 To A2 - 1
                ' The offset of 30 skips the rows already drawn on the first table page.
                k = j1 + 30
                zgr.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(Cols(0), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(Cols(1), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(Cols(2), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(Cols(3), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(Cols(4), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(Cols(5), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(Cols(6), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(Cols(7), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(Cols(8), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(Cols(9), ZII, 0, 0), XStringFormats.TopLeft)
                ZII = ZII + 20
            Next
            ' The total row goes on this page only when it is the last table page.
            If PageCount = 2 Then
                zgr.DrawLine(pen, (New XPoint(580, ZII - 2)), (New XPoint(15, ZII - 2)))
                zgr.DrawLine(pen, (New XPoint(580, ZII + 14)), (New XPoint(15, ZII + 14)))
                zgr.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(Cols(0), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(c), Arial10N, XBrushes.Black, New XRect(Cols(4), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(d), Arial10N, XBrushes.Black, New XRect(Cols(5), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(e), Arial10N, XBrushes.Black, New XRect(Cols(6), ZII, 0, 0), XStringFormats.TopLeft)
                zgr.DrawString(IC(f), Arial10N, XBrushes.Black, New XRect(Cols(9), ZII, 0, 0), XStringFormats.TopLeft)
            End If

            zgr.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            zgr.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        'Print TAble 3
        If PageCount >= 3 Then
            Dim ZIII As Integer
            Dim wPage As PdfPage
            Dim wgr As XGraphics

            wPage = DocPDF.AddPage()
            wPage.Size = PageSize.A4
            ZIII = 25
            wgr = XGraphics.FromPdfPage(wPage)
            For j1 As Integer = 0 To A3 - 1
                ' The offset of 68 equals 30 + 38, the rows already drawn on the two earlier table
                ' pages.
                k = j1 + 68
                wgr.DrawString(DataGrid.DV2.Rows(k).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(Cols(0), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(DataGrid.DV2.Rows(k).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(Cols(1), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(2).Value)), Arial10N, XBrushes.Black, New XRect(Cols(2), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(3).Value)), Arial10N, XBrushes.Black, New XRect(Cols(3), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(4).Value)), Arial10N, XBrushes.Black, New XRect(Cols(4), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(5).Value)), Arial10N, XBrushes.Black, New XRect(Cols(5), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(6).Value)), Arial10N, XBrushes.Black, New XRect(Cols(6), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(7).Value)), Arial10N, XBrushes.Black, New XRect(Cols(7), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(8).Value)), Arial10N, XBrushes.Black, New XRect(Cols(8), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(Val(DataGrid.DV2.Rows(k).Cells(9).Value)), Arial10N, XBrushes.Black, New XRect(Cols(9), ZIII, 0, 0), XStringFormats.TopLeft)
                ZIII = ZIII + 20
            Next
            ' On the third page PageCount is always 3, so the totals are always drawn here after
            ' the last row.
            If PageCount = 3 Then
                wgr.DrawLine(pen, (New XPoint(580, ZIII - 2)), (New XPoint(15, ZIII - 2)))
                wgr.DrawLine(pen, (New XPoint(580, ZIII + 14)), (New XPoint(15, ZIII + 14)))
                wgr.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(Cols(0), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(c), Arial10N, XBrushes.Black, New XRect(Cols(4), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(d), Arial10N, XBrushes.Black, New XRect(Cols(5), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(e), Arial10N, XBrushes.Black, New XRect(Cols(6), ZIII, 0, 0), XStringFormats.TopLeft)
                wgr.DrawString(IC(f), Arial10N, XBrushes.Black, New XRect(Cols(9), ZIII, 0, 0), XStringFormats.TopLeft)
            End If

            wgr.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            wgr.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        ' The all-mode premium page is appended after all table pages, and only when Acopy is
        ' checked.
        If GeneratePresentationNew.Acopy.Checked = True Then
            Dim yPage As PdfPage

            yPage = DocPDF.AddPage()
            yPage.Size = PageSize.A4
            YA = 180
            Dim ygr As XGraphics

            ygr = XGraphics.FromPdfPage(yPage)
            ' pen1 is widened to 14. The line drawn at y=167 therefore covers roughly y 160 to
            ' 174, and the white headings at y=162 sit on top of that band.
            pen1.Width = 14
            ygr.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
            ygr.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)
            ygr.DrawLine(pen1, (New XPoint(580, 167)), (New XPoint(15, 167)))
            ygr.DrawString("D.O.C.", Arial10, XBrushes.White, New XRect(35, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Plan/Term/PPT", Arial10, XBrushes.White, New XRect(95, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Sum Assured", Arial10, XBrushes.White, New XRect(175, 162, 0, 0), XStringFormats.TopLeft)
            ' The heading text "Yeary" is printed exactly as written.
            ygr.DrawString("Yeary", Arial10, XBrushes.White, New XRect(263, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Half-Yearly", Arial10, XBrushes.White, New XRect(327, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Quarterly", Arial10, XBrushes.White, New XRect(391, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("ECS", Arial10, XBrushes.White, New XRect(455, 162, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Single", Arial10, XBrushes.White, New XRect(519, 162, 0, 0), XStringFormats.TopLeft)
            ' Every row of DataGridView2 goes on this one page with no page break, so row i is
            ' drawn at y = 180 + 20 × i. Cell 13 fills the first column, cells 1 to 6 fill the
            ' next six, and cell 8 fills the last; cell 7 is not printed.
            For i4 As Integer = 0 To GeneratePresentationNew.DataGridView2.Rows.Count - 1
                ygr.DrawString((CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(13).Value)), Arial10N, XBrushes.Black, New XRect(35, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(1).Value), Arial10N, XBrushes.Black, New XRect(95, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(2).Value))))), Arial10N, XBrushes.Black, New XRect(175, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(3).Value))))), Arial10N, XBrushes.Black, New XRect(263, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(4).Value))))), Arial10N, XBrushes.Black, New XRect(327, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(5).Value))))), Arial10N, XBrushes.Black, New XRect(391, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(6).Value))))), Arial10N, XBrushes.Black, New XRect(455, YA, 0, 0), XStringFormats.TopLeft)
                ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.DataGridView2.Rows(i4).Cells(8).Value))))), Arial10N, XBrushes.Black, New XRect(519, YA, 0, 0), XStringFormats.TopLeft)
                YA = YA + 20
            Next
            ' The totals row is not summed from DataGridView2. It copies the form's total labels
            ' (Tsalb, TYlb, THlb, TQlb, TMlb, TSlb), so it shows exactly what the form shows.
            ygr.DrawString("Total : ", Arial10N, XBrushes.Black, New XRect(45, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("", Arial10N, XBrushes.Black, New XRect(95, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.Tsalb.Text))))), Arial10N, XBrushes.Black, New XRect(175, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.TYlb.Text))))), Arial10N, XBrushes.Black, New XRect(263, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.THlb.Text))))), Arial10N, XBrushes.Black, New XRect(327, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.TQlb.Text))))), Arial10N, XBrushes.Black, New XRect(391, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.TMlb.Text))))), Arial10N, XBrushes.Black, New XRect(455, YA, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString((Zero(IC(Val(CN(GeneratePresentationNew.TSlb.Text))))), Arial10N, XBrushes.Black, New XRect(519, YA, 0, 0), XStringFormats.TopLeft)
            ' The two rules frame the totals row, using pen at the width of 2.0 set earlier.
            ygr.DrawLine(pen, (New XPoint(580, YA - 2)), (New XPoint(15, YA - 2)))
            ygr.DrawLine(pen, (New XPoint(580, YA + 14)), (New XPoint(15, YA + 14)))
            ygr.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            ygr.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        ' The dialog opens on the Desktop with Common.saveFileName suggested. OverwritePrompt asks
        ' for confirmation before an existing file is replaced.
        Dim Skd As New SaveFileDialog()
        Skd.Title = "Save PDF File As"
        Skd.DefaultExt = "pdf"
        Skd.FileName = Common.saveFileName
        Skd.Filter = "Pdf Files|*.pdf"
        Skd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Skd.OverwritePrompt = True
        ' If the user cancels, nothing is written and DocPDF is dropped when the method returns.
        ' The confirmation message appears only after Save returns.
        If Skd.ShowDialog() = DialogResult.OK Then
            DocPDF.Save(Skd.FileName)
            MsgBox("File Has Been Successfully Saved...", vbInformation + vbOKOnly, u.strCompany)
        End If
        ' The dialog is disposed whether or not the file was saved.
        Skd.Dispose()
    End Sub

End Module
