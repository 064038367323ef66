' Builds the retirement-benefit pages of a PDF presentation from the rows of DataGridView2, 45
' rows to a page. It first reads one agency record over OLE DB and falls back to fixed placeholder
' text when no record matches. Each page then gets the same header: agency block and logo,
' proposer details taken from sss, and a two-line column heading. After that come that page's
' slice of grid rows. The closing notes are drawn once, under the final row. The method only adds
' pages to the document it is given; saving is left to the caller.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Fonts
Imports System.Drawing
Imports System.Data.OleDb
Imports PdfSharp.Drawing.BarCodes
Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

    Private Sub NewPages4(ByVal document As PdfDocument)
        ' APos and EPos are the first and last grid-row indexes for the current page, and pagee is
        ' the page count.
        Dim rowcount1, remaina, pagee, record, APos, EPos, ERecord As Integer

        Dim myConnection1 As OleDbConnection
        Dim myDataSet1 As DataSet
        Dim myDataTable1 As DataTable

        myConnection1 = New OleDbConnection(Module8.u.strConnAgent)
        myDataSet1 = New DataSet
        myDataTable1 = New DataTable
        Dim cmd3 As OleDbDataAdapter

        ' The four address columns are joined with commas into one Address field. Only row 0 of
        ' the result is read later, so extra matches are ignored.
        cmd3 = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", myConnection1)
        ' The OLE DB placeholder is positional. If sss(17) is Nothing, an empty string is bound
        ' instead.
        cmd3.SelectCommand.Parameters.AddWithValue("?", If(sss(17), ""))
        cmd3.Fill(myDataSet1, "AgencyMaster")
        myDataTable1 = myDataSet1.Tables("AgencyMaster")
        rowcount1 = myDataTable1.Rows.Count
        Dim agencyname, agencyreligion1, agencyaddress, AgencyMobileNumber, AgencyEmailId As String
        ' These defaults are printed whenever the lookup returns no row, so the header is never
        ' blank.
        agencyname = "Sample Agency"
        agencyreligion1 = "S.I.A."
        agencyaddress = "Sample City-000000"
        AgencyMobileNumber = "0000000000"
        AgencyEmailId = "sales@agency.example"
        If rowcount1 > 0 Then
            agencyname = myDataTable1.Rows(0)(0).ToString
            agencyreligion1 = myDataTable1.Rows(0)(1).ToString
            agencyaddress = myDataTable1.Rows(0)(2).ToString
            AgencyMobileNumber = myDataTable1.Rows(0)(3).ToString
            AgencyEmailId = myDataTable1.Rows(0)(4).ToString
        End If

        ' Ceiling division gives the page count. With 100 grid rows: 100 \ 45 = 2, remainder 10,
        ' so 3 pages. An empty grid gives 0 pages, and the loop below adds nothing.
        record = 45
        pagee = DataGridView2.Rows.Count \ record
        remaina = DataGridView2.Rows.Count Mod record
        If remaina > 0 Then
            pagee = pagee + 1
        Else
            pagee = pagee
        End If
        APos = 0
        ' Page 1 covers rows 0 to 44. Every later page starts 45 rows further on.
        EPos = record - 1
        ERecord = DataGridView2.Rows.Count()

        Dim DRecord As Integer
        For DRecord = 1 To pagee
            ' On the last page the end index is clamped to the final grid row. For 100 rows, page
            ' 3 covers rows 90 to 99 instead of 90 to 134. When the count is an exact multiple of
            ' 45, the clamp changes nothing.
            If DRecord = pagee Then
                EPos = DataGridView2.Rows.Count - 1
            End If
            Dim page As PdfPage = document.AddPage()
            page.Size = PageSize.A4
            Dim z As Integer
            Dim rowIndex As Integer
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page)

            ' The fonts are created again for each page, and each one serves one role: font7 for
            ' table cells, font8 for column headings and notes, and font5/font4 for bold labels
            ' and regular values in the header.
            Dim font7 As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim font8 As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim font6 As XFont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim font5 As XFont = New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim font4 As XFont = New XFont("Verdana", 9, XFontStyleEx.Regular)

            ' z is the vertical position of the first data row. Every header element below is
            ' placed relative to it, so changing z moves the whole table block.
            z = 220

            gfx.DrawString("Benefits during the Retirement Period", font6, XBrushes.Black, New XRect(200, z - 55, 0, 0), XStringFormats.TopLeft)
            Dim penBlue As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            penBlue.Width = 35
            Dim penBlack As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            penBlack.Width = 1
            Dim penGray1 As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            penGray1.Width = 55
            Dim penGray2 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            penGray2.Width = 60

            ' The thick pens draw filled bands centred on their line. The width-60 band at y 70
            ' spans 40 to 100 behind the agency block and logo. The width-55 band at y 135 spans
            ' about 107 to 162 behind the proposer details. The width-35 band at y 200 spans about
            ' 182 to 217 behind the column headings.
            gfx.DrawLine(penGray2, New XPoint(580, z - 150), New XPoint(15, z - 150))
            gfx.DrawLine(penGray1, New XPoint(580, z - 85), New XPoint(15, z - 85))
            gfx.DrawLine(penBlue, New XPoint(580, z - 20), New XPoint(15, z - 20))

            ' These rules at y 182 and 218 frame the column-heading band.
            gfx.DrawLine(penBlack, New XPoint(580, z - 38), New XPoint(15, z - 38))
            gfx.DrawLine(penBlack, New XPoint(580, z - 2), New XPoint(15, z - 2))

            ' These short underlines group headings. The first, under "Risk Cover", spans the
            ' Normal and Accident columns. The second, under "Returns From LIC", spans x 378 to
            ' 522.
            gfx.DrawLine(penBlack, New XPoint(190, z - 15), New XPoint(100, z - 15))
            gfx.DrawLine(penBlack, New XPoint(522, z - 26), New XPoint(378, z - 26))
            gfx.DrawLine(penBlack, New XPoint(580, z - 113), New XPoint(15, z - 113))
            gfx.DrawLine(penBlack, New XPoint(580, z - 58), New XPoint(15, z - 58))

            gfx.DrawString(agencyname, font5, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(agencyreligion1, font5, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(agencyaddress, font4, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyMobileNumber, font4, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyEmailId, font4, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)

            ' Header values come from fixed sss indexes. 11 holds the name, 3 the age, 15 the
            ' yearly premium and 16 the tax rebate. These indexes must match whatever fills sss
            ' before this method runs.
            gfx.DrawString("Proposer’s Name", font5, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft) '---Proposer’s Name
            gfx.DrawString(sss(11), font4, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft) '---Provided Proposer’s Name

            gfx.DrawString("Proposer’s Age", font5, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft) '---Proposer’s Age
            gfx.DrawString(sss(3), font4, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft) '---Provided Proposer’s Age

            gfx.DrawString("Yearly Premium", font5, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font4, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Sec.80 CCE Tax Rebate", font5, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font4, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)

            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)
            ' The x positions of the heading strings must stay in line with the cell x positions
            ' in the row loop. There is no shared column table.
            gfx.DrawString("Returns From LIC", font8, XBrushes.Black, New XRect(410, z - 35, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Risk Cover", font8, XBrushes.Black, New XRect(125, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly", font8, XBrushes.Black, New XRect(200, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax", font8, XBrushes.Black, New XRect(241, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Net", font8, XBrushes.Black, New XRect(283, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Desired", font8, XBrushes.Black, New XRect(337 - 10, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Amount", font8, XBrushes.Black, New XRect(378, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Used for", font8, XBrushes.Black, New XRect(428, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Net", font8, XBrushes.Black, New XRect(485 - 3, z - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Loan", font8, XBrushes.Black, New XRect(531, z - 25, 0, 0), XStringFormats.TopLeft)


            gfx.DrawString("Year", font8, XBrushes.Black, New XRect(42, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Age", font8, XBrushes.Black, New XRect(67, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Normal", font8, XBrushes.Black, New XRect(101, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Accident", font8, XBrushes.Black, New XRect(158, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black, New XRect(200, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Saved", font8, XBrushes.Black, New XRect(241, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font8, XBrushes.Black, New XRect(283, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Income", font8, XBrushes.Black, New XRect(337 - 10, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Received", font8, XBrushes.Black, New XRect(378, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Prem. Pymt.", font8, XBrushes.Black, New XRect(428, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Receivable", font8, XBrushes.Black, New XRect(482, z - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Available", font8, XBrushes.Black, New XRect(531, z - 15, 0, 0), XStringFormats.TopLeft)

            ' The grid cells are not printed in column order: Year comes from cell 2, Age from
            ' cell 1, and cell 7 is printed twice (Net Premium and Used for Prem. Pymt.). Each row
            ' moves down 12 points, so a full page of 45 rows ends with z at 220 + 540 = 760.
            For rowIndex = APos To EPos
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(2).Value, font7, XBrushes.Black, New XRect(42, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(1).Value, font7, XBrushes.Black, New XRect(67, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(3).Value, font7, XBrushes.Black, New XRect(101, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(4).Value, font7, XBrushes.Black, New XRect(158, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(5).Value, font7, XBrushes.Black, New XRect(200, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(6).Value, font7, XBrushes.Black, New XRect(240, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(7).Value, font7, XBrushes.Black, New XRect(283, z, 0, 0), XStringFormats.TopLeft)

                ' The age cell is compared numerically with sss(8). From the first row where it
                ' reaches that value, sss(14) is overwritten with "0". Every later row, on this
                ' and later pages, therefore prints 0 as Desired Income, and sss(14) is still "0"
                ' after the method returns.
                If Val(DataGridView2.Rows(rowIndex).Cells(1).Value) >= Val(sss(8)) Then
                    sss(14) = "0"
                End If
                gfx.DrawString(sss(14), font7, XBrushes.Black, New XRect(337 - 10, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(9).Value, font7, XBrushes.Black, New XRect(378, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(7).Value, font7, XBrushes.Black, New XRect(435, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(10).Value, font7, XBrushes.Black, New XRect(482, z, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView2.Rows(rowIndex).Cells(8).Value, font7, XBrushes.Black, New XRect(531, z, 0, 0), XStringFormats.TopLeft)
                z = z + 12
            Next
            ' On a multi-page table the notes appear only on the last page. A single-page table gets them
            ' on page 1. Notes end near z + 70 = 830, just inside the 842-point A4 height.
            If pagee > 1 Then
                If DRecord = pagee Then

                    ' After the loop, z is 12 below the last row's top. These two rules therefore
                    ' run along the top and bottom of the final printed row.
                    gfx.DrawLine(penBlack, New XPoint(580, z - 12), New XPoint(15, z - 12))
                    gfx.DrawLine(penBlack, New XPoint(580, z - 2), New XPoint(15, z - 2))

                    gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font8, XBrushes.Black, New XRect(35, z + 10, 0, 0), XStringFormats.TopLeft)

                    gfx.DrawString("independent life for yourself and your spouse on retirement.", font8, XBrushes.Black, New XRect(42, z + 20, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font8, XBrushes.Black, New XRect(35, z + 30, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font8, XBrushes.Black, New XRect(35, z + 40, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("ended 31-Mar-2012 . Actual results may deviate depending on the future bonuses declared by LIC.", font8, XBrushes.Black, New XRect(42, z + 50, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font8, XBrushes.Black, New XRect(35, z + 60, 0, 0), XStringFormats.TopLeft)
                End If
            Else
                ' With a single page, DRecord = 1 is also the last page, so both branches draw the
                ' notes under the final row.
                If DRecord = 1 Then
                    gfx.DrawLine(penBlack, New XPoint(580, z - 12), New XPoint(15, z - 12))
                    gfx.DrawLine(penBlack, New XPoint(580, z - 2), New XPoint(15, z - 2))

                    gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font8, XBrushes.Black, New XRect(35, z + 10, 0, 0), XStringFormats.TopLeft)

                    gfx.DrawString("independent life for yourself and your spouse on retirement.", font8, XBrushes.Black, New XRect(42, z + 20, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font8, XBrushes.Black, New XRect(35, z + 30, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font8, XBrushes.Black, New XRect(35, z + 40, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("ended 31-Mar-2012 . Actual results may deviate depending on the future bonuses declared by LIC.", font8, XBrushes.Black, New XRect(42, z + 50, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font8, XBrushes.Black, New XRect(35, z + 60, 0, 0), XStringFormats.TopLeft)
                End If
            End If
            ' The row window advances by one page. The end index can run past the grid here, but
            ' the clamp above corrects it before the last page is drawn.
            APos = APos + record
            EPos = EPos + record
            ERecord = ERecord - record
        Next

    End Sub
End Class
