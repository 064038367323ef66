' Builds the "Agent Copy" pages of a pension presentation PDF, repeating one agency header and
' proposer summary on every page above a table of plan rows read from grid D1. The agency details
' come from one AgencyMaster lookup keyed by sss(17), with sample text used when no row matches.
' Proposer fields come from the shared sss array. The rows are split into pages of at most 55.
' Each page is drawn at fixed point coordinates through PDFsharp's XGraphics.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.Drawing.Drawing2D
Imports System.Linq
Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

#Region "CreatePDF"

    ''' <summary>
    ''' Appends pages to the document passed in and does not save it, so the caller keeps ownership
    ''' of the document. D1 and sss must already be filled, because they are read directly without
    ''' checks.
    ''' </summary>
    Private Sub NewPages5(ByVal document As PdfDocument)
        Dim cn As New OleDbConnection(Module8.u.strConnAgent)
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' The ? placeholder is positional in OleDb, so the single AddWithValue below binds to
        ' AgencyCode. The Address column joins four fields with commas inside the query, so it
        ' reaches the page as one string.
        Dim da As OleDbDataAdapter = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cn)
        da.SelectCommand.Parameters.AddWithValue("?", sss(17))
        ' Fill opens and closes the closed connection itself, so no explicit Open or Close is
        ' needed here.
        da.Fill(ds, "AgencyMaster")
        dt = ds.Tables("AgencyMaster")
        Dim RecUFDetailCount As Integer = dt.Rows.Count

        ' These defaults are printed whenever the lookup returns no row. When it does return rows,
        ' only the first row is used.
        Dim AgencyName As String = "Sample Agency"
        Dim Religion As String = "S.I.A."
        Dim Address1 As String = "Sample City-000000"
        Dim MNumber As String = "0000000000"
        Dim EmaileID As String = "sales@sampleagency.example"

        If RecUFDetailCount > 0 Then
            AgencyName = dt.Rows(0).Item(0).ToString
            Religion = dt.Rows(0).Item(1).ToString
            Address1 = dt.Rows(0).Item(2).ToString
            MNumber = dt.Rows(0).Item(3).ToString
            EmaileID = dt.Rows(0).Item(4).ToString
        End If

        Dim a As Integer
        Dim MAX As Integer = 55
        ' DivRem returns the number of full 55-row pages and puts the leftover rows in a, so a
        ' partial page adds one more. For example, 120 rows gives 2 remainder 10, so three pages.
        ' 110 rows gives 2 remainder 0, so two pages. With 0 rows counter is 0 and no page is
        ' added.
        Dim counter As Integer = Math.DivRem(D1.Rows.Count, MAX, a)
        If a > 0 Then
            counter = counter + 1
        Else
            counter = counter
        End If
        ' j and k are the first and last D1 row indexes, inclusive, for the current page, and they
        ' advance by MAX after each page.
        Dim j As Integer = 0
        Dim k As Integer = MAX - 1
        Dim c As Integer = D1.Rows.Count
        For i = 1 To counter
            ' Only the final page is cut short to the real last row. With 120 rows the pages cover
            ' rows 0–54, 55–109 and 110–119.
            If i = counter Then
                k = D1.Rows.Count - 1
            End If
            ' Every loop pass creates a fresh A4 page and its own XGraphics, and the fonts below
            ' are rebuilt for each page.
            Dim page As PdfPage = document.AddPage()
            page.Size = PageSize.A4
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
            Dim font10 As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim font10bold As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim font12bold As XFont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim fontAgent As XFont = New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim font9 As XFont = New XFont("Verdana", 9, XFontStyleEx.Regular)

            Dim n As Integer
            ' n starts at 220, the y position of the first data row. The header bands, rules and
            ' column headings are all placed relative to it, so changing n moves the whole table
            ' block.
            n = 55 * 4

            gfx.DrawString("Agent Copy", font12bold, XBrushes.Black, New XRect(220 + 50, n - 55, 0, 0), XStringFormats.TopLeft)
            Dim light_blue As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            light_blue.Width = 35
            Dim black As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            black.Width = 1
            Dim light_white As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            light_white.Width = 55
            Dim greeen As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            greeen.Width = 60
            ' Thick pens act as filled bands. The 60-wide green line centred at y 70 spans about
            ' 40 to 100 behind the agency block. The 55-wide band at y 135 sits behind the
            ' proposer lines at 115 and 135. The 35-wide band at y 200 sits behind the two heading
            ' rows.
            gfx.DrawLine(greeen, New XPoint(580, n - 150), New XPoint(15, n - 150)) '1
            gfx.DrawLine(light_white, New XPoint(580, n - 85), New XPoint(15, n - 85)) '2
            gfx.DrawLine(light_blue, New XPoint(580, n - 20), New XPoint(15, n - 20)) '3            
            gfx.DrawLine(black, New XPoint(580, n - 38), New XPoint(15, n - 38))
            gfx.DrawLine(black, New XPoint(580, n - 2), New XPoint(15, n - 2))
            gfx.DrawLine(black, New XPoint(580, n - 113), New XPoint(15, n - 113))
            gfx.DrawLine(black, New XPoint(580, n - 58), New XPoint(15, n - 58))

            ' Agency lines are stacked 10 points apart, starting at y 44, to the right of the
            ' 50×50 logo drawn at x 20.
            gfx.DrawString(AgencyName, fontAgent, XBrushes.Black, New XRect(80 + 10, 44, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Religion, fontAgent, XBrushes.Black, New XRect(80 + 10, 54, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Address1, font9, XBrushes.Black, New XRect(80 + 10, 64, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(MNumber, font9, XBrushes.Black, New XRect(80 + 10, 74, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(EmaileID, font9, XBrushes.Black, New XRect(80 + 10, 84, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Proposer’s Name", fontAgent, XBrushes.Black, New XRect(80 + 10, 115, 0, 0), XStringFormats.TopLeft)
            ' The sss indexes pair as drawn: 11 name, 3 age, 15 yearly premium, 16 tax rebate.
            gfx.DrawString(sss(11), font9, XBrushes.Black, New XRect(80 + 120, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Proposer’s Age", fontAgent, XBrushes.Black, New XRect(80 + 280, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(3), font9, XBrushes.Black, New XRect(80 + 420, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly Premium", fontAgent, XBrushes.Black, New XRect(80 + 10, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(15), font9, XBrushes.Black, New XRect(80 + 120, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", fontAgent, XBrushes.Black, New XRect(80 + 280, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(16), font9, XBrushes.Black, New XRect(80 + 420, 135, 0, 0), XStringFormats.TopLeft)
            ' ImageFind is called once per page, so the logo appears on every page.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            ' The column headings take two lines, at n−25 and n−15. The top line of each heading
            ' is drawn here and its second word below. The first column has an empty top line, so
            ' "Sr.No." stands alone.
            gfx.DrawString("", font10bold, XBrushes.Black, New XRect(18 + 20, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Plan", font10bold, XBrushes.Black, New XRect(45 + 25, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sum", font10bold, XBrushes.Black, New XRect(80 + 40, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Bonus", font10bold, XBrushes.Black, New XRect(80 + 90, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("F.A.", font10bold, XBrushes.Black, New XRect(80 + 140, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly", font10bold, XBrushes.Black, New XRect(80 + 190, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Hf-Yearly", font10bold, XBrushes.Black, New XRect(80 + 240, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Quarterly", font10bold, XBrushes.Black, New XRect(80 + 290, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("ECS", font10bold, XBrushes.Black, New XRect(80 + 340, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Monthly", font10bold, XBrushes.Black, New XRect(80 + 390, n - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Single", font10bold, XBrushes.Black, New XRect(80 + 440, n - 25, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Sr.No.", font10bold, XBrushes.Black, New XRect(18 + 20, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("/Term/PPT", font10bold, XBrushes.Black, New XRect(45 + 25, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Assured", font10bold, XBrushes.Black, New XRect(80 + 40, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rate", font10bold, XBrushes.Black, New XRect(80 + 90, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Bonus", font10bold, XBrushes.Black, New XRect(80 + 140, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 190, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 240, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 290, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 340, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 390, n - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", font10bold, XBrushes.Black, New XRect(80 + 440, n - 15, 0, 0), XStringFormats.TopLeft)

            ' Rows are drawn 12 points apart from y 220. A full page of 55 rows reaches y 868 for
            ' its last row.
            For k2 As Integer = j To k
                ' The row at index k, which is the last row drawn on each page, gets the label
                ' "Total" instead of its serial number. The serial is the D1 index plus one, so
                ' numbering continues across pages.
                If k2 = k Then
                    gfx.DrawString("Total", font10, XBrushes.Black, New XRect(18 + 22 + 2, n, 0, 0), XStringFormats.TopLeft)
                Else
                    gfx.DrawString(CStr(k2 + 1), font10, XBrushes.Black, New XRect(18 + 22 + 2, n, 0, 0), XStringFormats.TopLeft)
                End If
                ' D1 cells are read by fixed index in heading order: 16 plan/term/PPT, 4 sum
                ' assured, 17 bonus rate, 18 F.A. bonus, then 8–12 for the yearly, half-yearly,
                ' quarterly, ECS and monthly premiums.
                gfx.DrawString(CStr(D1.Rows(k2).Cells(16).Value), font10, XBrushes.Black, New XRect(45 + 25, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(4).Value), font10, XBrushes.Black, New XRect(80 + 40, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(17).Value), font10, XBrushes.Black, New XRect(80 + 90, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(18).Value), font10, XBrushes.Black, New XRect(80 + 140, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(8).Value), font10, XBrushes.Black, New XRect(80 + 190, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(9).Value), font10, XBrushes.Black, New XRect(80 + 240, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(10).Value), font10, XBrushes.Black, New XRect(80 + 290, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(11).Value), font10, XBrushes.Black, New XRect(80 + 340, n, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CStr(D1.Rows(k2).Cells(12).Value), font10, XBrushes.Black, New XRect(80 + 390, n, 0, 0), XStringFormats.TopLeft)
                ' The Single Premium column is a fixed "0" and is not read from D1.
                gfx.DrawString("0", font10, XBrushes.Black, New XRect(80 + 440, n, 0, 0), XStringFormats.TopLeft)
                n = n + 12
            Next
            ' After the loop n sits one step past the last row, so n−12 is a rule through the last
            ' row and n−2 closes the table beneath it.
            gfx.DrawLine(black, New XPoint(580, n - 12), New XPoint(15, n - 12))
            gfx.DrawLine(black, New XPoint(580, n - 2), New XPoint(15, n - 2))
            ' Shifting both bounds by MAX moves the window to the next block of rows. The final
            ' page then overrides k as shown above.
            j = j + MAX
            k = k + MAX
            c = c - MAX
        Next
    End Sub

#End Region
End Class
