' Builds a PDF benefit illustration from a grid filled when the form loads. On load, the form
' reads the chart table into grid D1, with one row per record. The show button runs StartPro.
' StartPro renders a cover bitmap in img, places it on the first PDF page through NewPages1,
' writes the yearly table over further pages in NewPages2, then saves the file to the desktop and
' opens it. Both img and NewPages2 look up the agency code held in sss(17) and read the first
' result row directly, so an unknown code ends the build in StartPro's error handler.
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Public Class ShowSummaryBenefitsArogya
    ''' <summary>
    ''' Holds values shared between methods. Slot 11 carries the proposer name from StartPro into
    ''' the file name, and slot 17 carries the agency code used by both agency queries.
    ''' </summary>
    Dim sss(50) As String
    Private Sub btnSHOW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSHOW.Click
        StartPro()
    End Sub
    ''' <summary>
    ''' Fills the title list and the agency combo, then loads every chart record into D1 in
    ''' ascending aryear order. The PDF table later reads these cells back as strings.
    ''' </summary>
    Private Sub ShowSummaryBenefitsArogya_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        Dim yearcnt As Integer = 0
        Dim MSB As Integer = 0
        ' The grid starts with two rows and gains one per record read. After n records it has n +
        ' 2 rows, and the paging arithmetic in NewPages2 depends on that offset.
        D1.RowCount = 2
        Dim strSQL As String = "select * from arogyacharttablesummary order by aryear"
        Dim cmdOLEDB As OleDb.OleDbCommand
        Dim cnAGENT As OleDb.OleDbConnection
        Dim rdrAGENT As OleDb.OleDbDataReader
        cnAGENT = New OleDb.OleDbConnection(m.strConnXLDB)
        If cnAGENT.State = ConnectionState.Closed Then
            cnAGENT.Open()
        End If
        cmdOLEDB = New OleDb.OleDbCommand(strSQL, cnAGENT)
        rdrAGENT = cmdOLEDB.ExecuteReader

        Do While rdrAGENT.Read()
            ' Turns the relative policy year into a calendar year. Characters 7 to 10 of Today's
            ' string form give the year when the short date format is dd/MM/yyyy. So aryear 1
            ' gives the current year and aryear 2 the next one.
            D1(0, yearcnt).Value = Val(rdrAGENT.Item("aryear")) + Val(Mid(CStr(Today), 7, 4)) - 1
            D1(1, yearcnt).Value = rdrAGENT.Item("arrelation")
            ' Every row gets the same premium, taken from m.jeevanArogyapremium.
            D1(2, yearcnt).Value = m.jeevanArogyapremium
            D1(3, yearcnt).Value = (rdrAGENT.Item("arnrc"))
            D1(4, yearcnt).Value = (rdrAGENT.Item("ararc"))
            D1(5, yearcnt).Value = (rdrAGENT.Item("arhcb"))
            ' The first row always shows 30 and every later row shows 90, whatever the record
            ' holds.
            MSB = If(yearcnt >= 1, 90, 30)
            D1(6, yearcnt).Value = MSB.ToString
            D1(7, yearcnt).Value = (rdrAGENT.Item("armsb"))
            D1(8, yearcnt).Value = (rdrAGENT.Item("ardcsb"))
            D1(9, yearcnt).Value = (rdrAGENT.Item("arosb"))
            D1(10, yearcnt).Value = (rdrAGENT.Item("artotalsurgerycover"))

            yearcnt = yearcnt + 1
            D1.RowCount = D1.RowCount + 1
        Loop
        cmdOLEDB.Dispose()
        cmdOLEDB = Nothing
        cnAGENT.Close()
        cnAGENT.Dispose()
        cnAGENT = Nothing

    End Sub
    ''' <summary>
    ''' Draws the cover page as a 735 by 917 bitmap and stores it in PicCover.Image. NewPages1 reads
    ''' that image, so this method must run first.
    ''' </summary>
    Private Sub img()
        sss(17) = GDComboAgencyCode.Text
        Dim penBoarder As Pen
        Dim penBlue As Pen
        Dim bmpPicCoverPage As Bitmap
        Dim bmpPicJeevanArogya As Bitmap

        ' database connection creation
        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection(Module8.u.strConnAgent)
        ' dataset creation
        Dim MyDataSet As DataSet = New DataSet()
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        ' OleDb binds the ? placeholder by position, so the parameter name below has no effect.
        ' The query joins the address fields with commas into a single Address column, which gives
        ' the five columns read as items 0 to 4.
        Dim MyCommand As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", MyConnection)
        MyCommand.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        MyCommand.Fill(MyDataSet, "AgencyDetails")
        dt1 = MyDataSet.Tables("AgencyDetails")
        Dim bmpOut As New Bitmap(735, 917) 'Size of Page in Plan
        Dim gPage As Graphics
        gPage = Graphics.FromImage(bmpOut)
        gPage.Clear(Color.YellowGreen)
        penBoarder = New Pen(Color.Black, 2)
        penBlue = New Pen(Color.Yellow, 17)


        bmpPicCoverPage = New Bitmap(735, 917)
        Using gCoverPage As Graphics = Graphics.FromImage(bmpPicCoverPage)
            Dim srcRectCoverPage As New Rectangle(0, 0, 735, 917)
            Dim descRectCoverPage As New Rectangle(0, 0, 735, 917)
            ' Copies the stored cover picture pixel for pixel into a bitmap of page size. That
            ' bitmap is then drawn over the whole page at the origin.
            gCoverPage.DrawImage(images.PicCoverPage2.Image, descRectCoverPage, srcRectCoverPage, GraphicsUnit.Pixel)
        End Using
        gPage.DrawImage(bmpPicCoverPage, 0, 0, 735, 917)

        bmpPicJeevanArogya = New Bitmap(617, 218)
        Using gAgency As Graphics = Graphics.FromImage(bmpPicJeevanArogya)
            Dim srcRectAgency As New Rectangle(0, 0, 617, 218)
            Dim descRectAgency As New Rectangle(0, 0, 617, 218)
            gAgency.DrawImage(images.PicJeevanArogya.Image, descRectAgency, srcRectAgency, GraphicsUnit.Pixel)
        End Using
        ' Draws the plan picture at its own 617 by 218 size, 70 pixels in and 155 down.
        gPage.DrawImage(bmpPicJeevanArogya, 70, 155, 617, 218)

        Using fntTitle As New Font("Arial", 17, FontStyle.Bold), fntName As New Font("Arial", 11, FontStyle.Bold), fntAgencyName As New Font("Arial", 10, FontStyle.Bold), fntAgencyBold As New Font("Arial", 9, FontStyle.Bold), fntAgency As New Font("Arial", 9, FontStyle.Regular)
            ' Draws the same title twice, first in light gray and then in dark red 3 pixels up and
            ' left, so the gray copy shows as a shadow.
            gPage.DrawString("JEEVAN AROGYA (904)", fntTitle, Brushes.LightGray, New PointF(230, 450))
            gPage.DrawString("JEEVAN AROGYA (904)", fntTitle, Brushes.DarkRed, New PointF(227, 447))

            gPage.DrawString(txttitle.Text & " " & txtName.Text, fntName, Brushes.Black, New PointF(250, 630))
            gPage.DrawString("PREPARED BY :", fntName, Brushes.Black, New PointF(290, 805))

            ' Reads row 0 with no count check. If the agency code matches no row this throws, and
            ' StartPro catches it.
            gPage.DrawString(dt1.Rows(0).Item(0).ToString, fntAgencyName, Brushes.Black, New PointF(75, 820))
            gPage.DrawString(dt1.Rows(0).Item(1).ToString, fntAgencyBold, Brushes.Black, New PointF(75, 835))
            gPage.DrawString(dt1.Rows(0).Item(2).ToString, fntAgency, Brushes.Black, New PointF(75, 855))
            gPage.DrawString(dt1.Rows(0).Item(3).ToString, fntAgency, Brushes.Black, New PointF(75, 870))
            gPage.DrawString(dt1.Rows(0).Item(4).ToString, fntAgency, Brushes.Black, New PointF(75, 885))
        End Using

        ' Hands the finished bitmap to the picture box. Only the working graphics, pens and source
        ' bitmaps are released; bmpOut stays alive as the displayed image.
        PicCover.Image = bmpOut
        gPage.Dispose()
        penBoarder.Dispose()
        penBlue.Dispose()
        bmpPicCoverPage.Dispose()
        bmpPicJeevanArogya.Dispose()
    End Sub

    Private Sub StartPro()
        ' Any runtime error while building or saving jumps to L0. The method then shows its
        ' message and opens no file, and this includes an agency code with no matching row.
        On Error GoTo L0
        Dim document As PdfDocument = New PdfDocument()

        ' The name is stored before any drawing so the file name uses the text as it was when the
        ' button was pressed.
        sss(11) = txtName.Text
        ' img must run before NewPages1 because NewPages1 draws whatever PicCover.Image holds.
        img()
        NewPages1(document)
        NewPages2(document)
        Dim currentTime As DateTime = DateTime.Now
        ' Formats the time as day, month, year and 12-hour clock, then replaces every 2 with 9 and
        ' every 0 with 7. For example, a day value of 02 becomes 79.
        Dim stampPart As String = Replace(Replace(currentTime.ToString("ddMMyyyyhhmmss"), "2", "9"), "0", "7")
        ' sss(11) holds the name typed in txtName, so the file name starts with it.
        Dim fileName As String = sss(11) + stampPart + ".pdf"
        Dim strFolderPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "\Perfect Plan Presentation"
        ' Both branches save to the same path. The only difference is that the folder is created
        ' first when it does not yet exist.
        If Not System.IO.Directory.Exists(strFolderPath) Then
            System.IO.Directory.CreateDirectory(strFolderPath)
            document.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "\Perfect Plan Presentation\" + fileName)
        Else
            document.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "\Perfect Plan Presentation\" + fileName)
        End If
        ' Opens the saved PDF with whatever program the system associates with the file type.
        System.Diagnostics.Process.Start(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "\Perfect Plan Presentation\" + fileName)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Module3.q.strCompany)
    End Sub
    ''' <summary>
    ''' Scales the 735 by 917 cover bitmap into a 571 by 718 box at (10, 50) on an A4 page, which
    ''' keeps close to its proportions.
    ''' </summary>
    Private Sub NewPages1(ByVal document As PdfDocument)
        Dim page As PdfPage = document.AddPage()
        page.Size = PdfSharp.PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        gfx.DrawImage(ToXImage(PicCover.Image), 10, 50, 571, 718)

    End Sub
    ''' <summary>
    ''' Writes the yearly table at up to 45 grid rows per page. Every page repeats the agency block,
    ''' the proposer details and the column headings.
    ''' </summary>
    Private Sub NewPages2(ByVal document As PdfDocument)

        sss(17) = GDComboAgencyCode.Text


        ' database connection creation
        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection(Module8.u.strConnAgent)
        ' dataset creation
        Dim MyDataSet As DataSet = New DataSet()
        Dim dt1 As New DataTable

        ' Runs the same agency query as img, so both pages show the same five agency fields.
        Dim MyCommand As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", MyConnection)
        MyCommand.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        MyCommand.Fill(MyDataSet, "AgencyMaster")
        dt1 = MyDataSet.Tables("AgencyMaster")

        Dim totalPagespage As Integer
        Dim rimainder As Integer
        Dim logoStartIndex As Integer
        Dim logoEndIndex As Integer

        Dim logoNumber As Integer = 45
        ' The page count is the grid row count minus one, divided by 45 and rounded up. For
        ' example, 30 records give 32 rows; 31 divided by 45 leaves 0 with remainder 31, so there
        ' is one page.
        totalPagespage = Math.DivRem(D1.Rows.Count() - 1, logoNumber, rimainder)

        If rimainder > 0 Then
            totalPagespage = totalPagespage + 1
        Else

            totalPagespage = totalPagespage
        End If

        logoStartIndex = 0
        ' The first page covers rows 0 to 44. Each later page shifts both ends by 45.
        logoEndIndex = logoNumber - 1
        Dim rowsPerPage1 As Integer = D1.Rows.Count() - 1
        For currentPage = 1 To totalPagespage
            ' On the last page the end index becomes Rows.Count - 1. The loop below then trims it
            ' by two to reach the last filled row.
            If currentPage = totalPagespage Then
                logoEndIndex = (D1.Rows.Count() - 1)
            End If

            Dim page As PdfPage = document.AddPage()
            page.Size = PdfSharp.PageSize.A4
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page) 'Apart form this for Year wise calculation

            Dim fnt As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim fntuu As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim Fonth2 As XFont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim FonthSignature1 As XFont = New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim FonthSignature2 As XFont = New XFont("Verdana", 9, XFontStyleEx.Regular)

            ' sy is the top of the first data row. The header bands and lines are placed at fixed
            ' offsets above it.
            Dim sy As Integer = 220


            gfx.DrawString("Benefits Details Yearly", Fonth2, XBrushes.Black, New XRect(200, sy - 55, 0, 0), XStringFormats.TopLeft)
            Dim pen11 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            pen11.Width = 35
            Dim pen10 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            pen10.Width = 1
            Dim pen1 As XPen = New XPen(XColor.FromArgb(218, 230, 233))
            pen1.Width = 55
            Dim pen2 As XPen = New XPen(XColor.FromArgb(177, 226, 225))
            pen2.Width = 60
            ' Draws three wide coloured lines as background bands behind the agency block, the
            ' proposer block and the column headings.
            gfx.DrawLine(pen2, New XPoint(565 + 15, sy - 150), New XPoint(0 + 15, sy - 150))
            gfx.DrawLine(pen1, New XPoint(565 + 15, sy - 85), New XPoint(0 + 15, sy - 85))
            gfx.DrawLine(pen11, New XPoint(565 + 15, sy - 20), New XPoint(0 + 15, sy - 20))

            gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 38), New XPoint(0 + 15, sy - 38))
            gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 2), New XPoint(0 + 15, sy - 2))
            gfx.DrawLine(pen10, New XPoint(210 + 15, sy - 15), New XPoint(100 + 15, sy - 15))
            gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 113), New XPoint(0 + 15, sy - 113))
            gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 58), New XPoint(0 + 15, sy - 58))

            sss(3) = "d"
            sss(15) = "dfs"
            gfx.DrawString(dt1.Rows(0).Item(0).ToString, FonthSignature1, XBrushes.Black, New XRect(75 + 15, 44, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(1).ToString, FonthSignature1, XBrushes.Black, New XRect(75 + 15, 54, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(2).ToString, FonthSignature2, XBrushes.Black, New XRect(75 + 15, 64, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(3).ToString, FonthSignature2, XBrushes.Black, New XRect(75 + 15, 74, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(4).ToString, FonthSignature2, XBrushes.Black, New XRect(75 + 15, 84, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Proposer’s Name", FonthSignature1, XBrushes.Black, New XRect(75 + 15, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(txttitle.Text & " " & txtName.Text, FonthSignature2, XBrushes.Black, New XRect(75 + 15 + 110, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Proposer’s Age", FonthSignature1, XBrushes.Black, New XRect(75 + 15 + 280, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(txtAge.Text, FonthSignature2, XBrushes.Black, New XRect(75 + 15 + 275 + 145, 115, 0, 0), XStringFormats.TopLeft)


            gfx.DrawString("Yearly Premium", FonthSignature1, XBrushes.Black, New XRect(75 + 15, 135, 0, 0), XStringFormats.TopLeft)
            ' The yearly premium comes from the first grid row, since Load writes the same premium
            ' into every row.
            gfx.DrawString(CType(D1.Rows(0).Cells(2).Value, String), FonthSignature2, XBrushes.Black, New XRect(75 + 15 + 110, 135, 0, 0), XStringFormats.TopLeft)


            ' Uses the logo file when it exists, otherwise a blank white square, drawn 50 by 50 at
            ' the top left.
            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)
            gfx.DrawString("Yearly", fntuu, XBrushes.Black, New XRect(67, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Risk Cover", fntuu, XBrushes.Black, New XRect(70 + 80, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Hospital", fntuu, XBrushes.Black, New XRect(170 + 20 + 45, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("HCB", fntuu, XBrushes.Black, New XRect(170 + 20 + 105, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Major Surgical ", fntuu, XBrushes.Black, New XRect(170 + 20 + 140, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("DayCare", fntuu, XBrushes.Black, New XRect(170 + 20 + 205, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Other Surgical", fntuu, XBrushes.Black, New XRect(170 + 20 + 265, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Surgical", fntuu, XBrushes.Black, New XRect(170 + 20 + 335, sy - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Year", fntuu, XBrushes.Black, New XRect(35, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", fntuu, XBrushes.Black, New XRect(67, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Normal", fntuu, XBrushes.Black, New XRect(120, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Accident", fntuu, XBrushes.Black, New XRect(190, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Cash Benefit", fntuu, XBrushes.Black, New XRect(235, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Days", fntuu, XBrushes.Black, New XRect(295, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Benefit", fntuu, XBrushes.Black, New XRect(330, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Proc.Benefit", fntuu, XBrushes.Black, New XRect(395, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Benefit", fntuu, XBrushes.Black, New XRect(455, sy - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Benefit", fntuu, XBrushes.Black, New XRect(525, sy - 15, 0, 0), XStringFormats.TopLeft)
            Dim k As Integer = logoStartIndex
            ' Earlier pages run to logoEndIndex. On the last page the upper bound is two below
            ' logoEndIndex, that is Rows.Count - 3, which is the last filled row, because the grid
            ' count stays two above the number of records read.
            For But = k To If(currentPage = totalPagespage, logoEndIndex - 2, logoEndIndex)
                gfx.DrawString(CType(D1.Rows(But).Cells(0).Value, String), fnt, XBrushes.Black, New XRect(35, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(2).Value, String), fnt, XBrushes.Black, New XRect(67, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(3).Value, String), fnt, XBrushes.Black, New XRect(120, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(4).Value, String), fnt, XBrushes.Black, New XRect(190, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(5).Value, String), fnt, XBrushes.Black, New XRect(235, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(6).Value, String), fnt, XBrushes.Black, New XRect(295, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(7).Value, String), fnt, XBrushes.Black, New XRect(330, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(8).Value, String), fnt, XBrushes.Black, New XRect(395, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(9).Value, String), fnt, XBrushes.Black, New XRect(455, sy, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(CType(D1.Rows(But).Cells(10).Value, String), fnt, XBrushes.Black, New XRect(525, sy, 0, 0), XStringFormats.TopLeft)
                ' Each data row moves down 12 points. A full page of 45 rows starting at 220
                ' therefore ends near 760, inside the A4 height of 842.
                sy = sy + 12
            Next
            ' The closing rule under the table is drawn only on page 2 when there are several
            ' pages, or on page 1 when there is only one.
            If totalPagespage > 1 Then
                If currentPage = 2 Then
                    gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 2), New XPoint(0 + 15, sy - 2))
                End If
            Else
                If currentPage = 1 Then
                    gfx.DrawLine(pen10, New XPoint(565 + 15, sy - 2), New XPoint(0 + 15, sy - 2))
                End If


            End If
            ' Advances the window by one page of 45 rows for the next pass.
            logoStartIndex = logoStartIndex + logoNumber
            logoEndIndex = logoEndIndex + logoNumber
            rowsPerPage1 = rowsPerPage1 - logoNumber
        Next

    End Sub
    ''' <summary>
    ''' Returns an XImage. It loads the named jpg from the application's Images\Cover\Perfect
    ''' folder, or falls back to a blank white 800 by 800 image when the folder or file is missing.
    ''' </summary>
    Private Function ImageFind(ByVal logoname As String)
        Dim imageCompany1 As New Bitmap(800, 800)
        Dim gCompany1 As Graphics = Graphics.FromImage(imageCompany1)

        gCompany1.Clear(Color.White)
        gCompany1.Dispose()


        Dim imgCompany As XImage = ToXImage(imageCompany1)
        imageCompany1.Dispose()
        ' The blank fallback is converted before these checks, so either branch has an image to
        ' return and callers never receive Nothing.
        If Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\") Then
            If File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & logoname & ".jpg") Then
                Dim ximgCompany As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & logoname & ".jpg")
                Return ximgCompany
            Else
                Return imgCompany
            End If
        Else

            Return imgCompany
        End If


    End Function

End Class
