' Builds a printable illustration of a plan in two stages: a cover bitmap, then an HTML page shown
' in WebBrowser1. The cover is a copy of PicCover's image with shadowed headings and text from
' Lines at indices 0 to 14, the client's title and name, and agency details fetched by the
' AgencyCode combo value. It is saved as a JPEG in the startup folder and the page uses that file
' as a full-size background. After the cover come a cash-flow table built from DataGridView2 and,
' when Acopy is checked, an all-mode premium table built from DataGridView3. Coverimag and
' PlanFeaturs run before anything is drawn, and Lines must hold at least fifteen entries.
Imports System.Data.OleDb

Partial Public Class So814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its output is the saved JPEG, PicPDF's image and
    ''' WebBrowser1's document.
    ''' </summary>
    Private Sub HTML()


        ' These two run before any Lines entry or form value is read, so whatever they prepare is
        ' in place for the drawing below.
        Coverimag()
        PlanFeaturs()

        Dim myPen As Pen
        Dim s As Pen
        Dim myBitmap As Bitmap
        Dim ch As String


        Dim objConnection As OleDbConnection = New OleDbConnection(strConnAgent)

        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
        ' The SQL joins the four address parts with commas into one Address column, so the result
        ' has exactly five columns (name, religion, address, mobile, email) that Item(0) to
        ' Item(4) read below. OleDb binds parameters by position, so only the single ? matters and
        ' not the name given to it.
        objDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", objConnection)
        objDataAdapter1.SelectCommand.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        ' Fill opens and closes the connection itself when it is closed, and it stores the rows
        ' under the table name read back on the next line.
        objDataAdapter1.Fill(objDataSet, "AgencyDetails")
        objDataTable = objDataSet.Tables("AgencyDetails")

        ' 735 by 917 matches the WIDTH and HEIGHT of the background table in the HTML, so the
        ' image fills that table exactly.
        myBitmap = New Bitmap(735, 917)
        Dim gr As Graphics = Graphics.FromImage(myBitmap)
        ' The green fill shows only where the drawn cover image is transparent.
        gr.Clear(Color.YellowGreen)
        myPen = New Pen(Color.Black, 2)
        s = New Pen(Color.Yellow, 17)

        Dim cover As New Bitmap(735, 917)
        Using g = Graphics.FromImage(cover)
            Dim DestR As New Rectangle(0, 0, 735, 917)
            ' Source and destination rectangles are the same size, so the top-left 735 by 917
            ' pixels of the picture are copied without scaling.
            Dim ScrR As New Rectangle(0, 0, 735, 917)
            g.DrawImage(PicCover.Image, DestR, ScrR, GraphicsUnit.Pixel)
        End Using

        gr.DrawImage(cover, 0, 0, 735, 917)
        cover.Dispose()
        Dim fnt17B As New Font("Arial", 17, FontStyle.Bold)
        Dim fnt12B As New Font("Arial", 12, FontStyle.Bold)
        Dim fnt18B As New Font("Arial", 18, FontStyle.Bold)
        Dim fnt10B As New Font("Arial", 10, FontStyle.Bold)
        Dim fnt11B As New Font("Arial", 11, FontStyle.Bold)
        Dim fnt9B As New Font("Arial", 9, FontStyle.Bold)
        Dim fnt9R As New Font("Arial", 9, FontStyle.Regular)

        ch = txttitle.Text & " " & txtName.Text

        ' Each heading is drawn twice, light gray offset by 3 pixels and then dark red on top,
        ' which gives a drop shadow; reversing the order would hide the red text.
        gr.DrawString(Lines(0), fnt17B, Brushes.LightGray, New PointF(95, 45))
        gr.DrawString(Lines(0), fnt17B, Brushes.DarkRed, New PointF(92, 42))

        gr.DrawString(Lines(1), fnt17B, Brushes.LightGray, New PointF(105, 65))
        gr.DrawString(Lines(1), fnt17B, Brushes.DarkRed, New PointF(102, 62))

        gr.DrawString("Exclusively Prepared For :    " & ch, fnt12B, Brushes.Black, New PointF(120, 440))

        gr.DrawString(Lines(2), fnt18B, Brushes.LightGray, New PointF(290, 490))
        gr.DrawString(Lines(2), fnt18B, Brushes.DarkRed, New PointF(287, 487))

        gr.DrawString(Lines(3), fnt10B, Brushes.Black, New PointF(75, 520))
        gr.DrawString(Lines(4), fnt10B, Brushes.Black, New PointF(75, 540))
        gr.DrawString(Lines(5), fnt10B, Brushes.Black, New PointF(75, 560))
        gr.DrawString(Lines(6), fnt10B, Brushes.Black, New PointF(75, 580))
        gr.DrawString(Lines(7), fnt10B, Brushes.Black, New PointF(75, 600))
        gr.DrawString(Lines(8), fnt10B, Brushes.Black, New PointF(75, 620))
        gr.DrawString(Lines(9), fnt10B, Brushes.Black, New PointF(75, 640))
        gr.DrawString(Lines(10), fnt10B, Brushes.Black, New PointF(75, 660))
        gr.DrawString(Lines(11), fnt10B, Brushes.Black, New PointF(75, 680))
        gr.DrawString(Lines(12), fnt10B, Brushes.Black, New PointF(75, 700))
        gr.DrawString(Lines(13), fnt10B, Brushes.Black, New PointF(75, 720))
        gr.DrawString(Lines(14), fnt10B, Brushes.Black, New PointF(75, 740))
        gr.DrawString("PREPARED BY :", fnt11B, Brushes.Black, New PointF(290, 805))
        ' Only the first matching agency row is used; if no row matches the code, Rows(0) throws
        ' and no page is built.
        gr.DrawString(objDataTable.Rows(0).Item(0).ToString(), fnt10B, Brushes.Black, New PointF(75, 820))
        gr.DrawString(objDataTable.Rows(0).Item(1).ToString(), fnt9B, Brushes.Black, New PointF(75, 835))
        gr.DrawString(objDataTable.Rows(0).Item(2).ToString(), fnt9R, Brushes.Black, New PointF(75, 855))
        gr.DrawString(objDataTable.Rows(0).Item(3).ToString(), fnt9R, Brushes.Black, New PointF(75, 870))
        gr.DrawString(objDataTable.Rows(0).Item(4).ToString(), fnt9R, Brushes.Black, New PointF(75, 885))
        ' Fonts, the graphics object and pens are released here, but the bitmap stays alive
        ' because PicPDF displays it.
        fnt17B.Dispose()
        fnt12B.Dispose()
        fnt18B.Dispose()
        fnt10B.Dispose()
        fnt11B.Dispose()
        fnt9B.Dispose()
        fnt9R.Dispose()
        gr.Dispose()
        myPen.Dispose()
        s.Dispose()


        ' Overwrites the same file on every run. The page below points its background at this
        ' path, so the save must come before DocumentText is set.
        myBitmap.Save(System.Windows.Forms.Application.StartupPath & "\ImageName.jpg", Imaging.ImageFormat.Jpeg) ' Saves the image
        PicPDF.Image = myBitmap

        Dim i As Integer
        Dim re As String
        ' These are Integer totals of cells 4, 5, 6, 9 and 10, filled by the loops below; each sum
        ' of an Integer and a cell value is converted back to Integer, so fractional amounts are
        ' rounded at every step.
        Dim sums As Integer = 0
        Dim sums1 As Integer = 0
        Dim sums2 As Integer = 0
        Dim sums4 As Integer = 0
        Dim sums5 As Integer = 0
        ' Holds the page head and CSS for myTable, the cover table whose background is the saved
        ' JPEG, a heading, and the opening tag of the cash-flow table, which the branches below
        ' fill.
        Dim t As String = "<!doctype html><html><head><title>My First Web Page</title></head><!-- Codes by HTML.am --><!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags --><style type='text/css'> .myTable{background-color:#eee;border-collapse:collapse; } .myTable th { background-color:#62A5A4;color:white; } .myTable td, .myTable th { padding:5px;border:1px solid #000; }</style><!-- End Styles --><body bgcolor='#E6E6FA'><TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'><TR><TD></TD></TR></TABLE ><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"


        re = t

        ' When checked, the table has eleven columns including Surrender Value from cell 7;
        ' otherwise cell 7 is left out and there are ten.
        If CheckBox1.Checked = True Then
            re = re & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Surrender Value</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"

            ' Every grid row becomes a body row; unlike DataGridView3 below, no row is set aside
            ' for totals.
            For i = 0 To DataGridView2.Rows.Count - 1

                sums = sums + DataGridView2.Rows(i).Cells(4).Value
                sums1 = sums1 + DataGridView2.Rows(i).Cells(5).Value
                sums2 = sums2 + DataGridView2.Rows(i).Cells(6).Value
                sums4 = sums4 + DataGridView2.Rows(i).Cells(9).Value
                sums5 = sums5 + DataGridView2.Rows(i).Cells(10).Value


                ' Year and age from cells 0 and 1 are written raw, while each amount column passes
                ' through IC.
                re = re & "<TR><TD>" & DataGridView2.Rows(i).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(i).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(3).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(7).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(8).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(10).Value) & "</TD></TR>"

            Next
            ' Total cells are header cells, with empty cells under the columns that have no total
            ' so the eleven positions stay aligned with the header.
            re = re & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(sums) & "</th><th>" & IC(sums1) & "</th><th>" & IC(sums2) & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(sums4) & "</th><th>" & IC(sums5) & "</th>"

        Else
            re = re & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"

            For i = 0 To DataGridView2.Rows.Count - 1

                sums = sums + DataGridView2.Rows(i).Cells(4).Value
                sums1 = sums1 + DataGridView2.Rows(i).Cells(5).Value
                sums2 = sums2 + DataGridView2.Rows(i).Cells(6).Value
                sums4 = sums4 + DataGridView2.Rows(i).Cells(9).Value
                sums5 = sums5 + DataGridView2.Rows(i).Cells(10).Value


                re = re & "<TR><TD>" & DataGridView2.Rows(i).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(i).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(3).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(8).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(i).Cells(10).Value) & "</TD></TR>"

            Next
            ' Same totals row with ten cells; the blank before sums4 sits under Loan Value.
            re = re & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(sums) & "</th><th>" & IC(sums1) & "</th><th>" & IC(sums2) & "</th><th>" & "" & "</th><th>" & IC(sums4) & "</th><th>" & IC(sums5) & "</th>"

        End If

        If Acopy.Checked = True Then
            ' Closes the cash-flow table and opens the premium table with the same styling and
            ' background.
            re = re & "</table><BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"


            re = re & "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Accidental SA</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium</th><th>ECS Premium</th><th>Monthly Premium</th><th>Single Premium</th>"


            Dim j As Integer
            Dim k As Integer


            ' Stops at Count - 2 because the last grid row is read as the totals row below. With
            ' one row the loop does nothing and that row becomes the total; with no rows k is -1
            ' and Rows(k) throws.
            For j = 0 To DataGridView3.Rows.Count - 2

                ' The first cell joins cells 0, 1 and 2 with slashes and adds the asterisk that
                ' the footnote below explains; cells 3 to 5 are not shown, and cells 6 to 13 fill
                ' the eight amount columns.
                re = re & "<TR><TD>" & DataGridView3.Rows(j).Cells(0).Value & "/" & DataGridView3.Rows(j).Cells(1).Value & "/" & DataGridView3.Rows(j).Cells(2).Value & "* </TD><TD>" & IC(DataGridView3.Rows(j).Cells(6).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(7).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(8).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(9).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(10).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(11).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(12).Value) & "</TD><TD>" & IC(DataGridView3.Rows(j).Cells(13).Value) & "</TD></TR>"

            Next

            k = DataGridView3.Rows.Count - 1

            re = re & "<th>Total</th><th>" & IC(DataGridView3.Rows(k).Cells(6).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(7).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(8).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(9).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(10).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(11).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(12).Value) & "</th><th>" & IC(DataGridView3.Rows(k).Cells(13).Value) & "</th>"

            ' Closes the premium table and adds the footnote that explains the asterisk.
            re = re & "</table><br><table><tr><td>* With 10 Yealy Installment in Advance Settlement Option.</td></tr></table>"

        End If

        ' Closes the last open table and ends the document.
        Dim l As String = "</table><BR><BR><BR></body></html>"

        ' Setting DocumentText makes the control load the markup, and the local background images
        ' are read from disk at that point.
        Me.WebBrowser1.DocumentText = re + "" + l

    End Sub

End Class
