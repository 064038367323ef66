' Adds one A4 cover page to the end of a PdfSharp document and draws a fixed layout on it with
' absolute point coordinates. The agency code is passed to GetAgency, which gives the contact
' lines for the bottom block. The first PlanInfo entry is passed to PlanDetails, which gives the
' plan name, the Min and Max columns of the parameter table and a block of description lines. The
' other PlanInfo entries supply the customer name, the Input column and the premium summary.
' Images go down first, then text, so later drawing sits on top of earlier drawing.
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Drawing.Imaging
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp
Imports System.Drawing.Printing
Imports System.Management
Imports AxAcroPDFLib
Imports Perfect_Agent_Plus.Common


Partial Module NewPDFReport


    Partial Friend NotInheritable Class ReportPages

        ''' <summary>
        ''' The page is appended to the caller's document, so it lands after any pages added before
        ''' this call. PlanInfo must hold at least 13 entries (indices 0 to 12), or a later line
        ''' throws an index error.
        ''' </summary>
        Public Shared Sub AddPageCover(ByVal Acode As String, ByVal PlanInfo() As String, ByRef document As PdfDocument)

            Dim TempArray() As String
            Dim page As PdfPage
            Dim xgr As XGraphics
            Dim PlanBasic(50) As String

            ' Indices 0 to 6 of this array are drawn in the bottom block, so GetAgency must return
            ' at least seven entries.
            TempArray = GetAgency(Acode)

            ' Strips the first two characters when the sixth entry starts with "0 Mob.". For
            ' example, "0 Mob. 12345" becomes "Mob. 12345". A shorter or different string is left
            ' unchanged.
            If Mid(TempArray(5), 1, 6) = "0 Mob." Then
                TempArray(5) = TempArray(5).Remove(0, 2)
            End If

            ' This replaces the array declared above. Indices 0 and 2 to 21 are read below, so
            ' PlanDetails must return at least 22 entries.
            PlanBasic = PlanDetails(PlanInfo(0))

            Dim pen As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            Dim pen2 As XPen = New XPen(XColor.FromArgb(0, 0, 0))

            ' The size is set before XGraphics is created from the page, so the drawing surface
            ' uses A4 dimensions of about 595 by 842 points.
            page = document.AddPage()
            page.Size = PageSize.A4
            xgr = XGraphics.FromPdfPage(page)



            '' Image Loading Operations

            xgr.DrawImage(ToXImage(images.PicNewCover.Image), 8, 20, 578, 795)

            ' Each cover picture is drawn inside its own Try with an empty Catch, so a failure
            ' loading either one still leaves the rest of the page drawn. Both use the same
            ' rectangle, so if both succeed, the second covers the first.
            Try

                xgr.DrawImage(ToXImage(GeneratePresentation850.PicCover.Image), 40, 95, 507, 179)

            Catch ex As Exception

            End Try

            Try
                xgr.DrawImage(ToXImage(GeneratePresentationSinglePlan.PicCover.Image), 40, 95, 507, 179)
            Catch ex As Exception

            End Try


            pen.Width = 1.5
            pen2.Width = 1


            ' A zero-size XRect with TopLeft format anchors the string's top-left corner at the
            ' given point, with no wrapping or clipping. The white copy is drawn first, and the
            ' black copy one point right and down is drawn over it, leaving a white edge around
            ' the plan name.
            xgr.DrawString(PlanBasic(0), Arial20B, XBrushes.White,
                               New XRect(35, 50, 0, 0), XStringFormats.TopLeft)


            xgr.DrawString(PlanBasic(0), Arial20B, XBrushes.Black,
                               New XRect(36, 51, 0, 0), XStringFormats.TopLeft)

            ' The agency block starts at y=715. The two larger lines are 12 points apart, then
            ' there is a 20-point gap, and the five 8-point lines follow 12 points apart, ending
            ' at y=795.
            xgr.DrawString("Presented by", Arial10B, XBrushes.Black,
                               New XRect(22, 700, 0, 0), XStringFormats.TopLeft)


            xgr.DrawString(TempArray(0), Arial11B, XBrushes.Black,
                               New XRect(30, 715, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(TempArray(1), Arial11R, XBrushes.DarkBlue,
                                New XRect(30, 727, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(TempArray(2), Arial8R, XBrushes.Black,
                                New XRect(30, 747, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(TempArray(3), Arial8R, XBrushes.Black,
                                New XRect(30, 759, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(TempArray(4), Arial8R, XBrushes.Black,
                                New XRect(30, 771, 0, 0), XStringFormats.TopLeft)


            xgr.DrawString(TempArray(5), Arial8R, XBrushes.Black,
                                New XRect(30, 783, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(TempArray(6), Arial8R, XBrushes.Black,
                                New XRect(30, 795, 0, 0), XStringFormats.TopLeft)

            ' The logo sits to the right of the agency block at x=410, in the same band of
            ' heights, so it does not overlap the text drawn from x=30.
            xgr.DrawImage(ToXImage(Main.PiclicLogo.Image), 410, 713, 150, 80)

            '' Image Loading Operations ends

            xgr.DrawString("This Presentation Specially Prepared For : " + PlanInfo(5), Arial12B, XBrushes.Black,
                               New XRect(30, 293, 0, 0), XStringFormats.TopLeft)

            ' These headings mark three areas across the page: plan limits on the left, customer
            ' inputs in the middle and premium figures on the right.
            xgr.DrawString("Plan Parameters", Arial11B, XBrushes.Black,
                               New XRect(82, 333, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Input", Arial11B, XBrushes.Black,
                               New XRect(280, 333, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Summary", Arial11B, XBrushes.Black,
                               New XRect(440, 333, 0, 0), XStringFormats.TopLeft)


            xgr.DrawString("Parameter", Arial10B, XBrushes.Black,
                               New XRect(35, 360, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Min", Arial10B, XBrushes.Black,
                               New XRect(110, 360, 0, 0), XStringFormats.TopLeft)


            xgr.DrawString("Max", Arial10B, XBrushes.Black,
                               New XRect(160, 360, 0, 0), XStringFormats.TopLeft)

            ' The rows are 30 points apart, from y=390 to y=480. Each row pairs a PlanBasic
            ' minimum at x=110 with a maximum at x=160, using indices 15 to 20. The Modes row
            ' fills only the Min column, with index 21.
            xgr.DrawString("Age", Arial10B, XBrushes.Black,
                               New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(15), Arial10B, XBrushes.Black,
                               New XRect(110, 390, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(16), Arial10B, XBrushes.Black,
                               New XRect(160, 390, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Term", Arial10B, XBrushes.Black,
                               New XRect(35, 420, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(17), Arial10B, XBrushes.Black,
                               New XRect(110, 420, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(18), Arial10B, XBrushes.Black,
                               New XRect(160, 420, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Sum Assured", Arial10B, XBrushes.Black,
                              New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(19), Arial10B, XBrushes.Black,
                               New XRect(110, 450, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(20), Arial10B, XBrushes.Black,
                               New XRect(160, 450, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString("Modes", Arial10B, XBrushes.Black,
                               New XRect(35, 480, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(21), Arial10B, XBrushes.Black,
                               New XRect(110, 480, 0, 0), XStringFormats.TopLeft)

            ' The Input column is filled at the same heights as the rows. The PlanInfo indices run
            ' 4, 1, 2, 3 against Age, Term, Sum Assured and Modes, not in row order.
            xgr.DrawString(PlanInfo(4), Arial10R, XBrushes.Black,
                               New XRect(280, 390, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanInfo(1), Arial10R, XBrushes.Black,
                               New XRect(280, 420, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanInfo(2), Arial10R, XBrushes.Black,
                               New XRect(280, 450, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanInfo(3), Arial10R, XBrushes.Black,
                               New XRect(280, 480, 0, 0), XStringFormats.TopLeft)

            ' The summary lines start at x=370 and are 18 points apart, from y=360 to y=468. Each
            ' PlanInfo value from 6 to 12 is passed through IC before it is joined to its label.
            xgr.DrawString("First Year Premium : " & IC(PlanInfo(6)), Arial9B, XBrushes.Black,
                               New XRect(370, 360, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Rest of Year Premium : " & IC(PlanInfo(7)), Arial9B, XBrushes.Black,
                               New XRect(370, 378, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Total Term Premium Paid : " & IC(PlanInfo(8)), Arial9B, XBrushes.Black,
                               New XRect(370, 396, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Acc. Sum Asssured : " & IC(PlanInfo(9)), Arial9B, XBrushes.Black,
                               New XRect(370, 414, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Tax Saved First Year : " & IC(PlanInfo(10)), Arial9B, XBrushes.Black,
                               New XRect(370, 432, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Tax Saved Rest of Year : " & IC(PlanInfo(11)), Arial9B, XBrushes.Black,
                               New XRect(370, 450, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString("Total Amount Received : " & IC(PlanInfo(12)), Arial9B, XBrushes.Black,
                               New XRect(370, 468, 0, 0), XStringFormats.TopLeft)


            ' The heading from PlanBasic index 2 is placed at x=220, y=530, above the description
            ' block.
            xgr.DrawString(PlanBasic(2), Arial11B, XBrushes.Black,
                               New XRect(220, 530, 0, 0), XStringFormats.TopLeft)
            ' Description lines from PlanBasic indices 3 to 14 are drawn one per call in 8-point
            ' text, 10 points apart, from y=550 to y=660. Each string is drawn as given, and no
            ' wrapping is applied.
            xgr.DrawString(PlanBasic(3), Arial8R, XBrushes.Black,
                               New XRect(50, 550, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(4), Arial8R, XBrushes.Black,
                               New XRect(50, 560, 0, 0), XStringFormats.TopLeft)

            xgr.DrawString(PlanBasic(5), Arial8R, XBrushes.Black,
                               New XRect(50, 570, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(6), Arial8R, XBrushes.Black,
                               New XRect(50, 580, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(7), Arial8R, XBrushes.Black,
                               New XRect(50, 590, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(8), Arial8R, XBrushes.Black,
                               New XRect(50, 600, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(9), Arial8R, XBrushes.Black,
                               New XRect(50, 610, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(10), Arial8R, XBrushes.Black,
                               New XRect(50, 620, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(11), Arial8R, XBrushes.Black,
                               New XRect(50, 630, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(12), Arial8R, XBrushes.Black,
                               New XRect(50, 640, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(13), Arial8R, XBrushes.Black,
                               New XRect(50, 650, 0, 0), XStringFormats.TopLeft)
            xgr.DrawString(PlanBasic(14), Arial8R, XBrushes.Black,
                               New XRect(50, 660, 0, 0), XStringFormats.TopLeft)

        End Sub
    End Class

End Module
