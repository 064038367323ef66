' Builds one A4 cover page and appends it to a PDF document for a plan presentation. Its text
' comes from three sources: agency contact lines looked up from the agent code, plan reference
' data looked up from PlanInfo(0), and values passed in PlanInfo by the caller. Everything is
' drawn through a single XGraphics on the new page, so later calls paint over earlier ones. The
' background picture goes down first, then the cover image, title, agency block, logo, parameter
' table, input column, summary column and plan description lines.
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common

Partial Module NewPDFReport
    Partial Friend NotInheritable Class ReportPages

        ''' <summary>
        ''' Reads PlanInfo indices 0 to 12 (at least 13 elements), AgencyCont indices 0 to 6 and
        ''' PlanParam indices 0 and 2 to 22, so shorter arrays raise an index error partway through
        ''' drawing. The only change made to document is the page added to it.
        ''' </summary>
        Public Shared Sub AddPageCoverCP821(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfSharp.Pdf.PdfDocument)
            Dim AgencyCont() As String = GetAgency(Acode)
            ' Mid takes the first six characters, so an entry like "0 Mob. 123" matches and loses
            ' its first two characters, becoming "Mob. 123". Values shorter than six characters
            ' cannot match and are left alone.
            If Mid(AgencyCont(5), 1, 6) = "0 Mob." Then AgencyCont(5) = AgencyCont(5).Remove(0, 2)
            Dim GFXP0 As XGraphics
            Dim page0 As PdfSharp.Pdf.PdfPage
            Dim pen As XPen
            Dim pen2 As XPen
            Dim PlanParam(50) As String

            ' The array from PlanDetails replaces the one declared above, so its own length
            ' decides which indices are valid. Index 22 is read below, so it needs at least 23
            ' entries.
            PlanParam = PlanDetails(PlanInfo(0))
            pen = New XPen(XColor.FromArgb(0, 0, 0))
            pen2 = New XPen(XColor.FromArgb(0, 0, 0))

            page0 = document.AddPage
            ' The size is set before XGraphics is created so the drawing surface uses A4
            ' dimensions. All coordinates below are in points from the top-left corner.
            page0.Size = PdfSharp.PageSize.A4
            GFXP0 = XGraphics.FromPdfPage(page0)
            ' This background is drawn first so every later string and image lands on top of it.
            GFXP0.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)
            GFXP0.DrawImage(ToXImage(GeneratePresentationMBP821.PicCover.Image), 40, 95, 507, 179)

            pen.Width = 1.5
            pen2.Width = 1
            ' The title is drawn in white and then in black one point lower and to the right,
            ' giving an offset shadow. Swapping the order would let the white copy cover the black
            ' one.
            GFXP0.DrawString(PlanParam(0), Arial20B, XBrushes.White, New XRect(35, 50, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(0), Arial20B, XBrushes.Black, New XRect(36, 51, 0, 0), XStringFormats.TopLeft)

            ' Each XRect has zero width and height, so it only anchors the text's top-left corner;
            ' nothing is wrapped or clipped. Agency lines step down 12 points, with a wider
            ' 20-point gap after the second line.
            GFXP0.DrawString("Presented by", Arial10B, XBrushes.Black, New XRect(22, 700, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(0), Arial11B, XBrushes.Black, New XRect(30, 715, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(1), Arial11R, XBrushes.DarkBlue, New XRect(30, 727, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(2), Arial8R, XBrushes.Black, New XRect(30, 747, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(3), Arial8R, XBrushes.Black, New XRect(30, 759, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(4), Arial8R, XBrushes.Black, New XRect(30, 771, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(5), Arial8R, XBrushes.Black, New XRect(30, 783, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(AgencyCont(6), Arial8R, XBrushes.Black, New XRect(30, 795, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)

            GFXP0.DrawString("This Presentation Specially Prepared For : " & PlanInfo(5), Arial12B, XBrushes.Black, New XRect(30, 293, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Plan Parameters", Arial11B, XBrushes.Black, New XRect(82, 333, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Input", Arial11B, XBrushes.Black, New XRect(280, 333, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Summary", Arial11B, XBrushes.Black, New XRect(440, 333, 0, 0), XStringFormats.TopLeft)
            ' The parameter table has labels at x=35, minimum values at x=110 and maximum values
            ' at x=160. Rows are 30 points apart, starting at y=390. The Modes row fills only the
            ' minimum column, from PlanParam(22).
            GFXP0.DrawString("Parameter", Arial10B, XBrushes.Black, New XRect(35, 360, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Min", Arial10B, XBrushes.Black, New XRect(110, 360, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Max", Arial10B, XBrushes.Black, New XRect(160, 360, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Age", Arial10B, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(16), Arial10B, XBrushes.Black, New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(17), Arial10B, XBrushes.Black, New XRect(160, 390, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Term", Arial10B, XBrushes.Black, New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(18), Arial10B, XBrushes.Black, New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(19), Arial10B, XBrushes.Black, New XRect(160, 420, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Sum Assured", Arial10B, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(20), Arial10B, XBrushes.Black, New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(21), Arial10B, XBrushes.Black, New XRect(160, 450, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Modes", Arial10B, XBrushes.Black, New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(22), Arial10B, XBrushes.Black, New XRect(110, 480, 0, 0), XStringFormats.TopLeft)

            ' The input values are not in index order: PlanInfo(4) sits on the Age row, and
            ' PlanInfo(1), (2) and (3) sit on the Term, Sum Assured and Modes rows. Any reordering
            ' of the table rows must keep this pairing.
            GFXP0.DrawString(PlanInfo(4), Arial10R, XBrushes.Black, New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanInfo(1), Arial10R, XBrushes.Black, New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanInfo(2), Arial10R, XBrushes.Black, New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanInfo(3), Arial10R, XBrushes.Black, New XRect(280, 480, 0, 0), XStringFormats.TopLeft)

            ' The summary column at x=370 steps down 18 points per line, from y=360 to y=468. Each
            ' of PlanInfo(6) to PlanInfo(12) is passed through IC before being joined to its
            ' label.
            GFXP0.DrawString("First Year Premium : " & IC(PlanInfo(6)), Arial9B, XBrushes.Black, New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), Arial9B, XBrushes.Black, New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), Arial9B, XBrushes.Black, New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), Arial9B, XBrushes.Black, New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), Arial9B, XBrushes.Black, New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), Arial9B, XBrushes.Black, New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString("Total Amount Received : " & IC(PlanInfo(12)), Arial9B, XBrushes.Black, New XRect(370, 468, 0, 0), XStringFormats.TopLeft)


            ' PlanParam(2) is the heading at y=530. PlanParam(3) to PlanParam(15) follow as 13
            ' lines, 10 points apart, from y=550 to y=670 (550 + 12 × 10). This keeps them above
            ' the "Presented by" block, which starts at y=700.
            GFXP0.DrawString(PlanParam(2), Arial11B, XBrushes.Black, New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(3), Arial8R, XBrushes.Black, New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(4), Arial8R, XBrushes.Black, New XRect(50, 560, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(5), Arial8R, XBrushes.Black, New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(6), Arial8R, XBrushes.Black, New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(7), Arial8R, XBrushes.Black, New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(8), Arial8R, XBrushes.Black, New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(9), Arial8R, XBrushes.Black, New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(10), Arial8R, XBrushes.Black, New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(11), Arial8R, XBrushes.Black, New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(12), Arial8R, XBrushes.Black, New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(13), Arial8R, XBrushes.Black, New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(14), Arial8R, XBrushes.Black, New XRect(50, 660, 0, 0), XStringFormats.TopLeft)
            GFXP0.DrawString(PlanParam(15), Arial8R, XBrushes.Black, New XRect(50, 670, 0, 0), XStringFormats.TopLeft)
        End Sub
    End Class

End Module
