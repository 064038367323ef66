' Builds a Jeevan Akshaya illustration as an A4 PDF and lets the user save it. The PDF has a cover
' page with the client name and agent details, then a year-by-year table read from the
' CashFlowSheet table through OLE DB. Client values come from seltavex189 controls, while the plan
' code, mode and one tax rate come from Mainpr controls. The row count of CashFlowSheet decides
' how many table pages are drawn: up to 30 rows on the first, 38 on the second and the rest on a
' third. Totals are summed over every fetched row before any row is drawn, and they are printed
' only under the last table page.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.Common

Partial Module Pdfpages
    ''' <summary>
    ''' Takes no parameters and reads all input from form controls and module state; the only output
    ''' is the PDF written when the user confirms the save dialog.
    ''' </summary>
    Public Sub JeevanAkshayaPlans()
        ' Called before any drawing; the AgentName, AgentAddress, AgentPhone and AgentEmail values
        ' drawn on the cover are not assigned in this method.
        Call AgentDetails()

        ' A cell of row 6 of D1 is picked by mode: Y takes column 3, H column 4, Q column 5, text
        ' starting M-E column 6, M-O column 7 and S column 8; a mode matching none of these leaves
        ' the empty string.
        Dim agentMobNo As String = ""

        If Mainpr.ComboMode.Text = "Y" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(3).Value
        End If
        If Mainpr.ComboMode.Text = "H" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(4).Value
        End If
        If Mainpr.ComboMode.Text = "Q" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(5).Value
        End If
        ' Only the first three characters are compared, so any mode text with this prefix selects
        ' the same column.
        If Mid(Mainpr.ComboMode.Text, 1, 3) = "M-E" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(6).Value
        End If
        If Mid(Mainpr.ComboMode.Text, 1, 3) = "M-O" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(7).Value
        End If
        ' A single leading S is enough here, while Y, H and Q above must match the whole text
        ' exactly.
        If Mid(Mainpr.ComboMode.Text, 1, 1) = "S" Then
            agentMobNo = Mainpr.D1.Rows(6).Cells(8).Value
        End If

        ' Every page is appended to this one document in drawing order, so the cover is page one
        ' and the first table page is page two.
        Dim doc As PdfDocument = New PdfDocument
        Dim Page As PdfPage = doc.AddPage
        Page.Size = PageSize.A4
        Dim graph As XGraphics = XGraphics.FromPdfPage(Page)
        ' The cover image is stretched to 578 by 795 points from (8, 20), nearly the whole A4 page
        ' of about 595 by 842 points, and the text below is drawn over it.
        graph.DrawImage(ImageFind("000"), 8, 20, 578, 795)

        ' Text rectangles have zero size with TopLeft alignment, so each X and Y is the top-left
        ' corner of the string and nothing wraps or clips.
        graph.DrawString("EXCLUSIVELY PREPARED FOR : ", Arial13, XBrushes.Black, New PdfSharp.Drawing.XRect(70, 400, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
        graph.DrawString("     " + seltavex189.ComboNameTitle1.Text + " " + seltavex189.txtName1.Text, Arial13, XBrushes.Black, New PdfSharp.Drawing.XRect(280, 400, 0, 0), XStringFormats.TopLeft)
        graph.DrawString("PREPARED BY :", Arial13, XBrushes.Black, New PdfSharp.Drawing.XRect(260, 712, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
        ' Agent lines sit 20 points apart from Y 730 to 790, with labels at X 55 and values at X
        ' 110; each value is passed through CN before drawing.
        graph.DrawString(CN(AgentName), Arial11, XBrushes.Black, New PdfSharp.Drawing.XRect(55, 730, 0, 0), XStringFormats.TopLeft)
        graph.DrawString("Address : ", Arial11, XBrushes.Black, New PdfSharp.Drawing.XRect(55, 750, 0, 0), XStringFormats.TopLeft)
        graph.DrawString(CN(AgentAddress), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(110, 750, 0, 0), XStringFormats.TopLeft)
        graph.DrawString("Phone : ", Arial11, XBrushes.Black, New PdfSharp.Drawing.XRect(55, 770, 0, 0), XStringFormats.TopLeft)
        graph.DrawString(CN(AgentPhone), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(110, 770, 0, 0), XStringFormats.TopLeft)
        graph.DrawString("E-Mail : ", Arial11, XBrushes.Black, New PdfSharp.Drawing.XRect(55, 790, 0, 0), XStringFormats.TopLeft)
        graph.DrawString(CN(AgentEmail), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(110, 790, 0, 0), XStringFormats.TopLeft)

        ' Second PDF page and the first table page; it also carries the plan header with the
        ' client details.
        Dim Page3 As PdfPage = doc.AddPage
        Page3.Size = PageSize.A4
        Dim graph3 As XGraphics = XGraphics.FromPdfPage(Page3)
        ' Header image across the top 100 points; the name, pension type, premium, age and mode
        ' lines at Y 50 to 90 fall inside it and are drawn on top.
        graph3.DrawImage(ImageFind("HI"), 8, 20, 578, 100)
        ' Width 2 is set on pen here, and every rule drawn later in this method uses it, including
        ' the totals lines on later pages.
        pen.Width = 2
        ' The two rules at Y 147 and 183 enclose the column headings, which are drawn on three
        ' lines at Y 150, 160 and 170.
        graph3.DrawLine(pen, New XPoint(580, 147), New XPoint(15, 147)) ' 15 x 147 end x is 580 
        graph3.DrawLine(pen, New XPoint(580, 183), New XPoint(15, 183)) ' 15 x 147 end x is 580  130
        graph3.DrawString("Jeevan Akshaya", Arial12, XBrushes.Black, New PdfSharp.Drawing.XRect(180, 25, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Name", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(seltavex189.ComboNameTitle1.Text + " " + seltavex189.txtName1.Text, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(100, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Pension Type", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        ' Mid from position 3 drops the first two characters of the annuity type text and keeps up
        ' to 150 more.
        graph3.DrawString(Mid(seltavex189.ComboAnnuityType1.Text, 3, 150), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(100, 70, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(" Single Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(15, 90, 0, 0), XStringFormats.TopLeft)
        ' Val reads the leading number of the premium text and yields 0 when there is none, so an
        ' empty box prints whatever IC makes of 0.
        graph3.DrawString(IC(Val(seltavex189.txtSP1.Text)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(100, 90, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Age", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(seltavex189.txtAge1.Text, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(430, 50, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Pension Mode", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(350, 90, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString(seltavex189.ComboPensionMode1.Text, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(430, 90, 0, 0), XStringFormats.TopLeft)
        ' 0---1--2---3-----4-----5---6-----7---8----9-----
        Dim hr() As Integer = {15, 45, 80, 150, 240, 310, 370, 1000, 440, 523}
        ' Headings take their X from hr, the same array the data rows use, so moving a column
        ' means changing one hr entry.
        graph3.DrawString("Year", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Age", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Normal", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), 170, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Risk", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Covered", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Accidental", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), 170, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Tax", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Saved", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Net ", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Premium", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Surrender", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Loan", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), 160, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Maturity", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), 150, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Value", Arial10, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), 160, 0, 0), XStringFormats.TopLeft)

        ' pdToYear is the count of non-null xAge values in CashFlowSheet; it alone decides how
        ' many table rows are drawn and which page gets the totals.
        Dim pdToYear As Integer = 0, sql As String = "select Count(xAge) from CashFlowSheet"

        Dim cn1 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If cn1.State = ConnectionState.Open Then cn1.Close()
        Dim cmd1 As OleDbCommand = Nothing
        Dim Dr As OleDbDataReader = Nothing
        Try
            cn1.Open()
            cmd1 = New OleDbCommand(sql, cn1)
            Dr = cmd1.ExecuteReader()
            ' The count query returns a single row, so one Read is enough before taking column 0.
            Dr.Read()
            pdToYear = CInt(Dr.Item(0))
        Finally
            ' The Finally block releases the reader, connection and command whether or not the
            ' count succeeds; an exception still propagates and ends the method before anything is
            ' saved.
            If Dr IsNot Nothing Then Dr.Close()
            cn1.Close()
            cn1.Dispose()
            cn1 = Nothing
            If cmd1 IsNot Nothing Then cmd1.Dispose()
            cmd1 = Nothing
        End Try

        ' This column order fixes the Item indexes used below: 0 year, 1 age, 2 natural risk
        ' cover, 3 accident risk cover, 4 annualised premium, 5 tax saved, 6 premium after tax, 7
        ' surrender value, 8 loan amount, 9 xSBMatAmount.
        Dim sql2 As String = "select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, " +
                "xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from CashFlowSheet"
        Dim cn2 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If cn2.State = ConnectionState.Open Then cn2.Close()
        cn2.Open()
        Dim cmd2 As OleDbCommand = New OleDbCommand(sql2, cn2)
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(cmd2)
        Dim dt As DataTable = New DataTable
        ' Fill loads every row into memory, so the rows stay readable after the connection is
        ' closed just below; no ORDER BY is given, so row order is whatever the provider returns.
        da.Fill(dt)
        cn2.Close()
        cn2.Dispose()
        cn2 = Nothing
        cmd2.Dispose()
        cmd2 = Nothing

        ' Running totals for the footer row; they cover every fetched row, not only the rows
        ' drawn, and are finished before any row is printed.
        Dim pm As Integer = 0, preTax As Integer = 0, taxSaved As Integer = 0, netPremPayed As Integer = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The totals take their rate from Mainpr.cmbTXR03, but the row cells take it from
            ' seltavex189.ComboTaxRate1. The footer equals the sum of the printed rows only when
            ' both hold the same rate. For example, a premium of 100000 at 30 gives txt1 = 30000
            ' and txt2 = 70000. CInt rounds halves to even, so 12345 at 10 gives 1234.5, which
            ' becomes 1234.
            Dim txt1 As Integer = CInt(Val(dt.Rows(i).Item(4).ToString) * Val(Mainpr.cmbTXR03.Text) / 100)
            Dim txt2 As Integer = CInt(Val(dt.Rows(i).Item(4).ToString) - txt1)

            ' Val returns a Double, and the sum is converted back to Integer at each step, so
            ' fractions are rounded row by row; starting from 0, adding 1000.5 gives 1000 and
            ' adding 1001.5 gives 1002.
            pm += Val(dt.Rows(i).Item(4).ToString)
            preTax += txt1
            taxSaved += txt2
            ' netPremPayed adds column 9 and is printed in the Maturity Value column of the totals
            ' row, not under Net Premium.
            netPremPayed += Val(dt.Rows(i).Item(9).ToString)
        Next

        Dim part As Integer = 0
        ' Rows are split across pages by count: up to 30 rows need one page, 31 to 68 need two,
        ' and 69 to 106 need three. At 107 or more no branch matches, part stays 0, and no table
        ' rows or totals are drawn.
        If pdToYear < 31 Then
            part = 1
        ElseIf pdToYear < 69 Then
            part = 2
        ElseIf pdToYear < 107 Then
            part = 3
        End If

        ' a, b and c are the row counts for the first, second and third table pages; for 80 rows
        ' part is 3, so a = 30, b = 38 and c = 12, and for 45 rows a = 30 and b = 15.
        Dim a As Integer = 0, b As Integer = 0, c As Integer = 0
        If part = 1 Then
            a = pdToYear
            b = 0
            c = 0
        End If
        If part = 2 Then
            a = 30
            b = pdToYear - 30
            c = 0
        End If
        If part = 3 Then
            a = 30
            b = 38
            c = pdToYear - 68
        End If

        ' Rows start at Y 188, just under the heading rule at 183, and step down 20 points each;
        ' the 30th row lands at 188 + 29 times 20 = 768.
        Dim serialNo As Integer = 0, topSpace As Integer = 188
        ' serialNo is the index into dt, and on this page it equals i, so rows 0 to a - 1 are
        ' drawn.
        For i As Integer = 0 To a - 1
            serialNo = 0 + i

            ' For plan code 165 only the third row (i = 2) is drawn differently: its tax columns
            ' come straight from table columns 5 and 6, and its surrender value is the fixed text
            ' 0.
            If Mainpr.txtPlanCode.Text = "165" Then
                If i = 2 Then
                    graph3.DrawString(dt.Rows(serialNo).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(dt.Rows(serialNo).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(5).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(6).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace, 0, 0), XStringFormats.TopLeft)
                    ' The literal 0 replaces column 7 for this one row.
                    graph3.DrawString("0", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace, 0, 0), XStringFormats.TopLeft)
                Else
                    ' Every other row of plan 165 takes all ten values from the table, including
                    ' the stored tax columns 5 and 6.
                    graph3.DrawString(dt.Rows(serialNo).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(dt.Rows(serialNo).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(5).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(6).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(7).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), topSpace, 0, 0), XStringFormats.TopLeft)
                    graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace, 0, 0), XStringFormats.TopLeft)
                End If
            Else
                ' Plans other than 165 take year, age, covers and premium from the table but
                ' recompute the two tax columns below.
                graph3.DrawString(dt.Rows(serialNo).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(dt.Rows(serialNo).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace, 0, 0), XStringFormats.TopLeft)
                ' txt1 is drawn under Tax Saved, and txt2, the premium left after it, is drawn
                ' under Net Premium; a blank or non-numeric rate gives txt1 = 0 and the full
                ' premium as net.
                Dim txt1 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) * Val(seltavex189.ComboTaxRate1.Text) / 100)
                Dim txt2 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) - txt1)
                graph3.DrawString(IC(txt1), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(txt2), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(7).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), topSpace, 0, 0), XStringFormats.TopLeft)
                graph3.DrawString(IC(Val(dt.Rows(serialNo).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace, 0, 0), XStringFormats.TopLeft)
            End If
            ' Advancing after each row leaves topSpace one step below the last row, which is where
            ' the totals line is drawn.
            topSpace += 20
        Next

        ' Totals appear on this page only when every row fits here, otherwise on the last table
        ' page; with 30 rows topSpace is 788, so the rules sit at 786 and 802 with the total text
        ' at 788.
        If part = 1 Then
            graph3.DrawLine(pen, New XPoint(580, topSpace - 2), New XPoint(15, topSpace - 2)) ' 15 x 147 end x is 580 130
            graph3.DrawLine(pen, New XPoint(580, topSpace + 14), New XPoint(15, topSpace + 14)) ' 15 x 147 end x is 580 General
            graph3.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
            graph3.DrawString(IC(pm), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
            graph3.DrawString(IC(preTax), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace, 0, 0), XStringFormats.TopLeft)
            graph3.DrawString(IC(taxSaved), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace, 0, 0), XStringFormats.TopLeft)
            ' The four totals go under Premium, Tax Saved, Net Premium and Maturity Value; the
            ' cover and surrender columns get no total.
            graph3.DrawString(IC(netPremPayed), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace, 0, 0), XStringFormats.TopLeft)
        End If
        ' The two footer lines at Y 813 and 820 repeat on every table page, below the lowest row
        ' or totals position any page reaches, which is 802 on the first page.
        graph3.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        graph3.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height

        ' A second table page is drawn only when there are more than 30 rows; it has no header
        ' image or column headings, and its rows start at Y 25.
        If part >= 2 Then
            Dim doc2 As PdfPage = doc.AddPage
            doc2.Size = PageSize.A4
            Dim topSpace2 As Integer = 25
            Dim graph2 As XGraphics = XGraphics.FromPdfPage(doc2)
            For i As Integer = 0 To b - 1
                ' The index continues from 30, so this page shows rows 30 to 30 + b - 1; with 38
                ' rows the last one is at Y 25 + 37 times 20 = 765.
                serialNo = 0 + i + 30
                graph2.DrawString(dt.Rows(serialNo).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(dt.Rows(serialNo).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace2, 0, 0), XStringFormats.TopLeft)
                ' Same tax split as the first page, with the rate again read from
                ' seltavex189.ComboTaxRate1; the plan 165 branch applies only to index 2, so it
                ' never reaches this page.
                Dim txt11 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) * Val(seltavex189.ComboTaxRate1.Text) / 100)
                Dim txt22 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) - txt11)
                graph2.DrawString(IC(txt11), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(txt22), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(7).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(Val(dt.Rows(serialNo).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace2, 0, 0), XStringFormats.TopLeft)
                topSpace2 += 20
            Next

            ' Totals close this page only when it is the last one, that is, when there are 31 to
            ' 68 rows in all.
            If part = 2 Then
                graph2.DrawLine(pen, New XPoint(580, topSpace2 - 2), New XPoint(15, topSpace2 - 2)) ' 15 x 147 end x is 580 130
                graph2.DrawLine(pen, New XPoint(580, topSpace2 + 14), New XPoint(15, topSpace2 + 14)) ' 15 x 147 end x is 580 General
                graph2.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace2, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
                graph2.DrawString(IC(pm), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace2, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
                graph2.DrawString(IC(preTax), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(taxSaved), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace2, 0, 0), XStringFormats.TopLeft)
                graph2.DrawString(IC(netPremPayed), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace2, 0, 0), XStringFormats.TopLeft)
            End If
            graph2.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
        End If


        ' A third table page is drawn for 69 to 106 rows, laid out like the second.
        If part >= 3 Then
            Dim doc3 As PdfPage = doc.AddPage
            doc3.Size = PageSize.A4
            Dim topSpace3 As Integer = 25
            Dim graph4 As XGraphics = XGraphics.FromPdfPage(doc3)
            For i As Integer = 0 To c - 1
                ' The offset of 68 is the 30 rows of the first page plus the 38 of the second; for
                ' 80 rows this page shows indexes 68 to 79.
                serialNo = 0 + i + 68
                graph4.DrawString(dt.Rows(serialNo).Item(0).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(dt.Rows(serialNo).Item(1).ToString, Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(1), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(2).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(2), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(3).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(3), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(4).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace3, 0, 0), XStringFormats.TopLeft)
                Dim txt111 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) * Val(seltavex189.ComboTaxRate1.Text) / 100)
                Dim txt222 As Integer = CInt(Val(dt.Rows(serialNo).Item(4).ToString) - txt111)
                graph4.DrawString(IC(txt111), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(txt222), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(7).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(7), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(8).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(8), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(Val(dt.Rows(serialNo).Item(9).ToString)), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace3, 0, 0), XStringFormats.TopLeft)
                topSpace3 += 20
            Next

            ' part is never above 3 here, so the totals always end the third page when it exists.
            If part = 3 Then
                graph4.DrawLine(pen, New XPoint(580, topSpace3 - 2), New XPoint(15, topSpace3 - 2)) ' 15 x 147 end x is 580 130
                graph4.DrawLine(pen, New XPoint(580, topSpace3 + 14), New XPoint(15, topSpace3 + 14)) ' 15 x 147 end x is 580 General
                graph4.DrawString("   Total", Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(0), topSpace3, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
                graph4.DrawString(IC(pm), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(4), topSpace3, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
                graph4.DrawString(IC(preTax), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(5), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(taxSaved), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(6), topSpace3, 0, 0), XStringFormats.TopLeft)
                graph4.DrawString(IC(netPremPayed), Arial10N, XBrushes.Black, New PdfSharp.Drawing.XRect(hr(9), topSpace3, 0, 0), XStringFormats.TopLeft)
            End If
            graph4.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            graph4.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New PdfSharp.Drawing.XRect(120, 820, 0, 0), XStringFormats.TopLeft)   '120-dist	Y-Height
        End If

        ' Nothing is written to disk before this dialog, and cancelling it drops the whole
        ' document.
        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Title = "Save PDF File As"
        SaveFileDialog1.DefaultExt = "pdf"
        ' saveFileName is not set in this method; it only proposes the default name shown in the
        ' dialog.
        SaveFileDialog1.FileName = saveFileName
        SaveFileDialog1.Filter = "Pdf Files|*.pdf"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        SaveFileDialog1.OverwritePrompt = True

        ' doc.Save writes to the chosen path; because OverwritePrompt is set, the dialog has
        ' already asked for confirmation before an existing file is replaced.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            doc.Save(SaveFileDialog1.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        ' The dialog is disposed whether or not the user saved.
        SaveFileDialog1.Dispose()
    End Sub
End Module
