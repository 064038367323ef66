' Builds a printable illustration page. A 735x917 bitmap is made from the cover picture, and the
' client's name, income budget, age range and the selected agency's details are drawn on it. The
' bitmap is saved as a JPEG in the application folder, and that JPEG becomes the background of an
' HTML table. Below it, the DataGridView2 rows are written out as a cash-flow table with a totals
' line, and the DataGridView3 premium table follows when Acopy is checked. The markup is then
' given to WebBrowser1 and reads the JPEG by path, so the save has to come before DocumentText is
' set.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging
Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the cover image and the whole illustration page, then shows the page in WebBrowser1.
    ''' It needs values in PicCover.Image and both grids; the agency lines stay blank when no
    ''' AgencyMaster row matches the selected agency code.
    ''' </summary>
    Private Sub HTMLww()

        Coverimag()
        ' The adapter's Fill opens and closes this connection on its own, so nothing here opens
        ' it.
        Dim myConnection As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim myDataSet3 As New DataSet()
        Dim myDataTable3 As New DataTable()
        ' The query joins four address columns, separated by commas, into a single Address column,
        ' which is the third field the drawing code reads.
        Dim myCommand As New System.Data.OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", myConnection)
        ' OleDb binds "?" placeholders by position, so the parameter name has no effect and only
        ' the order of Add calls matters.
        myCommand.SelectCommand.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        myCommand.Fill(myDataSet3, "AgencyDetails")
        myDataTable3 = myDataSet3.Tables("AgencyDetails")
        Dim sting As String
        Dim sting1 As String
        Dim Sting2 As String
        Dim Img As Bitmap

        ' The canvas size matches the WIDTH and HEIGHT of the HTML background table, so the saved
        ' image fills that table one-to-one.
        Img = New Bitmap(735, 917)

        Dim G As Graphics

        G = Graphics.FromImage(Img)

        G.Clear(Color.YellowGreen)
        Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Black, 2)
        Dim myPen1 As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Yellow, 17)
        Dim bitm3 As New Bitmap(735, 917)
        Dim g3 As Graphics = Graphics.FromImage(bitm3)

        Using g1 As Graphics = g3

            Dim Sourcex As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim DEstinationx As Rectangle = New Rectangle(0, 0, 735, 917)
            ' Source and destination rectangles are equal, so the top-left 735x917 pixels of the
            ' cover are copied at 1:1 scale. The Using block disposes g3 through its alias g1.
            g1.DrawImage(PicCover.Image, DEstinationx, Sourcex, GraphicsUnit.Pixel)
        End Using
        ' G was cleared to YellowGreen first, so that colour shows wherever the copied cover left
        ' bitm3 transparent.
        G.DrawImage(bitm3, 0, 0, 735, 917)
        bitm3.Dispose()
        Dim fnt12B As New Font("Arial", 12, FontStyle.Bold)
        Dim fnt10B As New Font("Arial", 10, FontStyle.Bold)
        Dim fnt9B As New Font("Arial", 9, FontStyle.Bold)
        Dim fnt9R As New Font("Arial", 9, FontStyle.Regular)
        ' Coordinates are pixels on the 735-wide canvas. These three lines sit at y 530, 570 and
        ' 590, and the agency block below runs from y 820 to 885.
        G.DrawString(txttitle.Text & " " & txtName.Text, fnt12B, Brushes.Black, New PointF(270, 530))
        G.DrawString("for Annual Income of Rs. " & txtYlyPrmBudget.Text & "/- ", fnt12B, Brushes.Black, New PointF(230, 570))
        G.DrawString("from age " & txtFromAge.Text & " to " & txtToAge.Text, fnt12B, Brushes.Black, New PointF(240, 590))


        ' A code with no AgencyMaster row leaves the agency lines blank. Columns 0 to 4
        ' follow the SELECT order: name, religion, address, mobile and email.
        If myDataTable3.Rows.Count > 0 Then
        G.DrawString(myDataTable3.Rows(0)(0).ToString(), fnt10B, Brushes.Black, New PointF(140, 820))
        G.DrawString(myDataTable3.Rows(0)(1).ToString(), fnt9B, Brushes.Black, New PointF(140, 835))
        G.DrawString(myDataTable3.Rows(0)(2).ToString(), fnt9R, Brushes.Black, New PointF(140, 855))
        G.DrawString(myDataTable3.Rows(0)(3).ToString(), fnt9R, Brushes.Black, New PointF(140, 870))
        G.DrawString(myDataTable3.Rows(0)(4).ToString(), fnt9R, Brushes.Black, New PointF(140, 885))
        End If
        ' The drawing objects are released here. Img stays in use, because it is saved and then
        ' handed to PicPDF.
        fnt12B.Dispose()
        fnt10B.Dispose()
        fnt9B.Dispose()
        fnt9R.Dispose()
        G.Dispose()
        myPen.Dispose()
        myPen1.Dispose()

        ' A fixed file name is used, so each call overwrites the previous image. The BACKGROUND
        ' attribute below points to this same path.
        Img.Save(Application.StartupPath & "\ImageName" & ".jpg", ImageFormat.Jpeg)
        PicPDF.Image = Img

        ' The first table only exists to show the saved image as its background. After it come the
        ' heading and the opening tag of the cash-flow table.
        sting = "<!doctype html><html><head><title>My First Web Page</title></head><!-- Codes by HTML.am --><!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags --><style type='text/css'> " & _
    ".myTable{background-color:#eee;border-collapse:collapse; } .myTable th { background-color:#62A5A4;color:white; } .myTable td, .myTable th { padding:5px;border:1px solid #000; }" & _
    "</style><!-- End Styles --><body bgcolor='#E6E6FA'><TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'>" & _
                "<TR><TD></TD></TR></TABLE ><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"

        ' CheckBox1 decides whether the Surrender Value column (cell 7) is shown. Checked gives 11
        ' columns, unchecked gives 10.
        If CheckBox1.Checked = True Then
            sting = sting & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Surrender Value</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"
            ' The totals are Integer and are summed from cell values through implicit conversion,
            ' so a cell value that cannot convert to a number stops the page build.
            Dim totapre As Integer = 0
            Dim totloanamt As Integer = 0
            Dim totnetprem As Integer = 0
            Dim totsurval As Integer = 0
            Dim totmatval As Integer = 0
            ' This loop covers every grid row, including the last one, unlike the DataGridView3
            ' loop below.
            For v = 0 To DataGridView2.Rows.Count - 1

                ' Cells 4, 5, 6, 9 and 10 are summed. By header order these are Premium, Tax
                ' Saved, Net Premium, Maturity Value and Net Received. For example, cell 4 values
                ' of 1000 and 1200 put 2200 under Premium.
                totapre = totapre + DataGridView2.Rows(v).Cells(4).Value
                totloanamt = totloanamt + DataGridView2.Rows(v).Cells(5).Value
                totnetprem = totnetprem + DataGridView2.Rows(v).Cells(6).Value
                totsurval = totsurval + DataGridView2.Rows(v).Cells(9).Value
                totmatval = totmatval + DataGridView2.Rows(v).Cells(10).Value

                ' Year and Age (cells 0 and 1) are written raw, while every other cell goes
                ' through IC.
                sting = sting & "<TR><TD>" & DataGridView2.Rows(v).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(v).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(3).Value) & _
                    "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(7).Value) & _
                                    "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(8).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(v).Cells(10).Value) & "</TD></TR>"

            Next v

            ' The totals use th cells so they get the header styling. Their 11 cells line up with
            ' the 11 headers, with blanks under Year, both Risk columns, Surrender Value and Loan
            ' Value.
            sting = sting & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(totapre) & "</th><th>" & IC(totloanamt) & "</th><th>" & IC(totnetprem) & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(totsurval) & "</th><th>" & IC(totmatval) & "</th>"
        Else
            sting = sting & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th><th>Maturity Value</th><th>Net Received</th>"
            Dim totapre As Integer = 0
            Dim totloanamt As Integer = 0
            Dim totnetprem As Integer = 0
            Dim totsurval As Integer = 0
            Dim totmatval As Integer = 0

            For j = 0 To DataGridView2.Rows.Count - 1

                totapre = totapre + DataGridView2.Rows(j).Cells(4).Value
                totloanamt = totloanamt + DataGridView2.Rows(j).Cells(5).Value
                totnetprem = totnetprem + DataGridView2.Rows(j).Cells(6).Value
                totsurval = totsurval + DataGridView2.Rows(j).Cells(9).Value
                totmatval = totmatval + DataGridView2.Rows(j).Cells(10).Value

                ' Cell 7 is skipped here, so cell 8 falls under Loan Value and the row has the
                ' same 10 cells as the header.
                sting = sting & "<TR><TD>" & DataGridView2.Rows(j).Cells(0).Value & "</TD><TD>" & DataGridView2.Rows(j).Cells(1).Value & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(2).Value) & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(3).Value) & _
                                "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(4).Value) & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(5).Value) & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(6).Value) & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(8).Value) & _
                                                "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(9).Value) & "</TD><TD>" & IC(DataGridView2.Rows(j).Cells(10).Value) & "</TD></TR>"

            Next j

            ' Ten cells, with a blank under Loan Value, so each sum stays under the same heading
            ' as in the checked branch.
            sting = sting & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & IC(totapre) & "</th><th>" & IC(totloanamt) & "</th><th>" & IC(totnetprem) & "</th><th>" & "" & "</th><th>" & IC(totsurval) & "</th><th>" & IC(totmatval) & "</th>"

        End If


        ' This closes the cash-flow table before opening the premium table. When Acopy is
        ' unchecked, the closing tag in sting1 ends the cash-flow table instead.
        If Acopy.Checked = True Then
            sting = sting & "</table><BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3><table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
            sting = sting & "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Accidental SA</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium</th><th>ECS Premium</th><th>Monthly Premium</th><th>Single Premium</th>"


            ' The loop stops one row short because the grid's last row is written as the Total
            ' line. For example, with 4 rows, rows 0 to 2 are listed and row 3 becomes the total.
            ' Cells 3 to 5 are never shown.
            For p = 0 To DataGridView3.Rows.Count - 2


                ' Cells 0, 1 and 2 are joined with slashes to form the Plan/Term/PPT text.
                sting = sting & "<TR><TD>" & DataGridView3.Rows(p).Cells(0).Value & "/" & DataGridView3.Rows(p).Cells(1).Value & "/" & DataGridView3.Rows(p).Cells(2).Value & "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(6).Value) & "</TD>" & _
                    "<TD>" & IC(DataGridView3.Rows(p).Cells(7).Value) & "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(8).Value) & _
                    "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(9).Value) & "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(10).Value) & _
                    "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(11).Value) & "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(12).Value) & "</TD><TD>" & IC(DataGridView3.Rows(p).Cells(13).Value) & "</TD></TR>"

            Next p

            ' With no rows in DataGridView3, j1 is -1 and the Rows lookup on the next line fails.
            Dim j1 As Integer = DataGridView3.Rows.Count - 1
            sting = sting & "<th>" & "Total" & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(6).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(7).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(8).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(9).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(10).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(11).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(12).Value) & "</th><th>" & IC(DataGridView3.Rows(j1).Cells(13).Value) & "</th>"
        End If
        sting1 = "</table><BR><BR><BR></body></html>"
        ' Setting DocumentText makes WebBrowser1 load the page, including the JPEG saved above.
        WebBrowser1.DocumentText = sting & Sting2 & sting1

    End Sub


End Class
