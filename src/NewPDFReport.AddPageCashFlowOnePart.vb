' Builds a paged cash-flow table in PDF from the rows of a DataGridView and appends one A4 page to
' the caller's PdfDocument for every 30 rows. The letters in ListStg select the columns to show.
' For a letter at index k in the order Y A C R I P T N S L M Z, PagePos(k) gives the x position
' and DVColumn(k) gives the grid column to read. Every page repeats the same header image, the
' agency block returned by GetAgency, the client's name and age, the column headings and the
' disclaimer footer. Only the last page closes the table without the continuation note.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.Common

Partial Module NewPDFReport
    Partial Friend NotInheritable Class ReportPages
        ''' <summary>
        ''' Page count, column layout and header text come from the arguments. Nothing is returned;
        ''' each page is added straight to document.
        ''' </summary>
        Public Shared Sub AddPageCashFlowOnePart(ByVal Cname As String, ByVal CAge As String, ByVal Acode As String, ByVal ListStg As String, ByVal DVColumn() As Int32, ByVal DGV As DataGridView, ByRef document As PdfDocument)
            ' Indexes 0 to 6 of this array are read further down, so GetAgency must return at
            ' least seven entries.
            Dim AgencyDetails() As String = GetAgency(Acode)
            Dim PagePos() As Integer

            ' Drops the first two characters, so a line such as "0 Mob. x" is printed as "Mob. x".
            If Mid(AgencyDetails(5), 1, 6) = "0 Mob." Then
                AgencyDetails(5) = AgencyDetails(5).Remove(0, 2)
            End If

            ' Both pens are black. Their widths are set at the start of every page, not here.
            Dim LinePen As New XPen(XColor.FromArgb(0, 0, 0))
            Dim lightPen As New XPen(XColor.FromArgb(0, 0, 0))

            ' The only x layouts are for these five exact ListStg values, so callers must pass one
            ' of them. Layouts without C keep a 0 at index 2 so the later indexes still line up.
            ' "YARIPTNLM" also has 0 at indexes 8 and 11 for its unused S and Z columns.
            If ListStg = "YACRIPTNSLM" Then
                PagePos = {15, 45, 75, 122, 185, 248, 300, 350, 405, 470, 515}
            End If

            If ListStg = "YACRIPTNSLMZ" Then
                PagePos = {15, 43, 70, 107, 165, 223, 270, 315, 365, 412, 465, 520}
            End If

            If ListStg = "YARIPTNSLM" Then
                PagePos = {15, 45, 0, 75, 139, 203, 267, 331, 395, 459, 523}
            End If

            If ListStg = "YARIPTNSLMZ" Then
                PagePos = {15, 42, 0, 70, 120, 175, 239, 295, 340, 410, 467, 520}
            End If

            If ListStg = "YARIPTNLM" Then
                PagePos = {15, 60, 0, 90, 150, 225, 290, 360, 0, 452, 520, 0}
            End If

            ' Holds the row count for each page as text. The text is converted back to a number
            ' where ei is computed. With 101 slots, MainLoopCount can be at most 100, which means
            ' fewer than 3030 rows.
            Dim Count(100) As String

            ' For 65 rows, MainLoopCount is 2 full pages, PartOfTotalRecord is 5 and TopPageCount
            ' is 2.
            Dim MainLoopCount As Int32 = Math.Floor(DGV.RowCount / 30)
            Dim MainLoopCount1 As Int32 = Math.Ceiling(DGV.RowCount / 30)
            Dim PartOfTotalRecord As Int32 = DGV.RowCount Mod 30
            Dim TopPageCount As Int32 = 0

            ' TopPageCount is the index of the last page. For 60 rows the remainder is 0, so only
            ' pages 0 and 1 are built. For 0 rows TopPageCount is -1 and no page is added.
            If PartOfTotalRecord = 0 Then
                TopPageCount = MainLoopCount - 1
            Else
                TopPageCount = MainLoopCount
            End If

            ' Marks every page as full, then replaces the last slot with the remainder. For 65
            ' rows the counts become 30, 30, 5.
            For i1 As Int32 = 0 To MainLoopCount
                Count(i1) = "30"
            Next

            Count(MainLoopCount) = PartOfTotalRecord.ToString

            ' Each pass builds one page, with its header, its slice of rows and its footer.
            For i As Integer = 0 To TopPageCount

                ' bi is inclusive and ei is exclusive. For 65 rows the page slices are 0 to 30, 30
                ' to 60 and 60 to 65.
                Dim bi As Int32 = (i * 30)
                Dim ei As Int32 = ((i * 30) + Count(i))

                Dim page As PdfPage
                ' Add New Page
                page = document.AddPage

                page.Size = PageSize.A4

                ' y position of the first data row, just below the heading band ruled at 183.
                Dim PagePosY As Int32 = 188
                Dim Graphic As XGraphics = XGraphics.FromPdfPage(page)
                Graphic.DrawImage(ToXImage(images.picNewHeader.Image), 8, 18, 580, 117)

                ' The width is reset on every page because the footer code further down lowers
                ' LinePen to 1.
                LinePen.Width = 1.5
                lightPen.Width = 1

                Graphic.DrawString(AgencyDetails(0), Arial11B, XBrushes.Black, New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(1), Arial11R, XBrushes.DarkBlue, New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(2), Arial8R, XBrushes.Black, New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(3), Arial8R, XBrushes.Black, New XRect(14, 77, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(4), Arial8R, XBrushes.Black, New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(5), Arial8R, XBrushes.Black, New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString(AgencyDetails(6), Arial8R, XBrushes.Black, New XRect(14, 113, 0, 0), XStringFormats.TopLeft)

                Graphic.DrawString("This Presentation Specially ", Arial10R, XBrushes.Black, New XRect(397, 24, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString("Prepared For", Arial10R, XBrushes.Black, New XRect(425, 41, 0, 0), XStringFormats.TopLeft)

                Graphic.DrawString(Cname, Arial10B, XBrushes.Black, New XRect(397, 60, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString("Age " + CAge, Arial10R, XBrushes.Black, New XRect(402, 75, 0, 0), XStringFormats.TopLeft)

                ' Each heading has three text rows at y 150, 160 and 170. The empty strings draw
                ' nothing and only keep the three-row pattern alike across columns.
                If ListStg.IndexOf("Y") >= 0 Then
                    Graphic.DrawString("Year", Arial8B, XBrushes.Black, New XRect(PagePos(0), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(0), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(0), 170, 0, 0), XStringFormats.TopLeft)

                End If

                If ListStg.IndexOf("A") >= 0 Then
                    Graphic.DrawString("Age", Arial8B, XBrushes.Black, New XRect(PagePos(1), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(1), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(1), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("C") >= 0 Then
                    Graphic.DrawString("Child", Arial8B, XBrushes.Black, New XRect(PagePos(2), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Age", Arial8B, XBrushes.Black, New XRect(PagePos(2), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(2), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("R") >= 0 Then
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(3), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(3), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Normal", Arial8B, XBrushes.Black, New XRect(PagePos(3), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("I") >= 0 Then
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(4), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(4), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Accidental", Arial8B, XBrushes.Black, New XRect(PagePos(4), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("P") >= 0 Then
                    Graphic.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(PagePos(5), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(5), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(5), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("T") >= 0 Then
                    Graphic.DrawString("Tax", Arial8B, XBrushes.Black, New XRect(PagePos(6), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Saved", Arial8B, XBrushes.Black, New XRect(PagePos(6), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(6), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("N") >= 0 Then
                    Graphic.DrawString("Net ", Arial8B, XBrushes.Black, New XRect(PagePos(7), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(PagePos(7), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(7), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("S") >= 0 Then
                    Graphic.DrawString("Surrender", Arial8B, XBrushes.Black, New XRect(PagePos(8), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Value", Arial8B, XBrushes.Black, New XRect(PagePos(8), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(8), 170, 0, 0), XStringFormats.TopLeft)
                End If

                If ListStg.IndexOf("L") >= 0 Then
                    Graphic.DrawString("Loan", Arial8B, XBrushes.Black, New XRect(PagePos(9), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Value", Arial8B, XBrushes.Black, New XRect(PagePos(9), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(9), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("M") >= 0 Then
                    Graphic.DrawString("Maturity", Arial8B, XBrushes.Black, New XRect(PagePos(10), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Value", Arial8B, XBrushes.Black, New XRect(PagePos(10), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(10), 170, 0, 0), XStringFormats.TopLeft)
                End If

                ' Z appears only in the two 12-entry layouts, so PagePos(11) is read only when it
                ' exists.
                If ListStg.IndexOf("Z") >= 0 Then
                    Graphic.DrawString("Net Amount", Arial8B, XBrushes.Black, New XRect(PagePos(11), 150, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("Recived", Arial8B, XBrushes.Black, New XRect(PagePos(11), 160, 0, 0), XStringFormats.TopLeft)
                    Graphic.DrawString("", Arial8B, XBrushes.Black, New XRect(PagePos(11), 170, 0, 0), XStringFormats.TopLeft)
                End If

                Graphic.DrawString("Risk Cover", Arial8B, XBrushes.Black, New XRect(PagePos(3) + 30, 150, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawLine(lightPen, New XPoint(PagePos(3) + 107, 165), New XPoint(PagePos(3) - 4, 165))

                ' Heavy rules at y 147 and 183 enclose the heading band.
                Graphic.DrawLine(LinePen, New XPoint(580, 147), New XPoint(15, 147))
                Graphic.DrawLine(LinePen, New XPoint(580, 183), New XPoint(15, 183))

                Dim Pos As Int32

                ' Draws rows bi to ei - 1 of the grid. Each enabled letter reads its own grid
                ' column through DVColumn at the same index as PagePos.
                For RowIndex As Int32 = bi To ei - 1
                    Pos = RowIndex

                    If ListStg.IndexOf("Y") >= 0 Then
                        ' Year, age and child-age values are drawn as stored. All the other
                        ' columns go through IC first.
                        Graphic.DrawString(DGV.Item(DVColumn(0), Pos).Value, Arial8R, XBrushes.Black, New XRect(PagePos(0), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("A") >= 0 Then
                        Graphic.DrawString(DGV.Item(DVColumn(1), Pos).Value, Arial8R, XBrushes.Black, New XRect(PagePos(1), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("C") >= 0 Then
                        Graphic.DrawString(DGV.Item(DVColumn(2), Pos).Value, Arial8R, XBrushes.Black, New XRect(PagePos(2), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("R") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(3), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(3), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("I") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(4), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(4), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("P") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(5), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(5), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("T") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(6), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(6), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("N") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(7), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(7), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("S") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(8), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(8), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("L") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(9), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(9), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("M") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(10), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(10), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    If ListStg.IndexOf("Z") >= 0 Then
                        Graphic.DrawString(IC(DGV.Item(DVColumn(11), Pos).Value), Arial8R, XBrushes.Black, New XRect(PagePos(11), PagePosY, 0, 0), XStringFormats.TopLeft)
                    End If

                    ' Rows are 20 points apart. A full page puts its last row at 768 and leaves
                    ' PagePosY at 788.
                    PagePosY = PagePosY + 20

                Next

                ' After the row loop, PagePosY is 20 past the last row. On the last page, the rule
                ' at -22 falls 2 points above that row and the rule at -6 falls 14 below it, which
                ' closes the table.
                If i = TopPageCount Then
                    Graphic.DrawLine(lightPen, New XPoint(580, PagePosY - 22), New XPoint(15, PagePosY - 22))
                    Graphic.DrawLine(lightPen, New XPoint(580, PagePosY - 6), New XPoint(15, PagePosY - 6))

                Else
                    ' Earlier pages draw only the bottom rule, then the continuation note just
                    ' under it, on the right.
                    Graphic.DrawLine(lightPen, New XPoint(580, PagePosY - 6), New XPoint(15, PagePosY - 6))
                    Graphic.DrawString(" To Be Continued...", Arial7R, XBrushes.Black, New XRect(460, PagePosY - 2, 0, 0), XStringFormats.TopLeft)
                End If


                ' Thins the footer rule. The next page sets the width back to 1.5 at its start.
                LinePen.Width = 1

                ' The footer rule sits at y 808 on the 842-point A4 page, so a full table's bottom
                ' rule at 782 stays above it.
                Graphic.DrawLine(LinePen, New XPoint(580, 808), New XPoint(15, 808))

                Graphic.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R, XBrushes.Black, New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
                Graphic.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R, XBrushes.Black, New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
                ' Releases this page's drawing surface before the loop adds the next page.
                Graphic.Dispose()


            Next
        End Sub
    End Class
End Module
