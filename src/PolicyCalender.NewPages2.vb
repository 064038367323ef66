' Renders an agency's premium calendar onto a new A4 page of a PdfSharp document supplied by the
' caller. NewPages2 looks up one agency by the code in ComboAgencyCode. It then paints a
' background image, the agency's details, seven values from row DR1 of TotalFamily, and a
' month-by-month premium table read from Tpremi. It relies on form state set up elsewhere:
' strConnAgent, ComboAgencyCode, TotalFamily with DR1, Tpremi and ImageFind must all be ready
' before the call. It adds pages but never saves or closes the document, which stays with the
' caller.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.Management

Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames

Partial Public Class PolicyCalender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the calendar page to document. Every item is placed at an absolute point position on
    ''' an A4 page (595 by 842 points). Text uses zero-size XRects with TopLeft format, so each
    ''' rectangle only fixes the top-left corner of the string.
    ''' </summary>
    Private Sub NewPages2(ByVal document As PdfDocument)

        Dim oleadapter5 As OleDbDataAdapter
        Dim dataset5 As DataSet
        Dim datatable5 As DataTable
        dim i as integer
        Dim PageCount As Integer
        Dim oleconn6 As OleDbConnection = New OleDbConnection(strConnAgent)
        dataset5 = New DataSet
        datatable5 = New DataTable
        ' The address column is built in the query by joining four columns with commas through the
        ' & operator. OleDb binds parameters by position, so the single ? takes the value added
        ' next, whatever name it is given.
        oleadapter5 = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", oleconn6)
        oleadapter5.SelectCommand.Parameters.AddWithValue("@AgencyCode", ComboAgencyCode.Text)
        ' Fill opens oleconn6 itself when it starts closed and closes it again afterwards, so no
        ' explicit Open is needed.
        oleadapter5.Fill(dataset5, "AgencyMaster")
        ' Replaces the empty DataTable created above with the table that Fill produced under the
        ' name AgencyMaster.
        datatable5 = dataset5.Tables("AgencyMaster")


        Dim g1, g2, g3, g4, g5, g6, g7, g8, p As Integer
        dim j as integer

        j = 55
        PageCount = 1

        ' i is not assigned before this test, so it holds its default of zero. PageCount therefore
        ' stays 1, and the loop below adds exactly one page per call.
        If i > 0 Then
            PageCount = PageCount +1
        Else
            PageCount = PageCount
        End If

        g1 = 0
        g2 = j - 1
        g3 = datatable5.Rows.Count

        For p = 1 To PageCount

            ' On the final pass g2 becomes the last row index; for example, it is 0 when the query
            ' returns a single agency row.
            If p = PageCount Then
                g2 = datatable5.Rows.Count - 1
            End If

            ' Each pass appends a page at the end of document and draws on it through its own
            ' XGraphics.
            Dim page = document.AddPage()
            page.Size = PdfSharp.PageSize.A4

            Dim gfx1 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)

            Dim font2, fontdata, fontdatabold As PdfSharp.Drawing.XFont
            Dim fontheadbold As PdfSharp.Drawing.XFont
            Dim fonthead As PdfSharp.Drawing.XFont
            ' Fonts are sized by role: 6.5 points for the monthly table, 10 points for headings,
            ' and 8 points for the agency block.
            fontdata = New PdfSharp.Drawing.XFont("Verdana", 6.5, XFontStyleEx.Regular)
            fontdatabold = New PdfSharp.Drawing.XFont("Verdana", 6.5, XFontStyleEx.Bold)
            fonthead = New PdfSharp.Drawing.XFont("Verdana", 10, XFontStyleEx.Regular)
            fontheadbold = New PdfSharp.Drawing.XFont("Verdana", 10, XFontStyleEx.Bold)
            font2 = New PdfSharp.Drawing.XFont("Verdana", 8, XFontStyleEx.Bold)
            Dim fontaddr As PdfSharp.Drawing.XFont
            fontaddr = New PdfSharp.Drawing.XFont("Verdana", 8, XFontStyleEx.Regular)

            Dim sno As Integer
            sno = 220
            ' A stroke from ph, white and 400 points wide, acts as a filled band rather than a
            ' line. pv is a 1-point black rule, and ph1 is a 20-point tinted bar.
            Dim ph As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(255, 255, 255))
            ph.Width = 400
            Dim pv As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(0, 0, 0))
            pv.Width = 1
            Dim ph1 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(218, 230, 233))
            ph1.Width = 20
            Dim ph2 As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(177, 226, 225))
            ph2.Width = 60
            ' The background image is drawn first so everything after it is painted on top. It
            ' spans x 10 to 581 and y 50 to 768.
            gfx1.DrawImage(ImageFind("PS"), 10, 50, 571, 718)
            ' Item indexes follow the SELECT column order: 0 is the name, 1 religion, 2 the joined
            ' address, 3 mobile and 4 email, stacked 10 points apart from y=95. Reordering the
            ' query's columns reorders these lines. Row 0 must exist, so an agency code with no
            ' match raises an exception here.
            gfx1.DrawString(datatable5.Rows(0).Item(0).ToString(), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(140, 95, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(datatable5.Rows(0).Item(1).ToString(), font2, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(140, 105, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(datatable5.Rows(0).Item(2).ToString(), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(140, 115, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(datatable5.Rows(0).Item(3).ToString(), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(140, 125, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(datatable5.Rows(0).Item(4).ToString(), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(140, 135, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' The heading is drawn twice: a white copy one point up and left, then black on top,
            ' giving it a light edge.
            gfx1.DrawString("Premium Calendar", fontheadbold, PdfSharp.Drawing.XBrushes.White, New PdfSharp.Drawing.XRect(209, 159, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Premium Calendar", fontheadbold, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(210, 160, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Stroking y=563 with the 400-wide white pen covers y 363 to 763 between x 15 and 577.
            ' This blanks that part of the background before the monthly table is drawn inside it.
            ' Moving this after the table would erase the table.
            gfx1.DrawLine(ph, New PdfSharp.Drawing.XPoint(577, 563), New PdfSharp.Drawing.XPoint(15, 563))

            ' Cells 1 through 7 of row DR1 of TotalFamily run down a column at x=250. The steps
            ' are 16 points, except for a 21-point gap between the fourth and fifth values (265 to
            ' 286).
            gfx1.DrawString(CType(TotalFamily(1, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 217, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(2, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 233, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(3, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 249, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(4, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 265, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(5, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 286, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(6, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 302, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(TotalFamily(7, DR1).Value, String), fontaddr, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(250, 318, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)


            ' This tinted stroke at y=385 spans y 375 to 395, forming the bar behind the heading
            ' drawn at 379 and 380. It must come after the white band, which covers the same area.
            gfx1.DrawLine(ph1, New PdfSharp.Drawing.XPoint(577, 385), New PdfSharp.Drawing.XPoint(15, 385))
            gfx1.DrawString("Months wise Total Premium Calendar", fontheadbold, PdfSharp.Drawing.XBrushes.White, New PdfSharp.Drawing.XRect(189, 379, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("Months wise Total Premium Calendar", fontheadbold, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(190, 380, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Month labels sit at x=150, one every 20 points from y=400 (January) to y=620
            ' (December). The colons at x=270 and the values at x=310 reuse the same y values, so
            ' the three columns line up row by row.
            gfx1.DrawString("January", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 400, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("February", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 420, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("March", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 440, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("April", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 460, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("May", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 480, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("June", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 500, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("July", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 520, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("August", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 540, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("September", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 560, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("October", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 580, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("November", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 600, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString("December", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 620, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 400, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 420, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 440, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 460, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 480, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 500, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 520, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 540, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 560, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 580, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 600, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 620, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Tpremi is read by month index, 0 for January through 11 for December, with index 12
            ' used for the yearly total below. It must therefore hold at least 13 entries.
            gfx1.DrawString(CType(Tpremi(0), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 400, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(1), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 420, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(2), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 440, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(3), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 460, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(4), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 480, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(5), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 500, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(6), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 520, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(7), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 540, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(8), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 560, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(9), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 580, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(10), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 600, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(11), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 620, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            ' Two black rules at y=640 and y=653 bracket the total row, whose 6.5-point text
            ' starts at y=640. They span x 140 to 400 so they cover the label, colon and value
            ' columns.
            gfx1.DrawLine(pv, New PdfSharp.Drawing.XPoint(400, 640), New PdfSharp.Drawing.XPoint(140, 640))
            gfx1.DrawLine(pv, New PdfSharp.Drawing.XPoint(400, 653), New PdfSharp.Drawing.XPoint(140, 653))
            gfx1.DrawString("Total Yearly Premium", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(150, 640, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(":", fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(270, 640, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx1.DrawString(CType(Tpremi(12), String), fontdata, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(310, 640, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
        Next
    End Sub


End Class
