' Builds one A4 cover page and appends it to the given PDF document, drawing a background, a plan
' banner, the agent's contact block with a logo, and a table that sets plan limits beside the
' values the user entered. Agency lines come from Common.GetAgency keyed by Acode, and plan limits
' and descriptive lines come from Common.PlanDetails keyed by PlanInfo(0); the other PlanInfo
' slots supply entered values and premium figures. Every element sits at fixed point coordinates
' measured from the page's top-left corner, and later draws paint over earlier ones. Callers must
' pass arrays long enough for every index read: Agency through 6, Plan through 21 and PlanInfo
' through 11.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing
Imports System.Drawing.Imaging
Partial Module NewPDFReport
    Partial Class ReportPages

        Public Shared Sub AddPageCover828(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfDocument)
            Dim Agency() As String = Common.GetAgency(Acode)
            ' When the sixth agency line starts with "0 Mob.", its first two characters are
            ' removed, so "0 Mob. X" prints as "Mob. X"; any other value prints unchanged.
            If Mid(Agency(5), 1, 6) = "0 Mob." Then
                Agency(5) = Agency(5).Remove(0, 2)
            End If
            Dim gfx As XGraphics
            Dim Page As PdfPage
            Dim pen As XPen
            Dim pen2 As XPen
            Dim Plan() As String = New String(50) {}
            Plan = Common.PlanDetails(PlanInfo(0))
            pen = New XPen(XColor.FromArgb(&H0, &H0, &H0))
            pen2 = New XPen(XColor.FromArgb(&H0, &H0, &H0))
            ' The page is appended to the document first, and its size is set before
            ' XGraphics.FromPdfPage is called, so drawing happens on an A4 page of 595 by 842
            ' points.
            Page = document.AddPage
            Page.Size = PageSize.A4
            gfx = XGraphics.FromPdfPage(Page)
            ' The background goes down first so everything after lands on top; it spans x 8 to 586
            ' and y 20 to 815, inside the page. The banner image covers x 40 to 547 and y 95 to
            ' 274.
            gfx.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)
            gfx.DrawImage(ToXImage(GeneratePresentations828.PicCover.Image), 40, 95, 507, 179)

            pen.Width = 1.5#
            pen2.Width = 1.0#

            ' The title is drawn twice, white at (35,50) and then black one point right and down,
            ' so the black covers most of the white and leaves a thin white edge on its
            ' upper-left. A zero-size rectangle with TopLeft anchors the text at that corner.
            gfx.DrawString(Plan(0), ReportPages.Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(0), ReportPages.Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)

            ' Contact rows step 12 points from 715, with a 20-point gap between 727 and 747, and
            ' end at 795; the logo at x 410 to 560 and y 713 to 793 sits level with them.
            gfx.DrawString("Presented by", ReportPages.Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(0), ReportPages.Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(1), ReportPages.Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(2), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(3), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(4), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(5), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(6), ReportPages.Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)
            gfx.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)

            gfx.DrawString("This Presentation Specially Prepared For : " + PlanInfo(5), ReportPages.Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)


            gfx.DrawString("Plan Parameters", ReportPages.Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Input", ReportPages.Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Summary", ReportPages.Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Parameter", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", ReportPages.Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", ReportPages.Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            ' Limit rows are 30 points apart from 390, with the minimum at x 110 and the maximum
            ' at x 160: Plan(15)/(16) for age, (17)/(18) for term and (19)/(20) for sum assured.
            ' The pension modes row shows only Plan(21).
            gfx.DrawString("Age", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(15), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(16), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Term", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(17), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(18), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Sum Assured", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(19), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(20), ReportPages.Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Pension Modes", ReportPages.Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(21), ReportPages.Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)

            ' PlanInfo indices do not follow row order: 4 lands on the Age row, 1 on Term, 2 on
            ' Sum Assured and 3 on Pension Modes.
            gfx.DrawString(PlanInfo(4), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), ReportPages.Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)


            ' Summary lines are 18 points apart from 360 and start at x 370, left of their heading
            ' at 440. Each PlanInfo amount passes through IC before it is joined to its label.
            gfx.DrawString("First Year Premium : " & IC(PlanInfo(6)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & IC(PlanInfo(6)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : 0", ReportPages.Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), ReportPages.Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : ***", ReportPages.Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)

            ' Plan(2) heads the block at x 220, then Plan(3) through Plan(14) follow as twelve
            ' 8-point lines, 10 points apart from 550 to 660, above the "Presented by" line at
            ' 700.
            gfx.DrawString(Plan(2), ReportPages.Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(3), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(4), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(5), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(6), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(7), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(8), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(9), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(10), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(11), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(12), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(13), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Plan(14), ReportPages.Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)

        End Sub

    End Class
End Module
