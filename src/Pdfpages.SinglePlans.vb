' Builds an A4 PDF benefit illustration for the selected plan with PdfSharp and lets the user save
' it. SinglePlans reads the client details and premiums from the Mainpr form, then loads the
' year-by-year rows of CashFlowSheetSummary through OLE DB. It spreads those rows over up to three
' table pages of 30, 38 and 38 rows, and puts a totals row on the last one. Before drawing, one
' pass over the rows builds the premium, tax-saved, net-premium and column-9 totals, which feed
' both the totals row and the closing summary page. Plan codes 165, 816, 817 and 818 change what
' is drawn, and 818 adds two pension pages. Pages come in a fixed order: cover, table pages, any
' pension pages, then the summary.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.IO
Imports Perfect_Agent_Plus.Common
Partial Module Pdfpages

    ''' <summary>
    ''' Takes no arguments and returns nothing. Every input comes from controls on Mainpr and
    ''' GeneratePresentation and from the CashFlowSheetSummary table reached through m.strConnXLDB,
    ''' so those must be filled before this is called. The only output is the file the user picks in
    ''' the save dialog. It relies on pen, pen1 and the Arial font objects declared outside this
    ''' method, and sets both pen widths as it goes.
    ''' </summary>
    Public Sub SinglePlans()
        ' Despite their names, intNY, intFornPage and intAge hold the number of table rows drawn
        ' on the first, second and third table page. All three are set together from intPages
        ' further down.
        Dim intNY As Integer
        Dim intAge As Integer
        Dim intFornPage As Integer
        AgentDetails()
        'Variable Declarations
        Dim Nat As Integer
        ' Together with Nat above, these are running totals filled in one pass over the data rows.
        ' Nat holds computed tax saved, acci net premium, intPre premium and fintMode the column-9
        ' amount.
        Dim acci As Integer
        Dim intPre As Integer
        Dim fintMode As Integer
        ' Holds the premium for the chosen mode, read from row 6 of the D1 grid. The column
        ' follows the mode: Yearly 3, Half-Yearly 4, Quarterly 5, M-ECS/SSS 6, Monthly 7, Single
        ' 8. These are the same cells the summary page prints under those headings. The tests
        ' compare the exact text, so if the mode matches none of the six, strPPT stays an empty
        ' string.
        Dim strPPT As String = ""

        If Mainpr.ComboMode.Text = "Yearly" Then
            strPPT = Mainpr.D1.Rows(6).Cells(3).Value
        End If
        If Mainpr.ComboMode.Text = "Half-Yearly" Then
            strPPT = Mainpr.D1.Rows(6).Cells(4).Value
        End If
        If Mainpr.ComboMode.Text = "Quarterly" Then
            strPPT = Mainpr.D1.Rows(6).Cells(5).Value
        End If
        If Mainpr.ComboMode.Text = "M-ECS/SSS" Then
            strPPT = Mainpr.D1.Rows(6).Cells(6).Value
        End If
        If Mainpr.ComboMode.Text = "Monthly" Then
            strPPT = Mainpr.D1.Rows(6).Cells(7).Value
        End If
        If Mainpr.ComboMode.Text = "Single" Then
            strPPT = Mainpr.D1.Rows(6).Cells(8).Value
        End If

        'create a new Document and page for pdf
        Dim doc As New PdfDocument
        Dim page As PdfPage = doc.AddPage()
        page.Size = PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        ' The cover page is a single picture scaled to 578 by 795 points from x 8, y 20, filling
        ' most of the A4 page.
        gfx.DrawImage(ToXImage(GeneratePresentation.PicPDF.Image), 8, 20, 578, 795)

        'Create New page
        Dim page1 As PdfPage = doc.AddPage()
        ' Page 1 carries the policy header, the column headings and the first block of table rows.
        ' Its gfx1 is used down to the totals row and footer.
        page1.Size = PageSize.A4
        Dim gfx1 As XGraphics = XGraphics.FromPdfPage(page1)
        ' A 100-point-high banner image for the key "HI" is drawn across the top. The header text
        ' at y 25 to 90 is drawn after it, so it appears on top of the image.
        gfx1.DrawImage(ImageFind("HI"), 8, 20, 578, 100)
        ' The pen stays at width 2 for every later DrawLine that uses it, including those on the
        ' later pages.
        pen.Width = 2
        ' The rules at y 147 and 183 enclose the three stacked heading lines at y 150, 160 and
        ' 170. Data rows start just below, at 188.
        gfx1.DrawLine(pen, New XPoint(580, 147), New XPoint(15, 147)) 'header 1   
        gfx1.DrawLine(pen, New XPoint(580, 183), New XPoint(15, 183)) 'header 1 

        ' Assumes the plan combo text starts with a three-character code, then one separator, then
        ' the name. For "123 Example Plan" the title reads "Example Plan (Plan Code : 123)". Mid
        ' with length 100 takes up to 100 characters from position 5.
        gfx1.DrawString(Mid(Mainpr.ComboBox2.Text, 5, 100) & " (Plan Code : " & Mid(Mainpr.ComboBox2.Text, 1, 3) & ")", Arial12, XBrushes.Black, New XRect(180, 25, 0, 0), XStringFormats.TopLeft)

        gfx1.DrawString("Name", Arial10, XBrushes.Black, New XRect(15, 50, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(Mainpr.txtNameTitle1.Text & " " & Mainpr.txtLA.Text, Arial10N, XBrushes.Black, New XRect(90, 50, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Sum Assured", Arial10, XBrushes.Black, New XRect(15, 70, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(IC(Val(Mainpr.txtSA.Text)), Arial10N, XBrushes.Black, New XRect(90, 70, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Term/PPT", Arial10, XBrushes.Black, New XRect(15, 90, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(Mainpr.ComboPolTerm.Text & "-" & Mainpr.ComboPPT.Text, Arial10N, XBrushes.Black, New XRect(90, 90, 0, 0), XStringFormats.TopLeft)

        gfx1.DrawString("Age", Arial10, XBrushes.Black, New XRect(350, 50, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(Mainpr.txtEntryAge.Text, Arial10N, XBrushes.Black, New XRect(400, 50, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Premium", Arial10, XBrushes.Black, New XRect(350, 70, 0, 0), XStringFormats.TopLeft)
        ' Prints the mode premium picked into strPPT above, so it agrees with the matching cell on
        ' the summary page.
        gfx1.DrawString(IC(Val(strPPT)), Arial10N, XBrushes.Black, New XRect(400, 70, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Mode", Arial10, XBrushes.Black, New XRect(350, 90, 0, 0), XStringFormats.TopLeft)

        gfx1.DrawString(Mainpr.ComboMode.Text, Arial10N, XBrushes.Black, New XRect(400, 90, 0, 0), XStringFormats.TopLeft)


        ' Despite its name, strEndAges holds the left x position, in points, of each of the ten
        ' table columns. They follow the same order as the ten fields selected from
        ' CashFlowSheetSummary. Every heading, data cell and totals cell takes its x from here.
        Dim strEndAges() As Integer 'array declaration
        ' CheckBox1 picks between two layouts. In the unchecked layout the surrender value column
        ' sits at x 1000, beyond the roughly 595-point width of an A4 page, so its heading and
        ' values fall outside the visible page. The other columns are spaced wider in that layout.
        If GeneratePresentation.CheckBox1.Checked = True Then
            'Table Headings Left Position
            strEndAges = New Integer(9) {15, 45, 75, 139, 203, 267, 331, 395, 459, 523}
        Else
            'Table Headings Left Position
            strEndAges = New Integer(9) {15, 45, 80, 150, 240, 310, 370, 1000, 440, 523}
        End If
        gfx1.DrawString("Year", Arial10, XBrushes.Black, New XRect(strEndAges(0), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Age", Arial10, XBrushes.Black, New XRect(strEndAges(1), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Risk", Arial10, XBrushes.Black, New XRect(strEndAges(2), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Covered", Arial10, XBrushes.Black, New XRect(strEndAges(2), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Normal", Arial10, XBrushes.Black, New XRect(strEndAges(2), 170, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Risk", Arial10, XBrushes.Black, New XRect(strEndAges(3), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Covered", Arial10, XBrushes.Black, New XRect(strEndAges(3), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Accidental", Arial10, XBrushes.Black, New XRect(strEndAges(3), 170, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Premium", Arial10, XBrushes.Black, New XRect(strEndAges(4), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Tax", Arial10, XBrushes.Black, New XRect(strEndAges(5), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Saved", Arial10, XBrushes.Black, New XRect(strEndAges(5), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Net ", Arial10, XBrushes.Black, New XRect(strEndAges(6), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Premium", Arial10, XBrushes.Black, New XRect(strEndAges(6), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Surrender", Arial10, XBrushes.Black, New XRect(strEndAges(7), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Value", Arial10, XBrushes.Black, New XRect(strEndAges(7), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Loan", Arial10, XBrushes.Black, New XRect(strEndAges(8), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Value", Arial10, XBrushes.Black, New XRect(strEndAges(8), 160, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Maturity", Arial10, XBrushes.Black, New XRect(strEndAges(9), 150, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Value", Arial10, XBrushes.Black, New XRect(strEndAges(9), 160, 0, 0), XStringFormats.TopLeft)

        'Find the total year from the CashFlowSheetSummary
        Dim intTR As Integer = 0
        ' Counts non-null xAge values. This count, not the number of rows loaded below, decides
        ' the page split and how many rows each page indexes into dtt1, so the two must agree for
        ' every row to print and for the indexes to stay in range.
        Dim strSQL As String = "select Count(xAge) from CashFlowSheetSummary"
        Dim connn As New OleDbConnection(m.strConnXLDB)

        If connn.State = ConnectionState.Open Then connn.Close()
        connn.Open()
        Dim cmdo As OleDbCommand = New OleDbCommand(strSQL, connn)
        Dim drr As OleDbDataReader

        ' The Finally block closes and disposes the connection and command whether or not the read
        ' succeeds. An error still propagates after cleanup and ends the method before any page is
        ' saved.
        Try
            drr = cmdo.ExecuteReader
            drr.Read()
            ' Count returns one row with one value, which is read from column 0 and converted to
            ' Integer.
            intTR = drr(0)
        Finally
            connn.Close()
            connn.Dispose()
            connn = Nothing
            cmdo.Dispose()
            cmdo = Nothing
        End Try

        'Add All the data to array
        Dim strSQL_D As String
        ' All later code reads these ten columns by position, Item(0) to Item(9), not by name.
        ' Reordering this list therefore shifts every table column and every total.
        strSQL_D = "select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from CashFlowSheetSummary"
        Dim dad As OleDbDataAdapter

        Dim dtt1 As DataTable
        ' A second connection loads the full data and is closed in Finally like the first. dtt1
        ' keeps the rows in memory after the connection is gone.
        Dim conn As New OleDbConnection(m.strConnXLDB)

        If conn.State = ConnectionState.Open Then conn.Close()
        conn.Open()
        Dim cmd As OleDbCommand = New OleDbCommand(strSQL_D, conn)
        Try
            dad = New OleDbDataAdapter(cmd)
            dtt1 = New DataTable
            dad.Fill(dtt1)
        Finally
            conn.Close()
            conn.Dispose()
            conn = Nothing
            cmd.Dispose()
            cmd = Nothing
        End Try

        ' The totals are built before anything is drawn, so the totals row and summary page can
        ' print them even though the rows are split over pages.
        intPre = 0
        Nat = 0
        acci = 0
        fintMode = 0
        ' The loop covers every row in dtt1, not intTR rows, so the totals include any row the
        ' page loops do not reach.
        For f = 0 To dtt1.Rows.Count - 1
            Dim mynn As Integer
            Dim rowt As Integer
            ' Tax saved for a row is its premium (column 4) times the percentage in cmbTXR03
            ' divided by 100, and net premium is premium minus that. Assigning to Integer rounds:
            ' premium 12345 at rate 30 gives 3703.5, stored as 3704, so net is 8641. The drawing
            ' loops repeat this formula, so for most plans the row figures add up to these totals.
            mynn = Val(dtt1.Rows(f).Item(4).ToString) * Val(Mainpr.cmbTXR03.Text) / 100
            rowt = Val(dtt1.Rows(f).Item(4).ToString) - mynn
            intPre = intPre + Val(dtt1.Rows(f).Item(4).ToString)
            Nat = Nat + mynn
            acci = acci + rowt
            ' Despite its name, fintMode sums column 9 (xSBMatAmount) over all rows. It is printed
            ' as the maturity-column total and as the summary's Maturity Amount.
            fintMode = fintMode + Val(dtt1.Rows(f).Item(9).ToString)
        Next

        ' Up to 30 rows fit on page 1 (y 188 to 768 at 20-point steps) and up to 38 on each later
        ' page (y 25 to 765). So up to 30 rows give one page, 31 to 68 give two and 69 to 106 give
        ' three. From 107 rows up no branch matches, intPages stays 0, and neither the table body
        ' nor the totals row is drawn.
        Dim intPages As Integer = 0
        'Option for 1 Page or 2 Page

        If intTR < 31 Then
            intPages = 1
        ElseIf intTR < 69 Then
            intPages = 2
        ElseIf intTR < 107 Then
            intPages = 3
        End If

        ' Example: 75 rows give intPages 3. Page 1 draws rows 0 to 29, page 2 rows 30 to 67 (38
        ' rows) and page 3 rows 68 to 74 (intAge 7), followed by the totals row on page 3.
        If intPages = 1 Then 'Only 1 page
            intNY = intTR
            intFornPage = 0
            intAge = 0
        ElseIf intPages = 2 Then 'Two Pages
            intNY = 30
            ' For example, 45 rows leave 45 - 30 = 15 rows for page 2.
            intFornPage = intTR - 30
            intAge = 0
        ElseIf intPages = 3 Then
            intNY = 30
            intFornPage = 38
            intAge = intTR - 68
        End If

        Dim intSR As Integer = 0 'sR
        ' ivar is the y position of the current row on page 1. It starts just below the heading
        ' rule at 183 and grows by 20 per row.
        Dim ivar As Integer = 188
        'First Page
        For ff = 0 To intNY - 1
            ' intSR is the dtt1 row index. On page 1 it equals ff, while pages 2 and 3 add offsets
            ' of 30 and 68.
            intSR = ff + ((0))
            ' Plan 165 has its own branch. Its tax-saved and net-premium columns show the stored
            ' xTaxSaved and xAnnualisedPremiumPT values, not the computed ones, while the totals
            ' row still uses the computed Nat and acci.
            If Mainpr.txtPlanCode.Text = "165" Then
                ' For plan 165 the third row (ff = 2) prints 0 as its surrender value instead of
                ' column 7.
                If ff = 2 Then


                    'Table Data Values
                    gfx1.DrawString(dtt1.Rows(intSR).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(0), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(dtt1.Rows(intSR).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(1), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(2), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(3), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(4), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(5).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(5), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(6).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(6), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString("0", Arial10N, XBrushes.Black, New XRect(strEndAges(7), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(8), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(9), ivar, 0, 0), XStringFormats.TopLeft)
                Else
                    'Table Data Values
                    gfx1.DrawString(dtt1.Rows(intSR).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(0), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(dtt1.Rows(intSR).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(1), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(2), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(3), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(4), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(5).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(5), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(6).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(6), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(7), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(8), ivar, 0, 0), XStringFormats.TopLeft)
                    gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(9), ivar, 0, 0), XStringFormats.TopLeft)
                End If
            Else
                'Table Data Values
                gfx1.DrawString(dtt1.Rows(intSR).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(0), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(dtt1.Rows(intSR).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(1), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(2), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(3), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(4), ivar, 0, 0), XStringFormats.TopLeft)

                ' Other plans recompute tax saved and net premium per row, with the same rounding
                ' as the totals pass.
                Dim taxNewSaved As Integer
                Dim NetValue As Integer

                taxNewSaved = Val(dtt1.Rows(intSR).Item(4).ToString) * Val(Mainpr.cmbTXR03.Text) / 100
                NetValue = Val(dtt1.Rows(intSR).Item(4).ToString) - taxNewSaved

                'NonPay Changes
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    taxNewSaved = Val("0")
                    NetValue = Val(dtt1.Rows(intSR).Item(4).ToString)
                End If
                'NonPay Changes

                gfx1.DrawString(IC(taxNewSaved), Arial10N, XBrushes.Black, New XRect(strEndAges(5), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(NetValue), Arial10N, XBrushes.Black, New XRect(strEndAges(6), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(7), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(8), ivar, 0, 0), XStringFormats.TopLeft)
                gfx1.DrawString(IC(Val(dtt1.Rows(intSR).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(9), ivar, 0, 0), XStringFormats.TopLeft)
            End If
            ivar = ivar + 20
        Next

        ' The totals row is drawn only on the last table page, chosen by intPages. The rules at
        ' ivar - 2 and ivar + 14 box it. With 30 rows, ivar ends at 788, so the totals row lands
        ' there.
        If intPages = 1 Then
            gfx1.DrawLine(pen, New XPoint(580, ivar - 2), New XPoint(15, ivar - 2)) 'Table Last Line 
            gfx1.DrawLine(pen, New XPoint(580, ivar + 14), New XPoint(15, ivar + 14)) 'Table Last Line 
            'NonPay Change
            If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                Nat = 0
                acci = intPre
            End If
            ' Total sits under the Year column. The premium, tax-saved, net-premium and column-9
            ' totals line up under columns 4, 5, 6 and 9, leaving the risk, surrender and loan
            ' columns blank.
            gfx1.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(strEndAges(0), ivar, 0, 0), XStringFormats.TopLeft)
            gfx1.DrawString(IC(intPre), Arial10N, XBrushes.Black, New XRect(strEndAges(4), ivar, 0, 0), XStringFormats.TopLeft)
            gfx1.DrawString(IC(Nat), Arial10N, XBrushes.Black, New XRect(strEndAges(5), ivar, 0, 0), XStringFormats.TopLeft)
            gfx1.DrawString(IC(acci), Arial10N, XBrushes.Black, New XRect(strEndAges(6), ivar, 0, 0), XStringFormats.TopLeft)
            gfx1.DrawString(IC(fintMode), Arial10N, XBrushes.Black, New XRect(strEndAges(9), ivar, 0, 0), XStringFormats.TopLeft)
        End If
        ' Footer lines sit at y 813 and 820 on every table and pension page; the summary page uses
        ' 800 and 807.
        gfx1.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        'Second Page
        If intPages >= 2 Then
            'Create page
            Dim page2 As PdfPage = doc.AddPage()
            page2.Size = PageSize.A4
            ' Continuation pages have no header and no column headings. Rows start at y 25 and
            ' reuse the x positions in strEndAges, so they line up with page 1.
            Dim iv As Integer = 25
            Dim gfx2 As XGraphics = XGraphics.FromPdfPage(page2)


            For ff = 0 To intFornPage - 1
                ' Page 2 draws intFornPage rows from row 30, at most 38, so the last index it
                ' reaches is 67.
                intSR = ff + ((30))
                'Table Data Values
                gfx2.DrawString(dtt1.Rows(intSR).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(0), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(dtt1.Rows(intSR).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(1), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(2), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(3), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(4), iv, 0, 0), XStringFormats.TopLeft)


                Dim taxNewSavedI As Integer
                Dim NetValueI As Integer

                ' Uses the same tax and net formula and the same plan 816/817 override as page 1.
                ' There is no plan 165 branch here, so that plan's rows from the 31st on show
                ' computed values.
                taxNewSavedI = Val(dtt1.Rows(intSR).Item(4).ToString) * Val(Mainpr.cmbTXR03.Text) / 100
                NetValueI = Val(dtt1.Rows(intSR).Item(4).ToString) - taxNewSavedI

                'NonPay Changes
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    taxNewSavedI = Val("0")
                    NetValueI = Val(dtt1.Rows(intSR).Item(4).ToString)
                End If
                'NonPay Changes

                gfx2.DrawString(IC(taxNewSavedI), Arial10N, XBrushes.Black, New XRect(strEndAges(5), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(NetValueI), Arial10N, XBrushes.Black, New XRect(strEndAges(6), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(7), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(8), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Val(dtt1.Rows(intSR).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(9), iv, 0, 0), XStringFormats.TopLeft)
                iv = iv + 20
            Next

            ' The totals appear here only when the table ends on page 2.
            If intPages = 2 Then
                gfx2.DrawLine(pen, New XPoint(580, iv - 2), New XPoint(15, iv - 2)) 'Table Last Line
                gfx2.DrawLine(pen, New XPoint(580, iv + 14), New XPoint(15, iv + 14)) 'Table Last Line
                'NonPay Change
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    Nat = 0
                    acci = intPre
                End If
                gfx2.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(strEndAges(0), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(intPre), Arial10N, XBrushes.Black, New XRect(strEndAges(4), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(Nat), Arial10N, XBrushes.Black, New XRect(strEndAges(5), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(acci), Arial10N, XBrushes.Black, New XRect(strEndAges(6), iv, 0, 0), XStringFormats.TopLeft)
                gfx2.DrawString(IC(fintMode), Arial10N, XBrushes.Black, New XRect(strEndAges(9), iv, 0, 0), XStringFormats.TopLeft)
            End If
            gfx2.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfx2.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If


        'Third Page
        If intPages >= 3 Then
            'Create page
            Dim page3 As PdfPage = doc.AddPage()
            page3.Size = PageSize.A4
            Dim iv As Integer = 25
            Dim gfx3 As XGraphics = XGraphics.FromPdfPage(page3)


            For ff = 0 To intAge - 1
                ' Page 3 starts at row 68, right after page 2's last row, 67, and draws intAge
                ' rows.
                intSR = ff + ((68))
                'Table Data Values
                gfx3.DrawString(dtt1.Rows(intSR).Item(0).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(0), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(dtt1.Rows(intSR).Item(1).ToString, Arial10N, XBrushes.Black, New XRect(strEndAges(1), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(2), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(3), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(4).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(4), iv, 0, 0), XStringFormats.TopLeft)

                Dim taxNewSavedA As Integer
                Dim NetValueA As Integer

                taxNewSavedA = Val(dtt1.Rows(intSR).Item(4).ToString) * Val(Mainpr.cmbTXR03.Text) / 100
                NetValueA = Val(dtt1.Rows(intSR).Item(4).ToString) - taxNewSavedA

                'NonPay Changes
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    taxNewSavedA = Val("0")
                    NetValueA = Val(dtt1.Rows(intSR).Item(4).ToString)
                End If
                'NonPay Changes

                gfx3.DrawString(IC(taxNewSavedA), Arial10N, XBrushes.Black, New XRect(strEndAges(5), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(NetValueA), Arial10N, XBrushes.Black, New XRect(strEndAges(6), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(7).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(7), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(8).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(8), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Val(dtt1.Rows(intSR).Item(9).ToString)), Arial10N, XBrushes.Black, New XRect(strEndAges(9), iv, 0, 0), XStringFormats.TopLeft)
                iv = iv + 20
            Next

            ' Totals appear on page 3 when it is the last table page. With 106 rows the last data
            ' row is at y 765 and the totals row at 785.
            If intPages = 3 Then
                gfx3.DrawLine(pen, New XPoint(580, iv - 2), New XPoint(15, iv - 2)) 'Table Last Line
                gfx3.DrawLine(pen, New XPoint(580, iv + 14), New XPoint(15, iv + 14)) 'Table Last Line
                'NonPay Change
                If Mainpr.txtPlanCode.Text = "816" Or Mainpr.txtPlanCode.Text = "817" Then
                    Nat = 0
                    acci = intPre
                End If
                gfx3.DrawString("   Total", Arial10N, XBrushes.Black, New XRect(strEndAges(0), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(intPre), Arial10N, XBrushes.Black, New XRect(strEndAges(4), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(Nat), Arial10N, XBrushes.Black, New XRect(strEndAges(5), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(acci), Arial10N, XBrushes.Black, New XRect(strEndAges(6), iv, 0, 0), XStringFormats.TopLeft)
                gfx3.DrawString(IC(fintMode), Arial10N, XBrushes.Black, New XRect(strEndAges(9), iv, 0, 0), XStringFormats.TopLeft)
            End If
            gfx3.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfx3.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        ' Plan 818 alone gets two extra pages between the table and the summary, filled from the
        ' PensionView and PensionView2 grids on GeneratePresentation. Both titles show the raw
        ' text of txtMatAmt as the purchase price.
        If Mainpr.txtPlanCode.Text = "818" Then
            'Pension Analysis Emty Page
            Dim page9 As PdfPage = doc.AddPage()
            page9.Size = PageSize.A4
            ' mir2 tracks y on the first pension page. The heading row sits at 70 between rules at
            ' 68 and 85, and data rows start at 90 in 20-point steps.
            Dim mir2 As Integer = 40
            Dim gfxE As XGraphics = XGraphics.FromPdfPage(page9)
            gfxE.DrawString("Pension Amount Available (Purchase Price : Rs. " & Mainpr.txtMatAmt.Text & ")", Arial12, XBrushes.Black, New XRect(15, mir2, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Pension Option", Arial10, XBrushes.Black, New XRect(15, mir2 + 30, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Yearly", Arial10, XBrushes.Black, New XRect(260, mir2 + 30, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Half Yearly", Arial10, XBrushes.Black, New XRect(340, mir2 + 30, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Quarterly", Arial10, XBrushes.Black, New XRect(420, mir2 + 30, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Monthly", Arial10, XBrushes.Black, New XRect(500, mir2 + 30, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawLine(pen, New XPoint(580, mir2 + 28), New XPoint(15, mir2 + 28)) 'Table Last Line 
            gfxE.DrawLine(pen, New XPoint(580, mir2 + 45), New XPoint(15, mir2 + 45)) 'Table Last Line 
            mir2 = mir2 + 50

            ' The loop stops at Rows.Count - 2, so the grid's last row is never printed, and with
            ' one row or none the body does not run. Cell values are passed to DrawString as they
            ' are, without number formatting.
            For r = 0 To GeneratePresentation.PensionView.Rows.Count - 2
                gfxE.DrawString(GeneratePresentation.PensionView.Rows(r).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(15, mir2, 0, 0), XStringFormats.TopLeft)
                gfxE.DrawString(GeneratePresentation.PensionView.Rows(r).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(260, mir2, 0, 0), XStringFormats.TopLeft)
                gfxE.DrawString(GeneratePresentation.PensionView.Rows(r).Cells(2).Value, Arial10N, XBrushes.Black, New XRect(340, mir2, 0, 0), XStringFormats.TopLeft)
                gfxE.DrawString(GeneratePresentation.PensionView.Rows(r).Cells(3).Value, Arial10N, XBrushes.Black, New XRect(420, mir2, 0, 0), XStringFormats.TopLeft)
                gfxE.DrawString(GeneratePresentation.PensionView.Rows(r).Cells(4).Value, Arial10N, XBrushes.Black, New XRect(500, mir2, 0, 0), XStringFormats.TopLeft)

                mir2 = mir2 + 20
            Next
            ' The closing rule sits two points above the next free row position.
            gfxE.DrawLine(pen, New XPoint(580, mir2 - 2), New XPoint(15, mir2 - 2)) 'Table Last Line 
            gfxE.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfxE.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)


            'Pension Analysis Emty Page
            Dim page8 As PdfPage = doc.AddPage()
            page8.Size = PageSize.A4
            ' The second pension page starts at y 25 instead of 40. It uses a tighter 15-point row
            ' step and columns at x 200, 300, 400 and 500.
            Dim mir As Integer = 25
            Dim gfxD As XGraphics = XGraphics.FromPdfPage(page8)
            gfxD.DrawString("Pension With Increment of 3% Every Year (Purchase Price : Rs. " & Mainpr.txtMatAmt.Text & ")", Arial12, XBrushes.Black, New XRect(15, mir, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Age", Arial10, XBrushes.Black, New XRect(15, mir + 30, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Yearly", Arial10, XBrushes.Black, New XRect(200, mir + 30, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Half Yearly", Arial10, XBrushes.Black, New XRect(300, mir + 30, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Quarterly", Arial10, XBrushes.Black, New XRect(400, mir + 30, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Monthly", Arial10, XBrushes.Black, New XRect(500, mir + 30, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawLine(pen, New XPoint(580, mir + 28), New XPoint(15, mir + 28)) 'Table Last Line 
            gfxD.DrawLine(pen, New XPoint(580, mir + 45), New XPoint(15, mir + 45)) 'Table Last Line 
            mir = mir + 50

            ' Uses the same Rows.Count - 2 bound as the first pension page, so its last grid row
            ' is skipped too.
            For r = 0 To GeneratePresentation.PensionView2.Rows.Count - 2
                gfxD.DrawString(GeneratePresentation.PensionView2.Rows(r).Cells(0).Value, Arial10N, XBrushes.Black, New XRect(15, mir, 0, 0), XStringFormats.TopLeft)
                gfxD.DrawString(GeneratePresentation.PensionView2.Rows(r).Cells(1).Value, Arial10N, XBrushes.Black, New XRect(200, mir, 0, 0), XStringFormats.TopLeft)
                gfxD.DrawString(GeneratePresentation.PensionView2.Rows(r).Cells(2).Value, Arial10N, XBrushes.Black, New XRect(300, mir, 0, 0), XStringFormats.TopLeft)
                gfxD.DrawString(GeneratePresentation.PensionView2.Rows(r).Cells(3).Value, Arial10N, XBrushes.Black, New XRect(400, mir, 0, 0), XStringFormats.TopLeft)
                gfxD.DrawString(GeneratePresentation.PensionView2.Rows(r).Cells(4).Value, Arial10N, XBrushes.Black, New XRect(500, mir, 0, 0), XStringFormats.TopLeft)
                mir = mir + 15
            Next
            gfxD.DrawLine(pen, New XPoint(580, mir), New XPoint(15, mir)) 'Table Last Line 
            gfxD.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 813, 0, 0), XStringFormats.TopLeft)
            gfxD.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 820, 0, 0), XStringFormats.TopLeft)

        End If

        'Summary Page
        Dim page6 As PdfPage = doc.AddPage()
        ' page5 and page6 name the same PdfPage object. The summary page is always added last,
        ' after the table and any pension pages.
        Dim page5 As PdfPage = page6
        page5.Size = PageSize.A4
        Dim sp As Integer = 180
        Dim gfxC As XGraphics = XGraphics.FromPdfPage(page5)
        ' pen1 at width 14 draws a band centred on y 167, from about 160 to 174. The white heading
        ' text at y 162 sits inside it.
        pen1.Width = 14
        gfxC.DrawImage(ImageFind("AMP"), 8, 20, 578, 130)
        gfxC.DrawString("ALL MODE PREMIUM", Arial14, XBrushes.DarkSlateBlue, New XRect(250, 140, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawLine(pen1, New XPoint(580, 167), New XPoint(15, 167)) 'Table First Line 
        gfxC.DrawString("Sum Assured", Arial10, XBrushes.White, New XRect(125, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Yearly", Arial10, XBrushes.White, New XRect(199, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Half-Yearly", Arial10, XBrushes.White, New XRect(263, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Quarterly", Arial10, XBrushes.White, New XRect(327, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("ECS", Arial10, XBrushes.White, New XRect(391, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Monthly", Arial10, XBrushes.White, New XRect(455, 162, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Single", Arial10, XBrushes.White, New XRect(519, 162, 0, 0), XStringFormats.TopLeft)

        ' Prints rows 0 to 6 of the D1 grid. Column 1 is the row label, column 2 the sum assured
        ' and columns 3 to 8 the six mode premiums, under the headings above.
        For yt = 0 To 6
            ' Row 6, the row the mode premium was read from at the top, is laid out differently.
            ' Its column 2 is not printed, and its Single value skips the Zero wrapper used for
            ' every other cell.
            If yt = 6 Then
                gfxC.DrawString(CN(Mainpr.D1.Rows(yt).Cells(1).Value), Arial10N, XBrushes.Black, New XRect(60, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(3).Value)))), Arial10N, XBrushes.Black, New XRect(199, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(4).Value)))), Arial10N, XBrushes.Black, New XRect(263, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(5).Value)))), Arial10N, XBrushes.Black, New XRect(327, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(6).Value)))), Arial10N, XBrushes.Black, New XRect(391, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(7).Value)))), Arial10N, XBrushes.Black, New XRect(455, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(8).Value))), Arial10N, XBrushes.Black, New XRect(519, sp, 0, 0), XStringFormats.TopLeft)
            Else
                gfxC.DrawString(CN(Mainpr.D1.Rows(yt).Cells(1).Value), Arial10N, XBrushes.Black, New XRect(60, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(2).Value)))), Arial10N, XBrushes.Black, New XRect(125, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(3).Value)))), Arial10N, XBrushes.Black, New XRect(199, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(4).Value)))), Arial10N, XBrushes.Black, New XRect(263, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(5).Value)))), Arial10N, XBrushes.Black, New XRect(327, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(6).Value)))), Arial10N, XBrushes.Black, New XRect(391, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(7).Value)))), Arial10N, XBrushes.Black, New XRect(455, sp, 0, 0), XStringFormats.TopLeft)
                gfxC.DrawString(Zero(IC(Val(CN(Mainpr.D1.Rows(yt).Cells(8).Value)))), Arial10N, XBrushes.Black, New XRect(519, sp, 0, 0), XStringFormats.TopLeft)
            End If
            sp = sp + 20
        Next

        ' After seven rows sp is 320, so these rules fall at y 298 and 315, boxing row 6, which
        ' was drawn at y 300.
        gfxC.DrawLine(pen, New XPoint(580, sp - 22), New XPoint(15, sp - 22)) 'Summary First Line
        gfxC.DrawLine(pen, New XPoint(580, sp - 5), New XPoint(15, sp - 5))   'Summary  Table Second Line Line
        gfxC.DrawString("Summary Of Presentation", Arial14, XBrushes.DarkSlateBlue, New XRect(180, sp + 50, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Maximum Risk Cover Normal", Arial10N, XBrushes.Black, New XRect(120, sp + 70, 0, 0), XStringFormats.TopLeft)
        ' The maximum risk cover values come from the second-to-last data row (Rows.Count - 2),
        ' columns 2 and 3, not from the largest value in those columns. With fewer than two rows
        ' the index is negative and the row lookup throws.
        gfxC.DrawString(IC(Val(dtt1.Rows(dtt1.Rows.Count - 2).Item(2).ToString)), Arial10N, XBrushes.Black, New XRect(400, sp + 70, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Maximum Risk Cover Accidental", Arial10N, XBrushes.Black, New XRect(120, sp + 90, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString(IC(Val(dtt1.Rows(dtt1.Rows.Count - 2).Item(3).ToString)), Arial10N, XBrushes.Black, New XRect(400, sp + 90, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Total Premium Paid", Arial10N, XBrushes.Black, New XRect(120, sp + 110, 0, 0), XStringFormats.TopLeft)
        ' The remaining figures are the totals from the single pass over the rows, including any
        ' plan 816/817 override applied at the totals row.
        gfxC.DrawString(IC(Val(intPre)), Arial10N, XBrushes.Black, New XRect(400, sp + 110, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Total Tax Saved", Arial10N, XBrushes.Black, New XRect(120, sp + 130, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString(IC(Val(Nat)), Arial10N, XBrushes.Black, New XRect(400, sp + 130, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Net Premium Paid", Arial10N, XBrushes.Black, New XRect(120, sp + 150, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString(IC(Val(acci)), Arial10N, XBrushes.Black, New XRect(400, sp + 150, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Maturity Amount", Arial10N, XBrushes.Black, New XRect(120, sp + 170, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString(IC(Val(fintMode)), Arial10N, XBrushes.Black, New XRect(400, sp + 170, 0, 0), XStringFormats.TopLeft)

        gfxC.DrawString("                          When someone depends on you, you can depend on life insurance", Arial8, XBrushes.Black, New XRect(120, 800, 0, 0), XStringFormats.TopLeft)
        gfxC.DrawString("Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", Arial8, XBrushes.Black, New XRect(120, 807, 0, 0), XStringFormats.TopLeft)


        'create save file dialog
        Dim savePdf As New SaveFileDialog
        ' The PDF exists only in memory until here. If the user cancels, nothing is written and
        ' the document is dropped. The suggested name comes from saveFileName and the starting
        ' folder is the desktop.
        savePdf.Title = "Save PDF File As"
        savePdf.DefaultExt = "pdf"
        savePdf.FileName = saveFileName
        savePdf.Filter = "Pdf Files|*.pdf"
        savePdf.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' OverwritePrompt makes the dialog ask before an existing file is replaced, so Save needs
        ' no further check.
        savePdf.OverwritePrompt = True
        'show save file dialog
        If savePdf.ShowDialog = Windows.Forms.DialogResult.OK Then
            'save document
            doc.Save(savePdf.FileName)
            ' Shown only after Save returns. A failure in Save raises before this message and
            ' before the dialog is disposed.
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, u.strCompany)
        End If
        savePdf.Dispose()

    End Sub

End Module
