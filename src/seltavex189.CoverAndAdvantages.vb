' Builds a brochure page image in two stages. Coverimag paints a 735x917 canvas from
' images.PicMain, pastes the top-left 617x218 region of images.PicWhole1 at (70,155) and stores
' the result in PicCover. dsdfds then copies PicCover.Image onto a new canvas, adds the title, the
' advantages text, the client name and the agency details looked up by the agency code, saves it
' as a JPEG in the startup folder and shows it in PicPDF. Coverimag must therefore run before
' dsdfds. IC is a separate helper that puts commas into a digit string using the Indian grouping.
Imports System.Drawing.Imaging
Imports System.Data.OleDb

Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Groups the last three characters, then pairs to their left, with one branch per length; for
    ''' example "1234567" (length 7) gives "12,34,567" and "123456" gives "1,23,456". An input of
    ''' Nothing throws on a.Length.
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim b As String = ""
        ' Strings of 0 to 3 characters need no comma and come back unchanged.
        If a.Length = 0 Then
            b = a
        End If
        If a.Length = 1 Then
            b = a
        End If
        If a.Length = 2 Then
            b = a
        End If
        If a.Length = 3 Then
            b = a
        End If
        If a.Length = 4 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
        End If
        If a.Length = 5 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
        End If
        ' Input longer than 12 characters matches no branch, so b keeps its initial value and no
        ' digits are returned.
        Return b
    End Function

    ''' <summary>
    ''' The bitmap set on PicCover here is the background that dsdfds later reads back.
    ''' </summary>
    Private Sub Coverimag()

        Dim ImgImage As Image = images.PicWhole1.Image
        ' The 735x917 page size must match the size that dsdfds copies from PicCover.
        Dim a As Bitmap = New Bitmap(735, 917)

        Dim Pen1 As Pen
        Dim Pen2 As Pen

        Dim G As Graphics = Graphics.FromImage(a)

        ' YellowGreen shows through wherever the copied main image leaves pixels uncovered or
        ' transparent.
        G.Clear(Color.YellowGreen)
        Pen1 = New Pen(Color.Black, 2)
        Pen2 = New Pen(Color.Yellow, 17)

        Dim b As Bitmap = New Bitmap(735, 917)
        Using g2 As Graphics = Graphics.FromImage(b)
            Dim imageRectangle As New Rectangle(0, 0, 735, 917)
            Dim targetRectangle As New Rectangle(0, 0, 735, 917)
            ' The source and target rectangles are the same size, so pixels copy at 1:1. A larger
            ' PicMain image is cropped, and a smaller one leaves part of b empty.
            g2.DrawImage(images.PicMain.Image, targetRectangle, imageRectangle, GraphicsUnit.Pixel)
        End Using

        G.DrawImage(b, 0, 0, 735, 917)

        Dim c As Bitmap = New Bitmap(617, 218)

        Using g2 As Graphics = Graphics.FromImage(c)
            Dim imageRectangle As New Rectangle(0, 0, 617, 218)
            Dim targetRectangle As New Rectangle(0, 0, 617, 218)
            ' Only the top-left 617x218 pixels of PicWhole1 are used.
            g2.DrawImage(ImgImage, targetRectangle, imageRectangle, GraphicsUnit.Pixel)
        End Using

        ' The strip spans x 70 to 687 and y 155 to 373, so it stays above the client-name line
        ' that dsdfds draws at y 440.
        G.DrawImage(c, 70, 155, 617, 218)
        ' The intermediate objects are disposed here. a is kept alive because PicCover holds it.
        G.Dispose()
        Pen1.Dispose()
        Pen2.Dispose()
        b.Dispose()
        c.Dispose()

        PicCover.Image = a

    End Sub
    Private Sub dsdfds()

        Lines(0) = "JEEVAN SELTAVEX - VI (T.N. 189)"
        Lines(1) = ""
        Lines(2) = "Advantages"
        Lines(3) = "*  Through a lump sum Investment in this plan, you start getting a regular income in "
        Lines(4) = "   the form of annuity,The actual amount of annuity chosen will depend upon the annuity "
        Lines(5) = "   rate applicable at the time for purchasing the annuiry. The rates are guaranteed."
        Lines(6) = "*  Immediate Annuity Plan-Pay lump sum amount and enjoy the pension for life time."
        Lines(7) = "*  Guaranteed income for life for you and spouse (depending upon the option chosen by you)"
        Lines(8) = "* Annuity can be paid in yearly, half-yearly, quarterly or monthly installments as per"
        Lines(9) = "  your choice."
        Lines(10) = "*  9 various annuity options to choose from. The most popular annuity option is, "
        Lines(11) = "   Annuity with return of purchase price."
        Lines(12) = "* No medical test required to avail of this plan."
        Lines(13) = ""

        Lines(14) = ""


        ' sss(17) holds the selected agency code, which becomes the query parameter.
        sss(17) = GDComboAgencyCode.Text

        Dim Pen1 As Pen
        Dim Pen2 As Pen



        Dim conn As New OleDbConnection(u.strConnAgent)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim ds1 As New DataTable

        ' OleDb matches ? placeholders by position, not by the "@AgencyCode" name. The address is
        ' joined with commas inside the SQL, and the five columns are later read by index 0 to 4.
        Dim da As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn)
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))

        ' Fill opens and closes the connection itself when it is not already open.
        da.Fill(ds, "AgencyDetails")
        dt = ds.Tables("AgencyDetails")

        Dim da1 As New OleDbDataAdapter("select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from cashflowsheetSUMMARY", conn)
        da1.Fill(ds, "CashFlow")
        ds1 = ds.Tables("CashFlow")

        Dim a As Bitmap = New Bitmap(735, 917)

        Pen1 = New Pen(Color.Black, 2)
        Pen2 = New Pen(Color.Yellow, 17)
        Dim G As Graphics = Graphics.FromImage(a)

        G.Clear(Color.YellowGreen)

        Dim b As Bitmap = New Bitmap(735, 917)

        Using g2 As Graphics = Graphics.FromImage(b)
            Dim imageRectangle As New Rectangle(0, 0, 735, 917)
            Dim targetRectangle As New Rectangle(0, 0, 735, 917)
            ' This reads the cover produced by Coverimag. If PicCover.Image is Nothing, DrawImage
            ' throws.
            g2.DrawImage(PicCover.Image, targetRectangle, imageRectangle, GraphicsUnit.Pixel)
        End Using

        G.DrawImage(b, 0, 0, 735, 917)

        G.DrawString(Lines(0), New Font("Arial", CSng(17), FontStyle.Bold), Brushes.LightGray, New PointF(95, 45))
        ' The text is drawn first in light gray offset 3 px right and down, then in dark red on
        ' top, which gives a drop-shadow effect.
        G.DrawString(Lines(0), New Font("Arial", CSng(17), FontStyle.Bold), Brushes.DarkRed, New PointF(92, 42))

        G.DrawString(Lines(1), New Font("Arial", CSng(17), FontStyle.Bold), Brushes.LightGray, New PointF(105, 65))
        G.DrawString(Lines(1), New Font("Arial", CSng(17), FontStyle.Bold), Brushes.DarkRed, New PointF(102, 62))
        G.DrawString("Exclusively Prepared For :    " & ComboNameTitle1.Text & " " & txtName1.Text, New Font("Arial", CSng(12), FontStyle.Bold), Brushes.Black, New PointF(120, 440))

        G.DrawString(Lines(2), New Font("Arial", CSng(18), FontStyle.Bold), Brushes.LightGray, New PointF(290, 490))
        G.DrawString(Lines(2), New Font("Arial", CSng(18), FontStyle.Bold), Brushes.DarkRed, New PointF(287, 487))

        ' Body lines are 20 px apart, from y 520 down to y 740, just above the "PREPARED BY" block
        ' at y 805.
        G.DrawString(Lines(3), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 520))
        G.DrawString(Lines(4), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 540))
        G.DrawString(Lines(5), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 560))
        G.DrawString(Lines(6), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 580))
        G.DrawString(Lines(7), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 600))
        G.DrawString(Lines(8), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 620))
        G.DrawString(Lines(9), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 640))
        G.DrawString(Lines(10), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 660))
        G.DrawString(Lines(11), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 680))
        G.DrawString(Lines(12), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 700))
        G.DrawString(Lines(13), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 720))
        G.DrawString(Lines(14), New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 740))

        G.DrawString("PREPARED BY :", New Font("Arial", CSng(11), FontStyle.Bold), Brushes.Black, New PointF(290, 805))
        ' An unknown agency code leaves the agency lines blank.
        If dt.Rows.Count > 0 Then
        ' By column position these are the name, religion, joined address, mobile number and
        ' email.
        G.DrawString(dt.Rows(0)(0).ToString, New Font("Arial", CSng(10), FontStyle.Bold), Brushes.Black, New PointF(75, 820))
        G.DrawString(dt.Rows(0)(1).ToString, New Font("Arial", CSng(9), FontStyle.Bold), Brushes.Black, New PointF(75, 835))
        G.DrawString(dt.Rows(0)(2).ToString, New Font("Arial", CSng(9), FontStyle.Regular), Brushes.Black, New PointF(75, 855))
        G.DrawString(dt.Rows(0)(3).ToString, New Font("Arial", CSng(9), FontStyle.Regular), Brushes.Black, New PointF(75, 870))
        G.DrawString(dt.Rows(0)(4).ToString, New Font("Arial", CSng(9), FontStyle.Regular), Brushes.Black, New PointF(75, 885))
        End If

        ' Each call overwrites the same file. The same bitmap is then shown in PicPDF.
        a.Save(Application.StartupPath & "\ImageName.jpg", ImageFormat.Jpeg)
        PicPDF.Image = a

    End Sub

End Class
