' Renders a data grid into one or more A4 pages appended to a PDF document, twenty grid rows per
' page. Each page repeats the same header: a banner image, the agency details looked up from the
' agent code, the client's name and age, and a two-tier column heading. ListStg picks both the
' column layout and which columns are drawn. Below the rows each page gets footnotes, the
' OtherInfo lines, a medical-requirements block and a disclaimer. The two pens are created once
' and reused on every page, and their widths change as each page is drawn.
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common
Partial Module NewPDFReport

    Partial Class ReportPages
        ''' <summary>
        ''' Pages are added through document.AddPage, so the caller's PdfDocument receives them in
        ''' order after any pages it already has. DVColumn maps report columns to grid column
        ''' indexes. Slots 0–5 and 8–11 are read, and 6 and 7 are not.
        ''' </summary>
        Public Shared Sub AddPageAgentCopy828(ByVal Cname As String, ByVal CAge As String, ByVal Acode As String, ByVal ListStg As String, ByVal DVColumn() As Integer, ByVal OtherInfo() As String, ByVal DGV As DataGridView, ByRef document As PdfDocument)
            Dim xValue As Integer()
            Dim AddY() As String
            ' The agency array is read at indexes 0 through 6, which fill the seven header lines.
            ' Index 5 is also trimmed below before any page is drawn.
            Dim AgentInfo() As String = GetAgency(Acode)
            ' When index 5 starts with "0 Mob.", the first two characters are dropped, so "0 Mob.
            ' 98…" prints as "Mob. 98…". Other values print unchanged.
            If Mid(AgentInfo(5), 1, 6) = "0 Mob." Then
                AgentInfo(5) = AgentInfo(5).Remove(0, 2)
            End If
            Dim p As Integer
            Dim twidt As XPen
            twidt = New XPen(XColor.FromArgb(0, 0, 0))
            Dim tWidt_2 As XPen
            tWidt_2 = New XPen(XColor.FromArgb(0, 0, 0))
            ' Each xValue entry is the left x position of one report column, lettered A–O in the
            ' same order. ListStg must match one of the two layouts exactly, because the letter
            ' checks below index into xValue.
            If ListStg = "ABCDEFGHIJKLMNO" Then
                xValue = New Integer() {15, 32, 79, 100, 124, 147, 201, 248, 287, 325, 372, 416, 460, 500, 552}
            End If
            If ListStg = "ABCDEFGJKLMNO" Then
                xValue = New Integer() {15, 32, 79, 100, 124, 147, 201, 900, 900, 325, 372, 416, 460, 500, 552}
            End If
            ' AddY holds the row count for each page as a string, indexed by page number. It has
            ' 101 slots, indexes 0 through 100.
            ReDim AddY(100)
            Dim fCount As Integer
            ' With 45 rows, Math.Ceiling(2.25) gives 3, so fCount is 2, the index of the last
            ' page. lCount is then 45 − 40 = 5.
            fCount = Math.Ceiling(DGV.RowCount / 20) - 1
            Dim pCount As Integer
            pCount = Math.Ceiling(DGV.RowCount / 20)
            Dim lCount As Integer
            lCount = DGV.RowCount - fCount * 20
            ' Every page slot starts at 20 rows, and then the last slot takes the remainder. With
            ' 45 rows the pages hold 20, 20 and 5. With exactly 40 rows, fCount is 1 and lCount is
            ' 20, so two full pages are added.
            For i As Integer = 0 To fCount
                AddY(i) = "20"
            Next
            ' This overwrites the "20" just stored in the last slot. When the rows divide evenly,
            ' lCount is already 20.
            AddY(fCount) = lCount.ToString
            For j As Integer = 0 To fCount
                Dim RowCount2 As Integer
                RowCount2 = j * 20
                Dim LastRow As Integer
                ' AddY(j) is a string and converts to Integer in the addition. Page j therefore
                ' covers grid rows j*20 up to, but not including, LastRow. With 45 rows, page 2
                ' covers rows 40 to 44.
                LastRow = j * 20 + AddY(j)
                ' A new page and its own XGraphics are created on every pass. The graphics object
                ' is disposed at the end of the pass, before the next page is added.
                Dim Page As PdfPage = document.AddPage()
                Page.Size = PdfSharp.PageSize.A4
                Dim ChY As Integer = 208
                Dim xGrap As XGraphics = XGraphics.FromPdfPage(Page)
                xGrap.DrawImage(ToXImage(images.picNewHeader.Image), 8, 18, 580, 117)
                ' The widths are set again on every page because twidt is narrowed to 1 for the
                ' footer line further down. Without this reset, the second and later pages would
                ' draw their heading rules at width 1 instead of 1.5.
                twidt.Width = 1.5
                tWidt_2.Width = 1
                ' The agency lines stack downward from y 24 on the left of the banner. The first
                ' two use larger fonts, and the rest are spaced 12 points apart.
                xGrap.DrawString(AgentInfo(0), Arial11B, XBrushes.Black, New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(1), Arial11R, XBrushes.DarkBlue, New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(2), Arial8R, XBrushes.Black, New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(3), Arial8R, XBrushes.Black, New XRect(14, 77, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(4), Arial8R, XBrushes.Black, New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(5), Arial8R, XBrushes.Black, New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(AgentInfo(6), Arial8R, XBrushes.Black, New XRect(14, 113, 0, 0), XStringFormats.TopLeft)

                ' The client block sits at the right of the banner, at x 397 to 425.
                xGrap.DrawString("This Presentation Specially ", Arial10R, XBrushes.Black, New XRect(397, 24, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString("Prepared For", Arial10R, XBrushes.Black, New XRect(425, 41, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString(Cname, Arial10B, XBrushes.Black, New XRect(397, 60, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString("Age " + CAge, Arial10R, XBrushes.Black, New XRect(402, 75, 0, 0), XStringFormats.TopLeft)

                ' Column headings use three text lines at y 170, 180 and 190, so a label can wrap
                ' over up to three lines. Each column is drawn only when its letter appears in
                ' ListStg, at that column's xValue position.
                xGrap.DrawString("Modewise Summary of Installment Premiums", Arial11B, XBrushes.Black, New XRect(200, 150, 0, 0), XStringFormats.TopLeft)
                If ListStg.IndexOf("A") >= 0 Then
                    xGrap.DrawString("ID", Arial8B, XBrushes.Black, New XRect(xValue(0), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(0), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(0), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("B") >= 0 Then
                    xGrap.DrawString("DOC", Arial8B, XBrushes.Black, New XRect(xValue(1), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(1), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(1), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("C") >= 0 Then
                    xGrap.DrawString("Plan", Arial8B, XBrushes.Black, New XRect(xValue(2), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(2), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(2), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("D") >= 0 Then
                    xGrap.DrawString("Term", Arial8B, XBrushes.Black, New XRect(xValue(3), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(3), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(3), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("E") >= 0 Then
                    xGrap.DrawString("PPT", Arial8B, XBrushes.Black, New XRect(xValue(4), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(4), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(4), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("F") >= 0 Then
                    xGrap.DrawString("Basic", Arial8B, XBrushes.Black, New XRect(xValue(5), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Sum", Arial8B, XBrushes.Black, New XRect(xValue(5), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Assured", Arial8B, XBrushes.Black, New XRect(xValue(5), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("G") >= 0 Then
                    xGrap.DrawString("Accidental", Arial8B, XBrushes.Black, New XRect(xValue(6), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Sum", Arial8B, XBrushes.Black, New XRect(xValue(6), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Assured", Arial8B, XBrushes.Black, New XRect(xValue(6), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("H") >= 0 Then
                    xGrap.DrawString("Single", Arial8B, XBrushes.Black, New XRect(xValue(7), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(xValue(7), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(7), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("I") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(8), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(8), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(8), 190, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("J") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(9), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(9), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Yealy", Arial8B, XBrushes.Black, New XRect(xValue(9), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("K") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(10), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(10), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Half-Yly", Arial8B, XBrushes.Black, New XRect(xValue(10), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("L") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(11), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(11), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Quarterly", Arial8B, XBrushes.Black, New XRect(xValue(11), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("M") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(12), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(12), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("Monthly", Arial8B, XBrushes.Black, New XRect(xValue(12), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("N") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(13), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(13), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(13), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("O") >= 0 Then
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(14), 170, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(14), 180, 0, 0), XStringFormats.TopLeft)
                    xGrap.DrawString("", Arial8B, XBrushes.Black, New XRect(xValue(14), 190, 0, 0), XStringFormats.TopLeft)
                End If

                ' The "Pension Mode Wise" caption spans the right part of the heading. The short
                ' vertical line at x 310 and the horizontal line at y 185 frame it above the mode
                ' columns, J onward. The two heavier lines at y 167 and 203 enclose the whole
                ' heading.
                xGrap.DrawString("Pension Mode Wise", Arial8B, XBrushes.Black, New XRect(380, 170, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawLine(tWidt_2, New XPoint(310, 167), New XPoint(310, 203))
                xGrap.DrawLine(tWidt_2, New XPoint(580, 185), New XPoint(310, 185))
                xGrap.DrawLine(twidt, New XPoint(580, 167), New XPoint(15, 167))
                xGrap.DrawLine(twidt, New XPoint(580, 203), New XPoint(15, 203))


                ' Data rows start at y 208 and move down 20 points each. A full page of 20 rows
                ' therefore ends with ChY at 608.
                For k As Integer = RowCount2 To LastRow - 1
                    p = k
                    Dim pv As String
                    ' The ID column shows k + 1, so row numbers run from 1. The grid's final row
                    ' gets a blank ID instead of its number.
                    pv = k + 1
                    If pv = DGV.Rows.Count Then
                        pv = ""
                    End If
                    If ListStg.IndexOf("A") >= 0 Then
                        xGrap.DrawString(pv, Arial8R, XBrushes.Black, New XRect(xValue(0), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("B") >= 0 Then
                        ' The cell values go straight to DrawString as strings. Columns D to F and
                        ' J to M pass through IC first, while B and C do not.
                        xGrap.DrawString(DGV(DVColumn(0), p).Value, Arial8R, XBrushes.Black, New XRect(xValue(1), ChY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("C") >= 0 Then
                        xGrap.DrawString(DGV(DVColumn(1), p).Value, Arial8R, XBrushes.Black, New XRect(xValue(2), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("D") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(2), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(3), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("E") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(3), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(4), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("F") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(4), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(5), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("G") >= 0 Then
                        ' Column G always prints "0" and reads no grid cell.
                        xGrap.DrawString("0", Arial8R, XBrushes.Black, New XRect(xValue(6), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("H") >= 0 Then
                        ' Column H scales the DVColumn(5) value by 1.03625 and rounds it before
                        ' IC. For example, 10000 becomes 10362.5. Math.Round rounds halves to even
                        ' by default, so that prints from 10362.
                        xGrap.DrawString(IC(Math.Round(DGV(DVColumn(5), p).Value * 1.03625)), Arial8R, XBrushes.Black, New XRect(xValue(7), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("I") >= 0 Then
                        xGrap.DrawString("", Arial8R, XBrushes.Black, New XRect(xValue(8), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("J") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(8), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(9), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("K") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(9), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(10), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("L") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(10), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(11), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("M") >= 0 Then
                        xGrap.DrawString(IC(DGV(DVColumn(11), p).Value), Arial8R, XBrushes.Black, New XRect(xValue(12), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("N") >= 0 Then
                        xGrap.DrawString("", Arial8R, XBrushes.Black, New XRect(xValue(13), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("O") >= 0 Then
                        xGrap.DrawString("", Arial8R, XBrushes.Black, New XRect(xValue(14), ChY, 0, 0), XStringFormats.TopLeft)
                    End If
                    ChY = ChY + 20
                Next
                ' On the last page, two thin lines are drawn at ChY − 22 and ChY − 6, which frame
                ' the final row. With 5 rows, ChY is 308, so the lines fall at 286 and 302. Every
                ' other page gets a single heavy closing line and a "To Be Continued..." note.
                If j = fCount Then
                    xGrap.DrawLine(tWidt_2, New XPoint(580, ChY - 22), New XPoint(15, ChY - 22))
                    xGrap.DrawLine(tWidt_2, New XPoint(580, ChY - 6), New XPoint(15, ChY - 6))
                Else
                    xGrap.DrawLine(twidt, New XPoint(580, ChY - 6), New XPoint(15, ChY - 6))
                    xGrap.DrawString(" To Be Continued...", Arial7R, XBrushes.Black, New XRect(460, ChY - 2, 0, 0), XStringFormats.TopLeft)
                End If
                ' Narrowing twidt here is what makes the per-page reset near the top necessary.
                ' This line fixes the footer rule at y 808 to width 1.
                twidt.Width = 1
                xGrap.DrawLine(twidt, New XPoint(580, 808), New XPoint(15, 808))
                ' The three footnotes follow the last row at ChY + 5, + 15 and + 25. Their
                ' position therefore depends on how many rows the page holds.
                xGrap.DrawString("'*' : - Assuming LIC will declare the above mentioned bonus rates for the year ended 31/03/2018.", Arial7R, XBrushes.Black, New XRect(20, ChY + 5, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString("'**' : - Daily premium is for indicative purpose only. Formula used - (Yearly Premium/365).", Arial7R, XBrushes.Black, New XRect(20, ChY + 15, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString("'***' : -Premiums indicated are inclusive of service tax.", Arial7R, XBrushes.Black, New XRect(20, ChY + 25, 0, 0), XStringFormats.TopLeft)

                Dim SA As Integer
                Dim CI As Integer
                Dim OL As Integer
                ' SA comes from column 6 and CI from column 1 of the plan row, the grid's first
                ' (the V.P.B.Y. grid has no Total row); both cells must convert to Integer. The
                ' values are the same on every page.
                SA = DGV.Item(6, 0).Value
                CI = DGV(1, 0).Value
                ' OtherInfo must not be Nothing, because its Length is read. An empty array skips
                ' the loop and leaves only the 35-point gap below the footnotes.
                OL = OtherInfo.Length
                ChY = ChY + 35
                If OL = 0 Then
                Else
                    ' Each OtherInfo entry takes its own line, 15 points apart, starting at ChY +
                    ' 35. With three entries on a full page, they sit at 643, 658 and 673, and ChY
                    ' ends at 688.
                    For i As Integer = 0 To OL - 1
                        xGrap.DrawString(OtherInfo(i), Arial8R, XBrushes.Black, New XRect(20, ChY, 0, 0), XStringFormats.TopLeft)
                        ChY = ChY + 15
                    Next
                End If
                Dim ritM As String
                ' MedicalReq receives the SA and CI values read above.
                ritM = MedicalReq(SA, CI)
                ' The medical block is positioned from ChY after the OtherInfo lines. Its heading
                ' and two rules sit at ChY + 8, + 20 and + 35, so more OtherInfo lines push the
                ' block down the page.
                xGrap.DrawString("Medical Requirements", Arial11B, XBrushes.Black, New XRect(250, ChY + 8, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawLine(tWidt_2, New XPoint(580, ChY + 20), New XPoint(15, ChY + 20))
                xGrap.DrawString("Medical Test :  NIL", Arial8R, XBrushes.DarkGreen, New XRect(40, ChY + 23, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawLine(tWidt_2, New XPoint(580, ChY + 35), New XPoint(15, ChY + 35))
                ' The disclaimer is pinned at y 813 and 820, just under the rule at 808, whatever
                ' the page's content height.
                xGrap.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R, XBrushes.Black, New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
                xGrap.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R, XBrushes.Black, New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
                xGrap.Dispose()

            Next

        End Sub

    End Class

End Module
