' Handles Button1 by drawing a cover image and then building an HTML cash-flow table that uses it.
' The handler looks up one agency by the code chosen on GeneratePresentation, reads every
' CashFlowSheet row, and composes a bitmap from PicMain, PicChil1, the Lines text and the agency
' details. It saves that bitmap as ImageName.jpg under the startup folder. The HTML sent to
' WebBrowser1 names that file as its background, so the save has to happen before the page is set.
' IC puts commas into the money columns and the totals.
Imports System.Data.OleDb

Partial Public Class images
    Inherits System.Windows.Forms.Form

#Region "  Global Variable"
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The agency chosen where the cash-flow sheet read below was made.
        sss(17) = GeneratePresentation.GDComboAgencyCode.Text
        Dim conn3 As New OleDbConnection(u.strConnAgent)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim daq As OleDbDataAdapter


        dt = ds.Tables("AgencyDetails")
        Dim sum As Integer
        Dim sumsumds As Integer
        Dim sumomaf As Integer
        Dim sumamf As String
        Dim sumamfow As Integer
        Dim sumamfor As Integer

        Dim atbfor As Integer

        daq = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn3)
        ' OleDb matches parameters by position, not by name, so this one value fills the single ?
        ' in the query.
        daq.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        daq.Fill(ds, "AgencyDetails")
        dt = ds.Tables("AgencyDetails")

        ' With no WHERE or ORDER BY, every row comes back in provider order. Later code reads the
        ' columns by index 0 to 9, so the select list order must not change.
        daq = New OleDbDataAdapter("select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from CashFlowSheet", conn3)
        daq.Fill(ds, "CashFlow")
        dt1 = ds.Tables("CashFlow")

        ' Lines is read right after this call, so it must hold at least 15 entries by then or the
        ' DrawString calls below throw.
        Call Advantages("75", "English")

        Dim WidthBitmap As Integer = 735
        Dim HeightBitmap As Integer = 917

        Dim bmpImg As Bitmap
        Dim bmpMain As Bitmap
        bmpImg = New Bitmap(WidthBitmap, HeightBitmap)
        Dim grfxImg As Graphics = Graphics.FromImage(bmpImg)
        grfxImg.Clear(Color.YellowGreen)


        Dim penBlack As Pen = New Pen(Color.Black, 2)
        Dim pen As Pen = New Pen(Color.Yellow, 17)
        Dim yourbrush = Brushes.Yellow

        bmpMain = New Bitmap(WidthBitmap, HeightBitmap)
        Using grfxMain As Graphics = Graphics.FromImage(bmpMain)

            Dim rectDestination As New Rectangle(0, 0, WidthBitmap, HeightBitmap)
            Dim rectSource As New Rectangle(0, 0, WidthBitmap, HeightBitmap)
            ' Both rectangles are the same size, so the top-left 735x917 pixels of PicMain.Image
            ' are copied without scaling. A smaller image leaves the rest of bmpMain transparent.
            grfxMain.DrawImage(Me.PicMain.Image, rectSource, rectDestination, GraphicsUnit.Pixel)

        End Using

        ' Transparent areas of bmpMain let the YellowGreen fill show through.
        grfxImg.DrawImage(bmpMain, 0, 0, 735, 917)

        Dim WidthBitmap1 As Integer = 617
        Dim HeightBitmap1 As Integer = 218


        Dim bmpMain1 As New Bitmap(WidthBitmap1, HeightBitmap1)
        Using grfxMain1 As Graphics = Graphics.FromImage(bmpMain1)

            Dim rectDestination As New Rectangle(0, 0, WidthBitmap1, HeightBitmap1)
            Dim rectSource As New Rectangle(0, 0, WidthBitmap1, HeightBitmap1)
            grfxMain1.DrawImage(Me.PicChil1.Image, rectSource, rectDestination, GraphicsUnit.Pixel)

        End Using

        ' PicChil1's picture goes in a 617x218 panel at (70,155), drawn over the main picture.
        grfxImg.DrawImage(bmpMain1, 70, 155, 617, 218)


        ' Each heading is drawn twice: light gray 3 px right and down, then dark red on top, which
        ' gives a drop shadow.
        grfxImg.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(95, 45))
        grfxImg.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(92, 42))


        grfxImg.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(105, 65))
        grfxImg.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(102, 62))


        ' The client of the presentation, as GeneratePresentation takes it from Mainpr.
        grfxImg.DrawString("Exclusively Prepared For :    " & Mainpr.txtNameTitle1.Text & " " & Mainpr.txtLA.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, New PointF(120, 440))


        grfxImg.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.LightGray, New PointF(290, 490))
        grfxImg.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.DarkRed, New PointF(287, 487))

        grfxImg.DrawString(Lines(3), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 520))
        grfxImg.DrawString(Lines(4), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 535))
        grfxImg.DrawString(Lines(5), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 550))
        grfxImg.DrawString(Lines(6), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 565))
        grfxImg.DrawString(Lines(7), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 580))
        grfxImg.DrawString(Lines(8), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 595))
        grfxImg.DrawString(Lines(9), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 610))
        grfxImg.DrawString(Lines(10), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 625))
        grfxImg.DrawString(Lines(11), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 640))
        grfxImg.DrawString(Lines(12), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 655))
        grfxImg.DrawString(Lines(13), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 670))
        grfxImg.DrawString(Lines(14), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 685))

        grfxImg.DrawString("PREPARED BY :", New Font("Arial", 11, FontStyle.Bold), Brushes.Black, New PointF(290, 805))
        ' An unknown agency code leaves the agency lines blank.
        If dt.Rows.Count > 0 Then
        ' The items follow the query's select order: name, religion, the comma-joined address,
        ' mobile number and e-mail.
        grfxImg.DrawString(dt.Rows(0).Item(0).ToString, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 820))
        grfxImg.DrawString(dt.Rows(0).Item(1).ToString, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, New PointF(75, 835))
        grfxImg.DrawString(dt.Rows(0).Item(2).ToString, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 855))
        grfxImg.DrawString(dt.Rows(0).Item(3).ToString, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 870))
        grfxImg.DrawString(dt.Rows(0).Item(4).ToString, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 885))
        End If

        ' The graphics object is released before the save, and each click overwrites the same
        ' ImageName.jpg.
        grfxImg.Dispose()
        bmpImg.Save(Application.StartupPath + "\ImageName.jpg", Drawing.Imaging.ImageFormat.Jpeg)
        bmpImg.Dispose()
        bmpMain.Dispose()
        bmpMain1.Dispose()
        penBlack.Dispose()
        pen.Dispose()

        ' The first table's only job is to show the saved JPEG as a 735x917 background through a
        ' local file path. The second table holds the cash-flow rows.
        Dim WDt As String = "<!doctype html><html><head><title>My First Web Page</title></head><!-- Codes by HTML.am --><!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags --><style type='text/css'> .myTable{background-color:#eee;border-collapse:collapse; } .myTable th { background-color:#62A5A4;color:white; } .myTable td, .myTable th { padding:5px;border:1px solid #000; }</style><!-- End Styles --><body><TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" + Application.StartupPath + "\ImageName.jpg'><TR><TD></TD></TR></TABLE ><h1>Presentation</h1><table WIDTH='735' class='myTable' background='" + Application.StartupPath + "\Images\back.gif' >"
        Dim st As String
        WDt += "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Surrender Value</th><th>Loan Value</th><th>Maturity Value</th>"

        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim j1 As Integer

        ' Running totals are kept for premium (column 4), tax saved (5), net premium (6) and
        ' maturity value (9). Because they are Integers, a total past Integer.MaxValue throws an
        ' OverflowException.
        For i As Integer = 0 To dt1.Rows.Count - 1
            ' The cell text is converted implicitly to Integer. An empty cell (a DBNull shows
            ' as "") counts as zero, and a non-numeric cell throws here.
            sum = sum + If(dt1.Rows(i).Item(4).ToString = "", "0", dt1.Rows(i).Item(4).ToString)
            y = y + If(dt1.Rows(i).Item(5).ToString = "", "0", dt1.Rows(i).Item(5).ToString)
            z = z + If(dt1.Rows(i).Item(6).ToString = "", "0", dt1.Rows(i).Item(6).ToString)
            j1 = j1 + If(dt1.Rows(i).Item(9).ToString = "", "0", dt1.Rows(i).Item(9).ToString)

            ' Year and age are shown as read, and the eight money columns go through IC. For
            ' example, 150000 is shown as 1,50,000.
            st = st & "<TR><TD>" & dt1.Rows(i).Item(0).ToString & "</TD><TD>" & dt1.Rows(i).Item(1).ToString & "</TD><TD>" & IC(dt1.Rows(i).Item(2).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(3).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(4).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(5).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(6).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(7).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(8).ToString) & "</TD><TD>" & IC(dt1.Rows(i).Item(9).ToString) & "</TD></TR>"

        Next
        ' Only the four summed columns get totals. The risk, surrender and loan cells stay empty.
        st = st & "<TR><TD>" & "" & "</TD><TD>" & "Total :" & "</TD><TD>" & "" & "</TD><TD>" & "" & "</TD><TD>" & IC(sum) & "</TD><TD>" & IC(y) & "</TD><TD>" & IC(z) & "</TD><TD>" & "" & "</TD><TD>" & "" & "</TD><TD>" & IC(j1) & "</TD></TR>"
        Dim wd As String
        wd = "</table></body></html>"
        ' Setting DocumentText replaces whatever the browser showed before.
        WebBrowser1.DocumentText = WDt + st + wd
    End Sub
    ''' <summary>
    ''' IC groups a string by its character count: the last three characters, then groups of two to
    ''' the left. The input must be a plain run of digits. The result is returned as Object.
    ''' </summary>
    Private Function IC(ByVal i As String)
        Dim TP As String = ""
        ' Strings of up to three characters need no separator and come back unchanged.
        If i.Length = 0 Then
            TP = i
        End If

        If i.Length = 1 Then
            TP = i
        End If

        If i.Length = 2 Then
            TP = i
        End If

        If i.Length = 3 Then
            TP = i

        End If

        ' For "1234", Mid(i,1,1) is "1" and Mid(i,2,3) is "234", which gives "1,234".
        If i.Length = 4 Then
            TP = Mid(i, 1, 1) + "," + Mid(i, 2, 3)
        End If
        If i.Length = 5 Then
            TP = Mid(i, 1, 2) + "," + Mid(i, 3, 3)

        End If

        ' For "123456", the parts are "1", "23" and "456", which gives "1,23,456".
        If i.Length = 6 Then
            TP = Mid(i, 1, 1) + "," + Mid(i, 2, 2) + "," + Mid(i, 4, 3)


        End If
        If i.Length = 7 Then
            TP = Mid(i, 1, 2) + "," + Mid(i, 3, 2) + "," + Mid(i, 5, 3)

        End If

        ' For "12345678", the parts are "1", "23", "45" and "678", which gives "1,23,45,678".
        If i.Length = 8 Then
            TP = Mid(i, 1, 1) + "," + Mid(i, 2, 2) + "," + Mid(i, 4, 2) + "," + Mid(i, 6, 3)

        End If

        If i.Length = 9 Then
            TP = Mid(i, 1, 2) + "," + Mid(i, 3, 2) + "," + Mid(i, 5, 2) + "," + Mid(i, 7, 3)

        End If

        If i.Length = 10 Then
            TP = Mid(i, 1, 1) + "," + Mid(i, 2, 2) + "," + Mid(i, 4, 2) + "," + Mid(i, 6, 2) + "," + Mid(i, 8, 3)

        End If
        If i.Length = 11 Then
            TP = Mid(i, 1, 2) + "," + Mid(i, 3, 2) + "," + Mid(i, 5, 2) + "," + Mid(i, 7, 2) + "," + Mid(i, 9, 3)

        End If
        ' For "123456789012", the result is "1,23,45,67,89,012". A string longer than 12
        ' characters matches no branch and gets the empty string.
        If i.Length = 12 Then
            TP = Mid(i, 1, 1) + "," + Mid(i, 2, 2) + "," + Mid(i, 4, 2) + "," + Mid(i, 6, 2) + "," + Mid(i, 8, 2) + "," + Mid(i, 10, 3)

        End If


        ' Assigning to the function name sets the value that is returned.
        IC = TP


    End Function


End Class
