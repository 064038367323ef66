' Appends one or more A4 "Agent Copy" pages to the PDF document passed in, listing the rows of
' DataGridView3 under a fixed header. The header holds the agency address from GetAgency, proposer
' figures taken from sss, a logo from ImageFind, shaded bands and two-line column headings. Rows
' are split into pages of 55. StartIndex and EndIndex mark each page's slice of the grid and move
' forward together by 55 after each page. The last grid row is printed as a totals line instead of
' a numbered entry, and the running y position restarts at 220 on every page.
Imports Perfect_Agent_Plus.Common
Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    Private Sub NewPages5(document As PdfSharp.Pdf.PdfDocument)
        Dim conn As New OleDb.OleDbConnection(u.strConnAgent)
        Dim AgentAddress() As String = GetAgency(GDComboAgencyCode.Text)
        ' When the sixth address line starts with "0 Mob.", its first two characters are removed,
        ' so "0 Mob. x" is printed as "Mob. x". Other values are left as they are.
        If Mid(AgentAddress(5), 1, 6) = "0 Mob." Then
            AgentAddress(5) = AgentAddress(5).Remove(0, 2)
        End If

        Dim RowCountInPage As Integer = 55
        Dim RemainRows As Integer
        ' Integer division plus a rounding-up step gives the page count. For example, 120 rows
        ' gives 120 \ 55 = 2 with a remainder of 10, so 3 pages; 110 rows gives exactly 2 pages.
        ' An empty grid gives 0 pages, so the loop below adds no page.
        Dim NoOfPages As Integer = DataGridView3.Rows.Count \ RowCountInPage
        RemainRows = DataGridView3.Rows.Count Mod RowCountInPage
        If RemainRows > 0 Then
            NoOfPages = NoOfPages + 1
        Else
            NoOfPages = NoOfPages
        End If
        ' The first window covers rows 0 to 54. Each later page shifts both ends by 55, so with
        ' 120 rows the pages cover 0–54, 55–109 and then 110 onward.
        Dim StartIndex As Integer = 0
        Dim EndIndex As Integer = RowCountInPage - 1
        Dim RowsRemain As Integer = DataGridView3.Rows.Count
        For gindex = 1 To NoOfPages 'NoOfPages print

            ' On the final page EndIndex is pulled back to the grid's last row, so a short last
            ' page stops at the data instead of running to the full 55-row window. With 120 rows
            ' the third page prints 110–119.
            If gindex = NoOfPages Then
                EndIndex = DataGridView3.Rows.Count - 1
            End If
            Dim page2 As PdfSharp.Pdf.PdfPage = document.AddPage()
            page2.Size = PdfSharp.PageSize.A4
            Dim gfx2 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page2)
            Dim font2V As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Regular)
            Dim font2VB As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim fontb As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim fontb2 As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Bold)
            Dim fontr As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 9, PdfSharp.Drawing.XFontStyleEx.Regular)
            ' Everything in the header band is placed relative to this starting y of 220, and rows
            ' start here too. It is reset for each page, so every page gets the same header
            ' geometry.
            Dim yagain As Integer = 220

            gfx2.DrawString("Agent Copy", fontb, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yagain - 55, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The wide pens paint shaded bands centred on their line's y. Width 60 at y 70 covers
            ' roughly 40–100, behind the address and logo. Width 55 at y 135 covers about 107–163,
            ' behind the proposer fields and the title. Width 35 at y 200 covers about 182–218,
            ' behind the column headings.
            Dim pen1 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            pen1.Width = 35
            Dim pen2 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(0, 0, 0))
            pen2.Width = 1
            Dim pen3 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(218, 230, 233))
            pen3.Width = 55
            Dim pen4 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            pen4.Width = 60

            gfx2.DrawLine(pen4, New PdfSharp.Drawing.XPoint(580, yagain - 150), New PdfSharp.Drawing.XPoint(15, yagain - 150))
            gfx2.DrawLine(pen3, New PdfSharp.Drawing.XPoint(580, yagain - 85), New PdfSharp.Drawing.XPoint(15, yagain - 85))
            gfx2.DrawLine(pen1, New PdfSharp.Drawing.XPoint(580, yagain - 20), New PdfSharp.Drawing.XPoint(15, yagain - 20))
            ' The 1-point black lines frame the bands, at y 182 and 218 around the heading band
            ' and at 107 and 162 around the proposer block.
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 38), New PdfSharp.Drawing.XPoint(15, yagain - 38))
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 2), New PdfSharp.Drawing.XPoint(15, yagain - 2))
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 113), New PdfSharp.Drawing.XPoint(15, yagain - 113))
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 58), New PdfSharp.Drawing.XPoint(15, yagain - 58))

            ' Address lines are stacked 10 points apart from y 44, starting at x 90 so they sit to
            ' the right of the 50×50 logo drawn at x 20.
            gfx2.DrawString(AgentAddress(0), fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 44, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(AgentAddress(1), fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 54, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(AgentAddress(2) + " " + AgentAddress(3) + " " + AgentAddress(4), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 64, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(AgentAddress(5), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 74, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString(AgentAddress(6), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 84, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Proposer’s Name", fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'Proposer’s Name page1
            gfx2.DrawString(sss(11), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft) 'Name Value page1
            gfx2.DrawString("Proposer’s Age", fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'Proposer’s Age page1
            gfx2.DrawString(sss(3), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'Age Value  page1
            gfx2.DrawString("Yearly Premium", fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(90, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'Yearly Premium  page1
            gfx2.DrawString(sss(15), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(200, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'YearyPremium value page1
            gfx2.DrawString("Sec.80 CCE Tax Rebate", fontb2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  '80 CCE Tax Rebate page1
            gfx2.DrawString(sss(16), fontr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(510, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)  'Tax Rebate Value page1
            gfx2.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' Column headings are drawn on two lines at y 195 and 205, inside the heading band.
            ' Their x positions (38, 70, 120 … 520) match the x positions used for each row's
            ' cells below.
            gfx2.DrawString("Sr.No.", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(38, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(38, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Plan", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("/Term/PPT", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Sum", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Assured", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("F.A.", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Rate", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Bonus", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Rate", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Yearly", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Premium", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Hf-Yearly", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Premium", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Quarterly", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Premium", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx2.DrawString("ECS", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Premium", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Monthly", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Premium", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Settlement", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yagain - 25, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx2.DrawString("Option", font2VB, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yagain - 15, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Each row is drawn 12 points below the previous one. With a full page of 55 rows, the
            ' loop ends with yagain at 220 + 55 × 12 = 880.
            For i = StartIndex To EndIndex
                ' Only the grid's last row is treated as the totals line. It gets the label
                ' "Total", and its first three cells are joined with spaces instead of " / ".
                ' Every other row is numbered i + 1, so numbering continues across pages: the
                ' first row of page two is 56.
                If i = DataGridView3.Rows.Count - 1 Then
                    gfx2.DrawString("Total", font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft) 'Total page1
                    gfx2.DrawString(DataGridView3.Rows(i).Cells(0).Value & " " & DataGridView3.Rows(i).Cells(1).Value & " " & DataGridView3.Rows(i).Cells(2).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                Else
                    ' The integer serial number is passed straight to DrawString and relies on
                    ' Visual Basic's implicit conversion to text.
                    gfx2.DrawString(i + 1, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(42, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    gfx2.DrawString(DataGridView3.Rows(i).Cells(0).Value & " / " & DataGridView3.Rows(i).Cells(1).Value & " / " & DataGridView3.Rows(i).Cells(2).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(70, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                End If
                ' Cells are not printed in grid order. Cell 6 goes under Sum Assured, 14 under
                ' F.A. Rate and 15 under Bonus Rate, then 8 to 12 fill the five premium columns
                ' and 16 the settlement option. Changing the grid's column order requires changing
                ' these indices.
                gfx2.DrawString(DataGridView3.Rows(i).Cells(6).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(120, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(14).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(170, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(15).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(220, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(8).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                gfx2.DrawString(DataGridView3.Rows(i).Cells(9).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(320, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

                gfx2.DrawString(DataGridView3.Rows(i).Cells(10).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(370, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(11).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(420, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(12).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(470, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx2.DrawString(DataGridView3.Rows(i).Cells(16).Value, font2V, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(520, yagain, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                yagain = yagain + 12
            Next

            ' After the loop, yagain is 12 points past the last row's top. The line at yagain − 12
            ' therefore sits at that row's top, and the line at yagain − 2 sits just below its
            ' text, boxing the final line (the totals row on the last page).
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 12), New PdfSharp.Drawing.XPoint(15, yagain - 12))
            gfx2.DrawLine(pen2, New PdfSharp.Drawing.XPoint(580, yagain - 2), New PdfSharp.Drawing.XPoint(15, yagain - 2))


            ' Both window ends move forward together by one page, so every non-final page spans
            ' exactly 55 consecutive rows with no overlap or gap.
            StartIndex = StartIndex + RowCountInPage
            EndIndex = EndIndex + RowCountInPage
            RowsRemain -= RowCountInPage
        Next
    End Sub
End Class
