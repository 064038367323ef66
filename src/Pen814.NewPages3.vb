' Builds the "Benefits Before the Retirement Period" pages of a PDF from the rows of
' DataGridView5, 45 rows to a page. One agency record is read from AgencyMaster using sss(17)
' before any page is made. Each page then repeats the same letterhead: coloured bands, agency
' details, logo, proposer fields from sss, and two-line column headings. After that it prints its
' slice of grid rows. The stargrid3/endgrid3 window moves forward by rowsPerPage after each page,
' so every grid row lands on exactly one page.
Imports System.Data.OleDb
Imports PdfSharp.Pdf
Imports PdfSharp
Imports PdfSharp.Drawing
Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    Private Sub NewPages3(document As PdfDocument)

        ' The connection is never opened here; Fill opens it for the query and closes it again
        ' because it was closed beforehand.
        Dim Cn As New OleDb.OleDbConnection(u.strConnAgent)
        Dim myDs As New DataSet

        Dim dt As New DataTable
        ' Address is built in SQL by joining four columns with commas. OleDb binds the ?
        ' placeholder by position, so the parameter name given below has no effect on matching.
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select " & _
                                                                      " AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", Cn)
        ' A Nothing in sss(17) is sent as an empty string rather than a null, so the query still
        ' runs and simply finds whatever agency has that code, or none.
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), String.Empty))

        da.Fill(myDs, "AgencyMaster")

        dt = myDs.Tables("AgencyMaster")

        Dim modulo3, modulo4, loopi5, flg2, stargrid3, endgrid3 As Integer
        Dim rowsPerPage As Integer = 45

        Dim PrintF52 As XFont

        Dim PrintFH1 As XFont

        Dim PrintF5 As XFont

        Dim PrintF6 As XFont

        Dim PrintFH5H As XFont

        Dim pen2Wt5, pen3Wt5, pen4Wt5, pen5Wt5 As XPen

        ' DivRem gives whole pages and puts the leftover rows in modulo4; a leftover adds one more
        ' page. For example, 100 rows gives 2 remainder 10, so 3 pages. With 0 rows modulo3 stays
        ' 0, the page loop never runs and no page is added.
        modulo3 = Math.DivRem(DataGridView5.Rows.Count, rowsPerPage, modulo4)
        If modulo4 > 0 Then
            modulo3 = modulo3 + 1
        Else
            modulo3 = modulo3
        End If

        stargrid3 = 0
        ' The window is inclusive, so the first page prints rows 0 to 44.
        endgrid3 = rowsPerPage - 1
        flg2 = DataGridView5.Rows.Count()

        Dim pg3 As XGraphics

        Dim x2 As Integer
        For x2 = 1 To modulo3

            Dim page As PdfPage = document.AddPage()
            page.Size = PageSize.A4

            ' Only the final page is clamped to the real last row. With 100 rows, page 3 prints
            ' rows 90 to 99 instead of 90 to 134.
            If x2 = modulo3 Then
                endgrid3 = DataGridView5.Rows.Count - 1
            End If

            pg3 = PdfSharp.Drawing.XGraphics.FromPdfPage(page)

            ' The fonts and pens are rebuilt on every page but have the same settings each time.
            PrintF6 = New XFont("Verdana", 6.5, XFontStyleEx.Regular)

            PrintF52 = New XFont("Verdana", 6.5, XFontStyleEx.Bold)

            PrintFH1 = New XFont("Verdana", 10, XFontStyleEx.Bold)

            PrintFH5H = New XFont("Verdana", 9, XFontStyleEx.Bold)

            PrintF5 = New XFont("Verdana", 9, XFontStyleEx.Regular)

            Dim CurrentY5 As Integer
            CurrentY5 = 220

            pg3.DrawString("Benefits Before the Retirement Period", PrintFH1, XBrushes.Black, New XRect(200, CurrentY5 - 55, 0, 0), XStringFormats.TopLeft)


            ' Wide pens act as filled bands: a line of width w covers w/2 above and below its y.
            pen3Wt5 = New XPen(XColor.FromArgb(177, 226, 225))
            pen3Wt5.Width = 35

            pen2Wt5 = New XPen(XColor.FromArgb(0, 0, 0))
            pen2Wt5.Width = 1

            pen4Wt5 = New XPen(XColor.FromArgb(218, 230, 233))
            pen4Wt5.Width = 55

            pen5Wt5 = New XPen(XColor.FromArgb(177, 226, 225))
            pen5Wt5.Width = 60

            ' With CurrentY5 at 220, these bands span 40–100 (behind the agency text and logo),
            ' 107.5–162.5 (proposer fields) and 182.5–217.5 (column headings).
            pg3.DrawLine(pen5Wt5, New XPoint(580, CurrentY5 - 150), New XPoint(15, CurrentY5 - 150))
            pg3.DrawLine(pen4Wt5, New XPoint(580, CurrentY5 - 85), New XPoint(15, CurrentY5 - 85))
            pg3.DrawLine(pen3Wt5, New XPoint(580, CurrentY5 - 20), New XPoint(15, CurrentY5 - 20))

            ' The thin lines at 182 and 218 frame the heading band. The short line at 205, from x
            ' 155 to 255, sits under "Risk Cover" above its Normal and Accident sub-columns.
            pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 38), New XPoint(15, CurrentY5 - 38))
            pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 2), New XPoint(15, CurrentY5 - 2))
            pg3.DrawLine(pen2Wt5, New XPoint(255, CurrentY5 - 15), New XPoint(155, CurrentY5 - 15))

            ' The lines at 107 and 162 edge the proposer band.
            pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 113), New XPoint(15, CurrentY5 - 113))
            pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 58), New XPoint(15, CurrentY5 - 58))

            ' Every page reads the first AgencyMaster row. When no agency matches sss(17), the
            ' agency lines are left blank.
            If dt.Rows.Count > 0 Then
            pg3.DrawString(dt.Rows(0)(0).ToString, PrintFH5H, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(dt.Rows(0)(1).ToString, PrintFH5H, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(dt.Rows(0)(2).ToString, PrintF5, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(dt.Rows(0)(3).ToString, PrintF5, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(dt.Rows(0)(4).ToString, PrintF5, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)
            End If

            pg3.DrawString("Proposer’s Name", PrintFH5H, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            ' Proposer name, age, yearly premium and tax rebate come from fixed slots 11, 3, 15
            ' and 16 of sss, shown beside their labels.
            pg3.DrawString(sss(11), PrintF5, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)

            pg3.DrawString("Proposer’s Age", PrintFH5H, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(sss(3), PrintF5, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)

            pg3.DrawString("Yearly Premium", PrintFH5H, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(sss(15), PrintF5, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)

            pg3.DrawString("Sec.80 CCE Tax Rebate", PrintFH5H, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString(sss(16), PrintF5, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)

            ' The logo fills a 50-point square at the left of the top band, level with the agency
            ' lines that start at x 90.
            pg3.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' Headings take two rows: the upper row at y 195 and the lower row at y 205. Together
            ' they read, for example, "Yearly Premium" and "Loan Available".
            pg3.DrawString("Risk Cover", PrintF52, XBrushes.Black, New XRect(190, CurrentY5 - 25, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Yearly", PrintF52, XBrushes.Black, New XRect(310, CurrentY5 - 25, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Tax", PrintF52, XBrushes.Black, New XRect(390, CurrentY5 - 25, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Net", PrintF52, XBrushes.Black, New XRect(450, CurrentY5 - 25, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Loan", PrintF52, XBrushes.Black, New XRect(520, CurrentY5 - 25, 0, 0), XStringFormats.TopLeft)

            pg3.DrawString("Year", PrintF52, XBrushes.Black, New XRect(42, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Age", PrintF52, XBrushes.Black, New XRect(90, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Normal", PrintF52, XBrushes.Black, New XRect(160, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Accident", PrintF52, XBrushes.Black, New XRect(220, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Premium", PrintF52, XBrushes.Black, New XRect(310, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Saved", PrintF52, XBrushes.Black, New XRect(390, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Premium", PrintF52, XBrushes.Black, New XRect(450, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)
            pg3.DrawString("Available", PrintF52, XBrushes.Black, New XRect(520, CurrentY5 - 15, 0, 0), XStringFormats.TopLeft)

            ' Rows start at y 220 and move down 12 points each. A full page of 45 rows puts the
            ' last row at 748, inside the A4 height of 842 points. Grid cells 0–6 and 8 feed the
            ' eight printed columns.
            For loopi5 = stargrid3 To endgrid3

                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(0).Value, PrintF6, XBrushes.Black, New XRect(42, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(1).Value, PrintF6, XBrushes.Black, New XRect(90, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(2).Value, PrintF6, XBrushes.Black, New XRect(160, CurrentY5, 0, 0), XStringFormats.TopLeft)

                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(3).Value, PrintF6, XBrushes.Black, New XRect(220, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(4).Value, PrintF6, XBrushes.Black, New XRect(310, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(5).Value, PrintF6, XBrushes.Black, New XRect(390, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(6).Value, PrintF6, XBrushes.Black, New XRect(450, CurrentY5, 0, 0), XStringFormats.TopLeft)
                pg3.DrawString(DataGridView5.Rows(loopi5).Cells(8).Value, PrintF6, XBrushes.Black, New XRect(520, CurrentY5, 0, 0), XStringFormats.TopLeft)

                CurrentY5 = CurrentY5 + 12

            Next

            ' After the loop, CurrentY5 is 12 past the last printed row. These lines therefore
            ' bracket that row. They are drawn on the last page when there are several pages, and
            ' on page 1 when there is only one.
            If modulo3 > 1 Then
                If x2 = modulo3 Then
                    pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 12), New XPoint(15, CurrentY5 - 12))
                    pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 2), New XPoint(15, CurrentY5 - 2))
                End If
            Else
                If x2 = 1 Then
                    pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 12), New XPoint(15, CurrentY5 - 12))
                    pg3.DrawLine(pen2Wt5, New XPoint(580, CurrentY5 - 2), New XPoint(15, CurrentY5 - 2))
                End If
            End If

            ' Both window ends move by one page of rows, so the next page starts right after the
            ' last row printed here.
            stargrid3 = stargrid3 + rowsPerPage
            endgrid3 = endgrid3 + rowsPerPage
            flg2 = flg2 - rowsPerPage


        Next

    End Sub

End Class
