' Draws one A4 cover page and appends it to the given PDF document. Agency details come from
' GetAgency(Acode), plan facts from PlanDetails(PlanInfo(0)), and the customer inputs and computed
' totals are read straight from PlanInfo at indices 1 to 12. Layers are painted in call order: the
' two background images first, then the text and the logo over them. The method reads Agency
' indices 0 to 6 and plan indices 0 and 2 to 21, so both returned arrays must be at least that
' long.
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Perfect_Agent_Plus.Common

Partial Module NewPDFReport
    Partial Class ReportPages
        Public Shared Sub AddPageCoverCP814(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfSharp.Pdf.PdfDocument)
            Dim Agency() As String = GetAgency(Acode)
            ' Strips the first two characters when the sixth agency line starts with "0 Mob.", so
            ' "0 Mob. 98..." is printed as "Mob. 98...". A value shorter than six characters fails
            ' the comparison and is left as is.
            If Mid(Agency(5), 1, 6) = "0 Mob." Then Agency(5) = Agency(5).Remove(0, 2)

            Dim page As PdfPage
            Dim gfx As XGraphics
            Dim plan(50) As String
            ' The array from PlanDetails replaces the 51-slot array declared above, so its own
            ' length is what matters here.
            plan = PlanDetails(PlanInfo(0))
            Dim xPen As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            Dim xPenLine As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            ' AddPage appends to the end of the document, so the cover lands after any pages
            ' already added. The size is set before XGraphics is created so that drawing uses A4
            ' bounds of about 595 by 842 points, with the origin at the top left.
            page = document.AddPage()
            page.Size = PdfSharp.PageSize.A4
            gfx = XGraphics.FromPdfPage(page)
            ' The full-page background is drawn first, and the cover picture is then drawn over
            ' its upper part; reversing these two calls would hide the picture.
            gfx.DrawImage(ToXImage(My.Forms.images.PicNewCover.Image), 8, 20, 578, 795)
            gfx.DrawImage(ToXImage(My.Forms.GeneratePresentationCF814.PicCover.Image), 40, 95, 507, 179)
            xPen.Width = 1.5
            xPenLine.Width = 1
            ' The plan name is drawn in white and then in black one point right and down, which
            ' leaves a thin white edge behind the black text.
            gfx.DrawString(plan(0), Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(0), Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Presented by", Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)
            ' Each agency line sits at a fixed y value, with no wrapping; long values run past the
            ' right edge or under the logo drawn at x 410.
            gfx.DrawString(Agency(0), Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(1), Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(2), Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(3), Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(4), Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(5), Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Agency(6), Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)
            gfx.DrawImage(ToXImage(My.Forms.Main.PiclicLogo.Image), 410, 713, 150, 80)

            gfx.DrawString("This Presentation Specially Prepared For : " & PlanInfo(5), Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Plan Parameters", Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Input", Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Summary", Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Parameter", Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Min", Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Max", Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Age", Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            ' The Min and Max columns use plan values in pairs: 15/16 for age, 17/18 for term and
            ' 19/20 for sum assured, one row every 30 points. Modes has only plan(21), in the Min
            ' column.
            gfx.DrawString(plan(15), Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(16), Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Term", Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(17), Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(18), Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sum Assured", Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(19), Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(20), Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Modes", Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(21), Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)
            ' The Input column does not follow index order: PlanInfo(4) goes on the Age row, 1 on
            ' Term, 2 on Sum Assured and 3 on Modes.
            gfx.DrawString(PlanInfo(4), Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(1), Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(2), Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(PlanInfo(3), Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)
            ' The seven summary figures, PlanInfo(6) to (12), each pass through IC and are stacked
            ' 18 points apart from y 360 to 468.
            gfx.DrawString("First Year Premium : " & IC(PlanInfo(6)), Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Total Amount Received : " & IC(PlanInfo(12)), Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)
            ' plan(2) is a heading at y 530, followed by twelve fixed lines, plan(3) to plan(14),
            ' 10 points apart down to y 660. Text longer than the page width is not wrapped, and
            ' an empty entry leaves a blank line.
            gfx.DrawString(plan(2), Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(3), Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(4), Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(5), Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(6), Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(7), Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(8), Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(9), Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(10), Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(11), Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(12), Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(13), Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(plan(14), Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)
        End Sub
    End Class
End Module
