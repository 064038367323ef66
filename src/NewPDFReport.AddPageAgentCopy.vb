' Renders a DataGridView as a paged PDF table of modewise installment premiums, with one A4 page
' for each block of up to 20 grid rows. Every page repeats the agency header drawn over a header
' image, the customer box, the column headings chosen by the letters in ListStg, the footnotes and
' a medical-requirements section. AddPageAgentCopy first works out how many rows each page holds,
' then builds each page in turn: headings, data rows, closing lines, and text placed relative to
' where the rows end. Column letters A to O index the x-position table ID, and from B on they also
' index the grid-column map DVColumn, so the letters, ID and DVColumn must stay aligned.
Imports System.Net.Mail
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.Common
Partial Module NewPDFReport


    Partial Friend NotInheritable Class ReportPages

        ''' <summary>
        ''' Appends pages to document in grid-row order and returns nothing. DVColumn(k) gives the
        ''' grid column for the letter at position k+1, so B uses DVColumn(0) and O uses
        ''' DVColumn(13). DGV needs at least two rows, because gender and age are read from its last
        ''' two rows.
        ''' </summary>
        Public Shared Sub AddPageAgentCopy(ByVal Cname As String, ByVal CAge As String, ByVal Acode As String, ByVal ListStg As String, ByVal DVColumn() As Integer, ByVal OtherInfo() As String, ByVal DGV As DataGridView, ByRef document As PdfDocument)

            ' Entries 0 to 6 are drawn as the seven header lines on every page, so the returned
            ' array must hold at least seven entries.
            Dim Agent() As String = GetAgency(Acode)
            ' Drops the first two characters when entry 5 starts with "0 Mob.", so "0 Mob. 12345"
            ' prints as "Mob. 12345".
            If Mid(Agent(5), 1, 6) = "0 Mob." Then
                Agent(5) = Agent(5).Remove(0, 2)
            End If

            ' Both pens are black. penBold is widened to 1.5 for the heading frame and the
            ' continuation rule, and penBoldG stays at 1.0 for the inner lines.
            Dim penBold As XPen = New XPen(XColor.FromArgb(0, 0, 0)) ' Black color 
            Dim penBoldG As XPen = New XPen(XColor.FromArgb(0, 0, 0)) ' Black color 

            Dim ID() As Integer
            If ListStg = "ABCDEFGHIJKLMNO" Then
                ID = {15, 32, 79, 100, 124, 147, 201, 248, 287, 325, 372, 416, 460, 500, 552}
            End If
            If ListStg = "ABCDEFGJKLMNO" Then
                ID = {15, 32, 79, 100, 124, 147, 201, 900, 900, 325, 372, 416, 460, 500, 552}
            End If
            ' Holds the row count of each page as text, indexed by page number, so TR can be at
            ' most 100.
            Dim Remark(100) As String
            Dim TR As Integer
            ' Example: 45 rows gives TR = 2, RemainDVRows = 5, and pages of 20, 20 and 5 rows.
            ' For 40 rows, TR = 1 and both pages get 20 data rows.
            TR = Math.Floor((DGV.RowCount - 1) / 20) 'Index of Last Page
            Dim PageCount As Integer
            PageCount = Math.Ceiling(DGV.RowCount / 20) ' Total Number of Pages
            Dim RemainDVRows As Integer
            RemainDVRows = DGV.RowCount - TR * 20 ' Remaining Rows Should display on last page
            ' Every page defaults to 20 rows, then the last page is overwritten with the
            ' remainder, which is between 1 and 20 for a non-empty grid.
            For j As Integer = 0 To TR
                Remark(j) = "20"
            Next
            Remark(TR) = RemainDVRows.ToString()
            Dim DVR As Integer

            ' Each pass builds one complete page. DVR is the first grid row on the page and
            ' PartScreen is one past its last row.
            For i As Integer = 0 To TR
                DVR = (i * 20)
                ' Remark(i) is text that is converted to Integer for the addition. With 45 rows,
                ' page 1 gives 20 + 20 = 40 and covers rows 20 to 39, while page 2 gives 40 + 5 =
                ' 45 and covers rows 40 to 44.
                Dim PartScreen As Integer = i * 20 + Remark(i)
                Dim Ts As Integer

                Dim page As PdfPage = document.AddPage()
                page.Size = PdfSharp.PageSize.A4
                Dim g As XGraphics = XGraphics.FromPdfPage(page)
                ' Sets the y of the first data row. Each row moves it down 20 points, and
                ' everything below the table is placed relative to where it ends.
                Dim StartPos As Integer = 208


                ' The image spans y 18 to 135, and the agency lines on the left and the customer
                ' box on the right are drawn on top of it.
                g.DrawImage(ToXImage(images.picNewHeader.Image), 8, 18, 580, 117)
                ' Must be reset at the top of every page, because the end of the previous page
                ' left penBold at width 1.0 for the bottom rule.
                penBold.Width = 1.5 'Outer Border Thickness
                penBoldG.Width = 1.0
                g.DrawString(Agent(0), Arial11B, XBrushes.Black, New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(1), Arial11R, XBrushes.DarkBlue, New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(2), Arial8R, XBrushes.Black, New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(3), Arial8R, XBrushes.Black, New XRect(14, 77, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(4), Arial8R, XBrushes.Black, New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(5), Arial8R, XBrushes.Black, New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Agent(6), Arial8R, XBrushes.Black, New XRect(14, 113, 0, 0), XStringFormats.TopLeft)

                g.DrawString("This Presentation Specially ", Arial10R, XBrushes.Black, New XRect(397, 24, 0, 0), XStringFormats.TopLeft)
                g.DrawString("Prepared For", Arial10R, XBrushes.Black, New XRect(425, 41, 0, 0), XStringFormats.TopLeft)
                g.DrawString(Cname, Arial10B, XBrushes.Black, New XRect(397, 60, 0, 0), XStringFormats.TopLeft)
                g.DrawString("Age " & CAge, Arial10R, XBrushes.Black, New XRect(402, 75, 0, 0), XStringFormats.TopLeft)

                g.DrawString("Modewise Summary of Installment Premiums", Arial11B, XBrushes.Black, New XRect(200, 150, 0, 0), XStringFormats.TopLeft)


                ' Each heading is drawn only when its letter appears in ListStg, at that letter's
                ' x in ID. Headings use up to three lines at y 170, 180 and 190, and empty strings
                ' fill the unused lines.
                If ListStg.IndexOf("A") >= 0 Then
                    g.DrawString("ID", Arial8B, XBrushes.Black, New XRect(ID(0), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(0), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(0), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("B") >= 0 Then
                    g.DrawString("DOC", Arial8B, XBrushes.Black, New XRect(ID(1), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(1), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(1), 190, 0, 0), XStringFormats.TopLeft)


                End If
                If ListStg.IndexOf("C") >= 0 Then
                    g.DrawString("Plan", Arial8B, XBrushes.Black, New XRect(ID(2), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(2), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(2), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("D") >= 0 Then
                    g.DrawString("Term", Arial8B, XBrushes.Black, New XRect(ID(3), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(3), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(3), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("E") >= 0 Then
                    g.DrawString("PPT", Arial8B, XBrushes.Black, New XRect(ID(4), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(4), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(4), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("F") >= 0 Then
                    g.DrawString("Basic", Arial8B, XBrushes.Black, New XRect(ID(5), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Sum", Arial8B, XBrushes.Black, New XRect(ID(5), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Assured", Arial8B, XBrushes.Black, New XRect(ID(5), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("G") >= 0 Then
                    g.DrawString("Accidental", Arial8B, XBrushes.Black, New XRect(ID(6), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Sum", Arial8B, XBrushes.Black, New XRect(ID(6), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Assured", Arial8B, XBrushes.Black, New XRect(ID(6), 190, 0, 0), XStringFormats.TopLeft)
                End If
                If ListStg.IndexOf("H") >= 0 Then
                    g.DrawString("*Bonus", Arial8B, XBrushes.Black, New XRect(ID(7), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(7), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(7), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("I") >= 0 Then
                    g.DrawString("FAB", Arial8B, XBrushes.Black, New XRect(ID(8), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(8), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(8), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("J") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(9), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(9), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Yealy", Arial8B, XBrushes.Black, New XRect(ID(9), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("K") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(10), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(10), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Half-Yly", Arial8B, XBrushes.Black, New XRect(ID(10), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("L") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(11), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(11), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Quarterly", Arial8B, XBrushes.Black, New XRect(ID(11), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("M") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(12), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(12), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("ECS/SSS", Arial8B, XBrushes.Black, New XRect(ID(12), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("N") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(13), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(13), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("Single", Arial8B, XBrushes.Black, New XRect(ID(13), 190, 0, 0), XStringFormats.TopLeft)

                End If
                If ListStg.IndexOf("O") >= 0 Then
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(14), 170, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("", Arial8B, XBrushes.Black, New XRect(ID(14), 180, 0, 0), XStringFormats.TopLeft)
                    g.DrawString("** Daily", Arial8B, XBrushes.Black, New XRect(ID(14), 190, 0, 0), XStringFormats.TopLeft)

                End If


                ' "Premium" spans the mode columns J to O. The vertical line at x 310 and the
                ' short line at y 185 set it apart from the mode names below, and the bold lines
                ' at 167 and 203 frame the whole heading band.
                g.DrawString("Premium", Arial8B, XBrushes.Black, New XRect(430, 170, 0, 0), XStringFormats.TopLeft)
                g.DrawLine(penBoldG, New XPoint(310, 167), New XPoint(310, 203))
                g.DrawLine(penBoldG, New XPoint(580, 185), New XPoint(310, 185))
                g.DrawLine(penBold, New XPoint(580, 167), New XPoint(15, 167))
                g.DrawLine(penBold, New XPoint(580, 203), New XPoint(15, 203))

                For N As Integer = DVR To (PartScreen - 1)
                    Ts = N
                    ' Gives the one-based serial number for column A, and the final grid row gets
                    ' a blank instead. With 45 rows, index 44 gives 45, which equals Rows.Count.
                    Dim NBtm As String = N + 1
                    If NBtm = DGV.Rows.Count Then NBtm = ""
                    If ListStg.IndexOf("A") >= 0 Then
                        g.DrawString(NBtm, Arial8R, XBrushes.Black, New XRect(ID(0), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("B") >= 0 Then
                        ' B and C print the raw cell values, while D to O pass their cells through
                        ' IC first.
                        g.DrawString(DGV(DVColumn(0), Ts).Value, Arial8R, XBrushes.Black, New XRect(ID(1), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("C") >= 0 Then
                        g.DrawString(DGV(DVColumn(1), Ts).Value, Arial8R, XBrushes.Black, New XRect(ID(2), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("D") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(2), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(3), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("E") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(3), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(4), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("F") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(4), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(5), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("G") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(5), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(6), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("H") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(6), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(7), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("I") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(7), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(8), StartPos, 0, 0), XStringFormats.TopLeft)
                    End If
                    If ListStg.IndexOf("J") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(8), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(9), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("K") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(9), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(10), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If


                    If ListStg.IndexOf("L") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(10), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(11), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("M") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(11), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(12), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("N") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(12), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(13), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If
                    If ListStg.IndexOf("O") >= 0 Then
                        g.DrawString(IC(DGV(DVColumn(13), Ts).Value), Arial8R, XBrushes.Black, New XRect(ID(14), StartPos, 0, 0), XStringFormats.TopLeft)

                    End If

                    ' Rows are 20 points apart, so a full page ends with StartPos at 208 + 400 =
                    ' 608.
                    StartPos += 20
                Next
                ' On the last page the thin lines at StartPos - 22 and StartPos - 6 box the final
                ' row, which is the unnumbered one. Other pages get one bold closing rule and a
                ' continuation note instead.
                If i = TR Then
                    g.DrawLine(penBoldG, New XPoint(580, StartPos - 22), New XPoint(15, StartPos - 22))
                    g.DrawLine(penBoldG, New XPoint(580, StartPos - 6), New XPoint(15, StartPos - 6))
                Else
                    g.DrawLine(penBold, New XPoint(580, StartPos - 6), New XPoint(15, StartPos - 6))

                    g.DrawString(" To Be Continued...", Arial7R, XBrushes.Black, New XRect(460, StartPos - 2, 0, 0), XStringFormats.TopLeft)

                End If
                ' This width stays in effect only until the next page sets it back to 1.5.
                penBold.Width = 1.0 'Bottom Box Thickness

                ' Draws the bottom rule at a fixed y of 808, and the disclaimer lines sit just
                ' below it at 813 and 820, however many rows the page holds.
                g.DrawLine(penBold, New XPoint(580, 808), New XPoint(15, 808))

                ' Places the footnotes at 5, 15 and 25 points below the end of the rows, so they
                ' move up on a short last page.
                g.DrawString("'*' : - Assuming LIC will declare the above mentioned bonus rates for the year ended 31/03/2018.", Arial7R, XBrushes.Black, New XRect(20, StartPos + 5, 0, 0), XStringFormats.TopLeft)
                g.DrawString("'**' : - Daily premium is for indicative purpose only. Formula used - (Yearly Premium/365).", Arial7R, XBrushes.Black, New XRect(20, StartPos + 15, 0, 0), XStringFormats.TopLeft)
                g.DrawString("'***' : -Premiums indicated are inclusive of service tax.", Arial7R, XBrushes.Black, New XRect(20, StartPos + 25, 0, 0), XStringFormats.TopLeft)


                ' Reads gender from column 6 of the last grid row and age from column 1 of the row
                ' before it. These do not depend on the page, so every page shows the same medical
                ' text. Both cell values are converted to Integer implicitly.
                Dim Gender As Integer = DGV.Item(6, DGV.Rows.Count - 1).Value
                Dim Age As Integer = DGV.Item(1, DGV.Rows.Count - 2).Value
                Dim CtM As Integer = OtherInfo.Length

                StartPos += 35
                If CtM = 0 Then
                Else
                    For M As Integer = 0 To (CtM - 1)

                        g.DrawString(OtherInfo(M), Arial8R, XBrushes.Black, New XRect(20, StartPos, 0, 0), XStringFormats.TopLeft)
                        StartPos = StartPos + 15
                    Next
                End If
                Dim MedReq As String
                MedReq = MedicalReq(Gender, Age)

                'Medical Requirements
                g.DrawString("Medical Requirements", Arial11B, XBrushes.Black, New XRect(250, StartPos + 8, 0, 0), XStringFormats.TopLeft)
                ' Places the medical heading and its text between rules at StartPos + 20 and
                ' StartPos + 35, all relative to where the OtherInfo lines ended.
                g.DrawLine(penBoldG, New XPoint(580, StartPos + 20), New XPoint(15, StartPos + 20))
                g.DrawString("Medical Test :  " & MedReq, Arial8R, XBrushes.DarkGreen, New XRect(40, StartPos + 23, 0, 0), XStringFormats.TopLeft)
                g.DrawLine(penBoldG, New XPoint(580, StartPos + 35), New XPoint(15, StartPos + 35))
                g.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R, XBrushes.Black, New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
                g.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R, XBrushes.Black, New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
                ' Ends drawing on this page, and the next pass creates a new graphics object for
                ' the page it adds.
                g.Dispose()

            Next

        End Sub

    End Class
End Module
