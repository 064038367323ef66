' Builds an illustrated cash-flow report for the selected agency and shows it in WebBrowser1.
' HTMLww first paints a 735 by 917 cover bitmap with the client and agency text and saves it as a
' JPEG beside the program. It then uses that file as the background of an HTML table, followed by
' the cash-flow rows from DataGridView2 and, optionally, a premium table from DataGridView3. The
' cover image is also shown in PicPDF. The JPEG must be saved before DocumentText is set, because
' the page loads the image by file path.
Imports Connections = Perfect_Agent_Plus.Module8.u
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System
Imports System.Drawing
Imports System.IO.Stream
Imports System.Windows.Forms

Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    Private Sub HTMLww()
        ' Coverimag runs before PicCover.Image is copied onto the cover below.
        Coverimag()

        Dim conncVer As New OleDb.OleDbConnection(Connections.strConnAgent)
        Dim ds32 As New DataSet
        Dim dbAgencydata As New DataTable
        ' OleDb binds "?" placeholders by position, not by name, so the "@AgencyCode" name given
        ' below has no effect and only the order of added parameters matters. The SQL "&" operator
        ' joins the four address parts with commas into one Address column.
        Dim dbAgencyadap As New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conncVer)
        dbAgencyadap.SelectCommand.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        dbAgencyadap.Fill(ds32, "AgencyDetails")
        dbAgencydata = ds32.Tables("AgencyDetails")
        ' The size matches the WIDTH and HEIGHT of the HTML table that later uses the saved JPEG
        ' as its background, so the picture fills the table without tiling.
        Dim bmp As New Bitmap(735, 917)
        Dim gg As Graphics = Graphics.FromImage(bmp)


        gg.Clear(Color.YellowGreen)


        Dim pcX As New Pen(Color.Black, 2)
        Dim pcX1 As New Pen(Color.Yellow, 17)
        Dim fntTitle As New Font("Arial", 12, FontStyle.Bold)
        Dim fntAgency As New Font("Arial", 10, FontStyle.Bold)
        Dim fntBold9 As New Font("Arial", 9, FontStyle.Bold)
        Dim fntRegular9 As New Font("Arial", 9, FontStyle.Regular)
        Dim bmp1 As New Bitmap(735, 917)
        Using grr As Graphics = Graphics.FromImage(bmp1)

            Dim Rectdd As New Rectangle(0, 0, 735, 917)
            Dim Rectdd1 As New Rectangle(0, 0, 735, 917)


            ' The source and destination rectangles are the same, and the unit is pixels, so this
            ' copies the top-left 735 by 917 region of PicCover.Image without scaling it.
            grr.DrawImage(PicCover.Image, Rectdd1, Rectdd, GraphicsUnit.Pixel)


        End Using

        gg.DrawImage(bmp1, 0, 0, 735, 917)


        ' Text positions are fixed pixel offsets on the 735 by 917 page, so each line lands in the
        ' same place on the cover no matter how long its value is.
        gg.DrawString(txttitle.Text & " " & txtName.Text, fntTitle, Brushes.Black, New PointF(270, 530))

        gg.DrawString("for Annual Income of Rs. " & txtYlyPrmBudget.Text & "/- ", fntTitle, Brushes.Black, New PointF(230, 570))

        gg.DrawString("from age " & txtFromAge.Text & " to " & txtToAge.Text, fntTitle, Brushes.Black, New PointF(240, 590))


        ' An unknown agency code leaves the agency lines blank.
        ' Items 0 to 4 follow the SELECT order: name, religion, joined address, mobile, email.
        If dbAgencydata.Rows.Count > 0 Then
        gg.DrawString(dbAgencydata.Rows(0).Item(0).ToString, fntAgency, Brushes.Black, New PointF(140, 820))
        gg.DrawString(dbAgencydata.Rows(0).Item(1).ToString, fntBold9, Brushes.Black, New PointF(140, 835))
        gg.DrawString(dbAgencydata.Rows(0).Item(2).ToString, fntRegular9, Brushes.Black, New PointF(140, 855))
        gg.DrawString(dbAgencydata.Rows(0).Item(3).ToString, fntRegular9, Brushes.Black, New PointF(140, 870))
        gg.DrawString(dbAgencydata.Rows(0).Item(4).ToString, fntRegular9, Brushes.Black, New PointF(140, 885))
        End If
        ' gg is released before the save so every drawing call is finished on bmp when it is
        ' written out.
        gg.Dispose()
        pcX.Dispose()
        pcX1.Dispose()
        fntTitle.Dispose()
        fntAgency.Dispose()
        fntBold9.Dispose()
        fntRegular9.Dispose()

        ' The file is overwritten on every call, and the HTML below refers to this same path.
        bmp.Save(Application.StartupPath & "\ImageName.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

        ' bmp becomes the new picture, and the previous one is released only after it has been
        ' replaced. This keeps PicPDF from ever holding a disposed image.
        Dim oldImage As Image = PicPDF.Image
        PicPDF.Image = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

        ' String1 holds the page head, the cover table and the opening tag of the cash-flow table.
        ' String2 holds the rows and String3 the closing tags, and the three are joined at the
        ' end.
        Dim String1 As String = "<!doctype html><html><head><title>My First Web Page</title></head><!-- Codes by HTML.am --><!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags --><style type='text/css'> .myTable{background-color:#eee;border-collapse:collapse; } .myTable th { background-color:#62A5A4;color:white; } .myTable td, .myTable th { padding:5px;border:1px solid #000; }</style><!-- End Styles --><body bgcolor='#E6E6FA'><TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'><TR><TD></TD></TR></TABLE >" & _
                                "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"


        ' String2 starts as Nothing, and VB treats Nothing as an empty string in concatenation, so
        ' the first += works.
        Dim String2 As String

        ' When checked, the table has eleven columns, including grid cell 7 under "Surrender
        ' Value". Otherwise that header and cell 7 are both left out, which keeps each header
        ' above its value.
        If CheckBox1.Checked = True Then
            String1 += "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Surrender Value</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"
            Dim TotalAmt, PLValue, LoanValue, SurrenderValue, MaturityValue As Integer

            ' With an empty grid, the loop body never runs, so the totals row shows zeros.
            For ath = 0 To DataGridView2.Rows.Count - 1

                ' Cells 4, 5, 6, 9 and 10 are summed by late-bound conversion into Integer totals.
                TotalAmt += DataGridView2.Rows(ath).Cells(4).Value
                PLValue += DataGridView2.Rows(ath).Cells(5).Value
                LoanValue += DataGridView2.Rows(ath).Cells(6).Value
                SurrenderValue += DataGridView2.Rows(ath).Cells(9).Value
                MaturityValue += DataGridView2.Rows(ath).Cells(10).Value

                String2 += "<TR><TD>" & DataGridView2.Rows(ath).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(ath).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(3).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(7).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(8).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(10).Value) & "</TD></TR>"

            Next

            ' The totals row uses th cells, and the blanks pad it so that each sum sits under the
            ' column showing the same grid cell, 4, 5, 6, 9 and 10. For example, the sum of cell 9
            ' is in the tenth position, under "Maturity Value".
            String2 += "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(TotalAmt) & "</th><th>" & IC(PLValue) & "</th><th>" & IC(LoanValue) & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(SurrenderValue) & "</th><th>" & IC(MaturityValue) & "</th>"

        Else
            ' This ten-column version skips grid cell 7, so cells 8, 9 and 10 take the last three
            ' columns.
            String1 += "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"
            Dim TotalAmt, PLValue, LoanValue, SurrenderValue, MaturityValue As Integer

            For ath = 0 To DataGridView2.Rows.Count - 1

                TotalAmt += DataGridView2.Rows(ath).Cells(4).Value
                PLValue += DataGridView2.Rows(ath).Cells(5).Value
                LoanValue += DataGridView2.Rows(ath).Cells(6).Value
                SurrenderValue += DataGridView2.Rows(ath).Cells(9).Value
                MaturityValue += DataGridView2.Rows(ath).Cells(10).Value

                String2 += "<TR><TD>" & DataGridView2.Rows(ath).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(ath).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(3).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(8).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(ath).Cells(10).Value) & "</TD></TR>"

            Next

            ' Only one blank comes before the last three sums here, compared with two in the other
            ' branch, because the cell 7 column is missing.
            String2 += "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(TotalAmt) & "</th><th>" & IC(PLValue) & "</th><th>" & IC(LoanValue) & "</th><th>" & "" & "</th><th>" & IC(SurrenderValue) & "</th><th>" & IC(MaturityValue) & "</th>"
        End If

        If Acopy.Checked = True Then
            ' Closes the cash-flow table and opens a second table with the same style. If Acopy is
            ' unchecked, String3's "</table>" closes the cash-flow table instead.
            String2 = String2 & "</table><BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
            String2 += "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Accidental SA</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium</th><th>ECS Premium</th><th>Monthly Premium</th><th>Single Premium</th>"
            ' The last grid row is not listed here because it is printed as the totals row. With
            ' four rows, rows 0 to 2 are listed and row 3 becomes the Total line.
            For ath = 0 To DataGridView3.Rows.Count - 2

                ' Cells 0, 1 and 2 are joined with slashes into the "Plan/Term/PPT" column. Cells
                ' 3 to 5 are not shown, and cells 6 to 13 fill the eight amount columns.
                String2 += "<TR><TD>" & DataGridView3.Rows(ath).Cells(0).Value & "/" & DataGridView3.Rows(ath).Cells(1).Value & "/" & DataGridView3.Rows(ath).Cells(2).Value & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(6).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(7).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(8).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(9).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(10).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(11).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(12).Value) & "</TD><TD>" & IC(DataGridView3.Rows(ath).Cells(13).Value) & "</TD></TR>"

            Next
            Dim Data2 As Integer = DataGridView3.Rows.Count - 1
            ' The totals are read directly from the grid's last row, not summed here.
            String2 += "<th>Total</th><th>" & IC(DataGridView3.Rows(Data2).Cells(6).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(7).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(8).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(9).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(10).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(11).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(12).Value) & "</th><th>" & IC(DataGridView3.Rows(Data2).Cells(13).Value) & "</th>"
        End If

        Dim String3 As String = "</table><BR><BR><BR></body></html>"

        ' Setting DocumentText renders the HTML directly in the control, and the background image
        ' is loaded from the JPEG saved earlier.
        WebBrowser1.DocumentText = String1 & String2 & String3

    End Sub

End Class
