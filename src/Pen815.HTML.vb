' Builds a printable proposal page on the form. It fetches the selected agency's details over
' OleDb and draws a 735x917 cover bitmap from PicCover.Image, with client and agency text on top.
' The bitmap is saved as a JPEG in the startup folder, and the HTML uses that JPEG as the
' background of its first table. Below it come a cash-flow table built from DataGridView2 and, if
' Acopy is checked, an all-mode premium table built from DataGridView3. The JPEG must be written
' before the HTML that points to it is loaded, and PicCover.Image is read only after Coverimag has
' run.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    Private Sub HTML()

        Dim Connection7 As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim da As OleDbDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        ' The four address columns are joined with commas into one Address column, so the result
        ' has exactly five columns, read later by index 0 to 4. OleDb binds "?" placeholders by
        ' position, so the parameter name passed below has no effect. Fill opens and closes the
        ' connection itself.
        da = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", Connection7)
        da.SelectCommand.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        da.Fill(ds, "AgencyDetails")
        dt = ds.Tables("AgencyDetails")


        ' Running totals start at zero and are Integer, so each sum is held as a whole number.
        ' Both table branches fill them from grid cells 4, 5, 6, 9 and 10.
        Dim psurv As Integer
        Dim prtom As Integer
        Dim pdeath As Integer
        Dim prcvdsav As Integer
        Dim prcvdmv As Integer

        Coverimag()
        Dim mybitmap199 As Bitmap
        mybitmap199 = New Bitmap(735, 917)
        Dim g2234 As Graphics
        g2234 = Graphics.FromImage(mybitmap199)
        g2234.Clear(Color.YellowGreen)

        Dim myPen12 As Pen
        Dim myPen11 As Pen
        myPen12 = New Pen(Drawing.Color.Black, 2)
        myPen11 = New Pen(Drawing.Color.Yellow, 17)


        Dim QMB As New Bitmap(735, 917)

        ' The source and destination rectangles are equal, so the top-left 735x917 pixels of the
        ' cover are copied one to one, with no scaling.
        Dim Gfx As Graphics = Graphics.FromImage(QMB)
        Try
            Dim BCRECT As New Rectangle(0, 0, 735, 917)
            Dim ACRECT As New Rectangle(0, 0, 735, 917)
            Gfx.DrawImage(PicCover.Image, ACRECT, BCRECT, GraphicsUnit.Pixel)
        Finally
            ' Finally disposes the Graphics even when DrawImage throws.
            If (Not Gfx Is Nothing) Then DirectCast(Gfx, IDisposable).Dispose()
        End Try

        ' The copy is painted over the YellowGreen fill, so the fill shows only where the cover is
        ' transparent or smaller than the canvas.
        g2234.DrawImage(QMB, 0, 0, 735, 917)
        QMB.Dispose()

        Dim fntArial12B As New Font("Arial", 12, FontStyle.Bold)
        Dim fntArial10B As New Font("Arial", 10, FontStyle.Bold)
        Dim fntArial9B As New Font("Arial", 9, FontStyle.Bold)
        Dim fntArial9R As New Font("Arial", 9, FontStyle.Regular)

        ' Positions are fixed pixels on the 735x917 canvas: name at y 530, income at 570 and age
        ' range at 590.
        g2234.DrawString(txttitle.Text & " " & txtName.Text, fntArial12B, Brushes.Black, New PointF(270, 530))
        g2234.DrawString("for Annual Income of Rs. " & txtYlyPrmBudget.Text & "/- ", fntArial12B, Brushes.Black, New PointF(230, 570))
        g2234.DrawString("from age " & txtFromAge.Text & " to " & txtToAge.Text, fntArial12B, Brushes.Black, New PointF(240, 590))

        ' An unknown agency code leaves the agency lines blank.
        If dt.Rows.Count > 0 Then
        ' Indices follow the query's column order: name, religion, joined address, mobile and
        ' email, stacked from y 820 down to 885.
        g2234.DrawString(dt.Rows(0)(0).ToString, fntArial10B, Brushes.Black, New PointF(140, 820))
        g2234.DrawString(dt.Rows(0)(1).ToString, fntArial9B, Brushes.Black, New PointF(140, 835))
        g2234.DrawString(dt.Rows(0)(2).ToString, fntArial9R, Brushes.Black, New PointF(140, 855))
        g2234.DrawString(dt.Rows(0)(3).ToString, fntArial9R, Brushes.Black, New PointF(140, 870))

        g2234.DrawString(dt.Rows(0)(4).ToString, fntArial9R, Brushes.Black, New PointF(140, 885))
        End If

        ' The Graphics is disposed before Save so that all drawing is finished. mybitmap199 itself
        ' stays alive because it becomes PicPDF.Image.
        fntArial12B.Dispose()
        fntArial10B.Dispose()
        fntArial9B.Dispose()
        fntArial9R.Dispose()
        myPen12.Dispose()
        myPen11.Dispose()
        g2234.Dispose()

        ' The same file is overwritten on each call. Header1 points to this path as the background
        ' of the cover table.
        mybitmap199.Save(Application.StartupPath & "\ImageName.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        PicPDF.Image = mybitmap199

        Dim Header1 As String
        Dim Body1 As String
        Dim Footer1 As String

        ' The cover table is sized 735x917 to match the bitmap, so the JPEG fills it once. The
        ' cash-flow table opened at the end is left open here and is closed later by Body1 or
        ' Footer1.
        Header1 = "<!doctype html><html><head><title>My First Web Page</title></head>" & _
            "<!-- Codes by HTML.am -->" & _
            "<!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags -->" & _
            "<style type='text/css'> " & _
            ".myTable{background-color:#eee;border-collapse:collapse; } " & _
            ".myTable th { background-color:#62A5A4;color:white; } " & _
            ".myTable td, .myTable th { padding:5px;border:1px solid #000; }" & _
            "</style>" & _
            "<!-- End Styles -->" & _
            "<body bgcolor='#E6E6FA'>" & _
            "<TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'>" & _
            "<TR><TD></TD></TR>" & _
            "</TABLE >" & _
            "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3>" & _
            "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"

        ' Body1 starts as Nothing, which the & operator treats as an empty string. When checked,
        ' the table gets 11 columns including Surrender Value from cell 7. When unchecked, cell 7
        ' and its header are left out, giving 10 columns.
        If CheckBox1.Checked = True Then
            Body1 = Body1 & "<th>Year</th>" & "<th>Age</th>" & "<th>Risk Covered Normal</th>" & "<th>Risk Covered Accidental</th>" & "<th>Premium</th>" & "<th>Tax Saved</th>" & "<th>Net Premium</th>" & "<th>Surrender Value</th>" & "<th>Loan Value</th>" & "<th>Maturity Value</th>" & "<th>Net Received</th>"
            ' Every grid row is listed and added to the totals. An empty grid gives a header row
            ' and a totals row of zeros.
            For i1 = 0 To DataGridView2.Rows.Count - 1
                psurv = psurv + DataGridView2.Rows(i1).Cells(4).Value
                prtom = prtom + DataGridView2.Rows(i1).Cells(5).Value
                pdeath = pdeath + DataGridView2.Rows(i1).Cells(6).Value
                prcvdsav = prcvdsav + DataGridView2.Rows(i1).Cells(9).Value
                prcvdmv = prcvdmv + DataGridView2.Rows(i1).Cells(10).Value
                ' Year and Age, from cells 0 and 1, are written raw; every other cell goes through
                ' IC.
                Body1 = Body1 & "<TR>" & "<TD>" & DataGridView2.Rows(i1).Cells(0).Value & "</TD>" & "<TD>" & DataGridView2.Rows(i1).Cells(1).Value & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(2).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(3).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(4).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(5).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(6).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(7).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(8).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(9).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(10).Value) & "</TD>" & "</TR>"
            Next
            ' The totals row puts blanks under Year, the two risk columns, Surrender Value and
            ' Loan Value, so that each sum lines up under its own cell's column.
            Body1 = Body1 & "<th>" & "" & "</th>" & "<th>" & "Total :" & "</th>" & "<th>" & "" & "</th>" & "<th>" & "" & "</th>" & "<th>" & IC(psurv) & "</th>" & "<th>" & IC(prtom) & "</th>" & "<th>" & IC(pdeath) & "</th>" & "<th>" & "" & "</th>" & "<th>" & "" & "</th>" & "<th>" & IC(prcvdsav) & "</th>" & "<th>" & IC(prcvdmv) & "</th>"

        Else
            Body1 = Body1 & "<th>Year</th>" & "<th>Age</th>" & "<th>Risk Covered Normal</th>" & "<th>Risk Covered Accidental</th>" & "<th>Premium</th>" & "<th>Tax Saved</th>" & "<th>Net Premium</th>" & "<th>Loan Value</th>" & "<th>Maturity Value</th>" & "<th>Net Received</th>"
            For i1 = 0 To DataGridView2.Rows.Count - 1
                psurv = psurv + DataGridView2.Rows(i1).Cells(4).Value
                prtom = prtom + DataGridView2.Rows(i1).Cells(5).Value
                pdeath = pdeath + DataGridView2.Rows(i1).Cells(6).Value
                prcvdsav = prcvdsav + DataGridView2.Rows(i1).Cells(9).Value
                prcvdmv = prcvdmv + DataGridView2.Rows(i1).Cells(10).Value
                Body1 = Body1 & "<TR>" & "<TD>" & DataGridView2.Rows(i1).Cells(0).Value & "</TD>" & "<TD>" & DataGridView2.Rows(i1).Cells(1).Value & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(2).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(3).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(4).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(5).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(6).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(8).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(9).Value) & "</TD>" & "<TD>" & IC(DataGridView2.Rows(i1).Cells(10).Value) & "</TD>" & "</TR>"
            Next
            ' Same totals as the checked branch, but with one blank fewer because the Surrender
            ' Value column is absent.
            Body1 = Body1 & "<th>" & "" & "</th>" & "<th>" & "Total :" & "</th>" & "<th>" & "" & "</th>" & "<th>" & "" & "</th>" & "<th>" & IC(psurv) & "</th>" & "<th>" & IC(prtom) & "</th>" & "<th>" & IC(pdeath) & "</th>" & "<th>" & "" & "</th>" & "<th>" & IC(prcvdsav) & "</th>" & "<th>" & IC(prcvdmv) & "</th>"
        End If

        ' Closing the cash-flow table here lets the second table open. When unchecked, Footer1
        ' closes the cash-flow table instead.
        If Acopy.Checked = True Then
            Body1 = Body1 & "</table>" & "<BR>" & "<BR>" & "<BR>" & "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3>" & "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
            Body1 = Body1 & "<th>Plan/Term/PPT</th>" & "<th>Sum Assured</th>" & "<th>Accidental SA</th>" & "<th>Yearly Premium</th>" & "<th>Half-Yearly Premium</th>" & "<th>Quarterly Premium</th>" & "<th>ECS Premium</th>" & "<th>Monthly Premium</th>" & "<th>Single Premium</th>"
            ' Rows 0 to Count-2 are plan rows, and the last row is read below as a ready-made
            ' totals row. For example, with 4 rows, rows 0 to 2 are listed and row 3 becomes
            ' Total. The grid is expected to hold at least one row.
            For h = 0 To DataGridView3.Rows.Count - 2
                ' Cells 0, 1 and 2 are joined with slashes into the Plan/Term/PPT cell, so values
                ' A, B and C show as "A/B/C". Cells 3 to 5 are not shown.
                Body1 = Body1 & "<TR>" & "<TD>" & DataGridView3.Rows(h).Cells(0).Value & "/" & DataGridView3.Rows(h).Cells(1).Value & "/" & DataGridView3.Rows(h).Cells(2).Value & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(6).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(7).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(8).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(9).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(10).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(11).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(12).Value) & "</TD>" & "<TD>" & IC(DataGridView3.Rows(h).Cells(13).Value) & "</TD>" & "</TR>"
            Next
            Dim ioi As Integer = DataGridView3.Rows.Count - 1
            ' Cells 6 to 13 of the last row are copied as they are, not summed here, so this row
            ' must already hold the totals.
            Body1 = Body1 & "<th>Total</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(6).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(7).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(8).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(9).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(10).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(11).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(12).Value) & "</th>" & "<th>" & IC(DataGridView3.Rows(ioi).Cells(13).Value) & "</th>"
        End If
        ' Closes whichever table was opened last.
        Footer1 = "</table>" & "<BR>" & "<BR>" & "<BR>" & "</body>" & "</html>"

        ' The page points to the JPEG by its absolute local path, so the file saved above must
        ' still exist when the browser renders.
        WebBrowser1.DocumentText = Header1 & Body1 & Footer1
    End Sub

End Class
