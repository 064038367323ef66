' Builds the "Benefits Before the Retirement Period" pages of the PDF. It first looks up the
' agency's contact details by code, then draws the grid's rows onto as many A4 pages as needed, 45
' rows per page. Every page repeats the same header: coloured bands, the agency block, proposer
' details taken from sss, the logo and a two-line column heading. The rows come from DataGridView1
' through a start index and an inclusive end index that move forward by 45 after each page, so the
' grid must be filled before this runs.
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds pages to the given document and returns nothing. When the grid has no rows, p1 is zero,
    ''' the page loop never runs and no page is added.
    ''' </summary>
    Private Sub NewPages3(ByVal document As PdfSharp.Pdf.PdfDocument)

        Dim cnnOLEDB As New OleDb.OleDbConnection(strConnAgent)

        Dim MyDataSet As New DataSet
        Dim MyTable As New DataTable
        ' The & operator joins four address fields with commas into one Address column. The
        ' columns are read below by position, so reordering this select list changes what lands on
        ' each header line.
        Dim MyOLEDBDA As New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cnnOLEDB)
        ' OleDb binds each ? by position and ignores the parameter name. If() passes an empty
        ' string when sss(17) is Nothing.
        MyOLEDBDA.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), ""))

        ' Fill opens the closed connection itself and closes it again afterwards.
        MyOLEDBDA.Fill(MyDataSet, "AgencyMaster")
        MyTable = MyDataSet.Tables("AgencyMaster")
        Dim aa11 As Integer
        aa11 = MyTable.Rows.Count

        Dim CompanyName, CompanyAdd, CompanyPhone, EmailID, CompanyCity As String
        ' These defaults are printed only when no AgencyMaster row matches the code.
        CompanyName = "Sample Solutions"
        CompanyAdd = "12 Example Street"
        CompanyCity = "Sample City-000000"
        CompanyPhone = "0000000000"
        EmailID = "sales@sample.example"


        If aa11 > 0 Then
            ' Only the first matching row is used, even if several agencies share the code.
            CompanyName = MyTable.Rows(0)(0).ToString
            ' Column 1, AgencyReligion, holds the agent's designation, which goes on the second
            ' line as on the other pages; the joined address goes on the third.
            CompanyAdd = MyTable.Rows(0)(1).ToString
            CompanyCity = MyTable.Rows(0)(2).ToString
            CompanyPhone = MyTable.Rows(0)(3).ToString
            EmailID = MyTable.Rows(0)(4).ToString
        End If

        Dim p As Integer
        Dim p1 As Integer

        Dim [rem] As Integer = 0
        ' Rows per page. At 12 points per row from y 220, a full page's 45th row sits at 220 + 44
        ' × 12 = 748.
        Dim rgdelhuta3 As Integer = 45
        Dim rem1 As Integer

        ' Ceiling division. For example, 100 rows gives 2 remainder 10, so 3 pages; 90 rows gives
        ' 2 remainder 0, so 2 pages.
        p1 = Math.DivRem(Me.DataGridView1.Rows.Count, rgdelhuta3, rem1)
        If rem1 > 0 Then
            p1 = p1 + 1
        End If

        ' count2 is the inclusive last grid index for the current page, and [rem] is the first.
        ' Together they start as rows 0 to 44.
        Dim count2 As Integer = rgdelhuta3 - 1
        Dim dd1 As Integer = Me.DataGridView1.Rows.Count

        For p = 1 To p1
            If p = p1 Then
                ' On the last page the end index is clamped to the final row. With 100 rows, page
                ' 3 draws rows 90 to 99 instead of 90 to 134.
                count2 = Me.DataGridView1.Rows.Count - 1
            End If

            Dim page12 = document.AddPage
            page12.Size = PdfSharp.PageSize.A4
            Dim gfx12 = PdfSharp.Drawing.XGraphics.FromPdfPage(page12)
            Dim namef As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim namef1 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim namef5 As New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim namef2 As New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim namef3 As New XFont("Verdana", 9, XFontStyleEx.Regular)


            ' frem is the y of the first data row. The title, bands and rules are placed relative
            ' to it, and it grows by 12 per row. Declaring it inside the loop resets it to 220 on
            ' each page.
            Dim frem As Integer = 220
            gfx12.DrawString("Benefits Before the Retirement Period", namef5, XBrushes.Black, New XRect(200, frem - 55, 0, 0), XStringFormats.TopLeft)

            Dim pen41 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            pen41.Width = 35
            Dim pen43 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            pen43.Width = 1

            Dim pen44 As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            pen44.Width = 55

            Dim pen45 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            pen45.Width = 60

            ' Thick pens drawn as horizontal lines act as filled bands. Width 60 at y 70 covers
            ' about 40 to 100 behind the agency block, width 55 at y 135 lies behind the proposer
            ' details, and width 35 at y 200 lies behind the column heading.
            gfx12.DrawLine(pen45, New XPoint(580, frem - 150), New XPoint(15, frem - 150))
            gfx12.DrawLine(pen44, New XPoint(580, frem - 85), New XPoint(15, frem - 85))
            gfx12.DrawLine(pen41, New XPoint(580, frem - 20), New XPoint(15, frem - 20))

            gfx12.DrawLine(pen43, New XPoint(580, frem - 38), New XPoint(15, frem - 38))
            gfx12.DrawLine(pen43, New XPoint(580, frem - 2), New XPoint(15, frem - 2))

            ' Short rule at y 205 spans only the Normal and Accident columns, grouping them under
            ' "Risk Cover".
            gfx12.DrawLine(pen43, New XPoint(255, frem - 15), New XPoint(155, frem - 15))
            gfx12.DrawLine(pen43, New XPoint(580, frem - 113), New XPoint(15, frem - 113))
            gfx12.DrawLine(pen43, New XPoint(580, frem - 58), New XPoint(15, frem - 58))

            gfx12.DrawString(CompanyName, namef2, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(CompanyAdd, namef2, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(CompanyCity, namef3, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(CompanyPhone, namef3, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(EmailID, namef3, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)


            ' Labels sit at x 90 and 370, and their values at x 200 and 510, on the same baselines
            ' as the labels.
            gfx12.DrawString("Proposer’s Name", namef2, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(sss(11), namef3, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Proposer’s Age", namef2, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(sss(3), namef3, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)

            gfx12.DrawString("Yearly Premium", namef2, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(sss(15), namef3, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Sec.80 CCE Tax Rebate", namef2, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString(sss(16), namef3, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)


            gfx12.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' Headings take two lines, at frem − 25 and frem − 15. Their x positions match the
            ' data cells drawn in the row loop, so a column must be moved in both places.
            gfx12.DrawString("Risk Cover", namef1, XBrushes.Black, New XRect(190, frem - 25, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Yearly", namef1, XBrushes.Black, New XRect(310, frem - 25, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Tax", namef1, XBrushes.Black, New XRect(390, frem - 25, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Net", namef1, XBrushes.Black, New XRect(450, frem - 25, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Loan", namef1, XBrushes.Black, New XRect(520, frem - 25, 0, 0), XStringFormats.TopLeft)

            gfx12.DrawString("Year", namef1, XBrushes.Black, New XRect(42, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Age", namef1, XBrushes.Black, New XRect(90, frem - 15, 0, 0), XStringFormats.TopLeft)

            gfx12.DrawString("Normal", namef1, XBrushes.Black, New XRect(160, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Accident", namef1, XBrushes.Black, New XRect(220, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Premium", namef1, XBrushes.Black, New XRect(310, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Saved", namef1, XBrushes.Black, New XRect(390, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Premium", namef1, XBrushes.Black, New XRect(450, frem - 15, 0, 0), XStringFormats.TopLeft)
            gfx12.DrawString("Available", namef1, XBrushes.Black, New XRect(520, frem - 15, 0, 0), XStringFormats.TopLeft)


            For ip As Integer = [rem] To count2
                ' The Year column reads cell 2 and the Age column reads cell 1, so the printed
                ' order differs from the grid's column order. Cell values are passed to DrawString
                ' as they are.
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(2).Value, namef, XBrushes.Black, New XRect(42, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(1).Value, namef, XBrushes.Black, New XRect(90, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(3).Value, namef, XBrushes.Black, New XRect(160, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(4).Value, namef, XBrushes.Black, New XRect(220, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(5).Value, namef, XBrushes.Black, New XRect(310, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(6).Value, namef, XBrushes.Black, New XRect(390, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(7).Value, namef, XBrushes.Black, New XRect(450, frem, 0, 0), XStringFormats.TopLeft)
                gfx12.DrawString(DataGridView1.Rows(ip).Cells(8).Value, namef, XBrushes.Black, New XRect(520, frem, 0, 0), XStringFormats.TopLeft)
                ' The next row is drawn 12 points lower. After a full page, frem ends at 760.
                frem = frem + 12
            Next
            ' The closing rules under the last drawn row go on the last page when there are several
            ' pages, or on page 1 when there is only one.
            If p1 > 1 Then
                If p = p1 Then
                    ' frem − 12 is the top of the last drawn row. A full page therefore gets rules
                    ' at 748 and 758, bracketing its 45th row.
                    gfx12.DrawLine(pen43, New XPoint(580, frem - 12), New XPoint(15, frem - 12))
                    gfx12.DrawLine(pen43, New XPoint(580, frem - 2), New XPoint(15, frem - 2))
                End If
            Else
                If p = 1 Then
                    gfx12.DrawLine(pen43, New XPoint(580, frem - 12), New XPoint(15, frem - 12))
                    gfx12.DrawLine(pen43, New XPoint(580, frem - 2), New XPoint(15, frem - 2))
                End If

            End If


            ' The window moves forward by one page. With 100 rows, page 2 covers rows 45 to 89,
            ' and page 3 starts at 90 before the last-page clamp applies.
            [rem] = [rem] + rgdelhuta3
            count2 = count2 + rgdelhuta3
            dd1 = dd1 - rgdelhuta3
        Next

    End Sub
End Class
