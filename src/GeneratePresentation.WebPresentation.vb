' Builds a client cover page as a 735x917 bitmap, shows it on the form and refreshes a PDF shown
' in an embedded viewer. Each presentation routine reads the selected agency's details from the
' AgencyMaster table, with defaults when no row matches. It paints the PicCover image plus plan
' text, client name and agency block, then saves the bitmap as ImageName.jpg under the startup
' folder. It then rewrites ECircular/sglplans.pdf from SingleFile and points AxAcroPDF1 at it.
' PensionFlow fills per-mode pension amounts through calval and ddd, which share the Penrate
' field, and IC inserts comma separators into digit strings.
Imports globalAgent = Perfect_Agent_Plus.m
Imports System.Data.OleDb
Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp
Imports System.Drawing.Imaging

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

#Region "Show prentation in Web here"

    ''' <summary>
    ''' Renders the single-plan cover: agency details from the database, heading and body text from
    ''' Lines after Advantages runs for the given plan codes in English, then the JPEG, the PicPDF
    ''' preview and the PDF viewer refresh.
    ''' </summary>
    Private Sub showprentationInWeb(ByVal plancodes As String)
        ' The agency code from the combo box is stored in sss(17) first, because the query below
        ' takes its only parameter from there.
        sss(17) = GDComboAgencyCode.Text
        Dim accessConnection As New OleDbConnection(globalAgent.strConnAgent)
        ' Create an instance of a DataSet. 
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dt1 As New DataTable

        Dim da As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", accessConnection)
        ' OLE DB binds the ? placeholder by position, so the parameter name is not used for
        ' matching.
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        da.Fill(ds, "AgencyDetails")
        Dim da1 As New OleDbDataAdapter("select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from cashflowsheetSUMMARY", accessConnection)
        dt = ds.Tables("AgencyDetails")
        Dim rr As Integer = dt.Rows.Count
        Dim Agencynames, strCenter, AgencyAdress, AgencyMobile, AgencyEmail As String
        ' These defaults are drawn whenever AgencyMaster has no row for the code; if several rows
        ' match, only the first one is read.
        Agencynames = "Sample Agency"
        strCenter = "A.B.C."
        AgencyAdress = "Sample City-000000"
        AgencyMobile = "0000******"
        AgencyEmail = "sales@agency.example"
        If rr > 0 Then
            Agencynames = dt.Rows(0).Item(0).ToString()
            strCenter = dt.Rows(0).Item(1).ToString()
            AgencyAdress = dt.Rows(0).Item(2).ToString()
            AgencyMobile = dt.Rows(0).Item(3).ToString()
            AgencyEmail = dt.Rows(0).Item(4).ToString()
        End If
        da1.Fill(ds, "CashFlow")
        dt1 = ds.Tables("CashFlow")
        ' Advantages is called before any drawing, and the text drawn below reads Lines entries 0
        ' through 14, so they must exist by then.
        Advantages(plancodes, "English")

        Dim img As Bitmap = New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(img)
        g.Clear(Color.YellowGreen)
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black, 2)
        Dim QPen As Pen = New Pen(System.Drawing.Color.Yellow, 17)
        ' The cover image is copied pixel for pixel into a same-sized bitmap and then drawn onto
        ' the YellowGreen background. Any part the cover image leaves uncovered stays transparent
        ' in this bitmap, so the green shows through there.
        Dim bmp As Bitmap = New Bitmap(735, 917)
        Using gr As Graphics = Graphics.FromImage(bmp)
            Dim sourceRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim destinationRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            gr.DrawImage(PicCover.Image, destinationRectangle, sourceRectangle, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(bmp, 0, 0, 735, 917)

        ' Each heading is drawn twice, first in light gray 3 pixels right and down, then in dark
        ' red, which gives a drop-shadow effect.
        g.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(95, 45))
        g.DrawString(Lines(0), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(92, 42))
        g.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(105, 65))
        g.DrawString(Lines(1), New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(102, 62))
        g.DrawString("Exclusively Prepared For :    " & CltName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, New PointF(120, 440))

        g.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.LightGray, New PointF(290, 490))
        g.DrawString(Lines(2), New Font("Arial", 18, FontStyle.Bold), Brushes.DarkRed, New PointF(287, 487))
        ' Common.saveFileName receives the client name here, so anything that later reads it uses
        ' the name of the last client rendered.
        Common.saveFileName = CltName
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
        ' The logo fills x 18–148, so the agency text starts at x=150 just to its right.
        g.DrawImage(logos.Image, 18, 820, 130, 75)
        g.DrawString("PREPARED BY :", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(290, 805))
        g.DrawString(Agencynames, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, New PointF(150, 820))
        g.DrawString(strCenter, New Font("Arial", 7, FontStyle.Bold), Brushes.Black, New PointF(150, 835))
        g.DrawString(AgencyAdress, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, New PointF(150, 855))
        g.DrawString(AgencyMobile, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, New PointF(150, 870))
        g.DrawString(AgencyEmail, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, New PointF(150, 885))

        ' The JPEG path is fixed, so each render overwrites the previous image.
        img.Save(Application.StartupPath & "\ImageName.jpg", ImageFormat.Jpeg)
        PicPDF.Image = img

        If System.IO.File.Exists(Application.StartupPath & "/ECircular/sglplans.pdf") Then
            ' The viewer is given another path before sglplans.pdf is deleted and saved again, so
            ' it is no longer showing that file while it is replaced. The src assignment after the
            ' If then reloads the new file.
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/sglplans.pdf")
            SingleFile.Save(Application.StartupPath & "/ECircular/sglplans.pdf")
        Else
            SingleFile.Save(Application.StartupPath & "/ECircular/sglplans.pdf")
        End If

        AxAcroPDF1.src = Application.StartupPath & "/ECircular/sglplans.pdf"

    End Sub
    ''' <summary>
    ''' Computes the yearly, half-yearly, quarterly and monthly pension amounts for a purchase
    ''' amount MT. For each mode, calval must run before ddd's addition is added, because calval
    ''' overwrites Penrate.
    ''' </summary>
    Private Sub PensionFlow(ByVal Age As String, ByVal PT As Integer, ByVal MT As Integer)
        calval(Age, "Y", PT)
        Penrate += ddd(MT, "Y")
        ' Dividing by 1000 times the payments per year (1, 2, 4 or 12) gives the amount per
        ' instalment. For example, MT=200000 with a rate of 60 gives 200000*60/1000 = 12000;
        ' Math.Round rounds halves to the even neighbour.
        YPen = CInt(CStr(Math.Round(((MT * Penrate / 1000)))))
        calval(Age, "H", PT)
        Penrate += ddd(MT, "H")
        HPen = CInt(CStr(Math.Round((MT * Penrate / 2000))))
        calval(Age, "Q", PT)
        Penrate += ddd(MT, "Q")
        QPen = CInt(CStr(Math.Round((MT * Penrate / 4000))))
        calval(Age, "M", PT)
        Penrate += ddd(MT, "M")
        MPen = CInt(CStr(Math.Round((MT * Penrate / 12000))))

    End Sub
    ''' <summary>
    ''' Loads Penrate from the rate table for the age, plan type and mode. Val reads the leading
    ''' number of the age text, so text with no leading digits gives age 0.
    ''' </summary>
    Private Sub calval(ByVal AGE As String, ByVal Modes As String, ByVal PType As Integer)
        Penrate = AllCal.JeevanSeltavexFinalTable810w(CInt(Val(AGE)), CInt(Val(PType)), Modes)

    End Sub
    ''' <summary>
    ''' Returns the rate addition for the given mode, looked up on the maturity amount rounded down
    ''' to whole thousands.
    ''' </summary>
    Private Function ddd(ByVal Maturity As Integer, ByVal modes As String) As Double
        Dim additions As Double = 0
        Dim M As String = modes
        ' Drops the remainder below 1000, e.g. 123456 becomes 123000; for negative amounts the
        ' result moves toward zero.
        Maturity = Maturity - (Maturity Mod 1000)
        additions = AllCal.plan810rateadditions(Maturity, modes)
        Return (additions)
    End Function

#End Region
#Region "Show Presentation in Multiple Webs"


    ''' <summary>
    ''' Same flow as showprentationInWeb, except that it does not call Advantages or use Lines. Only
    ''' the plan name, client name and agency block are drawn, with no logo.
    ''' </summary>
    Private Sub showprentationInMultiWeb()
        sss(17) = GDComboAgencyCode.Text
        Dim accessConnection As New OleDbConnection(globalAgent.strConnAgent)
        ' Create an instance of a DataSet. 
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dt1 As New DataTable

        Dim da As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", accessConnection)
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        da.Fill(ds, "AgencyDetails")
        Dim da1 As New OleDbDataAdapter("select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from cashflowsheetSUMMARY", accessConnection)

        dt = ds.Tables("AgencyDetails")
        Dim rr As Integer = dt.Rows.Count
        Dim Agencynames, strCenter, AgencyAdress, AgencyMobile, AgencyEmail As String
        Agencynames = "Sample Agency"
        strCenter = "A.B.C."
        AgencyAdress = "Sample City-000000"
        AgencyMobile = "0000******"
        AgencyEmail = "sales@agency.example"
        If rr > 0 Then
            Agencynames = dt.Rows(0).Item(0).ToString()
            strCenter = dt.Rows(0).Item(1).ToString()
            AgencyAdress = dt.Rows(0).Item(2).ToString()
            AgencyMobile = dt.Rows(0).Item(3).ToString()
            AgencyEmail = dt.Rows(0).Item(4).ToString()
        End If
        da1.Fill(ds, "CashFlow")
        dt1 = ds.Tables("CashFlow")


        Dim img As Bitmap = New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(img)
        g.Clear(Color.YellowGreen)
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black, 2)
        Dim QPen As Pen = New Pen(System.Drawing.Color.Yellow, 17)
        Dim bmp As Bitmap = New Bitmap(735, 917)
        Using gr As Graphics = Graphics.FromImage(bmp)

            Dim sourceRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim destinationRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            gr.DrawImage(PicCover.Image, destinationRectangle, sourceRectangle, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(bmp, 0, 0, 735, 917)


        ' The heading is taken from the NewPlanName text box and gets the same gray-then-dark-red
        ' shadow as the single-plan heading.
        g.DrawString(NewPlanName.Text, New Font("Arial", 17, FontStyle.Bold), Brushes.LightGray, New PointF(230, 450))
        g.DrawString(NewPlanName.Text, New Font("Arial", 17, FontStyle.Bold), Brushes.DarkRed, New PointF(227, 447))
        g.DrawString(CltName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, New PointF(250, 620))
        Common.saveFileName = CltName
        g.DrawString("PREPARED BY :", New Font("Arial", 11, FontStyle.Bold), Brushes.Black, New PointF(290, 805))
        ' With no logo drawn, the agency block starts at x=75 and uses larger fonts than the
        ' single-plan page.
        g.DrawString(Agencynames, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New PointF(75, 820))
        g.DrawString(strCenter, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, New PointF(75, 835))
        g.DrawString(AgencyAdress, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 855))
        g.DrawString(AgencyMobile, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 870))
        g.DrawString(AgencyEmail, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, New PointF(75, 885))

        img.Save(Application.StartupPath & "\ImageName.jpg", ImageFormat.Jpeg)
        PicPDF.Image = img

        ' The PDF replacement steps match those in showprentationInWeb, with the same file path
        ' and viewer reload.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/sglplans.pdf") Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/sglplans.pdf")
            SingleFile.Save(Application.StartupPath & "/ECircular/sglplans.pdf")
        Else
            SingleFile.Save(Application.StartupPath & "/ECircular/sglplans.pdf")
        End If

        AxAcroPDF1.src = Application.StartupPath & "/ECircular/sglplans.pdf"

    End Sub

#End Region

#Region "Other Functions"
    ''' <summary>
    ''' Inserts commas into a digit string. The last three characters form one group, and the
    ''' characters before them are split into groups of two. The function is declared without As, so
    ''' it returns Object, and a Nothing argument fails on the Length check.
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim dd As String = ""
        ' Strings of up to three characters are returned unchanged.
        If a.Length = 0 Then
            dd = a
        End If
        If a.Length = 1 Then
            dd = a
        End If
        If a.Length = 2 Then
            dd = a
        End If
        If a.Length = 3 Then
            dd = a
        End If
        If a.Length = 4 Then
            dd = Mid(a, 1, 1) + "," + Mid(a, 2, 3)
        End If
        If a.Length = 5 Then
            dd = Mid(a, 1, 2) + "," + Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            dd = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            ' For example, "1234567" becomes "12" + "," + "34" + "," + "567" = "12,34,567".
            dd = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            dd = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            dd = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            dd = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            dd = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 2) + "," + Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            dd = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 2) + "," + Mid(a, 10, 3)
        End If
        ' Strings longer than 12 characters match no case, so an empty string is returned.
        Return dd
    End Function
#End Region

End Class
