' Builds one A4 cover page for a mixed-plan presentation and appends it to the given PDF document.
' It looks up agency details by code and plan limits by plan code, then draws onto the page in
' this order: background images, the plan title, the agency block with a logo, and a three-column
' table of plan limits, user inputs and summary figures. Every item sits at a fixed point
' position, so the layout depends on the index meaning of the Agency, PlanInfo and str arrays.
Imports System.Data.SqlClient
Imports PdfSharp.Drawing
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.MessageBoxIcon
Imports PdfSharp.Pdf
Imports PdfSharp
Imports System.Math
Imports System.Reflection
Imports System.Net.Mail

Partial Module NewPDFReport

    Partial Friend NotInheritable Class ReportPages

        ''' <summary>
        ''' PlanInfo must hold at least 14 entries, because indices 0 to 13 are read. PlanInfo(0) is
        ''' the plan key passed to Common.PlanDetails. The page is added to the caller's document,
        ''' so calling this more than once adds one cover page per call.
        ''' </summary>
        Public Shared Sub AddPageCoverMix(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfDocument)
            Dim Agency() As String = Common.GetAgency(Acode)
            ' When the sixth agency line starts with "0 Mob.", its first two characters are
            ' removed. For example, "0 Mob. 12345" becomes "Mob. 12345". Any other value is
            ' printed unchanged.
            If Mid(Agency(5), 1, 6) = "0 Mob." Then
                Agency(5) = Agency(5).Remove(0, 2)
            End If
            Dim gfx As XGraphics
            Dim X, XV As Integer
            Dim page As PdfPage
            Dim penp1 As XPen
            Dim pendot As XPen
            Dim str(50) As String
            ' The 51-slot array declared above is replaced by whatever PlanDetails returns. The
            ' returned array must reach at least index 21.
            str = Common.PlanDetails(PlanInfo(0))
            penp1 = New XPen(XColor.FromArgb(Color.Black.R, Color.Black.G, Color.Black.B))
            pendot = New XPen(XColor.FromArgb(Color.Black.R, Color.Black.G, Color.Black.B))
            page = document.AddPage()
            page.Size = PageSize.A4
            gfx = XGraphics.FromPdfPage(page)
            ' The full-page background is drawn first, so everything drawn afterwards appears on
            ' top of it. The banner below spans y 95 to 274, which ends just above the "Prepared
            ' For" line at 293.
            gfx.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)
            gfx.DrawImage(ToXImage(GeneratePresentationSelfMixPlan.PicCover.Image), 40, 95, 507, 179)
            penp1.Width = 1.5
            pendot.Width = 1.0
            ' The title is drawn twice: white at (35,50), then black one point right and down.
            ' This gives the black text a light edge. Drawing them in the opposite order would
            ' cover the black text with white. A zero-size rectangle with TopLeft makes the
            ' rectangle's corner the text anchor.
            gfx.DrawString(PlanInfo(13), ReportPages.Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(13), ReportPages.Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Presented by", ReportPages.Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)
            ' The agency name and second line use larger fonts at 715 and 727. Lines three to
            ' seven follow in 8-point text, 12 points apart, from 747 to 795.
            gfx.DrawString(Agency(0), ReportPages.Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(1), ReportPages.Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(2), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(3), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(4), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(5), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(6), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)
            ' The logo fills x 410 to 560 and y 713 to 793, to the right of the agency text, so
            ' the two do not overlap.
            gfx.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)
            gfx.DrawString("This Presentation Specially Prepared For : " & PlanInfo(5), ReportPages.Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)
            ' The column headings sit at y 333 over three areas: limits at x 35 to 160, inputs at
            ' x 280 and summary at x 370.
            gfx.DrawString("Plan Parameters", ReportPages.Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Input", ReportPages.Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Summary", ReportPages.Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Parameter", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", ReportPages.Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", ReportPages.Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            ' The table rows are 30 points apart: Age at 390, Term at 420, Sum Assured at 450 and
            ' Modes at 480. Each row takes its minimum and maximum from consecutive str entries,
            ' for example str(15) and str(16) for age. Modes shows only str(21).
            gfx.DrawString("Age", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(15), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(16), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Term", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(17), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(18), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sum Assured", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(19), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(20), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Modes", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(21), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)
            ' The inputs share the row positions above, so PlanInfo(4) lands on the Age row, 1 on
            ' Term, 2 on Sum Assured and 3 on Modes. Moving a row means changing both its limit
            ' and input y values.
            gfx.DrawString(PlanInfo(4), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)
            ' The summary lines are 18 points apart from 360 to 468. Each value from PlanInfo(6)
            ' to PlanInfo(12) goes through IC before being joined to its label.
            gfx.DrawString("First Year Premium : " & IC(PlanInfo(6)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : " & IC(PlanInfo(12)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)
            ' str(2) is a centred-ish heading at x 220. It is followed by twelve 8-point lines,
            ' str(3) to str(14), spaced 10 points apart from 550 to 660.
            gfx.DrawString(str(2), ReportPages.Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(3), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(4), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(5), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(6), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(7), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(8), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(9), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(10), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(11), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(12), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(str(13), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            ' Text here is not wrapped. The last line at 660 leaves a 40-point gap above the
            ' "Presented by" caption at 700, so any extra lines must fit within that gap.
            gfx.DrawString(str(14), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)
        End Sub
    End Class


End Module
