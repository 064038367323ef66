' Builds one A4 cover page for a plan presentation and appends it to the PDF document the caller
' passes in. AddPageCoverHRC fetches agency contact lines by agent code through GetAgency, and
' plan description fields through PlanDetails, keyed by the first PlanInfo entry. It then draws,
' in order, the background and cover images, the title, the customer line, a min/max parameter
' table with the caller's input values, premium and tax figures formatted by IC, a block of plan
' text, and the agency footer with a logo. Every item sits at fixed point coordinates with
' top-left alignment, so long text overlaps its neighbours instead of wrapping.
#Region "Imports"

Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.Data.SQLite
Imports System.Math
Imports Perfect_Agent_Plus.NewPDFReport.ReportPages
Imports Perfect_Agent_Plus.Common


#End Region

Partial Module NewPDFReport

    Friend NotInheritable Partial Class ReportPages
        'Declare Font

        Public Shared Sub AddPageCoverHRC(Acode As String, PlanInfo() As String, ByRef document As PdfDocument)
            ' Indexes 0 to 6 are read in the footer below, so GetAgency must return at least seven
            ' entries.
            Dim Agency() As String = GetAgency(Acode)
            ' Strips the first two characters from a sixth entry that starts with "0 Mob.", so "0
            ' Mob. 12345" is drawn as "Mob. 12345".
            If Mid(Agency(5), 1, 6) = "0 Mob." Then Agency(5) = Agency(5).Remove(0, 2)
            'Add Page 1
            Dim gfx As XGraphics
            Dim PageW As Integer
            Dim PageH As Integer
            Dim page As PdfPage
            Dim PLine As XPen
            Dim MLine As XPen
            Dim Info(50) As String
            ' The returned array replaces the one sized above; indexes 0 and 2 to 22 are read, so
            ' PlanDetails must return at least 23 entries.
            Info = PlanDetails(PlanInfo(0))

            PLine = New XPen(XColor.FromArgb(0, 0, 0))
            MLine = New XPen(XColor.FromArgb(0, 0, 0))

            'Adding new page
            page = document.AddPage()
            ' A4 is about 595 by 842 points, and every coordinate below is laid out within that
            ' size.
            page.Size = PageSize.A4
            gfx = XGraphics.FromPdfPage(page)
            ' The background goes first so that everything drawn afterwards lies on top of it.
            gfx.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)
            ' The cover picture spans y 95 to 274, just above the customer line at 293.
            gfx.DrawImage(ToXImage(Perfect_Agent_Plus.GeneratePresentationHRC.PicCover.Image), 40, 95, 507, 179)

            PLine.Width = 1.5
            MLine.Width = 1

            'Text Title
            gfx.DrawString(Info(0), Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            ' The black copy is offset by one point from the white one drawn just before it,
            ' giving a light edge; drawing black first would let the white cover it.
            gfx.DrawString(Info(0), Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Presented by", Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)

            'Agency
            gfx.DrawString(Agency(0), Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            ' The agency name uses 11-point lines at 715 and 727, then entries 2 to 6 follow at
            ' 12-point spacing from 747 to 795.
            gfx.DrawString(Agency(1), Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(2), Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(3), Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(4), Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(5), Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(6), Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)

            ' The logo occupies x 410 to 560 and y 713 to 793, to the right of the agency lines at
            ' x 30.
            gfx.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)
            gfx.DrawString("This Presentation Specially Prepared For : " & PlanInfo(5), Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)

            'PLAN PARAMETER'S
            gfx.DrawString("Plan Parameters", Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Input", Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            ' Column starts: the parameter table uses x 35 with min at 110 and max at 160, inputs
            ' use 280, and the summary uses 370.
            gfx.DrawString("Summary", Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Parameter", Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Age", Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            ' Info(16) and Info(17) give the age range; each table row sits 30 points below the
            ' previous one, starting at 390.
            gfx.DrawString(Info(16), Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(17), Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Term", Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(18), Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(19), Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sum Assured", Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(20), Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(21), Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Modes", Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            ' Modes has a single value placed in the Min column.
            gfx.DrawString(Info(22), Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)

            ' The caller's values fill the rows in a different order from their indexes: age from
            ' PlanInfo(4), term from 1, sum assured from 2, and modes from 3.
            gfx.DrawString(PlanInfo(4), Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)

            ' The seven summary lines use PlanInfo 6 to 12, each passed through IC, and are spaced
            ' 18 points apart from 360 down to 468.
            gfx.DrawString("First Year Premium : " & IC(PlanInfo(6)), Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : " & IC(PlanInfo(12)), Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)

            ''Document
            gfx.DrawString(Info(2), Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(3), Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(4), Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(5), Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(6), Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(7), Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(8), Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(9), Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(10), Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(11), Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(12), Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(13), Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Info(14), Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)
            ' The last line sits at 670, 30 points above "Presented by" at 700, so adding more
            ' lines means moving the footer down.
            gfx.DrawString(Info(15), Arial8R, XBrushes.Black, New XRect(50, 670, 0, 0), XStringFormats.TopLeft)

        End Sub
    End Class


End Module
