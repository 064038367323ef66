' Renders a pension cash-flow table from a DataGridView onto A4 pages of a PDFsharp document, with
' one new page for each block of up to 30 grid rows. ListStg picks the column layout and which
' columns appear. Each letter Y, A, C, R, I, P, T, N, S, L, M, Z owns a fixed slot, both in
' PenXPos for its x position and in DVColumn for its grid column. Every page repeats the header
' image, the agency block from Common.GetAgency, the client name and age, the three-row column
' headings and the disclaimer footer. Every page but the last also ends with a continuation note.
Imports System.Data.SQLite
Imports System.Math
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module NewPDFReport
    Partial Class ReportPages
        ''' <summary>
        ''' Pages are appended to document in row order, and nothing is returned. DVColumn must have
        ''' an entry at every slot index whose letter occurs in ListStg, because slot k is read as
        ''' DVColumn(k).
        ''' </summary>
        Public Shared Sub AddPageCashFlowPen(ByVal Cname As String, ByVal CAge As String, ByVal Acode As String, ByVal ListStg As String, ByVal DVColumn() As Integer, ByVal DGV As DataGridView, ByRef document As PdfSharp.Pdf.PdfDocument)
            ' Entries 0 to 6 of the returned array are drawn in the header on every page, so the
            ' array must hold at least seven items.
            Dim DATCFLPEN() As String = Common.GetAgency(Acode)
            Dim PenXPos() As Integer
            ' When entry 5 begins with "0 Mob.", the first two characters are dropped so that it
            ' prints as "Mob. ..."; any other value is printed unchanged.
            If Mid(DATCFLPEN(5), 1, 6) = "0 Mob." Then
                DATCFLPEN(5) = DATCFLPEN(5).Remove(0, 2)
            End If
            ' Both pens are created once and reused on every page. Their widths are set inside the
            ' page loop because the footer step narrows LinePenHori10.
            Dim LinePenHori10 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            Dim LinePenHori5 As XPen = New XPen(XColor.FromArgb(0, 0, 0))
            ' PenXPos is assigned only when ListStg equals one of these five strings exactly. Slot
            ' order is Y, A, C, R, I, P, T, N, S, L, M, Z, so index 2 is always the Child column
            ' and index 11 is always Z.
            If ListStg = "YACRIPTNSLM" Then
                PenXPos = {15, 45, 75, 122, 185, 248, 300, 350, 405, 470, 515}
            End If
            If ListStg = "YACRIPTNSLMZ" Then
                PenXPos = {15, 43, 70, 107, 165, 223, 270, 315, 365, 412, 465, 520}
            End If
            ' Layouts without C keep a 0 at index 2, so every later letter stays at its fixed
            ' index.
            If ListStg = "YARIPTNSLM" Then
                PenXPos = {15, 45, 0, 75, 139, 203, 267, 331, 395, 459, 523}
            End If
            If ListStg = "YARIPTNSLMZ" Then
                PenXPos = {15, 42, 0, 70, 120, 175, 239, 295, 340, 410, 467, 520}
            End If
            If ListStg = "YARIPTNLM" Then
                ' This layout has no S, C or Z. Their slots hold 0 and are never read, because the
                ' header and row checks skip letters that are absent from ListStg.
                PenXPos = {15, 60, 0, 90, 150, 225, 290, 360, 0, 452, 520, 0}
            End If

            ' Data(k) holds, as text, the number of rows on page k. With 101 entries, Fulpage can
            ' be at most 100.
            Dim Data(100) As String
            ' Pages hold 30 rows. For 65 rows, Fulpage = 2, lastRec = 5 and lpDiff = 2, which
            ' gives three pages of 30, 30 and 5 rows. For 60 rows, lastRec = 0 and lpDiff = 1,
            ' which gives two full pages.
            Dim Fulpage As Integer = Floor(DGV.RowCount / 30)
            Dim LastPage As Integer = Ceiling(DGV.RowCount / 30)
            Dim lastRec As Integer = DGV.RowCount Mod 30
            Dim lpDiff As Integer = 0
            ' lpDiff is the index of the last page drawn. When the row count is an exact multiple
            ' of 30, the trailing page would be empty, so it is left out. With 0 rows lpDiff is -1
            ' and no page is added.
            If lastRec = 0 Then
                lpDiff = Fulpage - 1
            Else
                lpDiff = Fulpage
            End If
            For a = 0 To Fulpage
                Data(a) = "30"
            Next
            ' Overwrites the last filled entry with the remainder. When lastRec is 0, this entry
            ' lies past lpDiff and is never read.
            Data(Fulpage) = lastRec.ToString
            For p = 0 To lpDiff
                Dim Start As Integer = (p * 30)
                ' Data(p) is a string, and it is converted to a number implicitly here. Fin is
                ' exclusive, so page p covers grid rows p*30 to Fin-1.
                Dim Fin As Integer = (p * 30) + Data(p)
                Dim page As PdfPage = document.AddPage
                page.Size = PageSize.A4
                ' The first data row sits at y = 188, just below the heading rule at 183.
                Dim YPos As Integer = 188
                Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
                ' The header image is drawn first so that the agency and client text that follows
                ' lands on top of it.
                gfx.DrawImage(ToXImage(images.picNewHeader.Image), 8, 18, 580, 117)
                ' Resets the widths changed at the end of the previous page, so every page draws
                ' its rules at 1.5 and 1 points.
                LinePenHori10.Width = 1.5
                LinePenHori5.Width = 1
                ' The agency lines stack down the left edge at y 24, 41, 65, 77, 89, 101 and 113.
                ' The client block sits on the right from x 397.
                gfx.DrawString(DATCFLPEN(0), Arial11B, XBrushes.Black, New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(1), Arial11R, XBrushes.DarkBlue, New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(2), Arial8R, XBrushes.Black, New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(3), Arial8R, XBrushes.Black, New XRect(14, 77, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(4), Arial8R, XBrushes.Black, New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(5), Arial8R, XBrushes.Black, New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DATCFLPEN(6), Arial8R, XBrushes.Black, New XRect(14, 113, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString("This Presentation Specially ", Arial10R, XBrushes.Black, New XRect(397, 24, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString("Prepared For", Arial10R, XBrushes.Black, New XRect(425, 41, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(Cname, Arial10B, XBrushes.Black, New XRect(397, 60, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString("Age " & CAge, Arial10R, XBrushes.Black, New XRect(402, 75, 0, 0), XStringFormats.TopLeft)


                ' Headings use three text rows at y 150, 160 and 170. Each present letter draws
                ' its label at its own PenXPos slot, and the empty strings fill the rows that
                ' carry no text.
                If ListStg.IndexOf("Y") >= 0 Then
                    gfx.DrawString("Year", Arial8B, XBrushes.Black, New XRect(PenXPos(0), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(0), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(0), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("A") >= 0 Then
                    gfx.DrawString("Age", Arial8B, XBrushes.Black, New XRect(PenXPos(1), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(1), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(1), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("C") >= 0 Then
                    gfx.DrawString("Child", Arial8B, XBrushes.Black, New XRect(PenXPos(2), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Age", Arial8B, XBrushes.Black, New XRect(PenXPos(2), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(2), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("R") >= 0 Then
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(3), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(3), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Normal", Arial8B, XBrushes.Black, New XRect(PenXPos(3), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("I") >= 0 Then
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(4), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(4), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Accidental", Arial8B, XBrushes.Black, New XRect(PenXPos(4), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("P") >= 0 Then
                    gfx.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(PenXPos(5), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(5), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(5), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("T") >= 0 Then
                    gfx.DrawString("Net", Arial8B, XBrushes.Black, New XRect(PenXPos(6), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(PenXPos(6), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(6), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("N") >= 0 Then
                    ' The group title is placed at the fixed x 400 whatever the layout. The
                    ' Monthly to Yearly labels under it follow PenXPos.
                    gfx.DrawString("Mode Wise Pension", Arial8B, XBrushes.Black, New XRect(400, 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(7), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Monthly", Arial8B, XBrushes.Black, New XRect(PenXPos(7), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("S") >= 0 Then
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(8), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(8), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Quarterly", Arial8B, XBrushes.Black, New XRect(PenXPos(8), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("L") >= 0 Then
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(9), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(9), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Half-Yearly", Arial8B, XBrushes.Black, New XRect(PenXPos(9), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("M") >= 0 Then
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(10), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(10), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Yearly", Arial8B, XBrushes.Black, New XRect(PenXPos(10), 170, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("Z") >= 0 Then
                    gfx.DrawString("Net Amount", Arial8B, XBrushes.Black, New XRect(PenXPos(11), 150, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("Recived", Arial8B, XBrushes.Black, New XRect(PenXPos(11), 160, 0, 0), XStringFormats.TopLeft)
                    gfx.DrawString("", Arial8B, XBrushes.Black, New XRect(PenXPos(11), 170, 0, 0), XStringFormats.TopLeft)
                End If
                ' The Risk Cover title and both underlines at y 165 are placed relative to the R
                ' slot and drawn for every layout. With PenXPos(3) = 122, the title starts at 152,
                ' the first underline spans 118 to 229 and the second spans 367 to 622.
                gfx.DrawString("Risk Cover", Arial8B, XBrushes.Black, New XRect(PenXPos(3) + 30, 150, 0, 0), XStringFormats.TopLeft)
                gfx.DrawLine(LinePenHori5, New XPoint(PenXPos(3) + 107, 165), New XPoint(PenXPos(3) - 4, 165))
                gfx.DrawLine(LinePenHori5, New XPoint(PenXPos(3) + 500, 165), New XPoint(PenXPos(3) + 245, 165))
                ' Two 1.5-point rules at y 147 and 183 frame the heading block.
                gfx.DrawLine(LinePenHori10, New XPoint(580, 147), New XPoint(15, 147)) 'Giant Line
                gfx.DrawLine(LinePenHori10, New XPoint(580, 183), New XPoint(15, 183)) 'Giant Line
                ' Each grid row is printed at the current YPos for each letter present. gap is the
                ' absolute grid row index.
                For i = Start To Fin - 1
                    Dim gap As Integer = i
                    If ListStg.IndexOf("Y") >= 0 Then
                        ' Y, A and C cells are drawn as the raw grid value, converted implicitly
                        ' to text.
                        gfx.DrawString(DGV.Item(DVColumn(0), gap).Value, Arial8R, XBrushes.Black, New XRect(PenXPos(0), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("A") >= 0 Then
                        gfx.DrawString(DGV.Item(DVColumn(1), gap).Value, Arial8R, XBrushes.Black, New XRect(PenXPos(1), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("C") >= 0 Then
                        gfx.DrawString(DGV.Item(DVColumn(2), gap).Value, Arial8R, XBrushes.Black, New XRect(PenXPos(2), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("R") >= 0 Then
                        ' From R onward, each cell value goes through IC before it is drawn.
                        gfx.DrawString(IC(DGV.Item(DVColumn(3), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(3), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("I") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(4), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(4), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("P") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(5), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(5), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("T") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(6), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(6), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("N") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(7), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(7), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("S") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(8), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(8), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("L") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(9), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(9), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("M") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(10), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(10), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("Z") >= 0 Then
                        gfx.DrawString(IC(DGV.Item(DVColumn(11), gap).Value), Arial8R, XBrushes.Black, New XRect(PenXPos(11), YPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    ' Rows are 20 points apart. With 30 rows the last one sits at y 768, and YPos
                    ' ends at 788.
                    YPos = YPos + 20
                Next
                ' Both branches draw the closing rule 6 points above the next free row, which is y
                ' 782 on a full page. Only pages before the last add the continuation note below
                ' it, at y 786.
                If (p = lpDiff) Then
                    gfx.DrawLine(LinePenHori5, New XPoint(580, YPos - 6), New XPoint(15, YPos - 6)) 'Giant Line
                Else
                    gfx.DrawLine(LinePenHori5, New XPoint(580, YPos - 6), New XPoint(15, YPos - 6)) 'Giant Line
                    gfx.DrawString(" To Be Continued...", Arial7R, XBrushes.Black, New XRect(460, YPos - 2, 0, 0), XStringFormats.TopLeft)
                End If
                ' The shared pen is narrowed for the footer rule at y 808, which sits above the
                ' two disclaimer lines at 813 and 820.
                LinePenHori10.Width = 1
                gfx.DrawLine(LinePenHori10, New XPoint(580, 808), New XPoint(15, 808))
                gfx.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R, XBrushes.Black, New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
                ' The leading spaces push the second line past the "Disclaimer : " label so that
                ' it lines up with the first line's text.
                gfx.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R, XBrushes.Black, New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
                ' Each page gets its own XGraphics, which is disposed once the page is drawn and
                ' before the next page is added.
                gfx.Dispose()
            Next


        End Sub


    End Class

End Module
