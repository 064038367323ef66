' Builds one A4 cover page and appends it to a PDF for a plan presentation. It looks up agency
' contact lines by agency code and plan description lines by the plan code in PlanInfo(0). It then
' draws two background images, the plan title, a plan-limits table beside the entered values, a
' premium and tax summary, the plan description, and the agency block at the foot. PlanInfo and
' the looked-up arrays are read by fixed index, so their entries must keep the order assumed here.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.Common

Partial Module NewPDFReport

    Partial Class ReportPages


        ''' <summary>
        ''' Adds a new page to the end of document, so the order of calls decides page order.
        ''' PlanInfo must hold at least indices 0 through 12: 0 is the plan code, 1 to 4 are the
        ''' entered values, 5 is the recipient's name, and 6 to 12 are summary amounts.
        ''' </summary>
        Public Shared Sub AddPageCoverCP815(Acode As String, PlanInfo() As String, ByRef document As PdfDocument)

            ' The 50-slot size of PlanDetail is replaced by the array that PlanDetails returns.
            ' Only indices 0 and 2 through 21 are read below.
            Dim AgencyInfo(), PlanDetail(50) As String
            Dim penGrey As XPen
            Dim PenRed As XPen
            Dim gfx As XGraphics
            Dim rect As XRect
            Dim page As PdfPage
            Dim i, k As Integer

            AgencyInfo = GetAgency(Acode)


            ' Mid takes the first six characters of the agency phone line. When they read "0
            ' Mob.", the first two characters are removed, so "0 Mob. 12345" is drawn as "Mob.
            ' 12345".
            If Mid(AgencyInfo(5), 1, 6) = "0 Mob." Then
                AgencyInfo(5) = AgencyInfo(5).Remove(0, 2)
            End If

            PlanDetail = PlanDetails(PlanInfo(0))
            penGrey = New XPen(XColor.FromArgb(0, 0, 0))
            PenRed = New XPen(XColor.FromArgb(0, 0, 0))
            ' The page size is set to A4 before graphics are opened on it. A4 is about 595 by 842
            ' points, so the 578 by 795 background placed at (8, 20) ends at (586, 815) and stays
            ' inside the page.
            page = document.AddPage()
            page.Size = PageSize.A4


            gfx = XGraphics.FromPdfPage(page)


            ' Images are drawn first so that all later text is painted over them.
            gfx.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)
            gfx.DrawImage(ToXImage(GeneratePresentationCF815.PicCover.Image), 40, 95, 507, 179)


            penGrey.Width = 1.5


            PenRed.Width = 1


            ' The title is drawn twice, in white at (35, 50) and in black one point lower and to
            ' the right, which leaves a thin white edge around the black text. Each zero-size
            ' rectangle with TopLeft format makes its point the top-left corner of the text.
            gfx.DrawString(PlanDetail(0), Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(0), Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Presented by", Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString(AgencyInfo(0), Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(1), Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(2), Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(3), Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(4), Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(5), Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(AgencyInfo(6), Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)

            gfx.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)
            gfx.DrawString("This Presentation Specially Prepared For : " & PlanInfo(5), Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Plan Parameters", Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Input", Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Summary", Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Parameter", Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)

            ' Table rows are 30 points apart from y 390. Labels sit at x 35, plan minimums at x
            ' 110 and maximums at x 160. PlanDetail holds them in min/max pairs: 15 and 16 for
            ' age, 17 and 18 for term, 19 and 20 for sum assured.
            gfx.DrawString("Age", Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(15), Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(16), Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Term", Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(17), Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(18), Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Sum Assured", Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(19), Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(20), Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)

            ' Modes has a single value, index 21, drawn in the Min column, with nothing under Max.
            gfx.DrawString("Modes", Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(21), Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)

            ' Entered values go in the Input column at x 280. They are taken in index order 4, 1,
            ' 2, 3 so they line up with the Age, Term, Sum Assured and Modes rows.
            gfx.DrawString(PlanInfo(4), Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)


            ' Summary lines step down 18 points from y 360 at x 370. Each amount from PlanInfo(6)
            ' to PlanInfo(12) is passed through IC before it is joined to its label.
            gfx.DrawString("First Year Premium : " & (IC(PlanInfo(6))), Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & (IC(PlanInfo(7))), Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & (IC(PlanInfo(8))), Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : " & (IC(PlanInfo(9))), Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved First Year : " & (IC(PlanInfo(10))), Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & (IC(PlanInfo(11))), Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : " & (IC(PlanInfo(12))), Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)
            ' PlanDetail(2) is the heading of the description block. Entries 3 through 14 below it
            ' each get a fixed slot 10 points apart, from 550 to 660.
            gfx.DrawString(PlanDetail(2), Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString(PlanDetail(3), Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(4), Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(5), Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(6), Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(7), Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(8), Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(9), Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(10), Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(11), Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(12), Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(13), Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanDetail(14), Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)

        End Sub


    End Class
End Module
