' Builds the cover page of a plan presentation as a new A4 page in the given PDF document. Agency
' details come from Common.GetAgency and plan text from Common.PlanDetails, and the caller's
' PlanInfo array supplies the client name, inputs and summary figures. Everything is drawn in one
' top-to-bottom pass with fixed coordinates: background and cover images, plan title, client line,
' a parameter table with min/max and input columns, summary figures, the plan description, and
' finally an agency block with a logo.
Imports System.Data.SQLite
Imports System.Drawing.Text
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module NewPDFReport
    Partial Friend NotInheritable Class ReportPages

        ''' <summary>
        ''' PlanInfo must hold at least 13 entries, because indices 0 to 12 are read. Index 0
        ''' selects the plan details, 1 to 4 are the inputs, 5 is the client name and 6 to 12 are
        ''' the summary figures.
        ''' </summary>
        Public Shared Sub AddPageCoverCP820(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfDocument)
            ' The agency array must hold at least seven entries, because indices 0 to 6 are
            ' printed in the agency block near the foot of the page.
            Dim Agencyinfo() As String = Common.GetAgency(Acode)
            ' Strips the two leading characters when the phone line starts with "0 Mob.", so "0
            ' Mob. 12345" is printed as "Mob. 12345".
            If Mid(Agencyinfo(5), 1, 6) = "0 Mob." Then
                Agencyinfo(5) = Agencyinfo(5).Remove(0, 2)
            End If
            Dim gfx As XGraphics
            Dim pen As XPen
            Dim pen1 As XPen
            Dim PlanDetails(50) As String

            ' Replaces the 51-slot array declared above with the returned one. The code reads
            ' indices 0 and 2 to 22, so the result needs at least 23 entries.
            PlanDetails = Common.PlanDetails(PlanInfo(0))

            pen = New XPen(XColor.FromArgb(0, 0, 0))
            pen1 = New XPen(XColor.FromArgb(0, 0, 0))

            ' The page is appended to the caller's document, so the cover appears wherever this
            ' call falls in the page sequence.
            Dim page As PdfPage = document.AddPage()
            ' The size is set before the graphics object is created so drawing uses A4 bounds. The
            ' background at 8,20 sized 578x795 ends at 586,815, inside the roughly 595x842-point
            ' page.
            page.Size = PageSize.A4
            gfx = XGraphics.FromPdfPage(page)

            ' The background is drawn first because later drawing paints over it. Moving this call
            ' after the text would hide the text.
            gfx.DrawImage(ToXImage(My.Forms.images.PicNewCover.Image), 8, 20, 578, 795)
            gfx.DrawImage(ToXImage(My.Forms.GeneratePresentationMBP820.PicCover.Image), 40, 95, 507, 179)

            pen.Width = 1.5
            pen1.Width = 1

            ' Draws the plan title twice, in white and then in black one point lower and to the
            ' right. The white copy shows as an edge around the black text.
            gfx.DrawString(PlanDetails(0), Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(0), Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Presented by", Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(0), Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(1), Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(2), Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(3), Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(4), Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(5), Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agencyinfo(6), Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)
            gfx.DrawImage(ToXImage(My.Forms.Main.PiclicLogo.Image), 410, 713, 150, 80)


            ' The anchor rectangles have zero size with top-left alignment, so each string starts
            ' at its point and is not wrapped. A long client name simply runs to the right.
            gfx.DrawString("This Presentation Specially Prepared For : " + PlanInfo(5), Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Plan Parameters", Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Input", Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Summary", Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)

            ' Table rows are 30 points apart, from 390 for Age to 480 for Modes. Min values sit at
            ' x 110 and max values at x 160, and Modes has only a min value, taken from index 22.
            gfx.DrawString("Parameter", Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Age", Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(16), Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(17), Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Term", Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(18), Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(19), Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sum Assured", Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(20), Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(21), Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Modes", Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(22), Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)
            ' The input column at x 280 does not follow index order: PlanInfo(4) fills the Age
            ' row, while 1, 2 and 3 fill Term, Sum Assured and Modes.
            gfx.DrawString(PlanInfo(4), Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)
            ' The seven summary figures, PlanInfo 6 to 12, are passed through IC and stacked 18
            ' points apart, from 360 to 468.
            gfx.DrawString("First Year Premium : " & IC(PlanInfo(6)), Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : " & IC(PlanInfo(12)), Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(2), Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(3), Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(4), Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(5), Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(6), Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(7), Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(8), Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(9), Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(10), Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(11), Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(12), Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(13), Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(14), Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetails(15), Arial8R, XBrushes.Black, New XRect(50, 670, 0, 0), XStringFormats.TopLeft)
        End Sub


    End Class

End Module
