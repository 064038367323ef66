' Builds a plan presentation from two grids copied out of the Jeevan_Aarogya form: a year-by-year
' benefits projection (D1) and a per-member plan summary (DV_Add). On load it shows both as an
' HTML page in WebBrowser1, and on Compose it writes them to a multi-page PDF with PdfSharp.
' CreateMainImage must run before either output. It calls Advantages to fill the shared Lines
' array and Coverimag to rebuild PicCover.Image, then draws the 735x917 cover. It saves that cover
' as ImageName.jpg, which the HTML uses as a background, and keeps it in PictureBox2, which
' ShowPlanSave places on the first PDF page.
Imports Perfect_Agent_Plus.PerFectNew
Imports System.Data.OleDb
Imports System.Data
Imports System.IO
Imports System.Net.Mail
Imports System.IO.Stream
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO.StringReader
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Public Class ArogyaPresentation

    ''' <summary>
    ''' Holds the cover page's text lines, indexes 0 to 50. Advantages fills 0 to 14 and
    ''' CreateMainImage draws exactly those 15 entries; the rest stay Nothing.
    ''' </summary>
    Dim Lines(50) As String
    ''' <summary>
    ''' Copies both grids from Jeevan_Aarogya, loads the agency list, then renders the HTML report.
    ''' The order matters because ShowReport and CreateMainImage read the copied rows.
    ''' </summary>
    Private Sub ArogyaPresentation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing first means reloading the form replaces rows instead of appending duplicates.
        D1.Rows.Clear()
        DV_Add.Rows.Clear()

        ' Copies cells 0 to 11 positionally, so the source and this grid must both have at least
        ' 12 columns in the same order.
        For Each crow As DataGridViewRow In Jeevan_Aarogya.D1.Rows
            Me.D1.Rows.Add(crow.Cells(0).Value, crow.Cells(1).Value, crow.Cells(2).Value, crow.Cells(3).Value, crow.Cells(4).Value,
                           crow.Cells(5).Value, crow.Cells(6).Value, crow.Cells(7).Value, crow.Cells(8).Value, crow.Cells(9).Value, crow.Cells(10).Value, crow.Cells(11).Value)

        Next


        ' Same positional copy with 14 cells (0 to 13). Later code reads DV_Add cells 1 to 13 by
        ' index.
        For Each crow As DataGridViewRow In Jeevan_Aarogya.DV_Add.Rows
            Me.DV_Add.Rows.Add(crow.Cells(0).Value, crow.Cells(1).Value, crow.Cells(2).Value, crow.Cells(3).Value, crow.Cells(4).Value,
                           crow.Cells(5).Value, crow.Cells(6).Value, crow.Cells(7).Value, crow.Cells(8).Value, crow.Cells(9).Value, crow.Cells(10).Value, crow.Cells(11).Value, crow.Cells(12).Value, crow.Cells(13).Value)

        Next

        ' FillAgeents is called only when CountAgency reports a non-zero count. CreateMainImage
        ' later uses the combo's text as the agency code for its lookup.
        If CountAgency() = 0 Then
        Else
            FillAgeents(GDComboAgencyCode)
        End If

        ' Runs after both grids are filled, because ShowReport reads rows from D1 and DV_Add.
        Call ShowReport()


    End Sub

    ''' <summary>
    ''' Assembles one HTML string of three parts: the cover background table, the projection table
    ''' from D1, and the plan summary from DV_Add with a totals row taken from DV_Add's last row. It
    ''' then hands the string to the WebBrowser.
    ''' </summary>
    Private Sub ShowReport()
        Dim s1, Lines1, aaa As String, MaxCol As Integer
        Dim Title As String
        ' Regenerates ImageName.jpg in the startup folder first, because the opening table below
        ' uses that file as its BACKGROUND and would otherwise show a stale or missing image.
        CreateMainImage()
        ' The 735x917 table matches the bitmap size drawn in CreateMainImage, so the cover fills
        ' it exactly. The long run of non-breaking spaces pushes the heading text to the right.
        Dim str As String = "<!doctype html><html><head><title>My First Web Page</title></head><!-- Codes by HTML.am --><!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags --><style type='text/css'> .myTable{background-color:#eee;border-collapse:collapse; } .myTable th { background-color:#62A5A4;color:white; } .myTable td, .myTable th { padding:5px;border:1px solid #000; }</style><!-- End Styles --><body bgcolor='#E6E6FA'><TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" + Application.StartupPath + "\ImageName.jpg'><TR><TD></TD></TR></TABLE ><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Medical Benefits Chart</h3><table WIDTH='735' class='myTable' background='" + Application.StartupPath + "\Images\back.gif' >"
        str = str + "<tr><th>Year</th><th>Age</th><th>Premium</th><th>Rick Cover</th><th>Acc. Rick Cover</th><th>HCB Days</th><th>HCB (Non ICU)</th><th>HCB (ICU)</th><th>Max HCB p.a.</th><th>Max MSB p.a.</th><th>Max DCPB p.a.</th><th>Max OSB p.a.</th></tr>"

        ' One HTML row per D1 row, with cells 0 to 11 in grid order. This matches the twelve
        ' header columns above.
        For i1 As Integer = 0 To D1.Rows.Count - 1
            Lines1 = Lines1 & "<TR><TD>" & D1.Rows(i1).Cells(0).Value & "</TD><TD>" & D1.Rows(i1).Cells(1).Value & "</TD><TD>" & D1.Rows(i1).Cells(2).Value & "</TD><TD>" & D1.Rows(i1).Cells(3).Value & "</TD><TD>" & D1.Rows(i1).Cells(4).Value & "</TD><TD>" & D1.Rows(i1).Cells(5).Value & "</TD><TD>" & D1.Rows(i1).Cells(6).Value & "</TD><TD>" & D1.Rows(i1).Cells(7).Value & "</TD><TD>" & D1.Rows(i1).Cells(8).Value & "</TD><TD>" & D1.Rows(i1).Cells(9).Value & "</TD><TD>" & D1.Rows(i1).Cells(10).Value & "</TD><TD>" & D1.Rows(i1).Cells(11).Value & "</TD></TR>"
        Next
        ' Closes the projection table and opens the summary table with the same styling.
        Lines1 = Lines1 & "</table><BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Plan Summary </h3><table WIDTH='735' class='myTable' background='" + Application.StartupPath + "\Images\back.gif' >"

        Lines1 = Lines1 & "<tr><th>Family Member</th><th>Sex</th><th>Age</th><th>H.C.B.</th><th>M.S.B.</th><th>Risk Cover</th><th>Acc. Risk Cover</th><th>Yly Premium</th><th>Hly Premium</th></tr>"
        ' Stops at Count - 2, so the last DV_Add row is left out of the member rows and used only
        ' for the Total line below. With a single row this loop runs zero times and that row
        ' appears only as the total.
        For i2 As Integer = 0 To DV_Add.Rows.Count - 2
            ' Picks cells 1, 2, 5, 6, 7, 10, 11, 12 and 13 for the nine headings; cells 0, 3, 4, 8
            ' and 9 are not shown. ShowPlanSave prints the same index set on its summary page.
            Lines1 = Lines1 & "<TR><TD>" & DV_Add.Rows(i2).Cells(1).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(2).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(5).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(6).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(7).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(10).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(11).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(12).Value & "</TD><TD>" & DV_Add.Rows(i2).Cells(13).Value & "</TD></TR>"
        Next
        Dim irow As Integer
        ' Index of the last row. DV_Add must have at least one row here, or irow becomes -1 and
        ' Rows(-1) throws.
        irow = DV_Add.Rows.Count - 1

        ' The totals row fills only the last two headings (Yly and Hly Premium), using cells 12
        ' and 13 of the last row.
        Lines1 = Lines1 & "<tr><th>Total</th><th></th><th></th><th></th><th></th><th></th><th></th><th>" & DV_Add.Rows(irow).Cells(12).Value & "</th><th>" & DV_Add.Rows(irow).Cells(13).Value & "</th></tr>"
        Dim F5 As String = "</table><BR><BR><BR></body></html>"
        ' Setting DocumentText replaces the whole page each time, so repeated calls do not stack
        ' content.
        Me.WebBrowser1.DocumentText = str & Lines1 & F5
    End Sub

    ''' <summary>
    ''' Re-runs the full report, which also redraws and resaves the cover image from the current
    ''' grid and combo values.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call ShowReport()
    End Sub

    ''' <summary>
    ''' Compose builds the PDF from the freshly drawn cover.
    ''' </summary>
    Private Sub btnCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompose.Click
        ' Must precede ShowPlanSave, which draws PictureBox2.Image on page one. That image is set
        ' only at the end of CreateMainImage.
        Call CreateMainImage()
        Call ShowPlanSave()
    End Sub

    ''' <summary>
    ''' Looks up the selected agency's details, fills Lines and rebuilds PicCover via Advantages and
    ''' Coverimag, then draws everything onto a 735x917 bitmap. The bitmap is saved to disk and also
    ''' shown in PictureBox2.
    ''' </summary>
    Private Sub CreateMainImage()


        Dim Ds As New DataSet()
        Dim dt As DataTable
        Dim dtable As New DataTable()
        Dim StrB As String

        ' The first DV_Add row's cell 3 is used as the recipient name on the cover. ShowPlanSave
        ' uses the same cell for the PDF's Name field and default file name.
        StrB = DV_Add.Rows(0).Cells(3).Value
        Dim cmd2 As OleDbCommand

        ' The connection string comes from u.strConnAgent. No explicit Open is needed:
        ' DataAdapter.Fill opens a closed connection and closes it again afterwards.
        Dim cn = New OleDbConnection(u.strConnAgent)
        Dim da As OleDbDataAdapter
        dt = New DataTable()
        ' Access-style & joins four address fields with commas into one Address column. The query
        ' yields five columns in the order later read as s1 to s5.
        da = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cn)
        ' OleDb binds "?" placeholders by position, not by name, so "@AgencyCode" is only a label.
        ' The single parameter supplies the one "?" in the query.
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        da.Fill(Ds, "AgencyDetails")
        dt = Ds.Tables("AgencyDetails")
        ' Fills Lines(0) to Lines(14) before any text is drawn below.
        Advantages("904", "English")

        ' Rebuilds PicCover.Image, which the drawing step further down copies as the background.
        ' Calling it later would leave the previous cover in place.
        Coverimag("904")

        ' Zero rows means no agency matched the combo text. In that case the built-in placeholder
        ' strings below are drawn instead.
        Dim records As Integer = dt.Rows.Count()

        Dim s1, s2, s3, s4, s5 As String
        s1 = "Sample Insurance Services"
        s2 = "S.I.A."
        s3 = "Sample City-000000"
        s4 = "9000000000"
        s5 = "sales@company.example"
        ' Only the first matching row is used. Its columns map in SELECT order to name, religion
        ' field, joined address, mobile and email.
        If records > 0 Then
            s1 = dt.Rows(0)(0).ToString()
            s2 = dt.Rows(0)(1).ToString()
            s3 = dt.Rows(0)(2).ToString()
            s4 = dt.Rows(0)(3).ToString()
            s5 = dt.Rows(0)(4).ToString()

        End If

        ' Same 735x917 size as the HTML table and the cover composed in Coverimag.
        Dim b As New Bitmap(735, 917)
        Dim g As Graphics
        g = Graphics.FromImage(b)

        g.Clear(Color.YellowGreen)

        Dim P As Pen
        P = New Pen(Color.Black, 2)
        Dim P1 As Pen
        P1 = New Pen(Color.Yellow, 17)

        '---------insert Images
        Dim jjj As Bitmap
        ' Copies PicCover's top-left 735x917 pixels into an intermediate bitmap of that size. A
        ' smaller cover leaves the rest transparent before it is drawn onto b.
        jjj = New Bitmap(735, 917)
        Dim GImage As Graphics = Graphics.FromImage(jjj)

        ' Using disposes GImage at End Using; the bitmap jjj itself stays alive for the next
        ' DrawImage.
        Using (GImage)
            Dim rec As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim mysection As Rectangle = New Rectangle(0, 0, 735, 917)
            GImage.DrawImage(Me.PicCover.Image, mysection, rec, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(jjj, 0, 0, 735, 917)


        '----------PerepareBY
        g.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(95, 45))
        ' Each title is drawn twice: first in light gray offset 3 px down-right, then in dark red.
        ' This gives a drop-shadow effect, and the later draw lands on top.
        g.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(92, 42))

        ' For plan 904, Advantages sets Lines(1) to an empty string, so this pair draws nothing
        ' visible.
        g.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(105, 65))
        g.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(102, 62))

        ' The recipient line sits at y=440, just below the 218-px-high banner that Coverimag
        ' places at y=155 (bottom edge 373).
        g.DrawString("Exclusively Prepared For :    " + StrB + "", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, New PointF(120, 440))
        '-------------
        g.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.LightGray, New PointF(290, 490))
        ' Same shadow technique for the section heading at a larger 18 pt size.
        g.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.DarkRed, New PointF(287, 487))

        g.DrawString(Lines(3), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 520))
        g.DrawString(Lines(4), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 540))
        g.DrawString(Lines(5), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 560))
        g.DrawString(Lines(6), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 580))
        g.DrawString(Lines(7), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 600))
        g.DrawString(Lines(8), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 620))
        g.DrawString(Lines(9), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 640))
        g.DrawString(Lines(10), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 660))
        g.DrawString(Lines(11), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 680))
        g.DrawString(Lines(12), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 700))
        g.DrawString(Lines(13), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 720))
        g.DrawString(Lines(14), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 740))

        'AGENT

        g.DrawString("PREPARED BY :", New Font("Arial", 11, FontStyle.Bold), Brushes.Black, New PointF(290, 805))
        ' The agency block descends from y=820 to y=885, inside the 917 px height.
        g.DrawString(s1, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 820))
        g.DrawString(s2, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, New PointF(75, 835))
        g.DrawString(s3, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 855))
        g.DrawString(s4, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 870))
        g.DrawString(s5, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 885))

        ' Overwrites ImageName.jpg in the startup folder on every call. This is the file the HTML
        ' in ShowReport references as its background.
        b.Save(Application.StartupPath + "\ImageName.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        ' PictureBox2 keeps this bitmap; ShowPlanSave later reads it as the PDF cover.
        PictureBox2.Image = b

    End Sub

    ''' <summary>
    ''' Fills Lines with the plan title, heading and twelve bullet points for the given plan code
    ''' and language. Only code 904 with "English" writes anything; every other combination leaves
    ''' Lines as it was.
    ''' </summary>
    Private Sub Advantages(ByVal a As String, ByVal b As String)

        ' CInt normalises the code before comparison, so "0904" becomes 904 and then "904" again
        ' when assigned back to the String. A non-numeric code throws InvalidCastException.
        Dim x1 As Integer = CInt(a)
        a = x1
        ' Both conditions must match exactly. The language comparison is case-sensitive under the
        ' default Option Compare Binary.
        If (a = "904") And b = "English" Then
            Me.Lines(0) = "904-Jeevan Arogya"
            Me.Lines(1) = ""
            Me.Lines(2) = "Advantages"
            Me.Lines(3) = "*  Valuable financial protection in case of hospitalisation, surgery etc"

            Me.Lines(4) = "*  Increasing Health cover every year"

            Me.Lines(5) = "*  Lump sum benefit irrespective of actual medical costs"

            Me.Lines(6) = "*  No claim benefit"

            Me.Lines(7) = "*  Flexible benefit limit to choose from"

            Me.Lines(8) = "*  Flexible premium payment options"

            Me.Lines(9) = "*  Hospital cash benefit (HCB)"

            Me.Lines(10) = "*  Major Surgical Benefit (MSB)"

            Me.Lines(11) = "*  Day Care Procedure Benefit"

            Me.Lines(12) = "*  Other Surgical Benefit"

            Me.Lines(13) = "*  Ambulance Benefit"

            Me.Lines(14) = "*  Premium waiver Benefit (PWB)"

        ElseIf (a = "904") And b = "Hindi" Then
        End If

    End Sub

    ''' <summary>
    ''' Composes the cover background: images.PicMain.Image fills 735x917, and PictureBox1.Image is
    ''' overlaid as a 617x218 banner at (70,155). The result becomes PicCover.Image, which
    ''' CreateMainImage reads.
    ''' </summary>
    Private Sub Coverimag(ByVal PlanCode As String)

        Dim b As New Bitmap(735, 917)
        Dim g As Graphics
        g = Graphics.FromImage(b)
        g.Clear(Color.YellowGreen)
        Dim P As Pen
        P = New Pen(Color.Black, 2)
        Dim P1 As Pen
        P1 = New Pen(Color.Yellow, 17)

        '---------insert Images
        Dim jjj As Bitmap
        jjj = New Bitmap(735, 917)
        Dim GImage As Graphics = Graphics.FromImage(jjj)

        Using (GImage)
            Dim rec As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim mysection As Rectangle = New Rectangle(0, 0, 735, 917)
            ' Copies only the top-left 735x917 pixels of the main image, at 1:1 pixel scale.
            GImage.DrawImage(images.PicMain.Image, mysection, rec, GraphicsUnit.Pixel)
        End Using

        g.DrawImage(jjj, 0, 0, 735, 917)
        Dim jj As Bitmap
        jj = New Bitmap(617, 218)
        Dim GImage2 As Graphics = Graphics.FromImage(jj)

        Using (GImage2)
            Dim rec As Rectangle = New Rectangle(0, 0, 617, 218)
            Dim mysection As Rectangle = New Rectangle(0, 0, 617, 218)
            GImage2.DrawImage(PictureBox1.Image, mysection, rec, GraphicsUnit.Pixel)
        End Using
        ' The 617x218 banner is placed at (70,155), so it spans x 70 to 687, centred in the 735 px
        ' width.
        g.DrawImage(jj, 70, 155, 617, 218)
        ' Releases the drawing surface, pens and intermediate bitmaps. Only b survives, as the new
        ' cover.
        g.Dispose()
        P.Dispose()
        P1.Dispose()
        jjj.Dispose()
        jj.Dispose()

        ' The old image is kept so it can be disposed after the swap. The PictureBox therefore
        ' never points at a disposed image, and each rebuild does not hold onto the previous
        ' bitmap's resources.
        Dim oldCover As Image = PicCover.Image
        PicCover.Image = b
        If oldCover IsNot Nothing Then oldCover.Dispose()

    End Sub


    ''' <summary>
    ''' Inserts commas into a digit string using Indian grouping: the last three digits, then pairs
    ''' to the left. For example, "1234567" (length 7) becomes "12,34,567" and "123456789012"
    ''' becomes "1,23,45,67,89,012". Strings of 0 to 3 characters come back unchanged, and anything
    ''' over 12 characters returns "". Mid is 1-based, and signs or decimal points count as
    ''' characters.
    ''' </summary>
    Private Function IC(ByVal a As String)

        Dim aa As String = ""
        If a.Length = 0 Then
            aa = a
        End If
        If a.Length = 1 Then
            aa = a
        End If
        If a.Length = 2 Then
            aa = a
        End If
        If a.Length = 3 Then
            aa = a
        End If
        If a.Length = 4 Then
            aa = Mid(a, 1, 1) + "," + Mid(a, 2, 3)
        End If
        If a.Length = 5 Then
            aa = Mid(a, 1, 2) + "," + Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            aa = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            aa = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            aa = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            aa = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            aa = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            aa = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 2) + "," + Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            aa = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 2) + "," + Mid(a, 10, 3)
        End If
        Return aa
    End Function

    ''' <summary>
    ''' Writes a PDF in page order: the cover bitmap, a header page with up to 30 projection rows,
    ''' up to two continuation pages (38 rows each), and a plan summary page. It then asks where to
    ''' save. Coordinates are PdfSharp points on A4, about 595 wide by 842 high.
    ''' </summary>
    Public Sub ShowPlanSave()

        Dim Title As String
        Dim a1, a2, a3, a4, a5 As String
        Dim aA, Bb, CC As Integer
        Dim xfont6, xfont7, xfont8, xfont9, xfont10, xfont11, xfont12 As XFont
        Dim xfont4, xfont14, xfont15, xfont3, xfont5 As XFont
        Dim L1(21) As Integer
        Dim L2(20) As Integer
        Dim FontCourier6 As New XFont("Arial", 7, XFontStyleEx.Regular)
        Dim FontCourier8 As New XFont("Arial", 8, XFontStyleEx.Regular)
        Dim FontCourier8B As New XFont("Arial", 8, XFontStyleEx.Bold)
        Dim FontCourier9B As New XFont("Arial", 9, XFontStyleEx.Bold)
        xfont6 = New XFont("Arial", 10, XFontStyleEx.Bold)
        xfont7 = New XFont("Arial", 10, XFontStyleEx.Regular)
        xfont9 = New XFont("Arial", 11, XFontStyleEx.Bold)
        xfont10 = New XFont("Arial", 12, XFontStyleEx.Bold)
        xfont11 = New XFont("Arial", 13, XFontStyleEx.Bold)
        xfont12 = New XFont("Arial", 14, XFontStyleEx.Bold)
        xfont14 = New XFont("Arial", 15, XFontStyleEx.Bold)
        xfont8 = New XFont("Arial", 10, XFontStyleEx.Regular)
        Dim invpen As XPen
        ' Both pens start black at default width. invpen is set to 2 for ruled lines; outvpen is
        ' widened to 14 for the summary header band.
        invpen = New XPen(XColor.FromArgb(0, 0, 0))
        Dim outvpen As XPen
        outvpen = New XPen(XColor.FromArgb(0, 0, 0))
        Dim PageNo As String
        Dim PageName As String
        a1 = ""
        a2 = ""
        a3 = ""
        a4 = ""

        Dim path As String

        Dim AcString As String = ""

        Dim pdfdocument As PdfDocument = New PdfDocument

        Dim pdfpage As PdfPage = pdfdocument.AddPage
        pdfpage.Size = PageSize.A4
        Dim XGrph As XGraphics = XGraphics.FromPdfPage(pdfpage)

        ' Scales the 735x917 cover from PictureBox2 into a 578x795 box at (8,20). This leaves
        ' margins on the A4 page.
        XGrph.DrawImage(ToXImage(PictureBox2.Image), 8, 20, 578, 795)
        Dim pdfpage2 As PdfPage = pdfdocument.AddPage
        pdfpage2.Size = PageSize.A4
        Dim XGrph2 As XGraphics = XGraphics.FromPdfPage(pdfpage2)
        ' Top banner for the projection page, taken from the "HI" image key via ImageFind.
        ' ImageFind returns a blank white image when the file is missing, so this draw still
        ' succeeds.
        XGrph2.DrawImage(ImageFind("HI"), 8, 20, 578, 100)

        '----------------------------------------BORDER AND LOGO
        invpen.Width = 2
        ' Two rules at y=147 and y=183 frame the three-line column headings drawn at y=150, 160
        ' and 170.
        XGrph2.DrawLine(invpen, New XPoint(580, 147), New XPoint(15, 147))
        XGrph2.DrawLine(invpen, New XPoint(580, 183), New XPoint(15, 183))

        XGrph2.DrawString("Jeevan Arogya (904)", xfont10, XBrushes.Black, New XRect(180, 25, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Name", xfont6, XBrushes.Black, New XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(DV_Add.Rows(0).Cells(3).Value, xfont7, XBrushes.Black, New XRect(90, 50, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Sum Assured", xfont6, XBrushes.Black, New XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(DV_Add.Rows(0).Cells(7).Value, xfont7, XBrushes.Black, New XRect(90, 70, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Age", xfont6, XBrushes.Black, New XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(DV_Add.Rows(0).Cells(5).Value, xfont7, XBrushes.Black, New XRect(400, 50, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Premium", xfont6, XBrushes.Black, New XRect(350, 70, 0, 0), XStringFormats.TopLeft)
        ' Premium is the last DV_Add row's cell 12, the same cell ShowReport shows as the yearly
        ' total.
        XGrph2.DrawString(DV_Add.Rows(DV_Add.RowCount - 1).Cells(12).Value, xfont7, XBrushes.Black, New XRect(400, 70, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Mode", xfont6, XBrushes.Black, New XRect(350, 90, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Yearly", xfont7, XBrushes.Black, New XRect(400, 90, 0, 0), XStringFormats.TopLeft)
        '*************************************************************placing table heading
        Dim N1() As Integer = {15, 45, 75, 125, 175, 225, 275, 325, 375, 425, 475, 525}

        XGrph2.DrawString("Year", xfont6, XBrushes.Black, New XRect(N1(0), 150, 0, 0), XStringFormats.TopLeft)
        ' a1 is "", so these calls leave the unused heading lines blank.
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(0), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(0), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Age", xfont6, XBrushes.Black, New XRect(N1(1), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(1), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(1), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Premium", xfont6, XBrushes.Black, New XRect(N1(2), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(2), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(2), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Risk", xfont6, XBrushes.Black, New XRect(N1(3), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Covered", xfont6, XBrushes.Black, New XRect(N1(3), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(3), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Risk", xfont6, XBrushes.Black, New XRect(N1(4), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Covered", xfont6, XBrushes.Black, New XRect(N1(4), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Acci.", xfont6, XBrushes.Black, New XRect(N1(4), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("HCB", xfont6, XBrushes.Black, New XRect(N1(5), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Days", xfont6, XBrushes.Black, New XRect(N1(5), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(5), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("HCB ", xfont6, XBrushes.Black, New XRect(N1(6), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("(Non", xfont6, XBrushes.Black, New XRect(N1(6), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("ICU)", xfont6, XBrushes.Black, New XRect(N1(6), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("HCB", xfont6, XBrushes.Black, New XRect(N1(7), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("(ICU)", xfont6, XBrushes.Black, New XRect(N1(7), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString(a1, xfont6, XBrushes.Black, New XRect(N1(7), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Max", xfont6, XBrushes.Black, New XRect(N1(8), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("HCB", xfont6, XBrushes.Black, New XRect(N1(8), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("p.a.", xfont6, XBrushes.Black, New XRect(N1(8), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Max", xfont6, XBrushes.Black, New XRect(N1(9), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("MSB", xfont6, XBrushes.Black, New XRect(N1(9), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("p.a", xfont6, XBrushes.Black, New XRect(N1(9), 170, 0, 0), XStringFormats.TopLeft)

        XGrph2.DrawString("Max", xfont6, XBrushes.Black, New XRect(N1(10), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("DCPB", xfont6, XBrushes.Black, New XRect(N1(10), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("p.a.", xfont6, XBrushes.Black, New XRect(N1(10), 170, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Max", xfont6, XBrushes.Black, New XRect(N1(11), 150, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("OSB", xfont6, XBrushes.Black, New XRect(N1(11), 160, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("p.a.", xfont6, XBrushes.Black, New XRect(N1(11), 170, 0, 0), XStringFormats.TopLeft)
        '*****************************************
        Dim TotalPages As Integer
        TotalPages = 0
        ' Uses D1's row count minus one, so the last grid row is never printed. For example, 31
        ' rows give 30 printed rows.
        TotalPages = D1.Rows.Count() - 1

        Dim Year1 As String = ""
        Dim Age As String = ""
        Dim Premium As String = ""
        Dim HBA As String = ""
        Dim RCB As String = ""
        Dim HCBDays As String = ""
        Dim HCBNICU As String = ""
        Dim HCBICU As String = ""
        Dim MaxHCB As String = ""
        Dim MaxMSB As String = ""
        Dim MaxDCPB As String = ""
        Dim MaxOSB As String = ""


        Dim PN As Integer = 0

        ' Chooses the number of table pages: under 31 rows fit one page, under 69 two, and under
        ' 107 three. At 107 or more PN stays 0, aA stays 0, and no projection rows are drawn.
        If TotalPages < 31 Then
            PN = 1
        ElseIf TotalPages < 69 Then
            PN = 2
        ElseIf TotalPages < 107 Then
            PN = 3
        End If

        ' Splits rows as 30 on the first page, 38 on the second and the rest on the third. For
        ' example, 50 rows give aA=30 and Bb=20, and 80 rows give 30, 38 and CC=12 (rows 68 to
        ' 79).
        If PN = 1 Then
            aA = TotalPages
            Bb = 0
            CC = 0
        ElseIf PN = 2 Then
            aA = 30 'first page
            Bb = TotalPages - 30 'secondpage
            CC = 0
        ElseIf PN = 3 Then
            aA = 30
            Bb = 38
            CC = TotalPages - 68
        End If

        Dim i As Integer = 0
        ' Rows start at y=188, just under the heading rule at 183. Thirty rows at 20 pt end at
        ' 188+29×20=768, above the footer at 813.
        Dim h As Integer = 188
        Dim k As Integer = aA - 1 ' 30 rows per page / 31 -1
        For i = 0 + 0 To k
            ' D1(column, row) follows DataGridView's Item(columnIndex, rowIndex) order. A cell
            ' holding "↕" is printed as "|"; other values print as they are.
            Year1 = If(D1(0, i).Value = "↕", "|", D1(0, i).Value)
            Age = If(D1(1, i).Value = "↕", "|", D1(1, i).Value)

            Premium = If(D1(2, i).Value = "↕", "|", D1(2, i).Value)
            HBA = If(D1(3, i).Value = "↕", "|", D1(3, i).Value)
            RCB = If(D1(4, i).Value = "↕", "|", D1(4, i).Value)
            HCBDays = If(D1(5, i).Value = "↕", "|", D1(5, i).Value)
            HCBNICU = If(D1(6, i).Value = "↕", "|", D1(6, i).Value)
            HCBICU = If(D1(7, i).Value = "↕", "|", D1(7, i).Value)
            MaxHCB = If(D1(8, i).Value = "↕", "|", D1(8, i).Value)
            MaxMSB = If(D1(9, i).Value = "↕", "|", D1(9, i).Value)
            MaxDCPB = If(D1(10, i).Value = "↕", "|", D1(10, i).Value)
            MaxOSB = If(D1(11, i).Value = "↕", "|", D1(11, i).Value)

            XGrph2.DrawString(Year1, xfont7, XBrushes.Black, New XRect(N1(0), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(Age, xfont7, XBrushes.Black, New XRect(N1(1), h, 0, 0), XStringFormats.TopLeft)

            XGrph2.DrawString(Premium, xfont7, XBrushes.Black, New XRect(N1(2), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(HBA, xfont7, XBrushes.Black, New XRect(N1(3), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(RCB, xfont7, XBrushes.Black, New XRect(N1(4), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(HCBDays, xfont7, XBrushes.Black, New XRect(N1(5), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(HCBNICU, xfont7, XBrushes.Black, New XRect(N1(6), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(HCBICU, xfont7, XBrushes.Black, New XRect(N1(7), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(MaxHCB, xfont7, XBrushes.Black, New XRect(N1(8), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(MaxMSB, xfont7, XBrushes.Black, New XRect(N1(9), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(MaxDCPB, xfont7, XBrushes.Black, New XRect(N1(10), h, 0, 0), XStringFormats.TopLeft)
            XGrph2.DrawString(MaxOSB, xfont7, XBrushes.Black, New XRect(N1(11), h, 0, 0), XStringFormats.TopLeft)
            ' Advances one 20-pt row; the rule after the loop is placed from this final h.
            h = h + 20

        Next
        '*************************************************************************************

        If PN = 1 Then
            ' The closing rule is drawn only when this is the last table page. It uses h - 2, just
            ' below the last row printed.
            XGrph2.DrawLine(invpen, New XPoint(580, h - 2), New XPoint(15, h - 2))
        End If
        ' This two-line footer at y=813 and y=820 is repeated on every table page and the summary
        ' page.
        XGrph2.DrawString("                          When someone depends on you, you can depend on life insurance", FontCourier8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        XGrph2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontCourier8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)


        ' The continuation page has no banner or headings, so rows start near the top at y=25.
        ' Thirty-eight rows end at 25+37×20=765.
        If PN >= 2 Then
            Dim pdfpageB As PdfPage = pdfdocument.AddPage
            pdfpageB.Size = PageSize.A4
            Dim XGrphB As XGraphics = XGraphics.FromPdfPage(pdfpageB)


            Dim h1 As Integer = 25
            Dim k1 As Integer = Bb - 1
            For i = 0 + 0 To k1
                ' Offset 30 skips the rows already printed on the first table page (aA is 30
                ' whenever PN is 2 or more).
                Year1 = If(D1(0, i + 30).Value = "↕", "|", D1(0, i + 30).Value)
                Age = If(D1(1, i + 30).Value = "↕", "|", D1(1, i + 30).Value)
                Premium = If(D1(2, i + 30).Value = "↕", "|", D1(2, i + 30).Value)
                HBA = If(D1(3, i + 30).Value = "↕", "|", D1(3, i + 30).Value)
                RCB = If(D1(4, i + 30).Value = "↕", "|", D1(4, i + 30).Value)
                HCBDays = If(D1(5, i + 30).Value = "↕", "|", D1(5, i + 30).Value)
                HCBNICU = If(D1(6, i + 30).Value = "↕", "|", D1(6, i + 30).Value)
                HCBICU = If(D1(7, i + 30).Value = "↕", "|", D1(7, i + 30).Value)
                MaxHCB = If(D1(8, i + 30).Value = "↕", "|", D1(8, i + 30).Value)
                MaxMSB = If(D1(9, i + 30).Value = "↕", "|", D1(9, i + 30).Value)
                MaxDCPB = If(D1(10, i + 30).Value = "↕", "|", D1(10, i + 30).Value)
                MaxOSB = If(D1(11, i + 30).Value = "↕", "|", D1(11, i + 30).Value)

                XGrphB.DrawString(Year1, xfont7, XBrushes.Black, New XRect(N1(0), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(Age, xfont7, XBrushes.Black, New XRect(N1(1), h1, 0, 0), XStringFormats.TopLeft)

                XGrphB.DrawString(Premium, xfont7, XBrushes.Black, New XRect(N1(2), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(HBA, xfont7, XBrushes.Black, New XRect(N1(3), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(RCB, xfont7, XBrushes.Black, New XRect(N1(4), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(HCBDays, xfont7, XBrushes.Black, New XRect(N1(5), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(HCBNICU, xfont7, XBrushes.Black, New XRect(N1(6), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(HCBICU, xfont7, XBrushes.Black, New XRect(N1(7), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(MaxHCB, xfont7, XBrushes.Black, New XRect(N1(8), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(MaxMSB, xfont7, XBrushes.Black, New XRect(N1(9), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(MaxDCPB, xfont7, XBrushes.Black, New XRect(N1(10), h1, 0, 0), XStringFormats.TopLeft)
                XGrphB.DrawString(MaxOSB, xfont7, XBrushes.Black, New XRect(N1(11), h1, 0, 0), XStringFormats.TopLeft)
                h1 = h1 + 20
            Next
            ' This page gets the closing rule only when it is the last table page (PN = 2).
            If PN = 2 Then
                XGrphB.DrawLine(invpen, New XPoint(580, h1 - 2), New XPoint(15, h1 - 2))
            End If
            XGrphB.DrawString("                          When someone depends on you, you can depend on life insurance", FontCourier8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            XGrphB.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontCourier8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        ' The third table page repeats the continuation layout for rows from index 68 onward.
        If PN >= 3 Then
            Dim pdfpageC As PdfPage = pdfdocument.AddPage
            pdfpageC.Size = PageSize.A4
            Dim XGrphC As XGraphics = XGraphics.FromPdfPage(pdfpageC)


            Dim h1 As Integer = 25
            Dim k1 As Integer = CC - 1
            For i = 0 + 0 To k1
                ' Offset 68 equals the 30 rows on the first page plus the 38 on the second.
                Year1 = If(D1(0, i + 68).Value = "↕", "|", D1(0, i + 68).Value)
                Age = If(D1(1, i + 68).Value = "↕", "|", D1(1, i + 68).Value)
                Premium = If(D1(2, i + 68).Value = "↕", "|", D1(2, i + 68).Value)
                HBA = If(D1(3, i + 68).Value = "↕", "|", D1(3, i + 68).Value)
                RCB = If(D1(4, i + 68).Value = "↕", "|", D1(4, i + 68).Value)
                HCBDays = If(D1(5, i + 68).Value = "↕", "|", D1(5, i + 68).Value)
                HCBNICU = If(D1(6, i + 68).Value = "↕", "|", D1(6, i + 68).Value)
                HCBICU = If(D1(7, i + 68).Value = "↕", "|", D1(7, i + 68).Value)
                MaxHCB = If(D1(8, i + 68).Value = "↕", "|", D1(8, i + 68).Value)
                MaxMSB = If(D1(9, i + 68).Value = "↕", "|", D1(9, i + 68).Value)
                MaxDCPB = If(D1(10, i + 68).Value = "↕", "|", D1(10, i + 68).Value)
                MaxOSB = If(D1(11, i + 68).Value = "↕", "|", D1(11, i + 68).Value)

                XGrphC.DrawString(Year1, xfont7, XBrushes.Black, New XRect(N1(0), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(Age, xfont7, XBrushes.Black, New XRect(N1(1), h1, 0, 0), XStringFormats.TopLeft)

                XGrphC.DrawString(Premium, xfont7, XBrushes.Black, New XRect(N1(2), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(HBA, xfont7, XBrushes.Black, New XRect(N1(3), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(RCB, xfont7, XBrushes.Black, New XRect(N1(4), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(HCBDays, xfont7, XBrushes.Black, New XRect(N1(5), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(HCBNICU, xfont7, XBrushes.Black, New XRect(N1(6), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(HCBICU, xfont7, XBrushes.Black, New XRect(N1(7), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(MaxHCB, xfont7, XBrushes.Black, New XRect(N1(8), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(MaxMSB, xfont7, XBrushes.Black, New XRect(N1(9), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(MaxDCPB, xfont7, XBrushes.Black, New XRect(N1(10), h1, 0, 0), XStringFormats.TopLeft)
                XGrphC.DrawString(MaxOSB, xfont7, XBrushes.Black, New XRect(N1(11), h1, 0, 0), XStringFormats.TopLeft)
                h1 = h1 + 20
            Next
            ' Closing rule for when three table pages are used.
            If PN = 3 Then
                XGrphC.DrawLine(invpen, New XPoint(580, h1 - 2), New XPoint(15, h1 - 2))
            End If
            XGrphC.DrawString("                          When someone depends on you, you can depend on life insurance", FontCourier8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            XGrphC.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontCourier8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        '****************************************************************

        Dim N2() As Integer = {20, 115, 140, 165, 240, 320, 390, 450, 515}
        ' The summary page always follows the table pages.
        Dim pdfpage5 As PdfPage = pdfdocument.AddPage
        pdfpage5.Size = PageSize.A4
        Dim XGrph5 As XGraphics = XGraphics.FromPdfPage(pdfpage5)
        Dim bb1 As Integer = 180
        ' A 14-pt-wide black line at y=167 covers roughly y 160 to 174. This forms a dark band
        ' behind the white heading text drawn at y=162.
        outvpen.Width = 14
        ' Banner for the summary page from the "AMP" image key, with the same blank fallback as
        ' the "HI" banner.
        XGrph5.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
        XGrph5.DrawString("PLAN SUMMARY", xfont12, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawLine(outvpen, New XPoint(580, 167), New XPoint(15, 167))
        XGrph5.DrawString("Family Member", xfont6, XBrushes.White, New XRect(N2(0), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Sex", xfont6, XBrushes.White, New XRect(N2(1), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Age", xfont6, XBrushes.White, New XRect(N2(2), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("H.C.B.", xfont6, XBrushes.White, New XRect(N2(3), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("M.S.B.", xfont6, XBrushes.White, New XRect(N2(4), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Risk Cover", xfont6, XBrushes.White, New XRect(N2(5), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Acc. Risk", xfont6, XBrushes.White, New XRect(N2(6), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Yly Premium", xfont6, XBrushes.White, New XRect(N2(7), 162, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Hly Premium", xfont6, XBrushes.White, New XRect(N2(8), 162, 0, 0), XStringFormats.TopLeft)


        '-----------------------------------------
        Dim end1 As Integer = DV_Add.Rows.Count - 1

        ' Unlike ShowReport, this loop includes DV_Add's last row, so the totals row prints as the
        ' final summary line.
        For i = 0 To end1

            Dim DOBFind As String
            Dim RName As String
            Dim RSex As String

            Dim ModeFind As String
            Dim TermFind As String
            Dim PremFind As String
            Dim AccidentalFind As String
            Dim HCBFind As String
            Dim MSBFind As String

            ' Variable names such as DOBFind do not describe their contents. The cell indexes 1,
            ' 2, 5, 6, 7, 10, 11, 12 and 13 match the nine headings in order, as in ShowReport.
            ' Each value passes through Pdfpages.CN before drawing.
            DOBFind = Pdfpages.CN(DV_Add.Item(1, i).Value)
            RName = Pdfpages.CN(DV_Add.Item(2, i).Value)
            RSex = Pdfpages.CN(DV_Add.Item(5, i).Value)
            ModeFind = Pdfpages.CN(DV_Add.Item(6, i).Value)
            TermFind = Pdfpages.CN(DV_Add.Item(7, i).Value)
            PremFind = Pdfpages.CN(DV_Add.Item(10, i).Value)
            AccidentalFind = Pdfpages.CN(DV_Add.Item(11, i).Value)
            HCBFind = Pdfpages.CN(DV_Add.Item(12, i).Value)
            MSBFind = Pdfpages.CN(DV_Add.Item(13, i).Value)

            XGrph5.DrawString(DOBFind, xfont6, XBrushes.Black, New XRect(N2(0), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(RName, xfont6, XBrushes.Black, New XRect(N2(1), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(RSex, xfont6, XBrushes.Black, New XRect(N2(2), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(ModeFind, xfont6, XBrushes.Black, New XRect(N2(3), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(TermFind, xfont6, XBrushes.Black, New XRect(N2(4), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(PremFind, xfont6, XBrushes.Black, New XRect(N2(5), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(AccidentalFind, xfont6, XBrushes.Black, New XRect(N2(6), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(HCBFind, xfont6, XBrushes.Black, New XRect(N2(7), bb1, 0, 0), XStringFormats.TopLeft)
            XGrph5.DrawString(MSBFind, xfont6, XBrushes.Black, New XRect(N2(8), bb1, 0, 0), XStringFormats.TopLeft)
            ' Rows advance 20 pt from y=180, so the last drawn row sits at bb1 - 20 after the
            ' loop.
            bb1 = bb1 + 20

        Next
        ' These two rules bracket the final row: bb1 - 22 is just above it and bb1 - 5 just below
        ' its text, setting off the totals line.
        XGrph5.DrawLine(invpen, New XPoint(580, bb1 - 22), New XPoint(15, bb1 - 22))
        XGrph5.DrawLine(invpen, New XPoint(580, bb1 - 5), New XPoint(15, bb1 - 5))
        XGrph5.DrawString("                          When someone depends on you, you can depend on life insurance", FontCourier8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        XGrph5.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", FontCourier8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        ' ******************************************************************
        Dim saveDialog As New SaveFileDialog
        saveDialog.Title = "Save PDF File As"
        saveDialog.DefaultExt = "pdf"
        ' The first DV_Add row's cell 3 (the same recipient name used on the cover) is the
        ' suggested file name. DefaultExt adds ".pdf".
        saveDialog.FileName = DV_Add.Rows(0).Cells(3).Value
        saveDialog.Filter = "Pdf Files|*.pdf"
        saveDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        saveDialog.OverwritePrompt = True

        ' The document is saved only on OK. Cancelling discards the built PDF, so pressing Compose
        ' again rebuilds it from scratch.
        If saveDialog.ShowDialog() = DialogResult.OK Then
            pdfdocument.Save(saveDialog.FileName)

            ' u.strCompany supplies the message box title.
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)

        End If
        saveDialog.Dispose()


    End Sub
    ''' <summary>
    ''' Returns an XImage for a key by looking for Images\Cover\&lt;Language&gt;\&lt;a&gt;.jpg under
    ''' the startup folder. If the folder or the file is missing, it returns a blank white 800x800
    ''' image instead.
    ''' </summary>
    Private Function ImageFind(ByVal a As String)
        Dim Language As String = "English"

        ' The language comes from GeneratePresentation's radio buttons. RadioButton2 is checked
        ' last, so it wins if both are checked; with neither checked, it stays "English".
        If (GeneratePresentation.RadioButton1.Checked) Then
            Language = "English"
        End If
        If (GeneratePresentation.RadioButton2.Checked) Then
            Language = "Hindi"
        End If

        Dim Img As PdfSharp.Drawing.XImage

        Dim p2 As Bitmap
        ' The white fallback is built on every call, even when the file exists and the fallback
        ' goes unused.
        p2 = New Bitmap(800, 800)
        Dim GP As Graphics = Graphics.FromImage(p2)
        GP.Clear(Color.White)
        GP.Dispose()
        Dim ImgAlter As PdfSharp.Drawing.XImage
        ImgAlter = ToXImage(p2)
        p2.Dispose()
        ' The folder check and the file check lead to the same fallback. The image is loaded from
        ' disk only when both exist.
        If System.IO.Directory.Exists(Application.StartupPath + "\Images\Cover\" + Language + "\") Then

            If System.IO.File.Exists(Application.StartupPath & "\Images\Cover\" & Language & "\" & a & ".jpg") Then
                Img = PdfSharp.Drawing.XImage.FromFile(Application.StartupPath & "\Images\Cover\" & Language & "\" & a & ".jpg")
                Return Img
            Else
                Return ImgAlter
            End If
        Else
            Return ImgAlter

        End If

    End Function

End Class
